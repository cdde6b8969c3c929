<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConflicts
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
	Public WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuBar1 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuFilePrint As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFilePrintdata As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuBar2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuFileClose As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelpHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents cmdAbort As System.Windows.Forms.Button
	Public dlgFileSaveSave As System.Windows.Forms.SaveFileDialog
	Public dlgPrintSelectPrint As System.Windows.Forms.PrintDialog
	Public WithEvents lstConflicts As System.Windows.Forms.ListBox
	Public WithEvents cmbSchedules As System.Windows.Forms.ComboBox
	Public WithEvents cmdReview As System.Windows.Forms.Button
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents lblStatus As System.Windows.Forms.Label
	Public WithEvents lblSelect As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConflicts))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdAbort = New System.Windows.Forms.Button()
        Me.lstConflicts = New System.Windows.Forms.ListBox()
        Me.cmbSchedules = New System.Windows.Forms.ComboBox()
        Me.cmdReview = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBar1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFilePrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFilePrintdata = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBar2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.dlgFileSaveSave = New System.Windows.Forms.SaveFileDialog()
        Me.dlgPrintSelectPrint = New System.Windows.Forms.PrintDialog()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblSelect = New System.Windows.Forms.Label()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
        Me.TimerScreenCapture = New System.Windows.Forms.Timer(Me.components)
        Me.MainMenu1.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdAbort
        '
        Me.cmdAbort.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAbort.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAbort.Enabled = False
        Me.cmdAbort.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAbort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAbort.Location = New System.Drawing.Point(288, 288)
        Me.cmdAbort.Name = "cmdAbort"
        Me.cmdAbort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAbort.Size = New System.Drawing.Size(73, 25)
        Me.cmdAbort.TabIndex = 2
        Me.cmdAbort.Text = "Stop"
        Me.ToolTip1.SetToolTip(Me.cmdAbort, "Stop search")
        Me.cmdAbort.UseVisualStyleBackColor = False
        '
        'lstConflicts
        '
        Me.lstConflicts.BackColor = System.Drawing.SystemColors.Window
        Me.lstConflicts.Cursor = System.Windows.Forms.Cursors.Default
        Me.lstConflicts.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstConflicts.ForeColor = System.Drawing.SystemColors.WindowText
        Me.lstConflicts.ItemHeight = 14
        Me.lstConflicts.Location = New System.Drawing.Point(16, 64)
        Me.lstConflicts.Name = "lstConflicts"
        Me.lstConflicts.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lstConflicts.Size = New System.Drawing.Size(641, 186)
        Me.lstConflicts.TabIndex = 6
        Me.lstConflicts.TabStop = False
        Me.ToolTip1.SetToolTip(Me.lstConflicts, "List of conflicting events")
        '
        'cmbSchedules
        '
        Me.cmbSchedules.BackColor = System.Drawing.SystemColors.Window
        Me.cmbSchedules.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbSchedules.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSchedules.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSchedules.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbSchedules.Location = New System.Drawing.Point(32, 290)
        Me.cmbSchedules.Name = "cmbSchedules"
        Me.cmbSchedules.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbSchedules.Size = New System.Drawing.Size(161, 22)
        Me.cmbSchedules.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cmbSchedules, "List of all available schedules")
        '
        'cmdReview
        '
        Me.cmdReview.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReview.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReview.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReview.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReview.Location = New System.Drawing.Point(208, 288)
        Me.cmdReview.Name = "cmdReview"
        Me.cmdReview.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReview.Size = New System.Drawing.Size(73, 25)
        Me.cmdReview.TabIndex = 1
        Me.cmdReview.Text = "Review"
        Me.ToolTip1.SetToolTip(Me.cmdReview, "Start search")
        Me.cmdReview.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(584, 288)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(73, 25)
        Me.cmdClose.TabIndex = 3
        Me.cmdClose.Text = "Close"
        Me.ToolTip1.SetToolTip(Me.cmdClose, "Close this screen")
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(672, 24)
        Me.MainMenu1.TabIndex = 7
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileSave, Me.mnuBar1, Me.mnuFilePrint, Me.mnuFilePrintdata, Me.mnuBar2, Me.mnuFileClose})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Name = "mnuFileSave"
        Me.mnuFileSave.Size = New System.Drawing.Size(126, 22)
        Me.mnuFileSave.Text = "&Save As"
        '
        'mnuBar1
        '
        Me.mnuBar1.Name = "mnuBar1"
        Me.mnuBar1.Size = New System.Drawing.Size(123, 6)
        '
        'mnuFilePrint
        '
        Me.mnuFilePrint.Name = "mnuFilePrint"
        Me.mnuFilePrint.Size = New System.Drawing.Size(126, 22)
        Me.mnuFilePrint.Text = "&Print"
        '
        'mnuFilePrintdata
        '
        Me.mnuFilePrintdata.Name = "mnuFilePrintdata"
        Me.mnuFilePrintdata.Size = New System.Drawing.Size(126, 22)
        Me.mnuFilePrintdata.Text = "Print &Data"
        '
        'mnuBar2
        '
        Me.mnuBar2.Name = "mnuBar2"
        Me.mnuBar2.Size = New System.Drawing.Size(123, 6)
        '
        'mnuFileClose
        '
        Me.mnuFileClose.Name = "mnuFileClose"
        Me.mnuFileClose.Size = New System.Drawing.Size(126, 22)
        Me.mnuFileClose.Text = "&Close"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpAbout, Me.mnuHelpHelp, Me.ProductManualToolStripMenuItem})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
        Me.mnuHelp.Text = "&Help"
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Size = New System.Drawing.Size(159, 22)
        Me.mnuHelpAbout.Text = "&About"
        '
        'mnuHelpHelp
        '
        Me.mnuHelpHelp.Name = "mnuHelpHelp"
        Me.mnuHelpHelp.Size = New System.Drawing.Size(159, 22)
        Me.mnuHelpHelp.Text = "&Instructions"
        '
        'ProductManualToolStripMenuItem
        '
        Me.ProductManualToolStripMenuItem.Name = "ProductManualToolStripMenuItem"
        Me.ProductManualToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.ProductManualToolStripMenuItem.Text = "Product &Manual"
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.SystemColors.Control
        Me.lblStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatus.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatus.Location = New System.Drawing.Point(16, 32)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatus.Size = New System.Drawing.Size(641, 25)
        Me.lblStatus.TabIndex = 5
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblSelect
        '
        Me.lblSelect.BackColor = System.Drawing.SystemColors.Control
        Me.lblSelect.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSelect.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSelect.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSelect.Location = New System.Drawing.Point(32, 272)
        Me.lblSelect.Name = "lblSelect"
        Me.lblSelect.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSelect.Size = New System.Drawing.Size(161, 17)
        Me.lblSelect.TabIndex = 4
        Me.lblSelect.Text = "Select a schedule"
        Me.lblSelect.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'TimerScreenCapture
        '
        Me.TimerScreenCapture.Interval = 500
        '
        'frmConflicts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(672, 344)
        Me.Controls.Add(Me.cmdAbort)
        Me.Controls.Add(Me.lstConflicts)
        Me.Controls.Add(Me.cmbSchedules)
        Me.Controls.Add(Me.cmdReview)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.lblSelect)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 42)
        Me.MaximizeBox = False
        Me.Name = "frmConflicts"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Conflicts"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
    Friend WithEvents ProductManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimerScreenCapture As System.Windows.Forms.Timer
#End Region
End Class
