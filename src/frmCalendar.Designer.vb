<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmCalendar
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
	Public WithEvents lblYear As System.Windows.Forms.Label
	Public WithEvents lstDays As System.Windows.Forms.ListBox
	Public WithEvents cmdClose As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.lblYear = New System.Windows.Forms.Label()
		Me.lstDays = New System.Windows.Forms.ListBox()
		Me.cmdClose = New System.Windows.Forms.Button()
		Me.SuspendLayout()
		'
		'lblYear
		'
		Me.lblYear.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblYear.Location = New System.Drawing.Point(48, 8)
		Me.lblYear.Name = "lblYear"
		Me.lblYear.Size = New System.Drawing.Size(249, 25)
		Me.lblYear.TabIndex = 1
		Me.lblYear.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lstDays
		'
		Me.lstDays.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lstDays.IntegralHeight = False
		Me.lstDays.Location = New System.Drawing.Point(8, 40)
		Me.lstDays.Name = "lstDays"
		Me.lstDays.Size = New System.Drawing.Size(329, 393)
		Me.lstDays.TabIndex = 3
		'
		'cmdClose
		'
		Me.cmdClose.Location = New System.Drawing.Point(272, 441)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.Size = New System.Drawing.Size(65, 25)
		Me.cmdClose.TabIndex = 4
		Me.cmdClose.Text = "Close"
		Me.cmdClose.UseVisualStyleBackColor = True
		'
		'frmCalendar
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(345, 474)
		Me.Controls.Add(Me.lblYear)
		Me.Controls.Add(Me.lstDays)
		Me.Controls.Add(Me.cmdClose)
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmCalendar"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Calendar"
		Me.ResumeLayout(False)

	End Sub
#End Region
End Class
