<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNetworkSettings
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
	Public WithEvents lblHost As System.Windows.Forms.Label
	Public WithEvents txtHost As System.Windows.Forms.TextBox
	Public WithEvents lblIP As System.Windows.Forms.Label
	Public WithEvents txtIP As System.Windows.Forms.TextBox
	Public WithEvents lblMask As System.Windows.Forms.Label
	Public WithEvents txtMask As System.Windows.Forms.TextBox
	Public WithEvents lblGateway As System.Windows.Forms.Label
	Public WithEvents txtGateway As System.Windows.Forms.TextBox
	Public WithEvents lblDNS1 As System.Windows.Forms.Label
	Public WithEvents txtDNS1 As System.Windows.Forms.TextBox
	Public WithEvents lblDNS2 As System.Windows.Forms.Label
	Public WithEvents txtDNS2 As System.Windows.Forms.TextBox
	Public WithEvents chkDHCP As System.Windows.Forms.CheckBox
	Public WithEvents lblStatus As System.Windows.Forms.Label
	Public WithEvents cmdApply As System.Windows.Forms.Button
	Public WithEvents cmdClose As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblHost = New System.Windows.Forms.Label
		Me.txtHost = New System.Windows.Forms.TextBox
		Me.lblIP = New System.Windows.Forms.Label
		Me.txtIP = New System.Windows.Forms.TextBox
		Me.lblMask = New System.Windows.Forms.Label
		Me.txtMask = New System.Windows.Forms.TextBox
		Me.lblGateway = New System.Windows.Forms.Label
		Me.txtGateway = New System.Windows.Forms.TextBox
		Me.lblDNS1 = New System.Windows.Forms.Label
		Me.txtDNS1 = New System.Windows.Forms.TextBox
		Me.lblDNS2 = New System.Windows.Forms.Label
		Me.txtDNS2 = New System.Windows.Forms.TextBox
		Me.chkDHCP = New System.Windows.Forms.CheckBox
		Me.lblStatus = New System.Windows.Forms.Label
		Me.cmdApply = New System.Windows.Forms.Button
		Me.cmdClose = New System.Windows.Forms.Button
		Me.SuspendLayout()
		Me.lblHost.Location = New System.Drawing.Point(12, 15)
		Me.lblHost.Name = "lblHost"
		Me.lblHost.Size = New System.Drawing.Size(100, 20)
		Me.lblHost.Text = "Host name:"
		Me.txtHost.Location = New System.Drawing.Point(120, 12)
		Me.txtHost.Name = "txtHost"
		Me.txtHost.Size = New System.Drawing.Size(160, 20)
		Me.txtHost.TabIndex = 0
		Me.lblIP.Location = New System.Drawing.Point(12, 43)
		Me.lblIP.Name = "lblIP"
		Me.lblIP.Size = New System.Drawing.Size(100, 20)
		Me.lblIP.Text = "IP address:"
		Me.txtIP.Location = New System.Drawing.Point(120, 40)
		Me.txtIP.Name = "txtIP"
		Me.txtIP.Size = New System.Drawing.Size(160, 20)
		Me.txtIP.TabIndex = 1
		Me.lblMask.Location = New System.Drawing.Point(12, 71)
		Me.lblMask.Name = "lblMask"
		Me.lblMask.Size = New System.Drawing.Size(100, 20)
		Me.lblMask.Text = "Subnet mask:"
		Me.txtMask.Location = New System.Drawing.Point(120, 68)
		Me.txtMask.Name = "txtMask"
		Me.txtMask.Size = New System.Drawing.Size(160, 20)
		Me.txtMask.TabIndex = 2
		Me.lblGateway.Location = New System.Drawing.Point(12, 99)
		Me.lblGateway.Name = "lblGateway"
		Me.lblGateway.Size = New System.Drawing.Size(100, 20)
		Me.lblGateway.Text = "Gateway:"
		Me.txtGateway.Location = New System.Drawing.Point(120, 96)
		Me.txtGateway.Name = "txtGateway"
		Me.txtGateway.Size = New System.Drawing.Size(160, 20)
		Me.txtGateway.TabIndex = 3
		Me.lblDNS1.Location = New System.Drawing.Point(12, 127)
		Me.lblDNS1.Name = "lblDNS1"
		Me.lblDNS1.Size = New System.Drawing.Size(100, 20)
		Me.lblDNS1.Text = "Primary DNS:"
		Me.txtDNS1.Location = New System.Drawing.Point(120, 124)
		Me.txtDNS1.Name = "txtDNS1"
		Me.txtDNS1.Size = New System.Drawing.Size(160, 20)
		Me.txtDNS1.TabIndex = 4
		Me.lblDNS2.Location = New System.Drawing.Point(12, 155)
		Me.lblDNS2.Name = "lblDNS2"
		Me.lblDNS2.Size = New System.Drawing.Size(100, 20)
		Me.lblDNS2.Text = "Secondary DNS:"
		Me.txtDNS2.Location = New System.Drawing.Point(120, 152)
		Me.txtDNS2.Name = "txtDNS2"
		Me.txtDNS2.Size = New System.Drawing.Size(160, 20)
		Me.txtDNS2.TabIndex = 5
		Me.chkDHCP.Location = New System.Drawing.Point(120, 180)
		Me.chkDHCP.Name = "chkDHCP"
		Me.chkDHCP.Size = New System.Drawing.Size(160, 20)
		Me.chkDHCP.TabIndex = 6
		Me.chkDHCP.Text = "DHCP"
		Me.lblStatus.Location = New System.Drawing.Point(12, 208)
		Me.lblStatus.Name = "lblStatus"
		Me.lblStatus.Size = New System.Drawing.Size(268, 20)
		Me.lblStatus.Text = "Reading network settings - - -"
		Me.cmdApply.Enabled = False
		Me.cmdApply.Location = New System.Drawing.Point(12, 236)
		Me.cmdApply.Name = "cmdApply"
		Me.cmdApply.Size = New System.Drawing.Size(75, 25)
		Me.cmdApply.TabIndex = 7
		Me.cmdApply.Text = "Apply"
		Me.cmdClose.Location = New System.Drawing.Point(205, 236)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.Size = New System.Drawing.Size(75, 25)
		Me.cmdClose.TabIndex = 8
		Me.cmdClose.Text = "Close"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(292, 273)
		Me.Controls.Add(Me.lblHost)
		Me.Controls.Add(Me.txtHost)
		Me.Controls.Add(Me.lblIP)
		Me.Controls.Add(Me.txtIP)
		Me.Controls.Add(Me.lblMask)
		Me.Controls.Add(Me.txtMask)
		Me.Controls.Add(Me.lblGateway)
		Me.Controls.Add(Me.txtGateway)
		Me.Controls.Add(Me.lblDNS1)
		Me.Controls.Add(Me.txtDNS1)
		Me.Controls.Add(Me.lblDNS2)
		Me.Controls.Add(Me.txtDNS2)
		Me.Controls.Add(Me.chkDHCP)
		Me.Controls.Add(Me.lblStatus)
		Me.Controls.Add(Me.cmdApply)
		Me.Controls.Add(Me.cmdClose)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.Name = "frmNetworkSettings"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Network Settings"
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region
End Class
