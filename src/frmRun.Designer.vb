<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRun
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
	Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelpHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents chkRelayOn As System.Windows.Forms.CheckBox
	Public WithEvents chkDisable As System.Windows.Forms.CheckBox
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents cmbSchedules As System.Windows.Forms.ComboBox
	Public WithEvents cmdStart As System.Windows.Forms.Button
	Public WithEvents lblSchedule As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
Me.components = New System.ComponentModel.Container()
Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRun))
Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
Me.mnuFileClose = New System.Windows.Forms.ToolStripMenuItem()
Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
Me.mnuHelpHelp = New System.Windows.Forms.ToolStripMenuItem()
Me.ProductManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
Me.chkRelayOn = New System.Windows.Forms.CheckBox()
Me.chkDisable = New System.Windows.Forms.CheckBox()
Me.cmdClose = New System.Windows.Forms.Button()
Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
Me.cmbSchedules = New System.Windows.Forms.ComboBox()
Me.cmdStart = New System.Windows.Forms.Button()
Me.lblSchedule = New System.Windows.Forms.Label()
Me.MainMenu1.SuspendLayout()
Me.SuspendLayout()
'
'MainMenu1
'
Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuHelp})
Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
Me.MainMenu1.Name = "MainMenu1"
Me.MainMenu1.Size = New System.Drawing.Size(214, 24)
Me.MainMenu1.TabIndex = 6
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
'chkRelayOn
'
Me.chkRelayOn.BackColor = System.Drawing.SystemColors.Control
Me.chkRelayOn.Cursor = System.Windows.Forms.Cursors.Default
Me.chkRelayOn.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.chkRelayOn.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkRelayOn.Location = New System.Drawing.Point(121, 93)
Me.chkRelayOn.Name = "chkRelayOn"
Me.chkRelayOn.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkRelayOn.Size = New System.Drawing.Size(81, 54)
Me.chkRelayOn.TabIndex = 5
Me.chkRelayOn.Text = "Aux Relay On"
Me.chkRelayOn.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
Me.chkRelayOn.UseVisualStyleBackColor = False
'
'chkDisable
'
Me.chkDisable.BackColor = System.Drawing.SystemColors.Control
Me.chkDisable.Cursor = System.Windows.Forms.Cursors.Default
Me.chkDisable.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.chkDisable.ForeColor = System.Drawing.SystemColors.ControlText
Me.chkDisable.Location = New System.Drawing.Point(22, 104)
Me.chkDisable.Name = "chkDisable"
Me.chkDisable.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.chkDisable.Size = New System.Drawing.Size(77, 33)
Me.chkDisable.TabIndex = 4
Me.chkDisable.Text = "System Disabled"
Me.chkDisable.UseVisualStyleBackColor = False
'
'cmdClose
'
Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdClose.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdClose.Location = New System.Drawing.Point(121, 152)
Me.cmdClose.Name = "cmdClose"
Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdClose.Size = New System.Drawing.Size(81, 25)
Me.cmdClose.TabIndex = 2
Me.cmdClose.Text = "Close"
Me.cmdClose.UseVisualStyleBackColor = False
'
'Timer1
'
Me.Timer1.Interval = 1000
'
'cmbSchedules
'
Me.cmbSchedules.BackColor = System.Drawing.SystemColors.Window
Me.cmbSchedules.Cursor = System.Windows.Forms.Cursors.Default
Me.cmbSchedules.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
Me.cmbSchedules.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmbSchedules.ForeColor = System.Drawing.SystemColors.WindowText
Me.cmbSchedules.Location = New System.Drawing.Point(12, 64)
Me.cmbSchedules.Name = "cmbSchedules"
Me.cmbSchedules.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmbSchedules.Size = New System.Drawing.Size(190, 22)
Me.cmbSchedules.TabIndex = 0
'
'cmdStart
'
Me.cmdStart.BackColor = System.Drawing.SystemColors.Control
Me.cmdStart.Cursor = System.Windows.Forms.Cursors.Default
Me.cmdStart.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.cmdStart.ForeColor = System.Drawing.SystemColors.ControlText
Me.cmdStart.Location = New System.Drawing.Point(12, 152)
Me.cmdStart.Name = "cmdStart"
Me.cmdStart.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.cmdStart.Size = New System.Drawing.Size(77, 25)
Me.cmdStart.TabIndex = 1
Me.cmdStart.Text = "Start"
Me.cmdStart.UseVisualStyleBackColor = False
'
'lblSchedule
'
Me.lblSchedule.BackColor = System.Drawing.SystemColors.Control
Me.lblSchedule.Cursor = System.Windows.Forms.Cursors.Default
Me.lblSchedule.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.lblSchedule.ForeColor = System.Drawing.SystemColors.ControlText
Me.lblSchedule.Location = New System.Drawing.Point(30, 40)
Me.lblSchedule.Name = "lblSchedule"
Me.lblSchedule.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.lblSchedule.Size = New System.Drawing.Size(153, 17)
Me.lblSchedule.TabIndex = 3
Me.lblSchedule.Text = "Select a Schedule"
Me.lblSchedule.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
'
'frmRun
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.BackColor = System.Drawing.SystemColors.Control
Me.ClientSize = New System.Drawing.Size(214, 197)
Me.Controls.Add(Me.chkRelayOn)
Me.Controls.Add(Me.chkDisable)
Me.Controls.Add(Me.cmdClose)
Me.Controls.Add(Me.cmbSchedules)
Me.Controls.Add(Me.cmdStart)
Me.Controls.Add(Me.lblSchedule)
Me.Controls.Add(Me.MainMenu1)
Me.Cursor = System.Windows.Forms.Cursors.Default
Me.Font = New System.Drawing.Font("Arial", 8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
Me.Location = New System.Drawing.Point(4, 42)
Me.MaximizeBox = False
Me.Name = "frmRun"
Me.RightToLeft = System.Windows.Forms.RightToLeft.No
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.Text = "Run"
Me.MainMenu1.ResumeLayout(False)
Me.MainMenu1.PerformLayout()
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
	Friend WithEvents ProductManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
#End Region 
End Class
