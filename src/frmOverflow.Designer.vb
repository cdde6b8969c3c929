<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmOverflow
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
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public WithEvents mnuFileClose As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents cmdConvert2 As System.Windows.Forms.Button
    Public WithEvents cmdCancel As System.Windows.Forms.Button
    Public WithEvents cmdConvert As System.Windows.Forms.Button
    Public WithEvents cmdProceed As System.Windows.Forms.Button
    Public WithEvents lblConvert2 As System.Windows.Forms.Label
    Public WithEvents lblCancel As System.Windows.Forms.Label
    Public WithEvents lblConvert As System.Windows.Forms.Label
    Public WithEvents lblDescription As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOverflow))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdConvert2 = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdConvert = New System.Windows.Forms.Button()
        Me.cmdProceed = New System.Windows.Forms.Button()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InstructionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblConvert2 = New System.Windows.Forms.Label()
        Me.lblCancel = New System.Windows.Forms.Label()
        Me.lblConvert = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdConvert2
        '
        Me.cmdConvert2.BackColor = System.Drawing.SystemColors.Control
        Me.cmdConvert2.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdConvert2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConvert2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdConvert2.Location = New System.Drawing.Point(168, 160)
        Me.cmdConvert2.Name = "cmdConvert2"
        Me.cmdConvert2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdConvert2.Size = New System.Drawing.Size(81, 25)
        Me.cmdConvert2.TabIndex = 2
        Me.cmdConvert2.Text = "11K"
        Me.ToolTip1.SetToolTip(Me.cmdConvert2, "Reduce wave file size and quality to 11025 samples per second")
        Me.cmdConvert2.UseVisualStyleBackColor = False
        '
        'cmdCancel
        '
        Me.cmdCancel.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCancel.Location = New System.Drawing.Point(168, 224)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCancel.Size = New System.Drawing.Size(81, 25)
        Me.cmdCancel.TabIndex = 3
        Me.cmdCancel.Text = "Cancel"
        Me.ToolTip1.SetToolTip(Me.cmdCancel, "Do not send wave file to CTG-2A and close this screen")
        Me.cmdCancel.UseVisualStyleBackColor = False
        '
        'cmdConvert
        '
        Me.cmdConvert.BackColor = System.Drawing.SystemColors.Control
        Me.cmdConvert.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdConvert.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdConvert.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdConvert.Location = New System.Drawing.Point(168, 104)
        Me.cmdConvert.Name = "cmdConvert"
        Me.cmdConvert.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdConvert.Size = New System.Drawing.Size(81, 25)
        Me.cmdConvert.TabIndex = 1
        Me.cmdConvert.Text = "22K"
        Me.ToolTip1.SetToolTip(Me.cmdConvert, "Reduce wave file size and quality to 22050 samples per second")
        Me.cmdConvert.UseVisualStyleBackColor = False
        '
        'cmdProceed
        '
        Me.cmdProceed.BackColor = System.Drawing.SystemColors.Control
        Me.cmdProceed.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdProceed.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProceed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdProceed.Location = New System.Drawing.Point(168, 48)
        Me.cmdProceed.Name = "cmdProceed"
        Me.cmdProceed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdProceed.Size = New System.Drawing.Size(81, 25)
        Me.cmdProceed.TabIndex = 0
        Me.cmdProceed.Text = "Proceed"
        Me.ToolTip1.SetToolTip(Me.cmdProceed, "Send wave file to CTG-2A as is")
        Me.cmdProceed.UseVisualStyleBackColor = False
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.HelpToolStripMenuItem})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(284, 24)
        Me.MainMenu1.TabIndex = 8
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileClose, Me.mnuFileExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuFileClose
        '
        Me.mnuFileClose.Name = "mnuFileClose"
        Me.mnuFileClose.Size = New System.Drawing.Size(103, 22)
        Me.mnuFileClose.Text = "&Close"
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Size = New System.Drawing.Size(103, 22)
        Me.mnuFileExit.Text = "&Exit"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem, Me.InstructionsToolStripMenuItem, Me.ProductManualToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'InstructionsToolStripMenuItem
        '
        Me.InstructionsToolStripMenuItem.Name = "InstructionsToolStripMenuItem"
        Me.InstructionsToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.InstructionsToolStripMenuItem.Text = "&Instructions"
        '
        'ProductManualToolStripMenuItem
        '
        Me.ProductManualToolStripMenuItem.Name = "ProductManualToolStripMenuItem"
        Me.ProductManualToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ProductManualToolStripMenuItem.Text = "Product &Manual"
        '
        'lblConvert2
        '
        Me.lblConvert2.BackColor = System.Drawing.SystemColors.Control
        Me.lblConvert2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblConvert2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConvert2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblConvert2.Location = New System.Drawing.Point(12, 152)
        Me.lblConvert2.Name = "lblConvert2"
        Me.lblConvert2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblConvert2.Size = New System.Drawing.Size(150, 54)
        Me.lblConvert2.TabIndex = 7
        Me.lblConvert2.Text = "This is a line"
        '
        'lblCancel
        '
        Me.lblCancel.BackColor = System.Drawing.SystemColors.Control
        Me.lblCancel.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblCancel.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCancel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCancel.Location = New System.Drawing.Point(12, 224)
        Me.lblCancel.Name = "lblCancel"
        Me.lblCancel.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblCancel.Size = New System.Drawing.Size(150, 53)
        Me.lblCancel.TabIndex = 6
        Me.lblCancel.Text = "Cancel this operation and return to the main screen"
        '
        'lblConvert
        '
        Me.lblConvert.BackColor = System.Drawing.SystemColors.Control
        Me.lblConvert.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblConvert.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblConvert.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblConvert.Location = New System.Drawing.Point(12, 96)
        Me.lblConvert.Name = "lblConvert"
        Me.lblConvert.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblConvert.Size = New System.Drawing.Size(150, 50)
        Me.lblConvert.TabIndex = 5
        Me.lblConvert.Text = "This is a line"
        '
        'lblDescription
        '
        Me.lblDescription.BackColor = System.Drawing.SystemColors.Control
        Me.lblDescription.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDescription.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDescription.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDescription.Location = New System.Drawing.Point(12, 42)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDescription.Size = New System.Drawing.Size(150, 51)
        Me.lblDescription.TabIndex = 4
        Me.lblDescription.Text = "This is a line"
        '
        'frmOverflow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(284, 295)
        Me.Controls.Add(Me.cmdConvert2)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdConvert)
        Me.Controls.Add(Me.cmdProceed)
        Me.Controls.Add(Me.lblConvert2)
        Me.Controls.Add(Me.lblCancel)
        Me.Controls.Add(Me.lblConvert)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(11, 30)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOverflow"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Overflow"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
    Friend WithEvents HelpToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents InstructionsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProductManualToolStripMenuItem As ToolStripMenuItem
End Class
