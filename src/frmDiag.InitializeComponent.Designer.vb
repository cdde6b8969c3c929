Partial Friend Class frmDiag
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDiag))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
        Me.cmbAnalog = New System.Windows.Forms.ComboBox()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFilePrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBar1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolsClearcom = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolsClearmemory = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolsPartid = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolsUnitversion = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolsFirmwareupdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolsExitprog = New System.Windows.Forms.ToolStripMenuItem()
        Me.KeepButtonsEnabledToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ByteTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InstructionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolsModem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolsRunsimulator = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolsDatapath = New System.Windows.Forms.ToolStripMenuItem()
        Me.DiscoverToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.frmRam = New System.Windows.Forms.GroupBox()
        Me.cmdWriteRAM = New System.Windows.Forms.Button()
        Me.cmdReadRAM = New System.Windows.Forms.Button()
        Me.frmRelay = New System.Windows.Forms.GroupBox()
        Me._optRelay_1 = New System.Windows.Forms.RadioButton()
        Me._optRelay_0 = New System.Windows.Forms.RadioButton()
        Me.cmdExit = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.frmClock = New System.Windows.Forms.GroupBox()
        Me.cmbDigital = New System.Windows.Forms.ComboBox()
        Me.cmdCalRead = New System.Windows.Forms.Button()
        Me.lblDigital = New System.Windows.Forms.Label()
        Me.lblAnalog = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(components)
        Me.frmExternal = New System.Windows.Forms.GroupBox()
        Me.cmdRead = New System.Windows.Forms.Button()
        Me.cmdWrite = New System.Windows.Forms.Button()
        Me.frmInternal = New System.Windows.Forms.GroupBox()
        Me.cmdIntWr = New System.Windows.Forms.Button()
        Me.cmdReadInt = New System.Windows.Forms.Button()
        Me.frmTest = New System.Windows.Forms.GroupBox()
        Me.cmdClear = New System.Windows.Forms.Button()
        Me.cmdQuery = New System.Windows.Forms.Button()
        Me._optSelect_2 = New System.Windows.Forms.RadioButton()
        Me.Timer1 = New System.Windows.Forms.Timer(components)
        Me._optSelect_1 = New System.Windows.Forms.RadioButton()
        Me._optSelect_0 = New System.Windows.Forms.RadioButton()
        Me.dlgPrintSelectPrint = New System.Windows.Forms.PrintDialog()
        Me.txtEEdata = New System.Windows.Forms.TextBox()
        Me.txtBlocks = New System.Windows.Forms.TextBox()
        Me.txtAddr = New System.Windows.Forms.TextBox()
        Me.txtData = New System.Windows.Forms.TextBox()
        Me.lblData = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.lblBlocks = New System.Windows.Forms.Label()
        Me.lblAddr = New System.Windows.Forms.Label()
        Me.optRelay = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(components)
        Me.optSelect = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.TimerAllOn = New System.Windows.Forms.Timer(components)
        Me.NumericUpDownAddedTimeout = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ButtonTriggerStatus = New System.Windows.Forms.Button()
        Me.MainMenu1.SuspendLayout()
        Me.frmRam.SuspendLayout()
        Me.frmRelay.SuspendLayout()
        Me.frmClock.SuspendLayout()
        Me.frmExternal.SuspendLayout()
        Me.frmInternal.SuspendLayout()
        Me.frmTest.SuspendLayout()
        CType(Me.optRelay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optSelect, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDownAddedTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbAnalog
        '
        Me.cmbAnalog.BackColor = System.Drawing.SystemColors.Window
        Me.cmbAnalog.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbAnalog.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnalog.Enabled = False
        Me.cmbAnalog.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbAnalog.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbAnalog.Location = New System.Drawing.Point(56, 80)
        Me.cmbAnalog.Name = "cmbAnalog"
        Me.cmbAnalog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbAnalog.Size = New System.Drawing.Size(49, 22)
        Me.cmbAnalog.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.cmbAnalog, "Higher value = faster clock")
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuTools, Me.HelpToolStripMenuItem})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(584, 24)
        Me.MainMenu1.TabIndex = 32
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFilePrint, Me.mnuBar1, Me.mnuFileClose, Me.mnuFileExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Size = New System.Drawing.Size(37, 20)
        Me.mnuFile.Text = "&File"
        '
        'mnuFilePrint
        '
        Me.mnuFilePrint.Name = "mnuFilePrint"
        Me.mnuFilePrint.Size = New System.Drawing.Size(103, 22)
        Me.mnuFilePrint.Text = "&Print"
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
        'mnuTools
        '
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToolsClearcom, Me.mnuToolsClearmemory, Me.mnuToolsPartid, Me.mnuToolsUnitversion, Me.mnuToolsFirmwareupdate, Me.mnuToolsExitprog, Me.KeepButtonsEnabledToolStripMenuItem, Me.ByteTestToolStripMenuItem})
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Size = New System.Drawing.Size(48, 20)
        Me.mnuTools.Text = "&Tools"
        '
        'mnuToolsClearcom
        '
        Me.mnuToolsClearcom.Name = "mnuToolsClearcom"
        Me.mnuToolsClearcom.Size = New System.Drawing.Size(195, 22)
        Me.mnuToolsClearcom.Text = "&Clear Com"
        '
        'mnuToolsClearmemory
        '
        Me.mnuToolsClearmemory.Name = "mnuToolsClearmemory"
        Me.mnuToolsClearmemory.Size = New System.Drawing.Size(195, 22)
        Me.mnuToolsClearmemory.Text = "&Initialize Main Memory"
        '
        'mnuToolsPartid
        '
        Me.mnuToolsPartid.Name = "mnuToolsPartid"
        Me.mnuToolsPartid.Size = New System.Drawing.Size(195, 22)
        Me.mnuToolsPartid.Text = "&Part ID"
        '
        'mnuToolsUnitversion
        '
        Me.mnuToolsUnitversion.Name = "mnuToolsUnitversion"
        Me.mnuToolsUnitversion.Size = New System.Drawing.Size(195, 22)
        Me.mnuToolsUnitversion.Text = "&Unit Version"
        '
        'mnuToolsFirmwareupdate
        '
        Me.mnuToolsFirmwareupdate.Name = "mnuToolsFirmwareupdate"
        Me.mnuToolsFirmwareupdate.Size = New System.Drawing.Size(195, 22)
        Me.mnuToolsFirmwareupdate.Text = "&Firmware Update"
        '
        'mnuToolsExitprog
        '
        Me.mnuToolsExitprog.Name = "mnuToolsExitprog"
        Me.mnuToolsExitprog.Size = New System.Drawing.Size(195, 22)
        Me.mnuToolsExitprog.Text = "&Exit Programming"
        '
        'KeepButtonsEnabledToolStripMenuItem
        '
        Me.KeepButtonsEnabledToolStripMenuItem.CheckOnClick = True
        Me.KeepButtonsEnabledToolStripMenuItem.Name = "KeepButtonsEnabledToolStripMenuItem"
        Me.KeepButtonsEnabledToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.KeepButtonsEnabledToolStripMenuItem.Text = "&Keep buttons enabled"
        '
        'ByteTestToolStripMenuItem
        '
        Me.ByteTestToolStripMenuItem.Name = "ByteTestToolStripMenuItem"
        Me.ByteTestToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ByteTestToolStripMenuItem.Text = "&Byte Test"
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
        'mnuToolsModem
        '
        Me.mnuToolsModem.Name = "mnuToolsModem"
        Me.mnuToolsModem.Size = New System.Drawing.Size(195, 22)
        Me.mnuToolsModem.Text = "&Modem"
        '
        'mnuToolsRunsimulator
        '
        Me.mnuToolsRunsimulator.Name = "mnuToolsRunsimulator"
        Me.mnuToolsRunsimulator.Size = New System.Drawing.Size(195, 22)
        Me.mnuToolsRunsimulator.Text = "&Run Simulator"
        '
        'mnuToolsDatapath
        '
        Me.mnuToolsDatapath.Name = "mnuToolsDatapath"
        Me.mnuToolsDatapath.Size = New System.Drawing.Size(195, 22)
        Me.mnuToolsDatapath.Text = "&Data Path"
        '
        'DiscoverToolStripMenuItem
        '
        Me.DiscoverToolStripMenuItem.Name = "DiscoverToolStripMenuItem"
        Me.DiscoverToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.DiscoverToolStripMenuItem.Text = "Discover"
        '
        'frmRam
        '
        Me.frmRam.BackColor = System.Drawing.SystemColors.Control
        Me.frmRam.Controls.Add(Me.cmdWriteRAM)
        Me.frmRam.Controls.Add(Me.cmdReadRAM)
        Me.frmRam.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmRam.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmRam.Location = New System.Drawing.Point(287, 392)
        Me.frmRam.Name = "frmRam"
        Me.frmRam.Padding = New System.Windows.Forms.Padding(0)
        Me.frmRam.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmRam.Size = New System.Drawing.Size(121, 105)
        Me.frmRam.TabIndex = 31
        Me.frmRam.TabStop = False
        Me.frmRam.Text = "Internal Ram"
        '
        'cmdWriteRAM
        '
        Me.cmdWriteRAM.BackColor = System.Drawing.SystemColors.Control
        Me.cmdWriteRAM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWriteRAM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWriteRAM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdWriteRAM.Location = New System.Drawing.Point(24, 64)
        Me.cmdWriteRAM.Name = "cmdWriteRAM"
        Me.cmdWriteRAM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWriteRAM.Size = New System.Drawing.Size(73, 25)
        Me.cmdWriteRAM.TabIndex = 33
        Me.cmdWriteRAM.Text = "Write"
        Me.cmdWriteRAM.UseVisualStyleBackColor = False
        '
        'cmdReadRAM
        '
        Me.cmdReadRAM.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReadRAM.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReadRAM.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReadRAM.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReadRAM.Location = New System.Drawing.Point(24, 32)
        Me.cmdReadRAM.Name = "cmdReadRAM"
        Me.cmdReadRAM.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReadRAM.Size = New System.Drawing.Size(73, 25)
        Me.cmdReadRAM.TabIndex = 32
        Me.cmdReadRAM.Text = "Read"
        Me.cmdReadRAM.UseVisualStyleBackColor = False
        '
        'frmRelay
        '
        Me.frmRelay.BackColor = System.Drawing.SystemColors.Control
        Me.frmRelay.Controls.Add(Me._optRelay_1)
        Me.frmRelay.Controls.Add(Me._optRelay_0)
        Me.frmRelay.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmRelay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmRelay.Location = New System.Drawing.Point(431, 392)
        Me.frmRelay.Name = "frmRelay"
        Me.frmRelay.Padding = New System.Windows.Forms.Padding(0)
        Me.frmRelay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmRelay.Size = New System.Drawing.Size(121, 105)
        Me.frmRelay.TabIndex = 28
        Me.frmRelay.TabStop = False
        Me.frmRelay.Text = "Aux Relay"
        '
        '_optRelay_1
        '
        Me._optRelay_1.BackColor = System.Drawing.SystemColors.Control
        Me._optRelay_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optRelay_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optRelay_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRelay.SetIndex(Me._optRelay_1, CType(1, Short))
        Me._optRelay_1.Location = New System.Drawing.Point(24, 64)
        Me._optRelay_1.Name = "_optRelay_1"
        Me._optRelay_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optRelay_1.Size = New System.Drawing.Size(73, 25)
        Me._optRelay_1.TabIndex = 30
        Me._optRelay_1.TabStop = True
        Me._optRelay_1.Text = "Relay Off"
        Me._optRelay_1.UseVisualStyleBackColor = False
        '
        '_optRelay_0
        '
        Me._optRelay_0.BackColor = System.Drawing.SystemColors.Control
        Me._optRelay_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optRelay_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optRelay_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optRelay.SetIndex(Me._optRelay_0, CType(0, Short))
        Me._optRelay_0.Location = New System.Drawing.Point(24, 32)
        Me._optRelay_0.Name = "_optRelay_0"
        Me._optRelay_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optRelay_0.Size = New System.Drawing.Size(73, 25)
        Me._optRelay_0.TabIndex = 29
        Me._optRelay_0.TabStop = True
        Me._optRelay_0.Text = "Relay On"
        Me._optRelay_0.UseVisualStyleBackColor = False
        '
        'cmdExit
        '
        Me.cmdExit.BackColor = System.Drawing.SystemColors.Control
        Me.cmdExit.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdExit.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdExit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdExit.Location = New System.Drawing.Point(479, 520)
        Me.cmdExit.Name = "cmdExit"
        Me.cmdExit.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdExit.Size = New System.Drawing.Size(73, 25)
        Me.cmdExit.TabIndex = 16
        Me.cmdExit.Text = "Exit"
        Me.cmdExit.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(391, 520)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(73, 25)
        Me.cmdClose.TabIndex = 15
        Me.cmdClose.Text = "Close"
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'frmClock
        '
        Me.frmClock.BackColor = System.Drawing.SystemColors.Control
        Me.frmClock.Controls.Add(Me.cmbDigital)
        Me.frmClock.Controls.Add(Me.cmbAnalog)
        Me.frmClock.Controls.Add(Me.cmdCalRead)
        Me.frmClock.Controls.Add(Me.lblDigital)
        Me.frmClock.Controls.Add(Me.lblAnalog)
        Me.frmClock.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmClock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmClock.Location = New System.Drawing.Point(143, 392)
        Me.frmClock.Name = "frmClock"
        Me.frmClock.Padding = New System.Windows.Forms.Padding(0)
        Me.frmClock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmClock.Size = New System.Drawing.Size(121, 153)
        Me.frmClock.TabIndex = 25
        Me.frmClock.TabStop = False
        Me.frmClock.Text = "Clock Calib"
        '
        'cmbDigital
        '
        Me.cmbDigital.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDigital.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbDigital.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDigital.Enabled = False
        Me.cmbDigital.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDigital.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDigital.Location = New System.Drawing.Point(56, 112)
        Me.cmbDigital.Name = "cmbDigital"
        Me.cmbDigital.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbDigital.Size = New System.Drawing.Size(49, 22)
        Me.cmbDigital.TabIndex = 14
        '
        'cmdCalRead
        '
        Me.cmdCalRead.BackColor = System.Drawing.SystemColors.Control
        Me.cmdCalRead.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdCalRead.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdCalRead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdCalRead.Location = New System.Drawing.Point(24, 32)
        Me.cmdCalRead.Name = "cmdCalRead"
        Me.cmdCalRead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdCalRead.Size = New System.Drawing.Size(73, 25)
        Me.cmdCalRead.TabIndex = 12
        Me.cmdCalRead.Text = "Read"
        Me.cmdCalRead.UseVisualStyleBackColor = False
        '
        'lblDigital
        '
        Me.lblDigital.BackColor = System.Drawing.SystemColors.Control
        Me.lblDigital.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDigital.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDigital.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDigital.Location = New System.Drawing.Point(3, 112)
        Me.lblDigital.Name = "lblDigital"
        Me.lblDigital.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDigital.Size = New System.Drawing.Size(54, 17)
        Me.lblDigital.TabIndex = 27
        Me.lblDigital.Text = "Digital"
        '
        'lblAnalog
        '
        Me.lblAnalog.BackColor = System.Drawing.SystemColors.Control
        Me.lblAnalog.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAnalog.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnalog.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAnalog.Location = New System.Drawing.Point(3, 80)
        Me.lblAnalog.Name = "lblAnalog"
        Me.lblAnalog.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAnalog.Size = New System.Drawing.Size(54, 17)
        Me.lblAnalog.TabIndex = 26
        Me.lblAnalog.Text = "Analog"
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 1000
        '
        'frmExternal
        '
        Me.frmExternal.BackColor = System.Drawing.SystemColors.Control
        Me.frmExternal.Controls.Add(Me.cmdRead)
        Me.frmExternal.Controls.Add(Me.cmdWrite)
        Me.frmExternal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmExternal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmExternal.Location = New System.Drawing.Point(431, 272)
        Me.frmExternal.Name = "frmExternal"
        Me.frmExternal.Padding = New System.Windows.Forms.Padding(0)
        Me.frmExternal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmExternal.Size = New System.Drawing.Size(121, 105)
        Me.frmExternal.TabIndex = 24
        Me.frmExternal.TabStop = False
        Me.frmExternal.Text = "External EE"
        '
        'cmdRead
        '
        Me.cmdRead.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRead.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRead.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRead.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRead.Location = New System.Drawing.Point(24, 32)
        Me.cmdRead.Name = "cmdRead"
        Me.cmdRead.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRead.Size = New System.Drawing.Size(73, 25)
        Me.cmdRead.TabIndex = 10
        Me.cmdRead.Text = "Read"
        Me.cmdRead.UseVisualStyleBackColor = False
        '
        'cmdWrite
        '
        Me.cmdWrite.BackColor = System.Drawing.SystemColors.Control
        Me.cmdWrite.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdWrite.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdWrite.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdWrite.Location = New System.Drawing.Point(24, 64)
        Me.cmdWrite.Name = "cmdWrite"
        Me.cmdWrite.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdWrite.Size = New System.Drawing.Size(73, 25)
        Me.cmdWrite.TabIndex = 11
        Me.cmdWrite.Text = "Write"
        Me.cmdWrite.UseVisualStyleBackColor = False
        '
        'frmInternal
        '
        Me.frmInternal.BackColor = System.Drawing.SystemColors.Control
        Me.frmInternal.Controls.Add(Me.cmdIntWr)
        Me.frmInternal.Controls.Add(Me.cmdReadInt)
        Me.frmInternal.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmInternal.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmInternal.Location = New System.Drawing.Point(287, 272)
        Me.frmInternal.Name = "frmInternal"
        Me.frmInternal.Padding = New System.Windows.Forms.Padding(0)
        Me.frmInternal.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmInternal.Size = New System.Drawing.Size(121, 105)
        Me.frmInternal.TabIndex = 23
        Me.frmInternal.TabStop = False
        Me.frmInternal.Text = "Internal EE"
        '
        'cmdIntWr
        '
        Me.cmdIntWr.BackColor = System.Drawing.SystemColors.Control
        Me.cmdIntWr.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdIntWr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdIntWr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdIntWr.Location = New System.Drawing.Point(24, 64)
        Me.cmdIntWr.Name = "cmdIntWr"
        Me.cmdIntWr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdIntWr.Size = New System.Drawing.Size(73, 25)
        Me.cmdIntWr.TabIndex = 9
        Me.cmdIntWr.Text = "Write"
        Me.cmdIntWr.UseVisualStyleBackColor = False
        '
        'cmdReadInt
        '
        Me.cmdReadInt.BackColor = System.Drawing.SystemColors.Control
        Me.cmdReadInt.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdReadInt.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdReadInt.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdReadInt.Location = New System.Drawing.Point(24, 32)
        Me.cmdReadInt.Name = "cmdReadInt"
        Me.cmdReadInt.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdReadInt.Size = New System.Drawing.Size(73, 25)
        Me.cmdReadInt.TabIndex = 8
        Me.cmdReadInt.Text = "Read All"
        Me.cmdReadInt.UseVisualStyleBackColor = False
        '
        'frmTest
        '
        Me.frmTest.BackColor = System.Drawing.SystemColors.Control
        Me.frmTest.Controls.Add(Me.cmdClear)
        Me.frmTest.Controls.Add(Me.cmdQuery)
        Me.frmTest.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmTest.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmTest.Location = New System.Drawing.Point(143, 272)
        Me.frmTest.Name = "frmTest"
        Me.frmTest.Padding = New System.Windows.Forms.Padding(0)
        Me.frmTest.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmTest.Size = New System.Drawing.Size(121, 105)
        Me.frmTest.TabIndex = 22
        Me.frmTest.TabStop = False
        Me.frmTest.Text = "Test"
        '
        'cmdClear
        '
        Me.cmdClear.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClear.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClear.Location = New System.Drawing.Point(24, 64)
        Me.cmdClear.Name = "cmdClear"
        Me.cmdClear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClear.Size = New System.Drawing.Size(73, 25)
        Me.cmdClear.TabIndex = 7
        Me.cmdClear.Text = "Clear Com"
        Me.cmdClear.UseVisualStyleBackColor = False
        '
        'cmdQuery
        '
        Me.cmdQuery.BackColor = System.Drawing.SystemColors.Control
        Me.cmdQuery.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdQuery.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdQuery.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdQuery.Location = New System.Drawing.Point(24, 32)
        Me.cmdQuery.Name = "cmdQuery"
        Me.cmdQuery.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdQuery.Size = New System.Drawing.Size(73, 25)
        Me.cmdQuery.TabIndex = 6
        Me.cmdQuery.Text = "Query"
        Me.cmdQuery.UseVisualStyleBackColor = False
        '
        '_optSelect_2
        '
        Me._optSelect_2.BackColor = System.Drawing.SystemColors.Control
        Me._optSelect_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSelect_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSelect_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSelect.SetIndex(Me._optSelect_2, CType(2, Short))
        Me._optSelect_2.Location = New System.Drawing.Point(31, 334)
        Me._optSelect_2.Name = "_optSelect_2"
        Me._optSelect_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSelect_2.Size = New System.Drawing.Size(81, 17)
        Me._optSelect_2.TabIndex = 2
        Me._optSelect_2.TabStop = True
        Me._optSelect_2.Text = "Clock Chip"
        Me._optSelect_2.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        '_optSelect_1
        '
        Me._optSelect_1.BackColor = System.Drawing.SystemColors.Control
        Me._optSelect_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSelect_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSelect_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSelect.SetIndex(Me._optSelect_1, CType(1, Short))
        Me._optSelect_1.Location = New System.Drawing.Point(31, 311)
        Me._optSelect_1.Name = "_optSelect_1"
        Me._optSelect_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSelect_1.Size = New System.Drawing.Size(81, 17)
        Me._optSelect_1.TabIndex = 1
        Me._optSelect_1.TabStop = True
        Me._optSelect_1.Text = "Audio Micro"
        Me._optSelect_1.UseVisualStyleBackColor = False
        '
        '_optSelect_0
        '
        Me._optSelect_0.BackColor = System.Drawing.SystemColors.Control
        Me._optSelect_0.Checked = True
        Me._optSelect_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optSelect_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optSelect_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optSelect.SetIndex(Me._optSelect_0, CType(0, Short))
        Me._optSelect_0.Location = New System.Drawing.Point(31, 288)
        Me._optSelect_0.Name = "_optSelect_0"
        Me._optSelect_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optSelect_0.Size = New System.Drawing.Size(81, 17)
        Me._optSelect_0.TabIndex = 0
        Me._optSelect_0.TabStop = True
        Me._optSelect_0.Text = "Main Micro"
        Me._optSelect_0.UseVisualStyleBackColor = False
        '
        'txtEEdata
        '
        Me.txtEEdata.AcceptsReturn = True
        Me.txtEEdata.BackColor = System.Drawing.SystemColors.Window
        Me.txtEEdata.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtEEdata.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEEdata.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtEEdata.Location = New System.Drawing.Point(31, 426)
        Me.txtEEdata.MaxLength = 0
        Me.txtEEdata.Name = "txtEEdata"
        Me.txtEEdata.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtEEdata.Size = New System.Drawing.Size(33, 20)
        Me.txtEEdata.TabIndex = 5
        '
        'txtBlocks
        '
        Me.txtBlocks.AcceptsReturn = True
        Me.txtBlocks.BackColor = System.Drawing.SystemColors.Window
        Me.txtBlocks.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtBlocks.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBlocks.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtBlocks.Location = New System.Drawing.Point(31, 374)
        Me.txtBlocks.MaxLength = 0
        Me.txtBlocks.Name = "txtBlocks"
        Me.txtBlocks.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtBlocks.Size = New System.Drawing.Size(33, 20)
        Me.txtBlocks.TabIndex = 3
        Me.txtBlocks.Text = "1"
        '
        'txtAddr
        '
        Me.txtAddr.AcceptsReturn = True
        Me.txtAddr.BackColor = System.Drawing.SystemColors.Window
        Me.txtAddr.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtAddr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAddr.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtAddr.Location = New System.Drawing.Point(31, 400)
        Me.txtAddr.MaxLength = 0
        Me.txtAddr.Name = "txtAddr"
        Me.txtAddr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtAddr.Size = New System.Drawing.Size(33, 20)
        Me.txtAddr.TabIndex = 4
        Me.txtAddr.Text = "0000"
        '
        'txtData
        '
        Me.txtData.AcceptsReturn = True
        Me.txtData.BackColor = System.Drawing.SystemColors.Window
        Me.txtData.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtData.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtData.Location = New System.Drawing.Point(12, 46)
        Me.txtData.MaxLength = 0
        Me.txtData.Multiline = True
        Me.txtData.Name = "txtData"
        Me.txtData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtData.Size = New System.Drawing.Size(561, 220)
        Me.txtData.TabIndex = 17
        Me.txtData.TabStop = False
        '
        'lblData
        '
        Me.lblData.BackColor = System.Drawing.SystemColors.Control
        Me.lblData.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblData.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblData.Location = New System.Drawing.Point(71, 426)
        Me.lblData.Name = "lblData"
        Me.lblData.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblData.Size = New System.Drawing.Size(66, 17)
        Me.lblData.TabIndex = 21
        Me.lblData.Text = "Data"
        Me.lblData.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStatus
        '
        Me.lblStatus.BackColor = System.Drawing.SystemColors.Control
        Me.lblStatus.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblStatus.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblStatus.Location = New System.Drawing.Point(129, 26)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStatus.Size = New System.Drawing.Size(297, 17)
        Me.lblStatus.TabIndex = 20
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblBlocks
        '
        Me.lblBlocks.BackColor = System.Drawing.SystemColors.Control
        Me.lblBlocks.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblBlocks.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBlocks.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblBlocks.Location = New System.Drawing.Point(71, 374)
        Me.lblBlocks.Name = "lblBlocks"
        Me.lblBlocks.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblBlocks.Size = New System.Drawing.Size(33, 17)
        Me.lblBlocks.TabIndex = 19
        Me.lblBlocks.Text = "Blocks"
        '
        'lblAddr
        '
        Me.lblAddr.BackColor = System.Drawing.SystemColors.Control
        Me.lblAddr.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblAddr.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAddr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddr.Location = New System.Drawing.Point(71, 400)
        Me.lblAddr.Name = "lblAddr"
        Me.lblAddr.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAddr.Size = New System.Drawing.Size(66, 17)
        Me.lblAddr.TabIndex = 18
        Me.lblAddr.Text = "Address"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'TimerAllOn
        '
        Me.TimerAllOn.Interval = 30000
        '
        'NumericUpDownAddedTimeout
        '
        Me.NumericUpDownAddedTimeout.DecimalPlaces = 2
        Me.NumericUpDownAddedTimeout.Enabled = False
        Me.NumericUpDownAddedTimeout.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        Me.NumericUpDownAddedTimeout.Location = New System.Drawing.Point(49, 478)
        Me.NumericUpDownAddedTimeout.Maximum = New Decimal(New Integer() {11, 0, 0, 65536})
        Me.NumericUpDownAddedTimeout.Minimum = New Decimal(New Integer() {75, 0, 0, -2147352576})
        Me.NumericUpDownAddedTimeout.Name = "NumericUpDownAddedTimeout"
        Me.NumericUpDownAddedTimeout.Size = New System.Drawing.Size(52, 20)
        Me.NumericUpDownAddedTimeout.TabIndex = 33
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(20, 461)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 14)
        Me.Label1.TabIndex = 34
        Me.Label1.Text = "Timeout Adjustment (s)"
        '
        'ButtonTriggerStatus
        '
        Me.ButtonTriggerStatus.Location = New System.Drawing.Point(31, 520)
        Me.ButtonTriggerStatus.Name = "ButtonTriggerStatus"
        Me.ButtonTriggerStatus.Size = New System.Drawing.Size(89, 23)
        Me.ButtonTriggerStatus.TabIndex = 35
        Me.ButtonTriggerStatus.Text = "Trigger status"
        Me.ButtonTriggerStatus.UseVisualStyleBackColor = True
        '
        'frmDiag
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(584, 560)
        Me.Controls.Add(Me.ButtonTriggerStatus)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.NumericUpDownAddedTimeout)
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.frmRam)
        Me.Controls.Add(Me.frmRelay)
        Me.Controls.Add(Me.cmdExit)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.frmClock)
        Me.Controls.Add(Me.frmExternal)
        Me.Controls.Add(Me.frmInternal)
        Me.Controls.Add(Me.frmTest)
        Me.Controls.Add(Me._optSelect_2)
        Me.Controls.Add(Me._optSelect_1)
        Me.Controls.Add(Me._optSelect_0)
        Me.Controls.Add(Me.txtEEdata)
        Me.Controls.Add(Me.txtBlocks)
        Me.Controls.Add(Me.txtAddr)
        Me.Controls.Add(Me.txtData)
        Me.Controls.Add(Me.lblData)
        Me.Controls.Add(Me.lblBlocks)
        Me.Controls.Add(Me.lblAddr)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(4, 42)
        Me.MaximizeBox = False
        Me.Name = "frmDiag"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Diagnostics"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.frmRam.ResumeLayout(False)
        Me.frmRelay.ResumeLayout(False)
        Me.frmClock.ResumeLayout(False)
        Me.frmExternal.ResumeLayout(False)
        Me.frmInternal.ResumeLayout(False)
        Me.frmTest.ResumeLayout(False)
        CType(Me.optRelay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optSelect, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDownAddedTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
