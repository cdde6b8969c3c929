<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPIC32Update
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
	Public WithEvents lblUnit As System.Windows.Forms.Label
	Public WithEvents lblServer As System.Windows.Forms.Label
	Public WithEvents lblStatus As System.Windows.Forms.Label
	Public WithEvents cmdUpdate As System.Windows.Forms.Button
	Public WithEvents cmdClose As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblUnit = New System.Windows.Forms.Label
		Me.lblServer = New System.Windows.Forms.Label
		Me.lblStatus = New System.Windows.Forms.Label
		Me.cmdUpdate = New System.Windows.Forms.Button
		Me.cmdClose = New System.Windows.Forms.Button
		Me.SuspendLayout()
		Me.lblUnit.Location = New System.Drawing.Point(12, 12)
		Me.lblUnit.Name = "lblUnit"
		Me.lblUnit.Size = New System.Drawing.Size(330, 20)
		Me.lblUnit.Text = "CTG-2A firmware version:"
		Me.lblServer.Location = New System.Drawing.Point(12, 36)
		Me.lblServer.Name = "lblServer"
		Me.lblServer.Size = New System.Drawing.Size(330, 20)
		Me.lblServer.Text = "Available firmware version:"
		Me.lblStatus.Location = New System.Drawing.Point(12, 60)
		Me.lblStatus.Name = "lblStatus"
		Me.lblStatus.Size = New System.Drawing.Size(330, 32)
		Me.lblStatus.Text = "Checking for firmware updates..."
		Me.cmdUpdate.Enabled = False
		Me.cmdUpdate.Location = New System.Drawing.Point(12, 98)
		Me.cmdUpdate.Name = "cmdUpdate"
		Me.cmdUpdate.Size = New System.Drawing.Size(75, 25)
		Me.cmdUpdate.TabIndex = 0
		Me.cmdUpdate.Text = "Update"
		Me.cmdClose.Location = New System.Drawing.Point(267, 98)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.Size = New System.Drawing.Size(75, 25)
		Me.cmdClose.TabIndex = 1
		Me.cmdClose.Text = "Close"
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(354, 135)
		Me.Controls.Add(Me.lblUnit)
		Me.Controls.Add(Me.lblServer)
		Me.Controls.Add(Me.lblStatus)
		Me.Controls.Add(Me.cmdUpdate)
		Me.Controls.Add(Me.cmdClose)
		Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
		Me.MaximizeBox = False
		Me.Name = "frmPIC32Update"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Firmware Download"
		Me.ResumeLayout(False)
		Me.PerformLayout()
	End Sub
#End Region
End Class
