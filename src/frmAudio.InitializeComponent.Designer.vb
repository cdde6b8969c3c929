<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAudio
	Inherits System.Windows.Forms.Form
    Private components As System.ComponentModel.IContainer
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Public dlgPrintSelectColor As System.Windows.Forms.ColorDialog
    Public dlgPrintSelectPrint As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    ''' <summary>
    ''' ProgressBar1 to ProgressBar14 are numbered from 1, while the _txtMsg_, _txtRate_, _txtVol_
    ''' and _optLoc_ suffixes run from 0 to 13, so the same slot carries a number one higher on its
    ''' meter.
    ''' </summary>
    Friend WithEvents ProgressBar14 As NewProgressBar2
    Friend WithEvents ProgressBar13 As NewProgressBar2
    Friend WithEvents ProgressBar12 As NewProgressBar2
    Friend WithEvents ProgressBar11 As NewProgressBar2
    Friend WithEvents ProgressBar10 As NewProgressBar2
    Friend WithEvents ProgressBar9 As NewProgressBar2
    Friend WithEvents ProgressBar8 As NewProgressBar2
    Friend WithEvents ProgressBar7 As NewProgressBar2
    Friend WithEvents ProgressBar6 As NewProgressBar2
    Friend WithEvents ProgressBar5 As NewProgressBar2
    Friend WithEvents ProgressBar4 As NewProgressBar2
    Friend WithEvents ProgressBar3 As NewProgressBar2
    Friend WithEvents ProgressBar2 As NewProgressBar2
    Friend WithEvents ProgressBar1 As NewProgressBar2
    Friend WithEvents ProductManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Private intStart As Integer
    Private strDisplayMode As String
    'Progress bar on Audio form and Radio boxes
    Private memoryImage As Bitmap

    Private SelectionLocked As Boolean

#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAudio))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdMain = New System.Windows.Forms.Button
        Me.cmbVolume = New System.Windows.Forms.ComboBox
        Me.cmdDoAll = New System.Windows.Forms.Button
        Me._cmbDelay_0 = New System.Windows.Forms.ComboBox
        Me.cmdAbort = New System.Windows.Forms.Button
        Me.cmdPlay = New System.Windows.Forms.Button
        Me._txtVol_13 = New System.Windows.Forms.TextBox
        Me._txtVol_12 = New System.Windows.Forms.TextBox
        Me._txtVol_11 = New System.Windows.Forms.TextBox
        Me._txtVol_10 = New System.Windows.Forms.TextBox
        Me._txtVol_9 = New System.Windows.Forms.TextBox
        Me._txtVol_8 = New System.Windows.Forms.TextBox
        Me._txtVol_7 = New System.Windows.Forms.TextBox
        Me._txtVol_6 = New System.Windows.Forms.TextBox
        Me._txtVol_5 = New System.Windows.Forms.TextBox
        Me._txtVol_4 = New System.Windows.Forms.TextBox
        Me._txtVol_3 = New System.Windows.Forms.TextBox
        Me._txtVol_2 = New System.Windows.Forms.TextBox
        Me._txtVol_1 = New System.Windows.Forms.TextBox
        Me._txtVol_0 = New System.Windows.Forms.TextBox
        Me._txtRate_13 = New System.Windows.Forms.TextBox
        Me._txtRate_12 = New System.Windows.Forms.TextBox
        Me._txtRate_11 = New System.Windows.Forms.TextBox
        Me._txtRate_10 = New System.Windows.Forms.TextBox
        Me._txtRate_9 = New System.Windows.Forms.TextBox
        Me._txtRate_8 = New System.Windows.Forms.TextBox
        Me._txtRate_7 = New System.Windows.Forms.TextBox
        Me._txtRate_6 = New System.Windows.Forms.TextBox
        Me._txtRate_5 = New System.Windows.Forms.TextBox
        Me._txtRate_4 = New System.Windows.Forms.TextBox
        Me._txtRate_3 = New System.Windows.Forms.TextBox
        Me._txtRate_2 = New System.Windows.Forms.TextBox
        Me._txtRate_1 = New System.Windows.Forms.TextBox
        Me._txtRate_0 = New System.Windows.Forms.TextBox
        Me._txtMsg_13 = New System.Windows.Forms.TextBox
        Me._txtMsg_12 = New System.Windows.Forms.TextBox
        Me._txtMsg_11 = New System.Windows.Forms.TextBox
        Me._txtMsg_10 = New System.Windows.Forms.TextBox
        Me._txtMsg_9 = New System.Windows.Forms.TextBox
        Me._txtMsg_8 = New System.Windows.Forms.TextBox
        Me._optLoc_13 = New System.Windows.Forms.RadioButton
        Me._optLoc_12 = New System.Windows.Forms.RadioButton
        Me._optLoc_11 = New System.Windows.Forms.RadioButton
        Me._optLoc_10 = New System.Windows.Forms.RadioButton
        Me._optLoc_9 = New System.Windows.Forms.RadioButton
        Me._optLoc_8 = New System.Windows.Forms.RadioButton
        Me._optLoc_7 = New System.Windows.Forms.RadioButton
        Me._optLoc_6 = New System.Windows.Forms.RadioButton
        Me._optLoc_5 = New System.Windows.Forms.RadioButton
        Me._optLoc_4 = New System.Windows.Forms.RadioButton
        Me._optLoc_3 = New System.Windows.Forms.RadioButton
        Me._optLoc_2 = New System.Windows.Forms.RadioButton
        Me._optLoc_1 = New System.Windows.Forms.RadioButton
        Me._optLoc_0 = New System.Windows.Forms.RadioButton
        Me.cmdChange = New System.Windows.Forms.Button
        Me.cmdErase = New System.Windows.Forms.Button
        Me.cmdDirectory = New System.Windows.Forms.Button
        Me._txtMsg_0 = New System.Windows.Forms.TextBox
        Me._txtMsg_1 = New System.Windows.Forms.TextBox
        Me._txtMsg_2 = New System.Windows.Forms.TextBox
        Me._txtMsg_3 = New System.Windows.Forms.TextBox
        Me._txtMsg_4 = New System.Windows.Forms.TextBox
        Me._txtMsg_5 = New System.Windows.Forms.TextBox
        Me._txtMsg_6 = New System.Windows.Forms.TextBox
        Me._txtMsg_7 = New System.Windows.Forms.TextBox
        Me.lblName = New System.Windows.Forms.Label
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBar1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFilePrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuBar2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileClose = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuToolsChangerate = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuToolsErase = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuToolsLoadall = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuToolsClear = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.ProductManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.frmVolume = New System.Windows.Forms.GroupBox
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer5 = New System.Windows.Forms.Timer(Me.components)
        Me.dlgPrintSelectColor = New System.Windows.Forms.ColorDialog
        Me.dlgPrintSelectPrint = New System.Windows.Forms.PrintDialog
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip
        Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
        Me._StatusBar1_Panel2 = New System.Windows.Forms.ToolStripStatusLabel
        Me._StatusBar1_Panel3 = New System.Windows.Forms.ToolStripStatusLabel
        Me.fraOptions = New System.Windows.Forms.GroupBox
        Me.lblDelay = New System.Windows.Forms.Label
        Me.frmOperation = New System.Windows.Forms.GroupBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.fraMessage = New System.Windows.Forms.GroupBox
        Me.ProgressBar14 = New CTG2.NewProgressBar2
        Me.ProgressBar13 = New CTG2.NewProgressBar2
        Me.ProgressBar12 = New CTG2.NewProgressBar2
        Me.ProgressBar11 = New CTG2.NewProgressBar2
        Me.ProgressBar10 = New CTG2.NewProgressBar2
        Me.ProgressBar9 = New CTG2.NewProgressBar2
        Me.ProgressBar8 = New CTG2.NewProgressBar2
        Me.ProgressBar7 = New CTG2.NewProgressBar2
        Me.ProgressBar6 = New CTG2.NewProgressBar2
        Me.ProgressBar5 = New CTG2.NewProgressBar2
        Me.ProgressBar4 = New CTG2.NewProgressBar2
        Me.ProgressBar3 = New CTG2.NewProgressBar2
        Me.ProgressBar2 = New CTG2.NewProgressBar2
        Me.ProgressBar1 = New CTG2.NewProgressBar2
        Me.cmbMissing = New System.Windows.Forms.ComboBox
        Me.prbLoading = New System.Windows.Forms.ProgressBar
        Me.lblMissing = New System.Windows.Forms.Label
        Me.lblVol = New System.Windows.Forms.Label
        Me.lblVol2 = New System.Windows.Forms.Label
        Me.lblRate1 = New System.Windows.Forms.Label
        Me.lblRate = New System.Windows.Forms.Label
        Me.lblUsage1 = New System.Windows.Forms.Label
        Me.lblFile2 = New System.Windows.Forms.Label
        Me.lblMem2 = New System.Windows.Forms.Label
        Me.lblMem1 = New System.Windows.Forms.Label
        Me.lblSize = New System.Windows.Forms.Label
        Me.lblTitle = New System.Windows.Forms.Label
        Me.dlgDBselectOpen = New System.Windows.Forms.OpenFileDialog
        Me.cmbDelay = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
        Me.optLoc = New Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray(Me.components)
        Me.txtMsg = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtRate = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.txtVol = New Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.TimerScreenCapture = New System.Windows.Forms.Timer(Me.components)
        Me.MainMenu1.SuspendLayout()
        Me.frmVolume.SuspendLayout()
        Me.StatusBar1.SuspendLayout()
        Me.fraOptions.SuspendLayout()
        Me.frmOperation.SuspendLayout()
        Me.fraMessage.SuspendLayout()
        CType(Me.cmbDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.optLoc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMsg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtVol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Enabled = False
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(640, 416)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(73, 25)
        Me.cmdSave.TabIndex = 86
        Me.cmdSave.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.cmdSave, "Save wave data to system file")
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdMain
        '
        Me.cmdMain.BackColor = System.Drawing.SystemColors.Control
        Me.cmdMain.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdMain.Enabled = False
        Me.cmdMain.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdMain.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdMain.Location = New System.Drawing.Point(728, 416)
        Me.cmdMain.Name = "cmdMain"
        Me.cmdMain.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdMain.Size = New System.Drawing.Size(73, 25)
        Me.cmdMain.TabIndex = 85
        Me.cmdMain.Text = "Close"
        Me.ToolTip1.SetToolTip(Me.cmdMain, "Return to Main screen")
        Me.cmdMain.UseVisualStyleBackColor = False
        '
        'cmbVolume
        '
        Me.cmbVolume.BackColor = System.Drawing.SystemColors.Window
        Me.cmbVolume.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbVolume.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVolume.Enabled = False
        Me.cmbVolume.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbVolume.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbVolume.Location = New System.Drawing.Point(16, 32)
        Me.cmbVolume.Name = "cmbVolume"
        Me.cmbVolume.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbVolume.Size = New System.Drawing.Size(41, 22)
        Me.cmbVolume.TabIndex = 84
        Me.ToolTip1.SetToolTip(Me.cmbVolume, "Wave file volume selection")
        '
        'cmdDoAll
        '
        Me.cmdDoAll.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDoAll.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDoAll.Enabled = False
        Me.cmdDoAll.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDoAll.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDoAll.Location = New System.Drawing.Point(72, 32)
        Me.cmdDoAll.Name = "cmdDoAll"
        Me.cmdDoAll.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDoAll.Size = New System.Drawing.Size(73, 25)
        Me.cmdDoAll.TabIndex = 83
        Me.cmdDoAll.Text = "Update All"
        Me.ToolTip1.SetToolTip(Me.cmdDoAll, "Change the volume setting for all events that use the selected wave file.")
        Me.cmdDoAll.UseVisualStyleBackColor = False
        '
        '_cmbDelay_0
        '
        Me._cmbDelay_0.BackColor = System.Drawing.SystemColors.Window
        Me._cmbDelay_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._cmbDelay_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me._cmbDelay_0.Enabled = False
        Me._cmbDelay_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._cmbDelay_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDelay.SetIndex(Me._cmbDelay_0, CType(0, Short))
        Me._cmbDelay_0.Location = New System.Drawing.Point(136, 35)
        Me._cmbDelay_0.Name = "_cmbDelay_0"
        Me._cmbDelay_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._cmbDelay_0.Size = New System.Drawing.Size(41, 22)
        Me._cmbDelay_0.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me._cmbDelay_0, "Delay Before Playback")
        '
        'cmdAbort
        '
        Me.cmdAbort.BackColor = System.Drawing.SystemColors.Control
        Me.cmdAbort.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdAbort.Enabled = False
        Me.cmdAbort.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAbort.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdAbort.Location = New System.Drawing.Point(104, 32)
        Me.cmdAbort.Name = "cmdAbort"
        Me.cmdAbort.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdAbort.Size = New System.Drawing.Size(73, 25)
        Me.cmdAbort.TabIndex = 19
        Me.cmdAbort.Text = "Stop"
        Me.ToolTip1.SetToolTip(Me.cmdAbort, "Stop the current playback")
        Me.cmdAbort.UseVisualStyleBackColor = False
        '
        'cmdPlay
        '
        Me.cmdPlay.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPlay.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPlay.Enabled = False
        Me.cmdPlay.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPlay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPlay.Location = New System.Drawing.Point(24, 32)
        Me.cmdPlay.Name = "cmdPlay"
        Me.cmdPlay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPlay.Size = New System.Drawing.Size(73, 25)
        Me.cmdPlay.TabIndex = 18
        Me.cmdPlay.Text = "Play"
        Me.ToolTip1.SetToolTip(Me.cmdPlay, "Play the selected Memory Location")
        Me.cmdPlay.UseVisualStyleBackColor = False
        '
        '_txtVol_13
        '
        Me._txtVol_13.AcceptsReturn = True
        Me._txtVol_13.BackColor = System.Drawing.SystemColors.Window
        Me._txtVol_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtVol_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtVol_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVol.SetIndex(Me._txtVol_13, CType(13, Short))
        Me._txtVol_13.Location = New System.Drawing.Point(632, 200)
        Me._txtVol_13.MaxLength = 0
        Me._txtVol_13.Name = "_txtVol_13"
        Me._txtVol_13.ReadOnly = True
        Me._txtVol_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtVol_13.Size = New System.Drawing.Size(24, 20)
        Me._txtVol_13.TabIndex = 79
        Me._txtVol_13.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtVol_13, "Wave file volume")
        '
        '_txtVol_12
        '
        Me._txtVol_12.AcceptsReturn = True
        Me._txtVol_12.BackColor = System.Drawing.SystemColors.Window
        Me._txtVol_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtVol_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtVol_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVol.SetIndex(Me._txtVol_12, CType(12, Short))
        Me._txtVol_12.Location = New System.Drawing.Point(632, 176)
        Me._txtVol_12.MaxLength = 0
        Me._txtVol_12.Name = "_txtVol_12"
        Me._txtVol_12.ReadOnly = True
        Me._txtVol_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtVol_12.Size = New System.Drawing.Size(24, 20)
        Me._txtVol_12.TabIndex = 78
        Me._txtVol_12.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtVol_12, "Wave file volume")
        '
        '_txtVol_11
        '
        Me._txtVol_11.AcceptsReturn = True
        Me._txtVol_11.BackColor = System.Drawing.SystemColors.Window
        Me._txtVol_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtVol_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtVol_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVol.SetIndex(Me._txtVol_11, CType(11, Short))
        Me._txtVol_11.Location = New System.Drawing.Point(632, 152)
        Me._txtVol_11.MaxLength = 0
        Me._txtVol_11.Name = "_txtVol_11"
        Me._txtVol_11.ReadOnly = True
        Me._txtVol_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtVol_11.Size = New System.Drawing.Size(24, 20)
        Me._txtVol_11.TabIndex = 77
        Me._txtVol_11.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtVol_11, "Wave file volume")
        '
        '_txtVol_10
        '
        Me._txtVol_10.AcceptsReturn = True
        Me._txtVol_10.BackColor = System.Drawing.SystemColors.Window
        Me._txtVol_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtVol_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtVol_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVol.SetIndex(Me._txtVol_10, CType(10, Short))
        Me._txtVol_10.Location = New System.Drawing.Point(632, 128)
        Me._txtVol_10.MaxLength = 0
        Me._txtVol_10.Name = "_txtVol_10"
        Me._txtVol_10.ReadOnly = True
        Me._txtVol_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtVol_10.Size = New System.Drawing.Size(24, 20)
        Me._txtVol_10.TabIndex = 76
        Me._txtVol_10.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtVol_10, "Wave file volume")
        '
        '_txtVol_9
        '
        Me._txtVol_9.AcceptsReturn = True
        Me._txtVol_9.BackColor = System.Drawing.SystemColors.Window
        Me._txtVol_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtVol_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtVol_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVol.SetIndex(Me._txtVol_9, CType(9, Short))
        Me._txtVol_9.Location = New System.Drawing.Point(632, 104)
        Me._txtVol_9.MaxLength = 0
        Me._txtVol_9.Name = "_txtVol_9"
        Me._txtVol_9.ReadOnly = True
        Me._txtVol_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtVol_9.Size = New System.Drawing.Size(24, 20)
        Me._txtVol_9.TabIndex = 75
        Me._txtVol_9.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtVol_9, "Wave file volume")
        '
        '_txtVol_8
        '
        Me._txtVol_8.AcceptsReturn = True
        Me._txtVol_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtVol_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtVol_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtVol_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVol.SetIndex(Me._txtVol_8, CType(8, Short))
        Me._txtVol_8.Location = New System.Drawing.Point(632, 80)
        Me._txtVol_8.MaxLength = 0
        Me._txtVol_8.Name = "_txtVol_8"
        Me._txtVol_8.ReadOnly = True
        Me._txtVol_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtVol_8.Size = New System.Drawing.Size(24, 20)
        Me._txtVol_8.TabIndex = 74
        Me._txtVol_8.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtVol_8, "Wave file volume")
        '
        '_txtVol_7
        '
        Me._txtVol_7.AcceptsReturn = True
        Me._txtVol_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtVol_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtVol_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtVol_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVol.SetIndex(Me._txtVol_7, CType(7, Short))
        Me._txtVol_7.Location = New System.Drawing.Point(632, 56)
        Me._txtVol_7.MaxLength = 0
        Me._txtVol_7.Name = "_txtVol_7"
        Me._txtVol_7.ReadOnly = True
        Me._txtVol_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtVol_7.Size = New System.Drawing.Size(24, 20)
        Me._txtVol_7.TabIndex = 73
        Me._txtVol_7.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtVol_7, "Wave file volume")
        '
        '_txtVol_6
        '
        Me._txtVol_6.AcceptsReturn = True
        Me._txtVol_6.BackColor = System.Drawing.SystemColors.Window
        Me._txtVol_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtVol_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtVol_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVol.SetIndex(Me._txtVol_6, CType(6, Short))
        Me._txtVol_6.Location = New System.Drawing.Point(248, 200)
        Me._txtVol_6.MaxLength = 0
        Me._txtVol_6.Name = "_txtVol_6"
        Me._txtVol_6.ReadOnly = True
        Me._txtVol_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtVol_6.Size = New System.Drawing.Size(24, 20)
        Me._txtVol_6.TabIndex = 72
        Me._txtVol_6.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtVol_6, "Wave file volume")
        '
        '_txtVol_5
        '
        Me._txtVol_5.AcceptsReturn = True
        Me._txtVol_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtVol_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtVol_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtVol_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVol.SetIndex(Me._txtVol_5, CType(5, Short))
        Me._txtVol_5.Location = New System.Drawing.Point(248, 176)
        Me._txtVol_5.MaxLength = 0
        Me._txtVol_5.Name = "_txtVol_5"
        Me._txtVol_5.ReadOnly = True
        Me._txtVol_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtVol_5.Size = New System.Drawing.Size(24, 20)
        Me._txtVol_5.TabIndex = 71
        Me._txtVol_5.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtVol_5, "Wave file volume")
        '
        '_txtVol_4
        '
        Me._txtVol_4.AcceptsReturn = True
        Me._txtVol_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtVol_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtVol_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtVol_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVol.SetIndex(Me._txtVol_4, CType(4, Short))
        Me._txtVol_4.Location = New System.Drawing.Point(248, 152)
        Me._txtVol_4.MaxLength = 0
        Me._txtVol_4.Name = "_txtVol_4"
        Me._txtVol_4.ReadOnly = True
        Me._txtVol_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtVol_4.Size = New System.Drawing.Size(24, 20)
        Me._txtVol_4.TabIndex = 70
        Me._txtVol_4.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtVol_4, "Wave file volume")
        '
        '_txtVol_3
        '
        Me._txtVol_3.AcceptsReturn = True
        Me._txtVol_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtVol_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtVol_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtVol_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVol.SetIndex(Me._txtVol_3, CType(3, Short))
        Me._txtVol_3.Location = New System.Drawing.Point(248, 128)
        Me._txtVol_3.MaxLength = 0
        Me._txtVol_3.Name = "_txtVol_3"
        Me._txtVol_3.ReadOnly = True
        Me._txtVol_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtVol_3.Size = New System.Drawing.Size(24, 20)
        Me._txtVol_3.TabIndex = 69
        Me._txtVol_3.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtVol_3, "Wave file volume")
        '
        '_txtVol_2
        '
        Me._txtVol_2.AcceptsReturn = True
        Me._txtVol_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtVol_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtVol_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtVol_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVol.SetIndex(Me._txtVol_2, CType(2, Short))
        Me._txtVol_2.Location = New System.Drawing.Point(248, 104)
        Me._txtVol_2.MaxLength = 0
        Me._txtVol_2.Name = "_txtVol_2"
        Me._txtVol_2.ReadOnly = True
        Me._txtVol_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtVol_2.Size = New System.Drawing.Size(24, 20)
        Me._txtVol_2.TabIndex = 68
        Me._txtVol_2.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtVol_2, "Wave file volume")
        '
        '_txtVol_1
        '
        Me._txtVol_1.AcceptsReturn = True
        Me._txtVol_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtVol_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtVol_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtVol_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVol.SetIndex(Me._txtVol_1, CType(1, Short))
        Me._txtVol_1.Location = New System.Drawing.Point(248, 80)
        Me._txtVol_1.MaxLength = 0
        Me._txtVol_1.Name = "_txtVol_1"
        Me._txtVol_1.ReadOnly = True
        Me._txtVol_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtVol_1.Size = New System.Drawing.Size(24, 20)
        Me._txtVol_1.TabIndex = 67
        Me._txtVol_1.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtVol_1, "Wave file volume")
        '
        '_txtVol_0
        '
        Me._txtVol_0.AcceptsReturn = True
        Me._txtVol_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtVol_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtVol_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtVol_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtVol.SetIndex(Me._txtVol_0, CType(0, Short))
        Me._txtVol_0.Location = New System.Drawing.Point(248, 56)
        Me._txtVol_0.MaxLength = 0
        Me._txtVol_0.Name = "_txtVol_0"
        Me._txtVol_0.ReadOnly = True
        Me._txtVol_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtVol_0.Size = New System.Drawing.Size(24, 20)
        Me._txtVol_0.TabIndex = 65
        Me._txtVol_0.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtVol_0, "Wave file volume")
        '
        '_txtRate_13
        '
        Me._txtRate_13.AcceptsReturn = True
        Me._txtRate_13.BackColor = System.Drawing.SystemColors.Window
        Me._txtRate_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRate_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRate_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRate.SetIndex(Me._txtRate_13, CType(13, Short))
        Me._txtRate_13.Location = New System.Drawing.Point(664, 200)
        Me._txtRate_13.MaxLength = 0
        Me._txtRate_13.Name = "_txtRate_13"
        Me._txtRate_13.ReadOnly = True
        Me._txtRate_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRate_13.Size = New System.Drawing.Size(25, 20)
        Me._txtRate_13.TabIndex = 63
        Me._txtRate_13.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtRate_13, "Wave file sample rate")
        '
        '_txtRate_12
        '
        Me._txtRate_12.AcceptsReturn = True
        Me._txtRate_12.BackColor = System.Drawing.SystemColors.Window
        Me._txtRate_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRate_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRate_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRate.SetIndex(Me._txtRate_12, CType(12, Short))
        Me._txtRate_12.Location = New System.Drawing.Point(664, 176)
        Me._txtRate_12.MaxLength = 0
        Me._txtRate_12.Name = "_txtRate_12"
        Me._txtRate_12.ReadOnly = True
        Me._txtRate_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRate_12.Size = New System.Drawing.Size(25, 20)
        Me._txtRate_12.TabIndex = 62
        Me._txtRate_12.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtRate_12, "Wave file sample rate")
        '
        '_txtRate_11
        '
        Me._txtRate_11.AcceptsReturn = True
        Me._txtRate_11.BackColor = System.Drawing.SystemColors.Window
        Me._txtRate_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRate_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRate_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRate.SetIndex(Me._txtRate_11, CType(11, Short))
        Me._txtRate_11.Location = New System.Drawing.Point(664, 152)
        Me._txtRate_11.MaxLength = 0
        Me._txtRate_11.Name = "_txtRate_11"
        Me._txtRate_11.ReadOnly = True
        Me._txtRate_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRate_11.Size = New System.Drawing.Size(25, 20)
        Me._txtRate_11.TabIndex = 61
        Me._txtRate_11.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtRate_11, "Wave file sample rate")
        '
        '_txtRate_10
        '
        Me._txtRate_10.AcceptsReturn = True
        Me._txtRate_10.BackColor = System.Drawing.SystemColors.Window
        Me._txtRate_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRate_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRate_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRate.SetIndex(Me._txtRate_10, CType(10, Short))
        Me._txtRate_10.Location = New System.Drawing.Point(664, 128)
        Me._txtRate_10.MaxLength = 0
        Me._txtRate_10.Name = "_txtRate_10"
        Me._txtRate_10.ReadOnly = True
        Me._txtRate_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRate_10.Size = New System.Drawing.Size(25, 20)
        Me._txtRate_10.TabIndex = 60
        Me._txtRate_10.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtRate_10, "Wave file sample rate")
        '
        '_txtRate_9
        '
        Me._txtRate_9.AcceptsReturn = True
        Me._txtRate_9.BackColor = System.Drawing.SystemColors.Window
        Me._txtRate_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRate_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRate_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRate.SetIndex(Me._txtRate_9, CType(9, Short))
        Me._txtRate_9.Location = New System.Drawing.Point(664, 104)
        Me._txtRate_9.MaxLength = 0
        Me._txtRate_9.Name = "_txtRate_9"
        Me._txtRate_9.ReadOnly = True
        Me._txtRate_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRate_9.Size = New System.Drawing.Size(25, 20)
        Me._txtRate_9.TabIndex = 59
        Me._txtRate_9.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtRate_9, "Wave file sample rate")
        '
        '_txtRate_8
        '
        Me._txtRate_8.AcceptsReturn = True
        Me._txtRate_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtRate_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRate_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRate_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRate.SetIndex(Me._txtRate_8, CType(8, Short))
        Me._txtRate_8.Location = New System.Drawing.Point(664, 80)
        Me._txtRate_8.MaxLength = 0
        Me._txtRate_8.Name = "_txtRate_8"
        Me._txtRate_8.ReadOnly = True
        Me._txtRate_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRate_8.Size = New System.Drawing.Size(25, 20)
        Me._txtRate_8.TabIndex = 58
        Me._txtRate_8.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtRate_8, "Wave file sample rate")
        '
        '_txtRate_7
        '
        Me._txtRate_7.AcceptsReturn = True
        Me._txtRate_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtRate_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRate_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRate_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRate.SetIndex(Me._txtRate_7, CType(7, Short))
        Me._txtRate_7.Location = New System.Drawing.Point(664, 56)
        Me._txtRate_7.MaxLength = 0
        Me._txtRate_7.Name = "_txtRate_7"
        Me._txtRate_7.ReadOnly = True
        Me._txtRate_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRate_7.Size = New System.Drawing.Size(25, 20)
        Me._txtRate_7.TabIndex = 56
        Me._txtRate_7.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtRate_7, "Wave file sample rate")
        '
        '_txtRate_6
        '
        Me._txtRate_6.AcceptsReturn = True
        Me._txtRate_6.BackColor = System.Drawing.SystemColors.Window
        Me._txtRate_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRate_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRate_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRate.SetIndex(Me._txtRate_6, CType(6, Short))
        Me._txtRate_6.Location = New System.Drawing.Point(280, 200)
        Me._txtRate_6.MaxLength = 0
        Me._txtRate_6.Name = "_txtRate_6"
        Me._txtRate_6.ReadOnly = True
        Me._txtRate_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRate_6.Size = New System.Drawing.Size(25, 20)
        Me._txtRate_6.TabIndex = 55
        Me._txtRate_6.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtRate_6, "Wave file sample rate")
        '
        '_txtRate_5
        '
        Me._txtRate_5.AcceptsReturn = True
        Me._txtRate_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtRate_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRate_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRate_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRate.SetIndex(Me._txtRate_5, CType(5, Short))
        Me._txtRate_5.Location = New System.Drawing.Point(280, 176)
        Me._txtRate_5.MaxLength = 0
        Me._txtRate_5.Name = "_txtRate_5"
        Me._txtRate_5.ReadOnly = True
        Me._txtRate_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRate_5.Size = New System.Drawing.Size(25, 20)
        Me._txtRate_5.TabIndex = 54
        Me._txtRate_5.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtRate_5, "Wave file sample rate")
        '
        '_txtRate_4
        '
        Me._txtRate_4.AcceptsReturn = True
        Me._txtRate_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtRate_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRate_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRate_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRate.SetIndex(Me._txtRate_4, CType(4, Short))
        Me._txtRate_4.Location = New System.Drawing.Point(280, 152)
        Me._txtRate_4.MaxLength = 0
        Me._txtRate_4.Name = "_txtRate_4"
        Me._txtRate_4.ReadOnly = True
        Me._txtRate_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRate_4.Size = New System.Drawing.Size(25, 20)
        Me._txtRate_4.TabIndex = 53
        Me._txtRate_4.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtRate_4, "Wave file sample rate")
        '
        '_txtRate_3
        '
        Me._txtRate_3.AcceptsReturn = True
        Me._txtRate_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtRate_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRate_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRate_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRate.SetIndex(Me._txtRate_3, CType(3, Short))
        Me._txtRate_3.Location = New System.Drawing.Point(280, 128)
        Me._txtRate_3.MaxLength = 0
        Me._txtRate_3.Name = "_txtRate_3"
        Me._txtRate_3.ReadOnly = True
        Me._txtRate_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRate_3.Size = New System.Drawing.Size(25, 20)
        Me._txtRate_3.TabIndex = 52
        Me._txtRate_3.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtRate_3, "Wave file sample rate")
        '
        '_txtRate_2
        '
        Me._txtRate_2.AcceptsReturn = True
        Me._txtRate_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtRate_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRate_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRate_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRate.SetIndex(Me._txtRate_2, CType(2, Short))
        Me._txtRate_2.Location = New System.Drawing.Point(280, 104)
        Me._txtRate_2.MaxLength = 0
        Me._txtRate_2.Name = "_txtRate_2"
        Me._txtRate_2.ReadOnly = True
        Me._txtRate_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRate_2.Size = New System.Drawing.Size(25, 20)
        Me._txtRate_2.TabIndex = 51
        Me._txtRate_2.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtRate_2, "Wave file sample rate")
        '
        '_txtRate_1
        '
        Me._txtRate_1.AcceptsReturn = True
        Me._txtRate_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtRate_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRate_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRate_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRate.SetIndex(Me._txtRate_1, CType(1, Short))
        Me._txtRate_1.Location = New System.Drawing.Point(280, 80)
        Me._txtRate_1.MaxLength = 0
        Me._txtRate_1.Name = "_txtRate_1"
        Me._txtRate_1.ReadOnly = True
        Me._txtRate_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRate_1.Size = New System.Drawing.Size(25, 20)
        Me._txtRate_1.TabIndex = 50
        Me._txtRate_1.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtRate_1, "Wave file sample rate")
        '
        '_txtRate_0
        '
        Me._txtRate_0.AcceptsReturn = True
        Me._txtRate_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtRate_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtRate_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtRate_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtRate.SetIndex(Me._txtRate_0, CType(0, Short))
        Me._txtRate_0.Location = New System.Drawing.Point(280, 56)
        Me._txtRate_0.MaxLength = 0
        Me._txtRate_0.Name = "_txtRate_0"
        Me._txtRate_0.ReadOnly = True
        Me._txtRate_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtRate_0.Size = New System.Drawing.Size(25, 20)
        Me._txtRate_0.TabIndex = 48
        Me._txtRate_0.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtRate_0, "Wave file sample rate")
        '
        '_txtMsg_13
        '
        Me._txtMsg_13.AcceptsReturn = True
        Me._txtMsg_13.BackColor = System.Drawing.SystemColors.Window
        Me._txtMsg_13.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtMsg_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMsg_13.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMsg.SetIndex(Me._txtMsg_13, CType(13, Short))
        Me._txtMsg_13.Location = New System.Drawing.Point(472, 200)
        Me._txtMsg_13.MaxLength = 0
        Me._txtMsg_13.Name = "_txtMsg_13"
        Me._txtMsg_13.ReadOnly = True
        Me._txtMsg_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtMsg_13.Size = New System.Drawing.Size(153, 20)
        Me._txtMsg_13.TabIndex = 41
        Me._txtMsg_13.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtMsg_13, "Memory Location 14 Contents")
        '
        '_txtMsg_12
        '
        Me._txtMsg_12.AcceptsReturn = True
        Me._txtMsg_12.BackColor = System.Drawing.SystemColors.Window
        Me._txtMsg_12.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtMsg_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMsg_12.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMsg.SetIndex(Me._txtMsg_12, CType(12, Short))
        Me._txtMsg_12.Location = New System.Drawing.Point(472, 176)
        Me._txtMsg_12.MaxLength = 0
        Me._txtMsg_12.Name = "_txtMsg_12"
        Me._txtMsg_12.ReadOnly = True
        Me._txtMsg_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtMsg_12.Size = New System.Drawing.Size(153, 20)
        Me._txtMsg_12.TabIndex = 40
        Me._txtMsg_12.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtMsg_12, "Memory Location 13 Contents")
        '
        '_txtMsg_11
        '
        Me._txtMsg_11.AcceptsReturn = True
        Me._txtMsg_11.BackColor = System.Drawing.SystemColors.Window
        Me._txtMsg_11.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtMsg_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMsg_11.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMsg.SetIndex(Me._txtMsg_11, CType(11, Short))
        Me._txtMsg_11.Location = New System.Drawing.Point(472, 152)
        Me._txtMsg_11.MaxLength = 0
        Me._txtMsg_11.Name = "_txtMsg_11"
        Me._txtMsg_11.ReadOnly = True
        Me._txtMsg_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtMsg_11.Size = New System.Drawing.Size(153, 20)
        Me._txtMsg_11.TabIndex = 39
        Me._txtMsg_11.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtMsg_11, "Memory Location 12 Contents")
        '
        '_txtMsg_10
        '
        Me._txtMsg_10.AcceptsReturn = True
        Me._txtMsg_10.BackColor = System.Drawing.SystemColors.Window
        Me._txtMsg_10.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtMsg_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMsg_10.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMsg.SetIndex(Me._txtMsg_10, CType(10, Short))
        Me._txtMsg_10.Location = New System.Drawing.Point(472, 128)
        Me._txtMsg_10.MaxLength = 0
        Me._txtMsg_10.Name = "_txtMsg_10"
        Me._txtMsg_10.ReadOnly = True
        Me._txtMsg_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtMsg_10.Size = New System.Drawing.Size(153, 20)
        Me._txtMsg_10.TabIndex = 38
        Me._txtMsg_10.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtMsg_10, "Memory Location 11 Contents")
        '
        '_txtMsg_9
        '
        Me._txtMsg_9.AcceptsReturn = True
        Me._txtMsg_9.BackColor = System.Drawing.SystemColors.Window
        Me._txtMsg_9.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtMsg_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMsg_9.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMsg.SetIndex(Me._txtMsg_9, CType(9, Short))
        Me._txtMsg_9.Location = New System.Drawing.Point(472, 104)
        Me._txtMsg_9.MaxLength = 0
        Me._txtMsg_9.Name = "_txtMsg_9"
        Me._txtMsg_9.ReadOnly = True
        Me._txtMsg_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtMsg_9.Size = New System.Drawing.Size(153, 20)
        Me._txtMsg_9.TabIndex = 37
        Me._txtMsg_9.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtMsg_9, "Memory Location 10 Contents")
        '
        '_txtMsg_8
        '
        Me._txtMsg_8.AcceptsReturn = True
        Me._txtMsg_8.BackColor = System.Drawing.SystemColors.Window
        Me._txtMsg_8.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtMsg_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMsg_8.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMsg.SetIndex(Me._txtMsg_8, CType(8, Short))
        Me._txtMsg_8.Location = New System.Drawing.Point(472, 80)
        Me._txtMsg_8.MaxLength = 0
        Me._txtMsg_8.Name = "_txtMsg_8"
        Me._txtMsg_8.ReadOnly = True
        Me._txtMsg_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtMsg_8.Size = New System.Drawing.Size(153, 20)
        Me._txtMsg_8.TabIndex = 36
        Me._txtMsg_8.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtMsg_8, "Memory Location 9 Contents")
        '
        '_optLoc_13
        '
        Me._optLoc_13.BackColor = System.Drawing.SystemColors.Control
        Me._optLoc_13.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLoc_13.Enabled = False
        Me._optLoc_13.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLoc_13.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLoc.SetIndex(Me._optLoc_13, CType(13, Short))
        Me._optLoc_13.Location = New System.Drawing.Point(424, 200)
        Me._optLoc_13.Name = "_optLoc_13"
        Me._optLoc_13.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLoc_13.Size = New System.Drawing.Size(42, 17)
        Me._optLoc_13.TabIndex = 13
        Me._optLoc_13.TabStop = True
        Me._optLoc_13.Text = "14"
        Me.ToolTip1.SetToolTip(Me._optLoc_13, "Memory position selector")
        Me._optLoc_13.UseVisualStyleBackColor = False
        '
        '_optLoc_12
        '
        Me._optLoc_12.BackColor = System.Drawing.SystemColors.Control
        Me._optLoc_12.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLoc_12.Enabled = False
        Me._optLoc_12.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLoc_12.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLoc.SetIndex(Me._optLoc_12, CType(12, Short))
        Me._optLoc_12.Location = New System.Drawing.Point(424, 176)
        Me._optLoc_12.Name = "_optLoc_12"
        Me._optLoc_12.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLoc_12.Size = New System.Drawing.Size(42, 17)
        Me._optLoc_12.TabIndex = 12
        Me._optLoc_12.TabStop = True
        Me._optLoc_12.Text = "13"
        Me.ToolTip1.SetToolTip(Me._optLoc_12, "Memory position selector")
        Me._optLoc_12.UseVisualStyleBackColor = False
        '
        '_optLoc_11
        '
        Me._optLoc_11.BackColor = System.Drawing.SystemColors.Control
        Me._optLoc_11.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLoc_11.Enabled = False
        Me._optLoc_11.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLoc_11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLoc.SetIndex(Me._optLoc_11, CType(11, Short))
        Me._optLoc_11.Location = New System.Drawing.Point(424, 152)
        Me._optLoc_11.Name = "_optLoc_11"
        Me._optLoc_11.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLoc_11.Size = New System.Drawing.Size(42, 17)
        Me._optLoc_11.TabIndex = 11
        Me._optLoc_11.TabStop = True
        Me._optLoc_11.Text = "12"
        Me.ToolTip1.SetToolTip(Me._optLoc_11, "Memory position selector")
        Me._optLoc_11.UseVisualStyleBackColor = False
        '
        '_optLoc_10
        '
        Me._optLoc_10.BackColor = System.Drawing.SystemColors.Control
        Me._optLoc_10.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLoc_10.Enabled = False
        Me._optLoc_10.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLoc_10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLoc.SetIndex(Me._optLoc_10, CType(10, Short))
        Me._optLoc_10.Location = New System.Drawing.Point(424, 128)
        Me._optLoc_10.Name = "_optLoc_10"
        Me._optLoc_10.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLoc_10.Size = New System.Drawing.Size(42, 17)
        Me._optLoc_10.TabIndex = 10
        Me._optLoc_10.TabStop = True
        Me._optLoc_10.Text = "11"
        Me.ToolTip1.SetToolTip(Me._optLoc_10, "Memory position selector")
        Me._optLoc_10.UseVisualStyleBackColor = False
        '
        '_optLoc_9
        '
        Me._optLoc_9.BackColor = System.Drawing.SystemColors.Control
        Me._optLoc_9.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLoc_9.Enabled = False
        Me._optLoc_9.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLoc_9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLoc.SetIndex(Me._optLoc_9, CType(9, Short))
        Me._optLoc_9.Location = New System.Drawing.Point(424, 104)
        Me._optLoc_9.Name = "_optLoc_9"
        Me._optLoc_9.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLoc_9.Size = New System.Drawing.Size(42, 17)
        Me._optLoc_9.TabIndex = 9
        Me._optLoc_9.TabStop = True
        Me._optLoc_9.Text = "10"
        Me.ToolTip1.SetToolTip(Me._optLoc_9, "Memory position selector")
        Me._optLoc_9.UseVisualStyleBackColor = False
        '
        '_optLoc_8
        '
        Me._optLoc_8.BackColor = System.Drawing.SystemColors.Control
        Me._optLoc_8.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLoc_8.Enabled = False
        Me._optLoc_8.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLoc_8.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLoc.SetIndex(Me._optLoc_8, CType(8, Short))
        Me._optLoc_8.Location = New System.Drawing.Point(424, 80)
        Me._optLoc_8.Name = "_optLoc_8"
        Me._optLoc_8.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLoc_8.Size = New System.Drawing.Size(33, 17)
        Me._optLoc_8.TabIndex = 8
        Me._optLoc_8.TabStop = True
        Me._optLoc_8.Text = "9"
        Me.ToolTip1.SetToolTip(Me._optLoc_8, "Memory position selector")
        Me._optLoc_8.UseVisualStyleBackColor = False
        '
        '_optLoc_7
        '
        Me._optLoc_7.BackColor = System.Drawing.SystemColors.Control
        Me._optLoc_7.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLoc_7.Enabled = False
        Me._optLoc_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLoc_7.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLoc.SetIndex(Me._optLoc_7, CType(7, Short))
        Me._optLoc_7.Location = New System.Drawing.Point(424, 56)
        Me._optLoc_7.Name = "_optLoc_7"
        Me._optLoc_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLoc_7.Size = New System.Drawing.Size(33, 17)
        Me._optLoc_7.TabIndex = 7
        Me._optLoc_7.TabStop = True
        Me._optLoc_7.Text = "8"
        Me.ToolTip1.SetToolTip(Me._optLoc_7, "Memory position selector")
        Me._optLoc_7.UseVisualStyleBackColor = False
        '
        '_optLoc_6
        '
        Me._optLoc_6.BackColor = System.Drawing.SystemColors.Control
        Me._optLoc_6.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLoc_6.Enabled = False
        Me._optLoc_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLoc_6.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLoc.SetIndex(Me._optLoc_6, CType(6, Short))
        Me._optLoc_6.Location = New System.Drawing.Point(40, 200)
        Me._optLoc_6.Name = "_optLoc_6"
        Me._optLoc_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLoc_6.Size = New System.Drawing.Size(33, 17)
        Me._optLoc_6.TabIndex = 6
        Me._optLoc_6.TabStop = True
        Me._optLoc_6.Text = "7"
        Me.ToolTip1.SetToolTip(Me._optLoc_6, "Memory position selector")
        Me._optLoc_6.UseVisualStyleBackColor = False
        '
        '_optLoc_5
        '
        Me._optLoc_5.BackColor = System.Drawing.SystemColors.Control
        Me._optLoc_5.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLoc_5.Enabled = False
        Me._optLoc_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLoc_5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLoc.SetIndex(Me._optLoc_5, CType(5, Short))
        Me._optLoc_5.Location = New System.Drawing.Point(40, 176)
        Me._optLoc_5.Name = "_optLoc_5"
        Me._optLoc_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLoc_5.Size = New System.Drawing.Size(33, 17)
        Me._optLoc_5.TabIndex = 5
        Me._optLoc_5.TabStop = True
        Me._optLoc_5.Text = "6"
        Me.ToolTip1.SetToolTip(Me._optLoc_5, "Memory position selector")
        Me._optLoc_5.UseVisualStyleBackColor = False
        '
        '_optLoc_4
        '
        Me._optLoc_4.BackColor = System.Drawing.SystemColors.Control
        Me._optLoc_4.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLoc_4.Enabled = False
        Me._optLoc_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLoc_4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLoc.SetIndex(Me._optLoc_4, CType(4, Short))
        Me._optLoc_4.Location = New System.Drawing.Point(40, 152)
        Me._optLoc_4.Name = "_optLoc_4"
        Me._optLoc_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLoc_4.Size = New System.Drawing.Size(33, 17)
        Me._optLoc_4.TabIndex = 4
        Me._optLoc_4.TabStop = True
        Me._optLoc_4.Text = "5"
        Me.ToolTip1.SetToolTip(Me._optLoc_4, "Memory position selector")
        Me._optLoc_4.UseVisualStyleBackColor = False
        '
        '_optLoc_3
        '
        Me._optLoc_3.BackColor = System.Drawing.SystemColors.Control
        Me._optLoc_3.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLoc_3.Enabled = False
        Me._optLoc_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLoc_3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLoc.SetIndex(Me._optLoc_3, CType(3, Short))
        Me._optLoc_3.Location = New System.Drawing.Point(40, 128)
        Me._optLoc_3.Name = "_optLoc_3"
        Me._optLoc_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLoc_3.Size = New System.Drawing.Size(33, 17)
        Me._optLoc_3.TabIndex = 3
        Me._optLoc_3.TabStop = True
        Me._optLoc_3.Text = "4"
        Me.ToolTip1.SetToolTip(Me._optLoc_3, "Memory position selector")
        Me._optLoc_3.UseVisualStyleBackColor = False
        '
        '_optLoc_2
        '
        Me._optLoc_2.BackColor = System.Drawing.SystemColors.Control
        Me._optLoc_2.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLoc_2.Enabled = False
        Me._optLoc_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLoc_2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLoc.SetIndex(Me._optLoc_2, CType(2, Short))
        Me._optLoc_2.Location = New System.Drawing.Point(40, 104)
        Me._optLoc_2.Name = "_optLoc_2"
        Me._optLoc_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLoc_2.Size = New System.Drawing.Size(33, 17)
        Me._optLoc_2.TabIndex = 2
        Me._optLoc_2.TabStop = True
        Me._optLoc_2.Text = "3"
        Me.ToolTip1.SetToolTip(Me._optLoc_2, "Memory position selector")
        Me._optLoc_2.UseVisualStyleBackColor = False
        '
        '_optLoc_1
        '
        Me._optLoc_1.BackColor = System.Drawing.SystemColors.Control
        Me._optLoc_1.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLoc_1.Enabled = False
        Me._optLoc_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLoc_1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLoc.SetIndex(Me._optLoc_1, CType(1, Short))
        Me._optLoc_1.Location = New System.Drawing.Point(40, 80)
        Me._optLoc_1.Name = "_optLoc_1"
        Me._optLoc_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLoc_1.Size = New System.Drawing.Size(33, 17)
        Me._optLoc_1.TabIndex = 1
        Me._optLoc_1.TabStop = True
        Me._optLoc_1.Text = "2"
        Me.ToolTip1.SetToolTip(Me._optLoc_1, "Memory position selector")
        Me._optLoc_1.UseVisualStyleBackColor = False
        '
        '_optLoc_0
        '
        Me._optLoc_0.BackColor = System.Drawing.SystemColors.Control
        Me._optLoc_0.Checked = True
        Me._optLoc_0.Cursor = System.Windows.Forms.Cursors.Default
        Me._optLoc_0.Enabled = False
        Me._optLoc_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._optLoc_0.ForeColor = System.Drawing.SystemColors.ControlText
        Me.optLoc.SetIndex(Me._optLoc_0, CType(0, Short))
        Me._optLoc_0.Location = New System.Drawing.Point(40, 56)
        Me._optLoc_0.Name = "_optLoc_0"
        Me._optLoc_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._optLoc_0.Size = New System.Drawing.Size(33, 17)
        Me._optLoc_0.TabIndex = 0
        Me._optLoc_0.TabStop = True
        Me._optLoc_0.Text = "1"
        Me.ToolTip1.SetToolTip(Me._optLoc_0, "Memory position selector")
        Me._optLoc_0.UseVisualStyleBackColor = False
        '
        'cmdChange
        '
        Me.cmdChange.BackColor = System.Drawing.SystemColors.Control
        Me.cmdChange.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdChange.Enabled = False
        Me.cmdChange.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdChange.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdChange.Location = New System.Drawing.Point(104, 248)
        Me.cmdChange.Name = "cmdChange"
        Me.cmdChange.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdChange.Size = New System.Drawing.Size(73, 25)
        Me.cmdChange.TabIndex = 14
        Me.cmdChange.Text = "Open"
        Me.ToolTip1.SetToolTip(Me.cmdChange, "Send a wave file to the selected Memory Location")
        Me.cmdChange.UseVisualStyleBackColor = False
        '
        'cmdErase
        '
        Me.cmdErase.BackColor = System.Drawing.SystemColors.Control
        Me.cmdErase.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdErase.Enabled = False
        Me.cmdErase.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdErase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdErase.Location = New System.Drawing.Point(184, 248)
        Me.cmdErase.Name = "cmdErase"
        Me.cmdErase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdErase.Size = New System.Drawing.Size(73, 25)
        Me.cmdErase.TabIndex = 15
        Me.cmdErase.Text = "Delete"
        Me.ToolTip1.SetToolTip(Me.cmdErase, "Erase the selected Memory Location")
        Me.cmdErase.UseVisualStyleBackColor = False
        '
        'cmdDirectory
        '
        Me.cmdDirectory.BackColor = System.Drawing.SystemColors.Control
        Me.cmdDirectory.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdDirectory.Enabled = False
        Me.cmdDirectory.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDirectory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdDirectory.Location = New System.Drawing.Point(264, 248)
        Me.cmdDirectory.Name = "cmdDirectory"
        Me.cmdDirectory.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdDirectory.Size = New System.Drawing.Size(73, 25)
        Me.cmdDirectory.TabIndex = 16
        Me.cmdDirectory.Text = "Refresh"
        Me.ToolTip1.SetToolTip(Me.cmdDirectory, "Receive data from CTG-2A")
        Me.cmdDirectory.UseVisualStyleBackColor = False
        '
        '_txtMsg_0
        '
        Me._txtMsg_0.AcceptsReturn = True
        Me._txtMsg_0.BackColor = System.Drawing.SystemColors.Window
        Me._txtMsg_0.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtMsg_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMsg_0.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMsg.SetIndex(Me._txtMsg_0, CType(0, Short))
        Me._txtMsg_0.Location = New System.Drawing.Point(88, 56)
        Me._txtMsg_0.MaxLength = 0
        Me._txtMsg_0.Name = "_txtMsg_0"
        Me._txtMsg_0.ReadOnly = True
        Me._txtMsg_0.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtMsg_0.Size = New System.Drawing.Size(153, 20)
        Me._txtMsg_0.TabIndex = 28
        Me._txtMsg_0.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtMsg_0, "Memory Location 1 Contents")
        '
        '_txtMsg_1
        '
        Me._txtMsg_1.AcceptsReturn = True
        Me._txtMsg_1.BackColor = System.Drawing.SystemColors.Window
        Me._txtMsg_1.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtMsg_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMsg_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMsg.SetIndex(Me._txtMsg_1, CType(1, Short))
        Me._txtMsg_1.Location = New System.Drawing.Point(88, 80)
        Me._txtMsg_1.MaxLength = 0
        Me._txtMsg_1.Name = "_txtMsg_1"
        Me._txtMsg_1.ReadOnly = True
        Me._txtMsg_1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtMsg_1.Size = New System.Drawing.Size(153, 20)
        Me._txtMsg_1.TabIndex = 27
        Me._txtMsg_1.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtMsg_1, "Memory Location 2 Contents")
        '
        '_txtMsg_2
        '
        Me._txtMsg_2.AcceptsReturn = True
        Me._txtMsg_2.BackColor = System.Drawing.SystemColors.Window
        Me._txtMsg_2.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtMsg_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMsg_2.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMsg.SetIndex(Me._txtMsg_2, CType(2, Short))
        Me._txtMsg_2.Location = New System.Drawing.Point(88, 104)
        Me._txtMsg_2.MaxLength = 0
        Me._txtMsg_2.Name = "_txtMsg_2"
        Me._txtMsg_2.ReadOnly = True
        Me._txtMsg_2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtMsg_2.Size = New System.Drawing.Size(153, 20)
        Me._txtMsg_2.TabIndex = 26
        Me._txtMsg_2.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtMsg_2, "Memory Location 3 Contents")
        '
        '_txtMsg_3
        '
        Me._txtMsg_3.AcceptsReturn = True
        Me._txtMsg_3.BackColor = System.Drawing.SystemColors.Window
        Me._txtMsg_3.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtMsg_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMsg_3.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMsg.SetIndex(Me._txtMsg_3, CType(3, Short))
        Me._txtMsg_3.Location = New System.Drawing.Point(88, 128)
        Me._txtMsg_3.MaxLength = 0
        Me._txtMsg_3.Name = "_txtMsg_3"
        Me._txtMsg_3.ReadOnly = True
        Me._txtMsg_3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtMsg_3.Size = New System.Drawing.Size(153, 20)
        Me._txtMsg_3.TabIndex = 25
        Me._txtMsg_3.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtMsg_3, "Memory Location 4 Contents")
        '
        '_txtMsg_4
        '
        Me._txtMsg_4.AcceptsReturn = True
        Me._txtMsg_4.BackColor = System.Drawing.SystemColors.Window
        Me._txtMsg_4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtMsg_4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMsg_4.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMsg.SetIndex(Me._txtMsg_4, CType(4, Short))
        Me._txtMsg_4.Location = New System.Drawing.Point(88, 152)
        Me._txtMsg_4.MaxLength = 0
        Me._txtMsg_4.Name = "_txtMsg_4"
        Me._txtMsg_4.ReadOnly = True
        Me._txtMsg_4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtMsg_4.Size = New System.Drawing.Size(153, 20)
        Me._txtMsg_4.TabIndex = 24
        Me._txtMsg_4.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtMsg_4, "Memory Location 5 Contents")
        '
        '_txtMsg_5
        '
        Me._txtMsg_5.AcceptsReturn = True
        Me._txtMsg_5.BackColor = System.Drawing.SystemColors.Window
        Me._txtMsg_5.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtMsg_5.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMsg_5.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMsg.SetIndex(Me._txtMsg_5, CType(5, Short))
        Me._txtMsg_5.Location = New System.Drawing.Point(88, 176)
        Me._txtMsg_5.MaxLength = 0
        Me._txtMsg_5.Name = "_txtMsg_5"
        Me._txtMsg_5.ReadOnly = True
        Me._txtMsg_5.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtMsg_5.Size = New System.Drawing.Size(153, 20)
        Me._txtMsg_5.TabIndex = 23
        Me._txtMsg_5.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtMsg_5, "Memory Location 6 Contents")
        '
        '_txtMsg_6
        '
        Me._txtMsg_6.AcceptsReturn = True
        Me._txtMsg_6.BackColor = System.Drawing.SystemColors.Window
        Me._txtMsg_6.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtMsg_6.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMsg_6.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMsg.SetIndex(Me._txtMsg_6, CType(6, Short))
        Me._txtMsg_6.Location = New System.Drawing.Point(88, 200)
        Me._txtMsg_6.MaxLength = 0
        Me._txtMsg_6.Name = "_txtMsg_6"
        Me._txtMsg_6.ReadOnly = True
        Me._txtMsg_6.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtMsg_6.Size = New System.Drawing.Size(153, 20)
        Me._txtMsg_6.TabIndex = 22
        Me._txtMsg_6.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtMsg_6, "Memory Location 7 Contents")
        '
        '_txtMsg_7
        '
        Me._txtMsg_7.AcceptsReturn = True
        Me._txtMsg_7.BackColor = System.Drawing.SystemColors.Window
        Me._txtMsg_7.Cursor = System.Windows.Forms.Cursors.IBeam
        Me._txtMsg_7.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me._txtMsg_7.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtMsg.SetIndex(Me._txtMsg_7, CType(7, Short))
        Me._txtMsg_7.Location = New System.Drawing.Point(472, 56)
        Me._txtMsg_7.MaxLength = 0
        Me._txtMsg_7.Name = "_txtMsg_7"
        Me._txtMsg_7.ReadOnly = True
        Me._txtMsg_7.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me._txtMsg_7.Size = New System.Drawing.Size(153, 20)
        Me._txtMsg_7.TabIndex = 21
        Me._txtMsg_7.TabStop = False
        Me.ToolTip1.SetToolTip(Me._txtMsg_7, "Memory Location 8 Contents")
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.SystemColors.Control
        Me.lblName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.Location = New System.Drawing.Point(12, 24)
        Me.lblName.Name = "lblName"
        Me.lblName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName.Size = New System.Drawing.Size(812, 25)
        Me.lblName.TabIndex = 45
        Me.lblName.Text = "Name"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.ToolTip1.SetToolTip(Me.lblName, "Name of file")
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuTools, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(826, 24)
        Me.MainMenu1.TabIndex = 87
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileOpen, Me.mnuFileSave, Me.mnuBar1, Me.mnuFilePrint, Me.mnuBar2, Me.mnuFileClose, Me.mnuFileExit})
        Me.mnuFile.Enabled = False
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
        'mnuFilePrint
        '
        Me.mnuFilePrint.Name = "mnuFilePrint"
        Me.mnuFilePrint.Size = New System.Drawing.Size(103, 22)
        Me.mnuFilePrint.Text = "&Print"
        '
        'mnuBar2
        '
        Me.mnuBar2.Name = "mnuBar2"
        Me.mnuBar2.Size = New System.Drawing.Size(100, 6)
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
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToolsChangerate, Me.mnuToolsErase, Me.mnuToolsLoadall, Me.mnuToolsClear})
        Me.mnuTools.Enabled = False
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Size = New System.Drawing.Size(47, 20)
        Me.mnuTools.Text = "&Tools"
        '
        'mnuToolsChangerate
        '
        Me.mnuToolsChangerate.Name = "mnuToolsChangerate"
        Me.mnuToolsChangerate.Size = New System.Drawing.Size(141, 22)
        Me.mnuToolsChangerate.Text = "C&hange Rate"
        '
        'mnuToolsErase
        '
        Me.mnuToolsErase.Name = "mnuToolsErase"
        Me.mnuToolsErase.Size = New System.Drawing.Size(141, 22)
        Me.mnuToolsErase.Text = "&Erase All"
        '
        'mnuToolsLoadall
        '
        Me.mnuToolsLoadall.Name = "mnuToolsLoadall"
        Me.mnuToolsLoadall.Size = New System.Drawing.Size(141, 22)
        Me.mnuToolsLoadall.Text = "&Load All"
        '
        'mnuToolsClear
        '
        Me.mnuToolsClear.Name = "mnuToolsClear"
        Me.mnuToolsClear.Size = New System.Drawing.Size(141, 22)
        Me.mnuToolsClear.Text = "&Clear Com"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpAbout, Me.mnuHelpHelp, Me.ProductManualToolStripMenuItem})
        Me.mnuHelp.Enabled = False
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
        'frmVolume
        '
        Me.frmVolume.BackColor = System.Drawing.SystemColors.Control
        Me.frmVolume.Controls.Add(Me.cmbVolume)
        Me.frmVolume.Controls.Add(Me.cmdDoAll)
        Me.frmVolume.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmVolume.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmVolume.Location = New System.Drawing.Point(240, 360)
        Me.frmVolume.Name = "frmVolume"
        Me.frmVolume.Padding = New System.Windows.Forms.Padding(0)
        Me.frmVolume.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmVolume.Size = New System.Drawing.Size(161, 89)
        Me.frmVolume.TabIndex = 82
        Me.frmVolume.TabStop = False
        Me.frmVolume.Text = "Volume"
        '
        'Timer6
        '
        Me.Timer6.Interval = 1
        '
        'Timer5
        '
        Me.Timer5.Interval = 500
        '
        'Timer3
        '
        Me.Timer3.Interval = 1000
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1, Me._StatusBar1_Panel2, Me._StatusBar1_Panel3})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 461)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(826, 27)
        Me.StatusBar1.TabIndex = 46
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
        Me._StatusBar1_Panel2.Size = New System.Drawing.Size(336, 27)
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
        'fraOptions
        '
        Me.fraOptions.BackColor = System.Drawing.SystemColors.Control
        Me.fraOptions.Controls.Add(Me._cmbDelay_0)
        Me.fraOptions.Controls.Add(Me.lblDelay)
        Me.fraOptions.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraOptions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraOptions.Location = New System.Drawing.Point(24, 360)
        Me.fraOptions.Name = "fraOptions"
        Me.fraOptions.Padding = New System.Windows.Forms.Padding(0)
        Me.fraOptions.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraOptions.Size = New System.Drawing.Size(201, 89)
        Me.fraOptions.TabIndex = 34
        Me.fraOptions.TabStop = False
        Me.fraOptions.Text = "Options"
        '
        'lblDelay
        '
        Me.lblDelay.BackColor = System.Drawing.SystemColors.Control
        Me.lblDelay.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDelay.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDelay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDelay.Location = New System.Drawing.Point(24, 37)
        Me.lblDelay.Name = "lblDelay"
        Me.lblDelay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDelay.Size = New System.Drawing.Size(105, 17)
        Me.lblDelay.TabIndex = 35
        Me.lblDelay.Text = "Message Delay (sec)"
        '
        'frmOperation
        '
        Me.frmOperation.BackColor = System.Drawing.SystemColors.Control
        Me.frmOperation.Controls.Add(Me.cmdAbort)
        Me.frmOperation.Controls.Add(Me.cmdPlay)
        Me.frmOperation.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmOperation.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmOperation.Location = New System.Drawing.Point(416, 360)
        Me.frmOperation.Name = "frmOperation"
        Me.frmOperation.Padding = New System.Windows.Forms.Padding(0)
        Me.frmOperation.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmOperation.Size = New System.Drawing.Size(201, 89)
        Me.frmOperation.TabIndex = 30
        Me.frmOperation.TabStop = False
        Me.frmOperation.Text = "Operation"
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'Timer2
        '
        Me.Timer2.Interval = 2000
        '
        'Timer4
        '
        Me.Timer4.Interval = 500
        '
        'fraMessage
        '
        Me.fraMessage.BackColor = System.Drawing.SystemColors.Control
        Me.fraMessage.Controls.Add(Me.ProgressBar14)
        Me.fraMessage.Controls.Add(Me.ProgressBar13)
        Me.fraMessage.Controls.Add(Me.ProgressBar12)
        Me.fraMessage.Controls.Add(Me.ProgressBar11)
        Me.fraMessage.Controls.Add(Me.ProgressBar10)
        Me.fraMessage.Controls.Add(Me.ProgressBar9)
        Me.fraMessage.Controls.Add(Me.ProgressBar8)
        Me.fraMessage.Controls.Add(Me.ProgressBar7)
        Me.fraMessage.Controls.Add(Me.ProgressBar6)
        Me.fraMessage.Controls.Add(Me.ProgressBar5)
        Me.fraMessage.Controls.Add(Me.ProgressBar4)
        Me.fraMessage.Controls.Add(Me.ProgressBar3)
        Me.fraMessage.Controls.Add(Me.ProgressBar2)
        Me.fraMessage.Controls.Add(Me.ProgressBar1)
        Me.fraMessage.Controls.Add(Me.cmbMissing)
        Me.fraMessage.Controls.Add(Me._txtVol_13)
        Me.fraMessage.Controls.Add(Me._txtVol_12)
        Me.fraMessage.Controls.Add(Me._txtVol_11)
        Me.fraMessage.Controls.Add(Me._txtVol_10)
        Me.fraMessage.Controls.Add(Me._txtVol_9)
        Me.fraMessage.Controls.Add(Me._txtVol_8)
        Me.fraMessage.Controls.Add(Me._txtVol_7)
        Me.fraMessage.Controls.Add(Me._txtVol_6)
        Me.fraMessage.Controls.Add(Me._txtVol_5)
        Me.fraMessage.Controls.Add(Me._txtVol_4)
        Me.fraMessage.Controls.Add(Me._txtVol_3)
        Me.fraMessage.Controls.Add(Me._txtVol_2)
        Me.fraMessage.Controls.Add(Me._txtVol_1)
        Me.fraMessage.Controls.Add(Me._txtVol_0)
        Me.fraMessage.Controls.Add(Me._txtRate_13)
        Me.fraMessage.Controls.Add(Me._txtRate_12)
        Me.fraMessage.Controls.Add(Me._txtRate_11)
        Me.fraMessage.Controls.Add(Me._txtRate_10)
        Me.fraMessage.Controls.Add(Me._txtRate_9)
        Me.fraMessage.Controls.Add(Me._txtRate_8)
        Me.fraMessage.Controls.Add(Me._txtRate_7)
        Me.fraMessage.Controls.Add(Me._txtRate_6)
        Me.fraMessage.Controls.Add(Me._txtRate_5)
        Me.fraMessage.Controls.Add(Me._txtRate_4)
        Me.fraMessage.Controls.Add(Me._txtRate_3)
        Me.fraMessage.Controls.Add(Me._txtRate_2)
        Me.fraMessage.Controls.Add(Me._txtRate_1)
        Me.fraMessage.Controls.Add(Me._txtRate_0)
        Me.fraMessage.Controls.Add(Me._txtMsg_13)
        Me.fraMessage.Controls.Add(Me._txtMsg_12)
        Me.fraMessage.Controls.Add(Me._txtMsg_11)
        Me.fraMessage.Controls.Add(Me._txtMsg_10)
        Me.fraMessage.Controls.Add(Me._txtMsg_9)
        Me.fraMessage.Controls.Add(Me._txtMsg_8)
        Me.fraMessage.Controls.Add(Me._optLoc_13)
        Me.fraMessage.Controls.Add(Me._optLoc_12)
        Me.fraMessage.Controls.Add(Me._optLoc_11)
        Me.fraMessage.Controls.Add(Me._optLoc_10)
        Me.fraMessage.Controls.Add(Me._optLoc_9)
        Me.fraMessage.Controls.Add(Me._optLoc_8)
        Me.fraMessage.Controls.Add(Me._optLoc_7)
        Me.fraMessage.Controls.Add(Me._optLoc_6)
        Me.fraMessage.Controls.Add(Me._optLoc_5)
        Me.fraMessage.Controls.Add(Me._optLoc_4)
        Me.fraMessage.Controls.Add(Me._optLoc_3)
        Me.fraMessage.Controls.Add(Me._optLoc_2)
        Me.fraMessage.Controls.Add(Me._optLoc_1)
        Me.fraMessage.Controls.Add(Me._optLoc_0)
        Me.fraMessage.Controls.Add(Me.cmdChange)
        Me.fraMessage.Controls.Add(Me.cmdErase)
        Me.fraMessage.Controls.Add(Me.cmdDirectory)
        Me.fraMessage.Controls.Add(Me._txtMsg_0)
        Me.fraMessage.Controls.Add(Me._txtMsg_1)
        Me.fraMessage.Controls.Add(Me._txtMsg_2)
        Me.fraMessage.Controls.Add(Me._txtMsg_3)
        Me.fraMessage.Controls.Add(Me._txtMsg_4)
        Me.fraMessage.Controls.Add(Me._txtMsg_5)
        Me.fraMessage.Controls.Add(Me._txtMsg_6)
        Me.fraMessage.Controls.Add(Me._txtMsg_7)
        Me.fraMessage.Controls.Add(Me.prbLoading)
        Me.fraMessage.Controls.Add(Me.lblMissing)
        Me.fraMessage.Controls.Add(Me.lblVol)
        Me.fraMessage.Controls.Add(Me.lblVol2)
        Me.fraMessage.Controls.Add(Me.lblRate1)
        Me.fraMessage.Controls.Add(Me.lblRate)
        Me.fraMessage.Controls.Add(Me.lblUsage1)
        Me.fraMessage.Controls.Add(Me.lblFile2)
        Me.fraMessage.Controls.Add(Me.lblMem2)
        Me.fraMessage.Controls.Add(Me.lblMem1)
        Me.fraMessage.Controls.Add(Me.lblSize)
        Me.fraMessage.Controls.Add(Me.lblTitle)
        Me.fraMessage.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraMessage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraMessage.Location = New System.Drawing.Point(24, 48)
        Me.fraMessage.Name = "fraMessage"
        Me.fraMessage.Padding = New System.Windows.Forms.Padding(0)
        Me.fraMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraMessage.Size = New System.Drawing.Size(785, 289)
        Me.fraMessage.TabIndex = 20
        Me.fraMessage.TabStop = False
        Me.fraMessage.Text = "Directory"
        '
        'ProgressBar14
        '
        Me.ProgressBar14.ForeColor = System.Drawing.Color.Blue
        Me.ProgressBar14.Location = New System.Drawing.Point(704, 200)
        Me.ProgressBar14.Maximum = 0
        Me.ProgressBar14.Name = "ProgressBar14"
        Me.ProgressBar14.Size = New System.Drawing.Size(54, 20)
        Me.ProgressBar14.TabIndex = 96
        Me.ProgressBar14.TempColor = System.Drawing.Color.Empty
        Me.ProgressBar14.Value = 0
        Me.ProgressBar14.Value2 = 0
        '
        'ProgressBar13
        '
        Me.ProgressBar13.ForeColor = System.Drawing.Color.Gray
        Me.ProgressBar13.Location = New System.Drawing.Point(704, 176)
        Me.ProgressBar13.Maximum = 0
        Me.ProgressBar13.Name = "ProgressBar13"
        Me.ProgressBar13.Size = New System.Drawing.Size(54, 20)
        Me.ProgressBar13.TabIndex = 95
        Me.ProgressBar13.TempColor = System.Drawing.Color.Empty
        Me.ProgressBar13.Value = 0
        Me.ProgressBar13.Value2 = 0
        '
        'ProgressBar12
        '
        Me.ProgressBar12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ProgressBar12.Location = New System.Drawing.Point(704, 152)
        Me.ProgressBar12.Maximum = 0
        Me.ProgressBar12.Name = "ProgressBar12"
        Me.ProgressBar12.Size = New System.Drawing.Size(54, 20)
        Me.ProgressBar12.TabIndex = 94
        Me.ProgressBar12.TempColor = System.Drawing.Color.Empty
        Me.ProgressBar12.Value = 0
        Me.ProgressBar12.Value2 = 0
        '
        'ProgressBar11
        '
        Me.ProgressBar11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ProgressBar11.Location = New System.Drawing.Point(704, 128)
        Me.ProgressBar11.Maximum = 0
        Me.ProgressBar11.Name = "ProgressBar11"
        Me.ProgressBar11.Size = New System.Drawing.Size(54, 20)
        Me.ProgressBar11.TabIndex = 93
        Me.ProgressBar11.TempColor = System.Drawing.Color.Empty
        Me.ProgressBar11.Value = 0
        Me.ProgressBar11.Value2 = 0
        '
        'ProgressBar10
        '
        Me.ProgressBar10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ProgressBar10.Location = New System.Drawing.Point(704, 104)
        Me.ProgressBar10.Maximum = 0
        Me.ProgressBar10.Name = "ProgressBar10"
        Me.ProgressBar10.Size = New System.Drawing.Size(54, 20)
        Me.ProgressBar10.TabIndex = 92
        Me.ProgressBar10.TempColor = System.Drawing.Color.Empty
        Me.ProgressBar10.Value = 0
        Me.ProgressBar10.Value2 = 0
        '
        'ProgressBar9
        '
        Me.ProgressBar9.ForeColor = System.Drawing.Color.Fuchsia
        Me.ProgressBar9.Location = New System.Drawing.Point(704, 80)
        Me.ProgressBar9.Maximum = 0
        Me.ProgressBar9.Name = "ProgressBar9"
        Me.ProgressBar9.Size = New System.Drawing.Size(54, 20)
        Me.ProgressBar9.TabIndex = 91
        Me.ProgressBar9.TempColor = System.Drawing.Color.Empty
        Me.ProgressBar9.Value = 0
        Me.ProgressBar9.Value2 = 0
        '
        'ProgressBar8
        '
        Me.ProgressBar8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ProgressBar8.Location = New System.Drawing.Point(704, 56)
        Me.ProgressBar8.Maximum = 0
        Me.ProgressBar8.Name = "ProgressBar8"
        Me.ProgressBar8.Size = New System.Drawing.Size(54, 20)
        Me.ProgressBar8.TabIndex = 90
        Me.ProgressBar8.TempColor = System.Drawing.Color.Empty
        Me.ProgressBar8.Value = 0
        Me.ProgressBar8.Value2 = 0
        '
        'ProgressBar7
        '
        Me.ProgressBar7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ProgressBar7.Location = New System.Drawing.Point(320, 200)
        Me.ProgressBar7.Maximum = 0
        Me.ProgressBar7.Name = "ProgressBar7"
        Me.ProgressBar7.Size = New System.Drawing.Size(54, 20)
        Me.ProgressBar7.TabIndex = 89
        Me.ProgressBar7.TempColor = System.Drawing.Color.Empty
        Me.ProgressBar7.Value = 0
        Me.ProgressBar7.Value2 = 0
        '
        'ProgressBar6
        '
        Me.ProgressBar6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ProgressBar6.Location = New System.Drawing.Point(320, 176)
        Me.ProgressBar6.Maximum = 0
        Me.ProgressBar6.Name = "ProgressBar6"
        Me.ProgressBar6.Size = New System.Drawing.Size(54, 20)
        Me.ProgressBar6.TabIndex = 88
        Me.ProgressBar6.TempColor = System.Drawing.Color.Empty
        Me.ProgressBar6.Value = 0
        Me.ProgressBar6.Value2 = 0
        '
        'ProgressBar5
        '
        Me.ProgressBar5.ForeColor = System.Drawing.Color.Blue
        Me.ProgressBar5.Location = New System.Drawing.Point(320, 152)
        Me.ProgressBar5.Maximum = 0
        Me.ProgressBar5.Name = "ProgressBar5"
        Me.ProgressBar5.Size = New System.Drawing.Size(54, 20)
        Me.ProgressBar5.TabIndex = 87
        Me.ProgressBar5.TempColor = System.Drawing.Color.Empty
        Me.ProgressBar5.Value = 0
        Me.ProgressBar5.Value2 = 0
        '
        'ProgressBar4
        '
        Me.ProgressBar4.ForeColor = System.Drawing.Color.Cyan
        Me.ProgressBar4.Location = New System.Drawing.Point(320, 128)
        Me.ProgressBar4.Maximum = 0
        Me.ProgressBar4.Name = "ProgressBar4"
        Me.ProgressBar4.Size = New System.Drawing.Size(54, 20)
        Me.ProgressBar4.TabIndex = 86
        Me.ProgressBar4.TempColor = System.Drawing.Color.Empty
        Me.ProgressBar4.Value = 0
        Me.ProgressBar4.Value2 = 0
        '
        'ProgressBar3
        '
        Me.ProgressBar3.ForeColor = System.Drawing.Color.Green
        Me.ProgressBar3.Location = New System.Drawing.Point(320, 104)
        Me.ProgressBar3.Maximum = 0
        Me.ProgressBar3.Name = "ProgressBar3"
        Me.ProgressBar3.Size = New System.Drawing.Size(54, 20)
        Me.ProgressBar3.TabIndex = 85
        Me.ProgressBar3.TempColor = System.Drawing.Color.Empty
        Me.ProgressBar3.Value = 0
        Me.ProgressBar3.Value2 = 0
        '
        'ProgressBar2
        '
        Me.ProgressBar2.ForeColor = System.Drawing.Color.Red
        Me.ProgressBar2.Location = New System.Drawing.Point(320, 80)
        Me.ProgressBar2.Maximum = 0
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(54, 20)
        Me.ProgressBar2.TabIndex = 84
        Me.ProgressBar2.TempColor = System.Drawing.Color.Empty
        Me.ProgressBar2.Value = 0
        Me.ProgressBar2.Value2 = 0
        '
        'ProgressBar1
        '
        Me.ProgressBar1.ForeColor = System.Drawing.Color.Yellow
        Me.ProgressBar1.Location = New System.Drawing.Point(320, 56)
        Me.ProgressBar1.Maximum = 0
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(54, 20)
        Me.ProgressBar1.TabIndex = 83
        Me.ProgressBar1.TempColor = System.Drawing.Color.Empty
        Me.ProgressBar1.Value = 0
        Me.ProgressBar1.Value2 = 0
        '
        'cmbMissing
        '
        Me.cmbMissing.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMissing.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMissing.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMissing.Enabled = False
        Me.cmbMissing.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMissing.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbMissing.Location = New System.Drawing.Point(432, 252)
        Me.cmbMissing.Name = "cmbMissing"
        Me.cmbMissing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbMissing.Size = New System.Drawing.Size(329, 22)
        Me.cmbMissing.TabIndex = 81
        '
        'prbLoading
        '
        Me.prbLoading.Location = New System.Drawing.Point(431, 248)
        Me.prbLoading.Name = "prbLoading"
        Me.prbLoading.Size = New System.Drawing.Size(327, 25)
        Me.prbLoading.TabIndex = 47
        Me.prbLoading.Visible = False
        '
        'lblMissing
        '
        Me.lblMissing.BackColor = System.Drawing.SystemColors.Control
        Me.lblMissing.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMissing.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMissing.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMissing.Location = New System.Drawing.Point(544, 232)
        Me.lblMissing.Name = "lblMissing"
        Me.lblMissing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMissing.Size = New System.Drawing.Size(112, 17)
        Me.lblMissing.TabIndex = 80
        Me.lblMissing.Text = "Missing Wave Files"
        '
        'lblVol
        '
        Me.lblVol.BackColor = System.Drawing.SystemColors.Control
        Me.lblVol.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVol.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVol.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVol.Location = New System.Drawing.Point(248, 32)
        Me.lblVol.Name = "lblVol"
        Me.lblVol.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVol.Size = New System.Drawing.Size(29, 17)
        Me.lblVol.TabIndex = 66
        Me.lblVol.Text = "Vol"
        '
        'lblVol2
        '
        Me.lblVol2.BackColor = System.Drawing.SystemColors.Control
        Me.lblVol2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVol2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVol2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVol2.Location = New System.Drawing.Point(632, 32)
        Me.lblVol2.Name = "lblVol2"
        Me.lblVol2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVol2.Size = New System.Drawing.Size(26, 17)
        Me.lblVol2.TabIndex = 64
        Me.lblVol2.Text = "Vol"
        '
        'lblRate1
        '
        Me.lblRate1.BackColor = System.Drawing.SystemColors.Control
        Me.lblRate1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRate1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRate1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRate1.Location = New System.Drawing.Point(664, 31)
        Me.lblRate1.Name = "lblRate1"
        Me.lblRate1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRate1.Size = New System.Drawing.Size(37, 17)
        Me.lblRate1.TabIndex = 57
        Me.lblRate1.Text = "Rate"
        '
        'lblRate
        '
        Me.lblRate.BackColor = System.Drawing.SystemColors.Control
        Me.lblRate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRate.Location = New System.Drawing.Point(280, 32)
        Me.lblRate.Name = "lblRate"
        Me.lblRate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRate.Size = New System.Drawing.Size(34, 17)
        Me.lblRate.TabIndex = 49
        Me.lblRate.Text = "Rate"
        '
        'lblUsage1
        '
        Me.lblUsage1.BackColor = System.Drawing.SystemColors.Control
        Me.lblUsage1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblUsage1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUsage1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblUsage1.Location = New System.Drawing.Point(704, 21)
        Me.lblUsage1.Name = "lblUsage1"
        Me.lblUsage1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblUsage1.Size = New System.Drawing.Size(49, 30)
        Me.lblUsage1.TabIndex = 44
        Me.lblUsage1.Text = "Memory Usage"
        Me.lblUsage1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblFile2
        '
        Me.lblFile2.BackColor = System.Drawing.SystemColors.Control
        Me.lblFile2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblFile2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFile2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFile2.Location = New System.Drawing.Point(496, 32)
        Me.lblFile2.Name = "lblFile2"
        Me.lblFile2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblFile2.Size = New System.Drawing.Size(97, 17)
        Me.lblFile2.TabIndex = 43
        Me.lblFile2.Text = "Wave File Name"
        Me.lblFile2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblMem2
        '
        Me.lblMem2.BackColor = System.Drawing.SystemColors.Control
        Me.lblMem2.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMem2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMem2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMem2.Location = New System.Drawing.Point(409, 24)
        Me.lblMem2.Name = "lblMem2"
        Me.lblMem2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMem2.Size = New System.Drawing.Size(48, 33)
        Me.lblMem2.TabIndex = 42
        Me.lblMem2.Text = "Memory Location"
        '
        'lblMem1
        '
        Me.lblMem1.BackColor = System.Drawing.SystemColors.Control
        Me.lblMem1.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMem1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMem1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMem1.Location = New System.Drawing.Point(23, 24)
        Me.lblMem1.Name = "lblMem1"
        Me.lblMem1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMem1.Size = New System.Drawing.Size(50, 33)
        Me.lblMem1.TabIndex = 33
        Me.lblMem1.Text = "Memory Location"
        '
        'lblSize
        '
        Me.lblSize.BackColor = System.Drawing.SystemColors.Control
        Me.lblSize.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSize.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSize.Location = New System.Drawing.Point(320, 21)
        Me.lblSize.Name = "lblSize"
        Me.lblSize.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSize.Size = New System.Drawing.Size(57, 30)
        Me.lblSize.TabIndex = 32
        Me.lblSize.Text = "Memory   Usage"
        Me.lblSize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.SystemColors.Control
        Me.lblTitle.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTitle.Location = New System.Drawing.Point(120, 32)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTitle.Size = New System.Drawing.Size(97, 17)
        Me.lblTitle.TabIndex = 31
        Me.lblTitle.Text = "Wave File Name"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'TimerScreenCapture
        '
        Me.TimerScreenCapture.Interval = 500
        '
        'frmAudio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(826, 488)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.cmdMain)
        Me.Controls.Add(Me.frmVolume)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.fraOptions)
        Me.Controls.Add(Me.frmOperation)
        Me.Controls.Add(Me.fraMessage)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(11, 30)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(842, 527)
        Me.MinimumSize = New System.Drawing.Size(842, 527)
        Me.Name = "frmAudio"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Audio"
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.frmVolume.ResumeLayout(False)
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        Me.fraOptions.ResumeLayout(False)
        Me.frmOperation.ResumeLayout(False)
        Me.fraMessage.ResumeLayout(False)
        Me.fraMessage.PerformLayout()
        CType(Me.cmbDelay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.optLoc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMsg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtVol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

	End Sub
#End Region 
End Class
