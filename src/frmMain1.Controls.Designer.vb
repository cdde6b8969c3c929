Partial Class frmMain1
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain1))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdSchedule = New System.Windows.Forms.Button()
		Me.cmdSave = New System.Windows.Forms.Button()
		Me.cmdConflicts = New System.Windows.Forms.Button()
		Me.cmdRun = New System.Windows.Forms.Button()
		Me.cmdTriggers = New System.Windows.Forms.Button()
		Me.cmdClock = New System.Windows.Forms.Button()
		Me.cmdRecv = New System.Windows.Forms.Button()
		Me.cmdSend = New System.Windows.Forms.Button()
		Me.cmdExit = New System.Windows.Forms.Button()
		Me.cmdAudio = New System.Windows.Forms.Button()
		Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
		Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuFileNewfile = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuFileImport = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuFileSaveas = New System.Windows.Forms.ToolStripMenuItem()
		Me.Bar0 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuFilePrint = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuFilePrintdata = New System.Windows.Forms.ToolStripMenuItem()
		Me.Bar1 = New System.Windows.Forms.ToolStripSeparator()
		Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuToolsComport = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuFileToolsChnagename = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuToolsSetup = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuToolsSetuptriggers = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuToolsCheckconflicts = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuToolsSorttasks = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuToolsViewschedules = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuToolsSecuritycode = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuToolsNetworkSettings = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuToolsFirmwaredownload = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuToolsDiagnostics = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelpHelp = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelpTP = New System.Windows.Forms.ToolStripMenuItem()
		Me.mnuHelpViking = New System.Windows.Forms.ToolStripMenuItem()
		Me.Timer8 = New System.Windows.Forms.Timer(components)
		Me.Timer7 = New System.Windows.Forms.Timer(components)
		Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
		Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
		Me._StatusBar1_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
		Me._StatusBar1_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
		Me.Timer4 = New System.Windows.Forms.Timer(components)
		Me.dlgPrintSelectColor = New System.Windows.Forms.ColorDialog()
		Me.dlgPrintSelectPrint = New System.Windows.Forms.PrintDialog()
		Me.Timer2 = New System.Windows.Forms.Timer(components)
		Me.Timer1 = New System.Windows.Forms.Timer(components)
		Me.dlgFileOpen = New System.Windows.Forms.OpenFileDialog()
		Me.dlgFileSave = New System.Windows.Forms.SaveFileDialog()
		Me.Timer5 = New System.Windows.Forms.Timer(components)
		Me.Timer3 = New System.Windows.Forms.Timer(components)
		Me.lblName = New System.Windows.Forms.Label()
		Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
		Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
		Me.PrintDocument2 = New System.Drawing.Printing.PrintDocument()
		Me.Timer6 = New System.Windows.Forms.Timer(components)
		Me.fgrData = New AxMSHierarchicalFlexGridLib.AxMSHFlexGrid()
		Me.TimerReenableClick = New System.Windows.Forms.Timer(components)
		Me.TimerScreenCapture = New System.Windows.Forms.Timer(components)
		Me.MainMenu1.SuspendLayout()
		Me.StatusBar1.SuspendLayout()
		CType(Me.fgrData, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdSchedule
		'
		Me.cmdSchedule.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSchedule.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSchedule.Enabled = False
		Me.cmdSchedule.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSchedule.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSchedule.Location = New System.Drawing.Point(352, 560)
		Me.cmdSchedule.Name = "cmdSchedule"
		Me.cmdSchedule.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSchedule.Size = New System.Drawing.Size(73, 25)
		Me.cmdSchedule.TabIndex = 4
		Me.cmdSchedule.Text = "Calendar"
		Me.ToolTip1.SetToolTip(Me.cmdSchedule, "Display schedules in a calendar")
		Me.cmdSchedule.UseVisualStyleBackColor = False
		'
		'cmdSave
		'
		Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSave.Enabled = False
		Me.cmdSave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSave.Location = New System.Drawing.Point(504, 560)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSave.Size = New System.Drawing.Size(73, 25)
		Me.cmdSave.TabIndex = 5
		Me.cmdSave.Text = "Save"
		Me.ToolTip1.SetToolTip(Me.cmdSave, "Overwrite the existing PC file")
		Me.cmdSave.UseVisualStyleBackColor = False
		'
		'cmdConflicts
		'
		Me.cmdConflicts.BackColor = System.Drawing.SystemColors.Control
		Me.cmdConflicts.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdConflicts.Enabled = False
		Me.cmdConflicts.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdConflicts.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdConflicts.Location = New System.Drawing.Point(112, 560)
		Me.cmdConflicts.Name = "cmdConflicts"
		Me.cmdConflicts.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdConflicts.Size = New System.Drawing.Size(73, 25)
		Me.cmdConflicts.TabIndex = 1
		Me.cmdConflicts.Text = "Conflicts"
		Me.ToolTip1.SetToolTip(Me.cmdConflicts, "Display any Event conflicts")
		Me.cmdConflicts.UseVisualStyleBackColor = False
		'
		'cmdRun
		'
		Me.cmdRun.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRun.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRun.Enabled = False
		Me.cmdRun.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdRun.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRun.Location = New System.Drawing.Point(768, 560)
		Me.cmdRun.Name = "cmdRun"
		Me.cmdRun.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRun.Size = New System.Drawing.Size(73, 25)
		Me.cmdRun.TabIndex = 8
		Me.cmdRun.Text = "Run"
		Me.ToolTip1.SetToolTip(Me.cmdRun, "Start executing a Schedule")
		Me.cmdRun.UseVisualStyleBackColor = False
		'
		'cmdTriggers
		'
		Me.cmdTriggers.BackColor = System.Drawing.SystemColors.Control
		Me.cmdTriggers.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdTriggers.Enabled = False
		Me.cmdTriggers.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdTriggers.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdTriggers.Location = New System.Drawing.Point(272, 560)
		Me.cmdTriggers.Name = "cmdTriggers"
		Me.cmdTriggers.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdTriggers.Size = New System.Drawing.Size(73, 25)
		Me.cmdTriggers.TabIndex = 3
		Me.cmdTriggers.Text = "Triggers"
		Me.ToolTip1.SetToolTip(Me.cmdTriggers, "View the CTG-2A External Trigger parameters")
		Me.cmdTriggers.UseVisualStyleBackColor = False
		'
		'cmdClock
		'
		Me.cmdClock.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClock.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClock.Enabled = False
		Me.cmdClock.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdClock.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClock.Location = New System.Drawing.Point(192, 560)
		Me.cmdClock.Name = "cmdClock"
		Me.cmdClock.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClock.Size = New System.Drawing.Size(73, 25)
		Me.cmdClock.TabIndex = 2
		Me.cmdClock.Text = "Clock"
		Me.ToolTip1.SetToolTip(Me.cmdClock, "View the CTG-2A Clock parameters")
		Me.cmdClock.UseVisualStyleBackColor = False
		'
		'cmdRecv
		'
		Me.cmdRecv.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRecv.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRecv.Enabled = False
		Me.cmdRecv.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdRecv.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRecv.Location = New System.Drawing.Point(664, 560)
		Me.cmdRecv.Name = "cmdRecv"
		Me.cmdRecv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRecv.Size = New System.Drawing.Size(73, 25)
		Me.cmdRecv.TabIndex = 7
		Me.cmdRecv.Text = "Download"
		Me.ToolTip1.SetToolTip(Me.cmdRecv, "Receive data from CTG-2A")
		Me.cmdRecv.UseVisualStyleBackColor = False
		'
		'cmdSend
		'
		Me.cmdSend.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSend.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSend.Enabled = False
		Me.cmdSend.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSend.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSend.Location = New System.Drawing.Point(584, 560)
		Me.cmdSend.Name = "cmdSend"
		Me.cmdSend.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSend.Size = New System.Drawing.Size(73, 25)
		Me.cmdSend.TabIndex = 6
		Me.cmdSend.Text = "Upload"
		Me.ToolTip1.SetToolTip(Me.cmdSend, "Save data and send to CTG-2A")
		Me.cmdSend.UseVisualStyleBackColor = False
		'
		'cmdExit
		'
		Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
		Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdExit.Enabled = False
		Me.cmdExit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdExit.Location = New System.Drawing.Point(872, 560)
		Me.cmdExit.Name = "cmdExit"
		Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdExit.Size = New System.Drawing.Size(73, 25)
		Me.cmdExit.TabIndex = 9
		Me.cmdExit.Text = "Exit"
		Me.ToolTip1.SetToolTip(Me.cmdExit, "Quit")
		Me.cmdExit.UseVisualStyleBackColor = False
		'
		'cmdAudio
		'
		Me.cmdAudio.BackColor = System.Drawing.SystemColors.Control
		Me.cmdAudio.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdAudio.Enabled = False
		Me.cmdAudio.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdAudio.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdAudio.Location = New System.Drawing.Point(32, 560)
		Me.cmdAudio.Name = "cmdAudio"
		Me.cmdAudio.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdAudio.Size = New System.Drawing.Size(73, 25)
		Me.cmdAudio.TabIndex = 0
		Me.cmdAudio.Text = "Audio"
		Me.ToolTip1.SetToolTip(Me.cmdAudio, "View the wave files")
		Me.cmdAudio.UseVisualStyleBackColor = False
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuTools, Me.mnuHelp})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(976, 24)
		Me.MainMenu1.TabIndex = 17
		'
		'mnuFile
		'
		Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileNewfile, Me.mnuFileOpen, Me.mnuFileImport, Me.mnuFileSave, Me.mnuFileSaveas, Me.Bar0, Me.mnuFilePrint, Me.mnuFilePrintdata, Me.Bar1, Me.mnuFileExit})
		Me.mnuFile.Name = "mnuFile"
		Me.mnuFile.Size = New System.Drawing.Size(37, 20)
		Me.mnuFile.Text = "&File"
		Me.mnuFile.Visible = False
		'
		'mnuFileNewfile
		'
		Me.mnuFileNewfile.Name = "mnuFileNewfile"
		Me.mnuFileNewfile.Size = New System.Drawing.Size(126, 22)
		Me.mnuFileNewfile.Text = "&New File"
		'
		'mnuFileOpen
		'
		Me.mnuFileOpen.Name = "mnuFileOpen"
		Me.mnuFileOpen.Size = New System.Drawing.Size(126, 22)
		Me.mnuFileOpen.Text = "&Open"
		'
		'mnuFileImport
		'
		Me.mnuFileImport.Name = "mnuFileImport"
		Me.mnuFileImport.Size = New System.Drawing.Size(126, 22)
		Me.mnuFileImport.Text = "&Import"
		'
		'mnuFileSave
		'
		Me.mnuFileSave.Name = "mnuFileSave"
		Me.mnuFileSave.Size = New System.Drawing.Size(126, 22)
		Me.mnuFileSave.Text = "&Save"
		'
		'mnuFileSaveas
		'
		Me.mnuFileSaveas.Name = "mnuFileSaveas"
		Me.mnuFileSaveas.Size = New System.Drawing.Size(126, 22)
		Me.mnuFileSaveas.Text = "Save &As"
		'
		'Bar0
		'
		Me.Bar0.Name = "Bar0"
		Me.Bar0.Size = New System.Drawing.Size(123, 6)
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
		'Bar1
		'
		Me.Bar1.Name = "Bar1"
		Me.Bar1.Size = New System.Drawing.Size(123, 6)
		'
		'mnuFileExit
		'
		Me.mnuFileExit.Name = "mnuFileExit"
		Me.mnuFileExit.Size = New System.Drawing.Size(126, 22)
		Me.mnuFileExit.Text = "&Exit"
		'
		'mnuTools
		'
		Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToolsComport, Me.mnuFileToolsChnagename, Me.mnuToolsSetup, Me.mnuToolsSetuptriggers, Me.mnuToolsCheckconflicts, Me.mnuToolsSorttasks, Me.mnuToolsViewschedules, Me.mnuToolsSecuritycode, Me.mnuToolsNetworkSettings, Me.mnuToolsFirmwaredownload, Me.mnuToolsDiagnostics})
		Me.mnuTools.Name = "mnuTools"
		Me.mnuTools.Size = New System.Drawing.Size(47, 20)
		Me.mnuTools.Text = "&Tools"
		Me.mnuTools.Visible = False
		'
		'mnuToolsComport
		'
		Me.mnuToolsComport.Name = "mnuToolsComport"
		Me.mnuToolsComport.Size = New System.Drawing.Size(182, 22)
		Me.mnuToolsComport.Text = "Conn&ect"
		'
		'mnuFileToolsChnagename
		'
		Me.mnuFileToolsChnagename.Name = "mnuFileToolsChnagename"
		Me.mnuFileToolsChnagename.Size = New System.Drawing.Size(182, 22)
		Me.mnuFileToolsChnagename.Text = "Unit &Name"
		'
		'mnuToolsSetup
		'
		Me.mnuToolsSetup.Name = "mnuToolsSetup"
		Me.mnuToolsSetup.Size = New System.Drawing.Size(182, 22)
		Me.mnuToolsSetup.Text = "&Clock"
		'
		'mnuToolsSetuptriggers
		'
		Me.mnuToolsSetuptriggers.Name = "mnuToolsSetuptriggers"
		Me.mnuToolsSetuptriggers.Size = New System.Drawing.Size(182, 22)
		Me.mnuToolsSetuptriggers.Text = "&Triggers"
		'
		'mnuToolsCheckconflicts
		'
		Me.mnuToolsCheckconflicts.Name = "mnuToolsCheckconflicts"
		Me.mnuToolsCheckconflicts.Size = New System.Drawing.Size(182, 22)
		Me.mnuToolsCheckconflicts.Text = "C&onflicts"
		'
		'mnuToolsSorttasks
		'
		Me.mnuToolsSorttasks.Name = "mnuToolsSorttasks"
		Me.mnuToolsSorttasks.Size = New System.Drawing.Size(182, 22)
		Me.mnuToolsSorttasks.Text = "&Sort Events"
		'
		'mnuToolsViewschedules
		'
		Me.mnuToolsViewschedules.Name = "mnuToolsViewschedules"
		Me.mnuToolsViewschedules.Size = New System.Drawing.Size(182, 22)
		Me.mnuToolsViewschedules.Text = "C&alendar"
		'
		'mnuToolsSecuritycode
		'
		Me.mnuToolsSecuritycode.Name = "mnuToolsSecuritycode"
		Me.mnuToolsSecuritycode.Size = New System.Drawing.Size(182, 22)
		Me.mnuToolsSecuritycode.Text = "&Username/Password"
		'
		'mnuToolsNetworkSettings
		'
		Me.mnuToolsNetworkSettings.Name = "mnuToolsNetworkSettings"
		Me.mnuToolsNetworkSettings.Size = New System.Drawing.Size(182, 22)
		Me.mnuToolsNetworkSettings.Text = "Net&work Settings"
		'
		'mnuToolsFirmwaredownload
		'
		Me.mnuToolsFirmwaredownload.Name = "mnuToolsFirmwaredownload"
		Me.mnuToolsFirmwaredownload.Size = New System.Drawing.Size(182, 22)
		Me.mnuToolsFirmwaredownload.Text = "&Firmware Download"
		'
		'mnuToolsDiagnostics
		'
		Me.mnuToolsDiagnostics.Name = "mnuToolsDiagnostics"
		Me.mnuToolsDiagnostics.Size = New System.Drawing.Size(182, 22)
		Me.mnuToolsDiagnostics.Text = "&Diagnostics"
		'
		'mnuHelp
		'
		Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpAbout, Me.mnuHelpHelp, Me.mnuHelpTP, Me.mnuHelpViking})
		Me.mnuHelp.Name = "mnuHelp"
		Me.mnuHelp.Size = New System.Drawing.Size(44, 20)
		Me.mnuHelp.Text = "&Help"
		Me.mnuHelp.Visible = False
		'
		'mnuHelpAbout
		'
		Me.mnuHelpAbout.Name = "mnuHelpAbout"
		Me.mnuHelpAbout.Size = New System.Drawing.Size(191, 22)
		Me.mnuHelpAbout.Text = "&About"
		'
		'mnuHelpHelp
		'
		Me.mnuHelpHelp.Name = "mnuHelpHelp"
		Me.mnuHelpHelp.Size = New System.Drawing.Size(191, 22)
		Me.mnuHelpHelp.Text = "&Instructions"
		'
		'mnuHelpTP
		'
		Me.mnuHelpTP.Name = "mnuHelpTP"
		Me.mnuHelpTP.Size = New System.Drawing.Size(191, 22)
		Me.mnuHelpTP.Text = "&Product Manual"
		'
		'mnuHelpViking
		'
		Me.mnuHelpViking.Name = "mnuHelpViking"
		Me.mnuHelpViking.Size = New System.Drawing.Size(191, 22)
		Me.mnuHelpViking.Text = "&RenneZa.com"
		'
		'Timer8
		'
		Me.Timer8.Interval = 500
		'
		'Timer7
		'
		Me.Timer7.Interval = 1000
		'
		'StatusBar1
		'
		Me.StatusBar1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1, Me._StatusBar1_Panel2, Me._StatusBar1_Panel3})
		Me.StatusBar1.Location = New System.Drawing.Point(0, 614)
		Me.StatusBar1.Name = "StatusBar1"
		Me.StatusBar1.Size = New System.Drawing.Size(976, 27)
		Me.StatusBar1.TabIndex = 12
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
		Me._StatusBar1_Panel1.Size = New System.Drawing.Size(201, 27)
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
		Me._StatusBar1_Panel2.Size = New System.Drawing.Size(486, 27)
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
		Me._StatusBar1_Panel3.Size = New System.Drawing.Size(274, 27)
		Me._StatusBar1_Panel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Timer4
		'
		Me.Timer4.Interval = 500
		'
		'Timer2
		'
		Me.Timer2.Interval = 500
		'
		'Timer1
		'
		Me.Timer1.Interval = 2000
		'
		'dlgFileOpen
		'
		Me.dlgFileOpen.ShowReadOnly = True
		'
		'Timer5
		'
		Me.Timer5.Interval = 1500
		'
		'Timer3
		'
		Me.Timer3.Interval = 500
		'
		'lblName
		'
		Me.lblName.BackColor = System.Drawing.SystemColors.Control
		Me.lblName.Cursor = System.Windows.Forms.Cursors.Default
		Me.lblName.Font = New System.Drawing.Font("Arial", 13.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.lblName.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblName.Location = New System.Drawing.Point(16, 24)
		Me.lblName.Name = "lblName"
		Me.lblName.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.lblName.Size = New System.Drawing.Size(929, 25)
		Me.lblName.TabIndex = 13
		Me.lblName.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'Timer6
		'
		Me.Timer6.Interval = 10
		'
		'fgrData
		'
		Me.fgrData.DataSource = Nothing
		Me.fgrData.Location = New System.Drawing.Point(16, 48)
		Me.fgrData.Name = "fgrData"
		Me.fgrData.OcxState = CType(resources.GetObject("fgrData.OcxState"), System.Windows.Forms.AxHost.State)
		Me.fgrData.Size = New System.Drawing.Size(929, 497)
		Me.fgrData.TabIndex = 14
		'
		'TimerReenableClick
		'
		Me.TimerReenableClick.Interval = 250
		'
		'TimerScreenCapture
		'
		Me.TimerScreenCapture.Interval = 500
		'
		'frmMain1
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(976, 641)
		Me.Controls.Add(Me.fgrData)
		Me.Controls.Add(Me.cmdSchedule)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.cmdConflicts)
		Me.Controls.Add(Me.cmdRun)
		Me.Controls.Add(Me.cmdTriggers)
		Me.Controls.Add(Me.cmdClock)
		Me.Controls.Add(Me.cmdRecv)
		Me.Controls.Add(Me.StatusBar1)
		Me.Controls.Add(Me.cmdSend)
		Me.Controls.Add(Me.cmdExit)
		Me.Controls.Add(Me.cmdAudio)
		Me.Controls.Add(Me.lblName)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(11, 11)
		Me.MinimumSize = New System.Drawing.Size(800, 400)
		Me.Name = "frmMain1"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Event Programming"
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.StatusBar1.ResumeLayout(False)
		Me.StatusBar1.PerformLayout()
		CType(Me.fgrData, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
	Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
	Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
	Friend WithEvents PrintDocument2 As System.Drawing.Printing.PrintDocument
	Friend WithEvents Timer6 As Timer
#End Region
End Class
