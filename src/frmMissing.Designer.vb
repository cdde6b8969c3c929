<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmMissing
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
	Public WithEvents lblMissing As System.Windows.Forms.Label
	Public WithEvents lstMissing As System.Windows.Forms.ListBox
	Public WithEvents cmdClose As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblMissing = New System.Windows.Forms.Label()
		Me.lstMissing = New System.Windows.Forms.ListBox()
		Me.cmdClose = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'lblMissing
		'
		Me.lblMissing.Location = New System.Drawing.Point(8, 8)
		Me.lblMissing.Name = "lblMissing"
		Me.lblMissing.Size = New System.Drawing.Size(297, 17)
		Me.lblMissing.TabIndex = 0
		Me.lblMissing.Text = "Wave files not in the CTG-2A:"
		'
		'lstMissing
		'
		Me.lstMissing.IntegralHeight = False
		Me.lstMissing.Location = New System.Drawing.Point(8, 28)
		Me.lstMissing.Name = "lstMissing"
		Me.lstMissing.Size = New System.Drawing.Size(297, 177)
		Me.lstMissing.TabIndex = 1
		'
		'cmdClose
		'
		Me.cmdClose.Location = New System.Drawing.Point(240, 213)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.Size = New System.Drawing.Size(65, 25)
		Me.cmdClose.TabIndex = 2
		Me.cmdClose.Text = "Close"
		Me.cmdClose.UseVisualStyleBackColor = True
		'
		'frmMissing
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(313, 246)
		Me.Controls.Add(Me.lblMissing)
		Me.Controls.Add(Me.lstMissing)
		Me.Controls.Add(Me.cmdClose)
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmMissing"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Missing Wave Files"
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
