<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDiscover
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents lblMAC As System.Windows.Forms.Label
	Public WithEvents txtMAC As System.Windows.Forms.TextBox
	Public WithEvents lblHTTPPort As System.Windows.Forms.Label
	Public WithEvents txtHTTPPort As System.Windows.Forms.TextBox
	Public WithEvents lblDataPort As System.Windows.Forms.Label
	Public WithEvents txtDataPort As System.Windows.Forms.TextBox
	Public WithEvents lblStatus As System.Windows.Forms.Label
	Public WithEvents cmdConnect As System.Windows.Forms.Button
	Public WithEvents cmdOffline As System.Windows.Forms.Button
	Public WithEvents cmdNetworkCard As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container
		Me.Timer1 = New System.Windows.Forms.Timer(components)
		Me.lblMAC = New System.Windows.Forms.Label
		Me.txtMAC = New System.Windows.Forms.TextBox
		Me.lblHTTPPort = New System.Windows.Forms.Label
		Me.txtHTTPPort = New System.Windows.Forms.TextBox
		Me.lblDataPort = New System.Windows.Forms.Label
		Me.txtDataPort = New System.Windows.Forms.TextBox
		Me.lblStatus = New System.Windows.Forms.Label
		Me.cmdConnect = New System.Windows.Forms.Button
		Me.cmdOffline = New System.Windows.Forms.Button
		Me.cmdNetworkCard = New System.Windows.Forms.Button
		Me.SuspendLayout()
		Me.Timer1.Interval = 1000
		Me.lblMAC.Location = New System.Drawing.Point(12, 15)
		Me.lblMAC.Name = "lblMAC"
		Me.lblMAC.Size = New System.Drawing.Size(120, 20)
		Me.lblMAC.Text = "CTG-2A MAC address:"
		Me.txtMAC.Location = New System.Drawing.Point(140, 12)
		Me.txtMAC.Name = "txtMAC"
		Me.txtMAC.Size = New System.Drawing.Size(200, 20)
		Me.txtMAC.TabIndex = 0
		Me.lblHTTPPort.Location = New System.Drawing.Point(12, 43)
		Me.lblHTTPPort.Name = "lblHTTPPort"
		Me.lblHTTPPort.Size = New System.Drawing.Size(120, 20)
		Me.lblHTTPPort.Text = "HTTP port:"
		Me.txtHTTPPort.Location = New System.Drawing.Point(140, 40)
		Me.txtHTTPPort.Name = "txtHTTPPort"
		Me.txtHTTPPort.Size = New System.Drawing.Size(60, 20)
		Me.txtHTTPPort.TabIndex = 1
		Me.lblDataPort.Location = New System.Drawing.Point(12, 71)
		Me.lblDataPort.Name = "lblDataPort"
		Me.lblDataPort.Size = New System.Drawing.Size(120, 20)
		Me.lblDataPort.Text = "Data port:"
		Me.txtDataPort.Location = New System.Drawing.Point(140, 68)
		Me.txtDataPort.Name = "txtDataPort"
		Me.txtDataPort.Size = New System.Drawing.Size(60, 20)
		Me.txtDataPort.TabIndex = 2
		Me.lblStatus.Location = New System.Drawing.Point(12, 99)
		Me.lblStatus.Name = "lblStatus"
		Me.lblStatus.Size = New System.Drawing.Size(330, 20)
		Me.lblStatus.Text = "Searching for CTG-2A - - -"
		Me.cmdConnect.Enabled = False
		Me.cmdConnect.Location = New System.Drawing.Point(12, 127)
		Me.cmdConnect.Name = "cmdConnect"
		Me.cmdConnect.Size = New System.Drawing.Size(100, 25)
		Me.cmdConnect.TabIndex = 3
		Me.cmdConnect.Text = "Connect"
		Me.cmdOffline.Location = New System.Drawing.Point(126, 127)
		Me.cmdOffline.Name = "cmdOffline"
		Me.cmdOffline.Size = New System.Drawing.Size(100, 25)
		Me.cmdOffline.TabIndex = 4
		Me.cmdOffline.Text = "Off Line"
		Me.cmdNetworkCard.Location = New System.Drawing.Point(240, 127)
		Me.cmdNetworkCard.Name = "cmdNetworkCard"
		Me.cmdNetworkCard.Size = New System.Drawing.Size(100, 25)
		Me.cmdNetworkCard.TabIndex = 5
		Me.cmdNetworkCard.Text = "Network Card"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		' Height left over: Mono takes the caption's height from a form without a control box.
		Me.ClientSize = New System.Drawing.Size(354, 192)
		Me.Controls.Add(Me.lblMAC)
		Me.Controls.Add(Me.txtMAC)
		Me.Controls.Add(Me.lblHTTPPort)
		Me.Controls.Add(Me.txtHTTPPort)
		Me.Controls.Add(Me.lblDataPort)
		Me.Controls.Add(Me.txtDataPort)
		Me.Controls.Add(Me.lblStatus)
		Me.Controls.Add(Me.cmdConnect)
		Me.Controls.Add(Me.cmdOffline)
		Me.Controls.Add(Me.cmdNetworkCard)
		Me.ControlBox = False
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.Name = "frmDiscover"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Connect to CTG-2A"
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region
End Class
