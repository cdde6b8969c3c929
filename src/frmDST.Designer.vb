<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDST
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
	Public WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuBar1 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuFileClose As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelpHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents cmdUpload As System.Windows.Forms.Button
	Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _StatusBar1_Panel2 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _StatusBar1_Panel3 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
	Public WithEvents cmdApply As System.Windows.Forms.Button
	Public WithEvents cmbSundayStop As System.Windows.Forms.ComboBox
	Public WithEvents cmbMonthStop As System.Windows.Forms.ComboBox
	Public WithEvents lblSundaytStop As System.Windows.Forms.Label
	Public WithEvents lblMonthStop As System.Windows.Forms.Label
	Public WithEvents frmEnd As System.Windows.Forms.GroupBox
	Public WithEvents cmbSundayStart As System.Windows.Forms.ComboBox
	Public WithEvents cmbMonthStart As System.Windows.Forms.ComboBox
	Public WithEvents lblSundatStart As System.Windows.Forms.Label
	Public WithEvents lblMonthStart As System.Windows.Forms.Label
	Public WithEvents frmStart As System.Windows.Forms.GroupBox
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents lblStatus As System.Windows.Forms.Label
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDST))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.cmdUpload = New System.Windows.Forms.Button()
		Me.cmdApply = New System.Windows.Forms.Button()
		Me.cmbSundayStop = New System.Windows.Forms.ComboBox()
		Me.cmbMonthStop = New System.Windows.Forms.ComboBox()
		Me.cmbSundayStart = New System.Windows.Forms.ComboBox()
		Me.cmbMonthStart = New System.Windows.Forms.ComboBox()
		Me.cmdClose = New System.Windows.Forms.Button()
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
		Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuBar1 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuFileClose = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelpHelp = New System.Windows.Forms.ToolStripMenuItem()
		Me.ProductManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
		Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
		Me._StatusBar1_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
		Me._StatusBar1_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.frmEnd = New System.Windows.Forms.GroupBox()
		Me.lblSundaytStop = New System.Windows.Forms.Label()
		Me.lblMonthStop = New System.Windows.Forms.Label()
		Me.frmStart = New System.Windows.Forms.GroupBox()
		Me.lblSundatStart = New System.Windows.Forms.Label()
		Me.lblMonthStart = New System.Windows.Forms.Label()
		Me.lblStatus = New System.Windows.Forms.Label()
		Me.MainMenu1.SuspendLayout()
		Me.StatusBar1.SuspendLayout()
		Me.frmEnd.SuspendLayout()
		Me.frmStart.SuspendLayout()
		Me.SuspendLayout()
		'
		'cmdUpload
		'
		Me.cmdUpload.BackColor = System.Drawing.SystemColors.Control
		Me.cmdUpload.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdUpload.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdUpload.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdUpload.Location = New System.Drawing.Point(104, 176)
		Me.cmdUpload.Name = "cmdUpload"
		Me.cmdUpload.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdUpload.Size = New System.Drawing.Size(65, 25)
		Me.cmdUpload.TabIndex = 5
		Me.cmdUpload.Text = "Upload"
		Me.ToolTip1.SetToolTip(Me.cmdUpload, "Send data to CTG-2A")
		Me.cmdUpload.UseVisualStyleBackColor = False
		'
		'cmdApply
		'
		Me.cmdApply.BackColor = System.Drawing.SystemColors.Control
		Me.cmdApply.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdApply.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdApply.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdApply.Location = New System.Drawing.Point(24, 176)
		Me.cmdApply.Name = "cmdApply"
		Me.cmdApply.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdApply.Size = New System.Drawing.Size(65, 25)
		Me.cmdApply.TabIndex = 4
		Me.cmdApply.Text = "Save"
		Me.ToolTip1.SetToolTip(Me.cmdApply, "Save data to system file")
		Me.cmdApply.UseVisualStyleBackColor = False
		'
		'cmbSundayStop
		'
		Me.cmbSundayStop.BackColor = System.Drawing.SystemColors.Window
		Me.cmbSundayStop.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbSundayStop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbSundayStop.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbSundayStop.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbSundayStop.Location = New System.Drawing.Point(136, 56)
		Me.cmbSundayStop.Name = "cmbSundayStop"
		Me.cmbSundayStop.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbSundayStop.Size = New System.Drawing.Size(65, 22)
		Me.cmbSundayStop.TabIndex = 3
		Me.ToolTip1.SetToolTip(Me.cmbSundayStop, "Ending Sunday of month for Daylight Saving Time")
		'
		'cmbMonthStop
		'
		Me.cmbMonthStop.BackColor = System.Drawing.SystemColors.Window
		Me.cmbMonthStop.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbMonthStop.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbMonthStop.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbMonthStop.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbMonthStop.Location = New System.Drawing.Point(24, 56)
		Me.cmbMonthStop.Name = "cmbMonthStop"
		Me.cmbMonthStop.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbMonthStop.Size = New System.Drawing.Size(81, 22)
		Me.cmbMonthStop.TabIndex = 2
		Me.ToolTip1.SetToolTip(Me.cmbMonthStop, "Ending month for Daylight Saving Time")
		'
		'cmbSundayStart
		'
		Me.cmbSundayStart.BackColor = System.Drawing.SystemColors.Window
		Me.cmbSundayStart.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbSundayStart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbSundayStart.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbSundayStart.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbSundayStart.Location = New System.Drawing.Point(136, 56)
		Me.cmbSundayStart.Name = "cmbSundayStart"
		Me.cmbSundayStart.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbSundayStart.Size = New System.Drawing.Size(65, 22)
		Me.cmbSundayStart.TabIndex = 1
		Me.ToolTip1.SetToolTip(Me.cmbSundayStart, "Starting Sunday of month for Daylight Saving Time")
		'
		'cmbMonthStart
		'
		Me.cmbMonthStart.BackColor = System.Drawing.SystemColors.Window
		Me.cmbMonthStart.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmbMonthStart.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbMonthStart.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmbMonthStart.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbMonthStart.Location = New System.Drawing.Point(24, 56)
		Me.cmbMonthStart.Name = "cmbMonthStart"
		Me.cmbMonthStart.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmbMonthStart.Size = New System.Drawing.Size(81, 22)
		Me.cmbMonthStart.TabIndex = 0
		Me.ToolTip1.SetToolTip(Me.cmbMonthStart, "Starting month for Daylight Saving Time")
		'
		'cmdClose
		'
		Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClose.Location = New System.Drawing.Point(416, 176)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClose.Size = New System.Drawing.Size(65, 25)
		Me.cmdClose.TabIndex = 6
		Me.cmdClose.Text = "Close"
		Me.ToolTip1.SetToolTip(Me.cmdClose, "Close this screen")
		Me.cmdClose.UseVisualStyleBackColor = False
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuHelp})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(510, 24)
		Me.MainMenu1.TabIndex = 15
		'
		'mnuFile
		'
		Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileOpen, Me.mnuFileSave, Me.mnuBar1, Me.mnuFileClose, Me.mnuFileExit})
		Me.mnuFile.Name = "mnuFile"
		Me.mnuFile.Size = New System.Drawing.Size(37, 20)
		Me.mnuFile.Text = "&File"
		'
		'mnuFileOpen
		'
		Me.mnuFileOpen.Name = "mnuFileOpen"
		Me.mnuFileOpen.Size = New System.Drawing.Size(103, 22)
		Me.mnuFileOpen.Text = "&Open"
		'
		'mnuFileSave
		'
		Me.mnuFileSave.Name = "mnuFileSave"
		Me.mnuFileSave.Size = New System.Drawing.Size(103, 22)
		Me.mnuFileSave.Text = "&Save"
		'
		'mnuBar1
		'
		Me.mnuBar1.Name = "mnuBar1"
		Me.mnuBar1.Size = New System.Drawing.Size(100, 6)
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
		'Timer1
		'
		Me.Timer1.Interval = 1000
		'
		'StatusBar1
		'
		Me.StatusBar1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1, Me._StatusBar1_Panel2, Me._StatusBar1_Panel3})
		Me.StatusBar1.Location = New System.Drawing.Point(0, 220)
		Me.StatusBar1.Name = "StatusBar1"
		Me.StatusBar1.Size = New System.Drawing.Size(510, 25)
		Me.StatusBar1.TabIndex = 13
		'
		'_StatusBar1_Panel1
		'
		Me._StatusBar1_Panel1.AutoSize = False
		Me._StatusBar1_Panel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me._StatusBar1_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._StatusBar1_Panel1.Margin = New System.Windows.Forms.Padding(0)
		Me._StatusBar1_Panel1.Name = "_StatusBar1_Panel1"
		Me._StatusBar1_Panel1.Size = New System.Drawing.Size(134, 25)
		Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'_StatusBar1_Panel2
		'
		Me._StatusBar1_Panel2.AutoSize = False
		Me._StatusBar1_Panel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me._StatusBar1_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._StatusBar1_Panel2.Margin = New System.Windows.Forms.Padding(0)
		Me._StatusBar1_Panel2.Name = "_StatusBar1_Panel2"
		Me._StatusBar1_Panel2.Size = New System.Drawing.Size(265, 25)
		Me._StatusBar1_Panel2.Spring = True
		Me._StatusBar1_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'_StatusBar1_Panel3
		'
		Me._StatusBar1_Panel3.AutoSize = False
		Me._StatusBar1_Panel3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me._StatusBar1_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._StatusBar1_Panel3.Margin = New System.Windows.Forms.Padding(0)
		Me._StatusBar1_Panel3.Name = "_StatusBar1_Panel3"
		Me._StatusBar1_Panel3.Size = New System.Drawing.Size(96, 25)
		Me._StatusBar1_Panel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'frmEnd
		'
		Me.frmEnd.BackColor = System.Drawing.SystemColors.Control
		Me.frmEnd.Controls.Add(Me.cmbSundayStop)
		Me.frmEnd.Controls.Add(Me.cmbMonthStop)
		Me.frmEnd.Controls.Add(Me.lblSundaytStop)
		Me.frmEnd.Controls.Add(Me.lblMonthStop)
		Me.frmEnd.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmEnd.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmEnd.Location = New System.Drawing.Point(264, 48)
		Me.frmEnd.Name = "frmEnd"
		Me.frmEnd.Padding = New System.Windows.Forms.Padding(0)
		Me.frmEnd.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmEnd.Size = New System.Drawing.Size(225, 105)
		Me.frmEnd.TabIndex = 8
		Me.frmEnd.TabStop = False
		Me.frmEnd.Text = "Ending"
		'
		'lblSundaytStop
		'
		Me.lblSundaytStop.BackColor = System.Drawing.SystemColors.Control
		Me.lblSundaytStop.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSundaytStop.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSundaytStop.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSundaytStop.Location = New System.Drawing.Point(136, 24)
		Me.lblSundaytStop.Name = "lblSundaytStop"
		Me.lblSundaytStop.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSundaytStop.Size = New System.Drawing.Size(65, 29)
		Me.lblSundaytStop.TabIndex = 12
		Me.lblSundaytStop.Text = "Sunday of the month"
		Me.lblSundaytStop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblMonthStop
		'
		Me.lblMonthStop.BackColor = System.Drawing.SystemColors.Control
		Me.lblMonthStop.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMonthStop.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMonthStop.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMonthStop.Location = New System.Drawing.Point(24, 32)
		Me.lblMonthStop.Name = "lblMonthStop"
		Me.lblMonthStop.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMonthStop.Size = New System.Drawing.Size(81, 17)
		Me.lblMonthStop.TabIndex = 11
		Me.lblMonthStop.Text = "Month"
		Me.lblMonthStop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'frmStart
		'
		Me.frmStart.BackColor = System.Drawing.SystemColors.Control
		Me.frmStart.Controls.Add(Me.cmbSundayStart)
		Me.frmStart.Controls.Add(Me.cmbMonthStart)
		Me.frmStart.Controls.Add(Me.lblSundatStart)
		Me.frmStart.Controls.Add(Me.lblMonthStart)
		Me.frmStart.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.frmStart.ForeColor = System.Drawing.SystemColors.ControlText
		Me.frmStart.Location = New System.Drawing.Point(24, 48)
		Me.frmStart.Name = "frmStart"
		Me.frmStart.Padding = New System.Windows.Forms.Padding(0)
		Me.frmStart.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.frmStart.Size = New System.Drawing.Size(225, 105)
		Me.frmStart.TabIndex = 7
		Me.frmStart.TabStop = False
		Me.frmStart.Text = "Starting"
		'
		'lblSundatStart
		'
		Me.lblSundatStart.BackColor = System.Drawing.SystemColors.Control
		Me.lblSundatStart.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblSundatStart.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblSundatStart.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblSundatStart.Location = New System.Drawing.Point(136, 24)
		Me.lblSundatStart.Name = "lblSundatStart"
		Me.lblSundatStart.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblSundatStart.Size = New System.Drawing.Size(65, 29)
		Me.lblSundatStart.TabIndex = 10
		Me.lblSundatStart.Text = "Sunday of the month"
		Me.lblSundatStart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblMonthStart
		'
		Me.lblMonthStart.BackColor = System.Drawing.SystemColors.Control
		Me.lblMonthStart.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblMonthStart.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblMonthStart.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMonthStart.Location = New System.Drawing.Point(24, 32)
		Me.lblMonthStart.Name = "lblMonthStart"
		Me.lblMonthStart.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblMonthStart.Size = New System.Drawing.Size(81, 17)
		Me.lblMonthStart.TabIndex = 9
		Me.lblMonthStart.Text = "Month"
		Me.lblMonthStart.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'lblStatus
		'
		Me.lblStatus.BackColor = System.Drawing.SystemColors.Control
		Me.lblStatus.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblStatus.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblStatus.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblStatus.Location = New System.Drawing.Point(192, 184)
		Me.lblStatus.Name = "lblStatus"
		Me.lblStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblStatus.Size = New System.Drawing.Size(201, 17)
		Me.lblStatus.TabIndex = 14
		Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'frmDST
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(510, 245)
		Me.Controls.Add(Me.cmdUpload)
		Me.Controls.Add(Me.StatusBar1)
		Me.Controls.Add(Me.cmdApply)
		Me.Controls.Add(Me.frmEnd)
		Me.Controls.Add(Me.frmStart)
		Me.Controls.Add(Me.cmdClose)
		Me.Controls.Add(Me.lblStatus)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(4, 42)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmDST"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Daylight Saving Time"
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.StatusBar1.ResumeLayout(False)
		Me.StatusBar1.PerformLayout()
		Me.frmEnd.ResumeLayout(False)
		Me.frmStart.ResumeLayout(False)
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region
	Friend WithEvents ProductManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
