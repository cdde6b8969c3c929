Partial Class frmSetupInputs
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetupInputs))
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(components)
		Me.cmdSave = New System.Windows.Forms.Button
		Me.cmdRecv = New System.Windows.Forms.Button
		Me.cmdSend = New System.Windows.Forms.Button
		Me._cmbMode_3 = New System.Windows.Forms.ComboBox
		Me._cmbTrigMode_3 = New System.Windows.Forms.ComboBox
		Me._cmbVolume_3 = New System.Windows.Forms.ComboBox
		Me._cmbTrigger_3 = New System.Windows.Forms.ComboBox
		Me._cmbContact_3 = New System.Windows.Forms.ComboBox
		Me._cmbType_3 = New System.Windows.Forms.ComboBox
		Me._cmbRepeat_3 = New System.Windows.Forms.ComboBox
		Me._cmbMode_2 = New System.Windows.Forms.ComboBox
		Me._cmbTrigMode_2 = New System.Windows.Forms.ComboBox
		Me._cmbVolume_2 = New System.Windows.Forms.ComboBox
		Me._cmbTrigger_2 = New System.Windows.Forms.ComboBox
		Me._cmbContact_2 = New System.Windows.Forms.ComboBox
		Me._cmbType_2 = New System.Windows.Forms.ComboBox
		Me._cmbRepeat_2 = New System.Windows.Forms.ComboBox
		Me._cmbMode_1 = New System.Windows.Forms.ComboBox
		Me._cmbTrigMode_1 = New System.Windows.Forms.ComboBox
		Me._cmbVolume_1 = New System.Windows.Forms.ComboBox
		Me._cmbTrigger_1 = New System.Windows.Forms.ComboBox
		Me._cmbContact_1 = New System.Windows.Forms.ComboBox
		Me._cmbType_1 = New System.Windows.Forms.ComboBox
		Me._cmbRepeat_1 = New System.Windows.Forms.ComboBox
		Me.cmdClose = New System.Windows.Forms.Button
		Me._cmbMode_0 = New System.Windows.Forms.ComboBox
		Me._cmbTrigMode_0 = New System.Windows.Forms.ComboBox
		Me._cmbVolume_0 = New System.Windows.Forms.ComboBox
		Me._cmbRepeat_0 = New System.Windows.Forms.ComboBox
		Me._cmbType_0 = New System.Windows.Forms.ComboBox
		Me._cmbContact_0 = New System.Windows.Forms.ComboBox
		Me._cmbTrigger_0 = New System.Windows.Forms.ComboBox
		Me.LabelTiggerState4 = New System.Windows.Forms.Label
		Me.LabelTiggerState3 = New System.Windows.Forms.Label
		Me.LabelTiggerState2 = New System.Windows.Forms.Label
		Me.LabelTiggerState1 = New System.Windows.Forms.Label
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
		Me.mnuToolsResize = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
		Me.mnuHelpHelp = New System.Windows.Forms.ToolStripMenuItem
		Me.ProductManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
		Me.dlgPrintSelectPrint = New System.Windows.Forms.PrintDialog
		Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
		Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
		Me.StatusBar1 = New System.Windows.Forms.StatusStrip
		Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel
		Me._StatusBar1_Panel2 = New System.Windows.Forms.ToolStripStatusLabel
		Me._StatusBar1_Panel3 = New System.Windows.Forms.ToolStripStatusLabel
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me._fraTrigger1_3 = New System.Windows.Forms.GroupBox
		Me._lblMode_3 = New System.Windows.Forms.Label
		Me._lblTrigMode_3 = New System.Windows.Forms.Label
		Me._lblVolume_3 = New System.Windows.Forms.Label
		Me._lblWave_3 = New System.Windows.Forms.Label
		Me._lblContact_3 = New System.Windows.Forms.Label
		Me._lblType_3 = New System.Windows.Forms.Label
		Me._lblRepeat_3 = New System.Windows.Forms.Label
		Me._fraTrigger1_2 = New System.Windows.Forms.GroupBox
		Me._lblMode_2 = New System.Windows.Forms.Label
		Me._lblTrigMode_2 = New System.Windows.Forms.Label
		Me._lblVolume_2 = New System.Windows.Forms.Label
		Me._lblWave_2 = New System.Windows.Forms.Label
		Me._lblContact_2 = New System.Windows.Forms.Label
		Me._lblType_2 = New System.Windows.Forms.Label
		Me._lblRepeat_2 = New System.Windows.Forms.Label
		Me._fraTrigger1_1 = New System.Windows.Forms.GroupBox
		Me._lblMode_1 = New System.Windows.Forms.Label
		Me._lblTrigMode_1 = New System.Windows.Forms.Label
		Me._lblVolume_1 = New System.Windows.Forms.Label
		Me._lblWave_1 = New System.Windows.Forms.Label
		Me._lblContact_1 = New System.Windows.Forms.Label
		Me._lblType_1 = New System.Windows.Forms.Label
		Me._lblRepeat_1 = New System.Windows.Forms.Label
		Me._fraTrigger1_0 = New System.Windows.Forms.GroupBox
		Me._lblMode_0 = New System.Windows.Forms.Label
		Me._lblTrigMode_0 = New System.Windows.Forms.Label
		Me._lblVolume_0 = New System.Windows.Forms.Label
		Me._lblRepeat_0 = New System.Windows.Forms.Label
		Me._lblType_0 = New System.Windows.Forms.Label
		Me._lblContact_0 = New System.Windows.Forms.Label
		Me._lblWave_0 = New System.Windows.Forms.Label
		Me.lblName = New System.Windows.Forms.Label
		Me.cmbContact = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.cmbMode = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.cmbRepeat = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.cmbTrigMode = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.cmbTrigger = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.cmbType = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.cmbVolume = New Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray(Me.components)
		Me.fraTrigger1 = New Microsoft.VisualBasic.Compatibility.VB6.GroupBoxArray(Me.components)
		Me.lblContact = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblMode = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblRepeat = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblTrigMode = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblType = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblVolume = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.lblWave = New Microsoft.VisualBasic.Compatibility.VB6.LabelArray(Me.components)
		Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
		Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
		Me.TimerTriggerRefresh = New System.Windows.Forms.Timer(Me.components)
		Me.TimerScreenCapture = New System.Windows.Forms.Timer(Me.components)
		Me.MainMenu1.SuspendLayout()
		Me.StatusBar1.SuspendLayout()
		Me._fraTrigger1_3.SuspendLayout()
		Me._fraTrigger1_2.SuspendLayout()
		Me._fraTrigger1_1.SuspendLayout()
		Me._fraTrigger1_0.SuspendLayout()
		CType(Me.cmbContact, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbMode, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbRepeat, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbTrigMode, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbTrigger, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbType, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.cmbVolume, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.fraTrigger1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblContact, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblMode, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblRepeat, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTrigMode, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblType, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblVolume, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblWave, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'cmdSave
		'
		Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSave.Location = New System.Drawing.Point(32, 576)
		Me.cmdSave.Name = "cmdSave"
		Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSave.Size = New System.Drawing.Size(65, 25)
		Me.cmdSave.TabIndex = 28
		Me.cmdSave.Text = "Save"
		Me.ToolTip1.SetToolTip(Me.cmdSave, "Save the entered data to the system file")
		Me.cmdSave.UseVisualStyleBackColor = False
		'
		'cmdRecv
		'
		Me.cmdRecv.BackColor = System.Drawing.SystemColors.Control
		Me.cmdRecv.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdRecv.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdRecv.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdRecv.Location = New System.Drawing.Point(224, 576)
		Me.cmdRecv.Name = "cmdRecv"
		Me.cmdRecv.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdRecv.Size = New System.Drawing.Size(65, 25)
		Me.cmdRecv.TabIndex = 30
		Me.cmdRecv.Text = "Download"
		Me.ToolTip1.SetToolTip(Me.cmdRecv, "Receive data from the CTG-2A")
		Me.cmdRecv.UseVisualStyleBackColor = False
		'
		'cmdSend
		'
		Me.cmdSend.BackColor = System.Drawing.SystemColors.Control
		Me.cmdSend.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdSend.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdSend.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdSend.Location = New System.Drawing.Point(152, 576)
		Me.cmdSend.Name = "cmdSend"
		Me.cmdSend.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdSend.Size = New System.Drawing.Size(65, 25)
		Me.cmdSend.TabIndex = 29
		Me.cmdSend.Text = "Upload"
		Me.ToolTip1.SetToolTip(Me.cmdSend, "Send the data to the CTG-2A")
		Me.cmdSend.UseVisualStyleBackColor = False
		'
		'_cmbMode_3
		'
		Me._cmbMode_3.BackColor = System.Drawing.SystemColors.Window
		Me._cmbMode_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbMode_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbMode_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbMode_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbMode.SetIndex(Me._cmbMode_3, CType(3, Short))
		Me._cmbMode_3.Location = New System.Drawing.Point(456, 72)
		Me._cmbMode_3.Name = "_cmbMode_3"
		Me._cmbMode_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbMode_3.Size = New System.Drawing.Size(81, 22)
		Me._cmbMode_3.TabIndex = 27
		Me.ToolTip1.SetToolTip(Me._cmbMode_3, "Select whether to interrupt the preset wave file or wait till it is done ")
		'
		'_cmbTrigMode_3
		'
		Me._cmbTrigMode_3.BackColor = System.Drawing.SystemColors.Window
		Me._cmbTrigMode_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbTrigMode_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbTrigMode_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbTrigMode_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbTrigMode.SetIndex(Me._cmbTrigMode_3, CType(3, Short))
		Me._cmbTrigMode_3.Location = New System.Drawing.Point(448, 32)
		Me._cmbTrigMode_3.Name = "_cmbTrigMode_3"
		Me._cmbTrigMode_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbTrigMode_3.Size = New System.Drawing.Size(89, 22)
		Me._cmbTrigMode_3.TabIndex = 23
		Me.ToolTip1.SetToolTip(Me._cmbTrigMode_3, "Select trigger operation as stop/go or just go")
		'
		'_cmbVolume_3
		'
		Me._cmbVolume_3.BackColor = System.Drawing.SystemColors.Window
		Me._cmbVolume_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbVolume_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbVolume_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbVolume_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbVolume.SetIndex(Me._cmbVolume_3, CType(3, Short))
		Me._cmbVolume_3.Location = New System.Drawing.Point(192, 72)
		Me._cmbVolume_3.Name = "_cmbVolume_3"
		Me._cmbVolume_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbVolume_3.Size = New System.Drawing.Size(41, 22)
		Me._cmbVolume_3.TabIndex = 25
		Me.ToolTip1.SetToolTip(Me._cmbVolume_3, "Playback volume of the selected wave file")
		'
		'_cmbTrigger_3
		'
		Me._cmbTrigger_3.BackColor = System.Drawing.SystemColors.Window
		Me._cmbTrigger_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbTrigger_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbTrigger_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbTrigger_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbTrigger.SetIndex(Me._cmbTrigger_3, CType(3, Short))
		Me._cmbTrigger_3.Location = New System.Drawing.Point(72, 32)
		Me._cmbTrigger_3.Name = "_cmbTrigger_3"
		Me._cmbTrigger_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbTrigger_3.Size = New System.Drawing.Size(161, 22)
		Me._cmbTrigger_3.TabIndex = 21
		Me.ToolTip1.SetToolTip(Me._cmbTrigger_3, "Select wave file to play when Trigger 4 is activated")
		'
		'_cmbContact_3
		'
		Me._cmbContact_3.BackColor = System.Drawing.SystemColors.Window
		Me._cmbContact_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbContact_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbContact_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbContact_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbContact.SetIndex(Me._cmbContact_3, CType(3, Short))
		Me._cmbContact_3.Location = New System.Drawing.Point(304, 32)
		Me._cmbContact_3.Name = "_cmbContact_3"
		Me._cmbContact_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbContact_3.Size = New System.Drawing.Size(49, 22)
		Me._cmbContact_3.TabIndex = 22
		Me.ToolTip1.SetToolTip(Me._cmbContact_3, "Select normally open or normally closed")
		'
		'_cmbType_3
		'
		Me._cmbType_3.BackColor = System.Drawing.SystemColors.Window
		Me._cmbType_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbType_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbType_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbType_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbType.SetIndex(Me._cmbType_3, CType(3, Short))
		Me._cmbType_3.Location = New System.Drawing.Point(288, 72)
		Me._cmbType_3.Name = "_cmbType_3"
		Me._cmbType_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbType_3.Size = New System.Drawing.Size(65, 22)
		Me._cmbType_3.TabIndex = 26
		Me.ToolTip1.SetToolTip(Me._cmbType_3, "Select momentary or continuous")
		'
		'_cmbRepeat_3
		'
		Me._cmbRepeat_3.BackColor = System.Drawing.SystemColors.Window
		Me._cmbRepeat_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbRepeat_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbRepeat_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbRepeat_3.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRepeat.SetIndex(Me._cmbRepeat_3, CType(3, Short))
		Me._cmbRepeat_3.Location = New System.Drawing.Point(80, 72)
		Me._cmbRepeat_3.Name = "_cmbRepeat_3"
		Me._cmbRepeat_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbRepeat_3.Size = New System.Drawing.Size(41, 22)
		Me._cmbRepeat_3.TabIndex = 24
		Me.ToolTip1.SetToolTip(Me._cmbRepeat_3, "Number of times to repeat the wave file")
		'
		'_cmbMode_2
		'
		Me._cmbMode_2.BackColor = System.Drawing.SystemColors.Window
		Me._cmbMode_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbMode_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbMode_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbMode_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbMode.SetIndex(Me._cmbMode_2, CType(2, Short))
		Me._cmbMode_2.Location = New System.Drawing.Point(456, 72)
		Me._cmbMode_2.Name = "_cmbMode_2"
		Me._cmbMode_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbMode_2.Size = New System.Drawing.Size(81, 22)
		Me._cmbMode_2.TabIndex = 20
		Me.ToolTip1.SetToolTip(Me._cmbMode_2, "Select whether to interrupt the preset wave file or wait till it is done ")
		'
		'_cmbTrigMode_2
		'
		Me._cmbTrigMode_2.BackColor = System.Drawing.SystemColors.Window
		Me._cmbTrigMode_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbTrigMode_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbTrigMode_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbTrigMode_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbTrigMode.SetIndex(Me._cmbTrigMode_2, CType(2, Short))
		Me._cmbTrigMode_2.Location = New System.Drawing.Point(448, 32)
		Me._cmbTrigMode_2.Name = "_cmbTrigMode_2"
		Me._cmbTrigMode_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbTrigMode_2.Size = New System.Drawing.Size(89, 22)
		Me._cmbTrigMode_2.TabIndex = 16
		Me.ToolTip1.SetToolTip(Me._cmbTrigMode_2, "Select trigger operation as stop/go or just go")
		'
		'_cmbVolume_2
		'
		Me._cmbVolume_2.BackColor = System.Drawing.SystemColors.Window
		Me._cmbVolume_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbVolume_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbVolume_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbVolume_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbVolume.SetIndex(Me._cmbVolume_2, CType(2, Short))
		Me._cmbVolume_2.Location = New System.Drawing.Point(192, 72)
		Me._cmbVolume_2.Name = "_cmbVolume_2"
		Me._cmbVolume_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbVolume_2.Size = New System.Drawing.Size(41, 22)
		Me._cmbVolume_2.TabIndex = 18
		Me.ToolTip1.SetToolTip(Me._cmbVolume_2, "Playback volume of the selected wave file")
		'
		'_cmbTrigger_2
		'
		Me._cmbTrigger_2.BackColor = System.Drawing.SystemColors.Window
		Me._cmbTrigger_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbTrigger_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbTrigger_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbTrigger_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbTrigger.SetIndex(Me._cmbTrigger_2, CType(2, Short))
		Me._cmbTrigger_2.Location = New System.Drawing.Point(72, 32)
		Me._cmbTrigger_2.Name = "_cmbTrigger_2"
		Me._cmbTrigger_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbTrigger_2.Size = New System.Drawing.Size(161, 22)
		Me._cmbTrigger_2.TabIndex = 14
		Me.ToolTip1.SetToolTip(Me._cmbTrigger_2, "Select wave file to play when Trigger 3 is activated")
		'
		'_cmbContact_2
		'
		Me._cmbContact_2.BackColor = System.Drawing.SystemColors.Window
		Me._cmbContact_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbContact_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbContact_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbContact_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbContact.SetIndex(Me._cmbContact_2, CType(2, Short))
		Me._cmbContact_2.Location = New System.Drawing.Point(304, 32)
		Me._cmbContact_2.Name = "_cmbContact_2"
		Me._cmbContact_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbContact_2.Size = New System.Drawing.Size(49, 22)
		Me._cmbContact_2.TabIndex = 15
		Me.ToolTip1.SetToolTip(Me._cmbContact_2, "Select normally open or normally closed")
		'
		'_cmbType_2
		'
		Me._cmbType_2.BackColor = System.Drawing.SystemColors.Window
		Me._cmbType_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbType_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbType_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbType_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbType.SetIndex(Me._cmbType_2, CType(2, Short))
		Me._cmbType_2.Location = New System.Drawing.Point(288, 72)
		Me._cmbType_2.Name = "_cmbType_2"
		Me._cmbType_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbType_2.Size = New System.Drawing.Size(65, 22)
		Me._cmbType_2.TabIndex = 19
		Me.ToolTip1.SetToolTip(Me._cmbType_2, "Select momentary or continuous")
		'
		'_cmbRepeat_2
		'
		Me._cmbRepeat_2.BackColor = System.Drawing.SystemColors.Window
		Me._cmbRepeat_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbRepeat_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbRepeat_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbRepeat_2.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRepeat.SetIndex(Me._cmbRepeat_2, CType(2, Short))
		Me._cmbRepeat_2.Location = New System.Drawing.Point(80, 72)
		Me._cmbRepeat_2.Name = "_cmbRepeat_2"
		Me._cmbRepeat_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbRepeat_2.Size = New System.Drawing.Size(41, 22)
		Me._cmbRepeat_2.TabIndex = 17
		Me.ToolTip1.SetToolTip(Me._cmbRepeat_2, "Number of times to repeat the wave file")
		'
		'_cmbMode_1
		'
		Me._cmbMode_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbMode_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbMode_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbMode_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbMode_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbMode.SetIndex(Me._cmbMode_1, CType(1, Short))
		Me._cmbMode_1.Location = New System.Drawing.Point(456, 72)
		Me._cmbMode_1.Name = "_cmbMode_1"
		Me._cmbMode_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbMode_1.Size = New System.Drawing.Size(81, 22)
		Me._cmbMode_1.TabIndex = 13
		Me.ToolTip1.SetToolTip(Me._cmbMode_1, "Select whether to interrupt the preset wave file or wait till it is done ")
		'
		'_cmbTrigMode_1
		'
		Me._cmbTrigMode_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbTrigMode_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbTrigMode_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbTrigMode_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbTrigMode_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbTrigMode.SetIndex(Me._cmbTrigMode_1, CType(1, Short))
		Me._cmbTrigMode_1.Location = New System.Drawing.Point(448, 32)
		Me._cmbTrigMode_1.Name = "_cmbTrigMode_1"
		Me._cmbTrigMode_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbTrigMode_1.Size = New System.Drawing.Size(89, 22)
		Me._cmbTrigMode_1.TabIndex = 9
		Me.ToolTip1.SetToolTip(Me._cmbTrigMode_1, "Select trigger operation as stop/go or just go")
		'
		'_cmbVolume_1
		'
		Me._cmbVolume_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbVolume_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbVolume_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbVolume_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbVolume_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbVolume.SetIndex(Me._cmbVolume_1, CType(1, Short))
		Me._cmbVolume_1.Location = New System.Drawing.Point(192, 72)
		Me._cmbVolume_1.Name = "_cmbVolume_1"
		Me._cmbVolume_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbVolume_1.Size = New System.Drawing.Size(41, 22)
		Me._cmbVolume_1.TabIndex = 11
		Me.ToolTip1.SetToolTip(Me._cmbVolume_1, "Playback volume of the selected wave file")
		'
		'_cmbTrigger_1
		'
		Me._cmbTrigger_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbTrigger_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbTrigger_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbTrigger_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbTrigger_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbTrigger.SetIndex(Me._cmbTrigger_1, CType(1, Short))
		Me._cmbTrigger_1.Location = New System.Drawing.Point(72, 32)
		Me._cmbTrigger_1.Name = "_cmbTrigger_1"
		Me._cmbTrigger_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbTrigger_1.Size = New System.Drawing.Size(161, 22)
		Me._cmbTrigger_1.TabIndex = 7
		Me.ToolTip1.SetToolTip(Me._cmbTrigger_1, "Select wave file to play when Trigger 2 is activated")
		'
		'_cmbContact_1
		'
		Me._cmbContact_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbContact_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbContact_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbContact_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbContact_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbContact.SetIndex(Me._cmbContact_1, CType(1, Short))
		Me._cmbContact_1.Location = New System.Drawing.Point(304, 32)
		Me._cmbContact_1.Name = "_cmbContact_1"
		Me._cmbContact_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbContact_1.Size = New System.Drawing.Size(49, 22)
		Me._cmbContact_1.TabIndex = 8
		Me.ToolTip1.SetToolTip(Me._cmbContact_1, "Select normally open or normally closed")
		'
		'_cmbType_1
		'
		Me._cmbType_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbType_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbType_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbType_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbType_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbType.SetIndex(Me._cmbType_1, CType(1, Short))
		Me._cmbType_1.Location = New System.Drawing.Point(288, 72)
		Me._cmbType_1.Name = "_cmbType_1"
		Me._cmbType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbType_1.Size = New System.Drawing.Size(65, 22)
		Me._cmbType_1.TabIndex = 12
		Me.ToolTip1.SetToolTip(Me._cmbType_1, "Select momentary or continuous")
		'
		'_cmbRepeat_1
		'
		Me._cmbRepeat_1.BackColor = System.Drawing.SystemColors.Window
		Me._cmbRepeat_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbRepeat_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbRepeat_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbRepeat_1.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRepeat.SetIndex(Me._cmbRepeat_1, CType(1, Short))
		Me._cmbRepeat_1.Location = New System.Drawing.Point(80, 72)
		Me._cmbRepeat_1.Name = "_cmbRepeat_1"
		Me._cmbRepeat_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbRepeat_1.Size = New System.Drawing.Size(41, 22)
		Me._cmbRepeat_1.TabIndex = 10
		Me.ToolTip1.SetToolTip(Me._cmbRepeat_1, "Number of times to repeat the wave file")
		'
		'cmdClose
		'
		Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
		Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
		Me.cmdClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
		Me.cmdClose.Location = New System.Drawing.Point(569, 576)
		Me.cmdClose.Name = "cmdClose"
		Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.cmdClose.Size = New System.Drawing.Size(65, 25)
		Me.cmdClose.TabIndex = 31
		Me.cmdClose.Text = "Close"
		Me.ToolTip1.SetToolTip(Me.cmdClose, "Close this screen")
		Me.cmdClose.UseVisualStyleBackColor = False
		'
		'_cmbMode_0
		'
		Me._cmbMode_0.BackColor = System.Drawing.SystemColors.Window
		Me._cmbMode_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbMode_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbMode_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbMode_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbMode.SetIndex(Me._cmbMode_0, CType(0, Short))
		Me._cmbMode_0.Location = New System.Drawing.Point(456, 72)
		Me._cmbMode_0.Name = "_cmbMode_0"
		Me._cmbMode_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbMode_0.Size = New System.Drawing.Size(81, 22)
		Me._cmbMode_0.TabIndex = 6
		Me.ToolTip1.SetToolTip(Me._cmbMode_0, "Select whether to interrupt the preset wave file or wait till it is done ")
		'
		'_cmbTrigMode_0
		'
		Me._cmbTrigMode_0.BackColor = System.Drawing.SystemColors.Window
		Me._cmbTrigMode_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbTrigMode_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbTrigMode_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbTrigMode_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbTrigMode.SetIndex(Me._cmbTrigMode_0, CType(0, Short))
		Me._cmbTrigMode_0.Location = New System.Drawing.Point(448, 32)
		Me._cmbTrigMode_0.Name = "_cmbTrigMode_0"
		Me._cmbTrigMode_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbTrigMode_0.Size = New System.Drawing.Size(89, 22)
		Me._cmbTrigMode_0.TabIndex = 2
		Me.ToolTip1.SetToolTip(Me._cmbTrigMode_0, "Select trigger operation as stop/go or just go")
		'
		'_cmbVolume_0
		'
		Me._cmbVolume_0.BackColor = System.Drawing.SystemColors.Window
		Me._cmbVolume_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbVolume_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbVolume_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbVolume_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbVolume.SetIndex(Me._cmbVolume_0, CType(0, Short))
		Me._cmbVolume_0.Location = New System.Drawing.Point(192, 72)
		Me._cmbVolume_0.Name = "_cmbVolume_0"
		Me._cmbVolume_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbVolume_0.Size = New System.Drawing.Size(41, 22)
		Me._cmbVolume_0.TabIndex = 4
		Me.ToolTip1.SetToolTip(Me._cmbVolume_0, "Playback volume of the selected wave file")
		'
		'_cmbRepeat_0
		'
		Me._cmbRepeat_0.BackColor = System.Drawing.SystemColors.Window
		Me._cmbRepeat_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbRepeat_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbRepeat_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbRepeat_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbRepeat.SetIndex(Me._cmbRepeat_0, CType(0, Short))
		Me._cmbRepeat_0.Location = New System.Drawing.Point(80, 72)
		Me._cmbRepeat_0.Name = "_cmbRepeat_0"
		Me._cmbRepeat_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbRepeat_0.Size = New System.Drawing.Size(41, 22)
		Me._cmbRepeat_0.TabIndex = 3
		Me.ToolTip1.SetToolTip(Me._cmbRepeat_0, "Number of times to repeat the wave file")
		'
		'_cmbType_0
		'
		Me._cmbType_0.BackColor = System.Drawing.SystemColors.Window
		Me._cmbType_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbType_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbType_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbType_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbType.SetIndex(Me._cmbType_0, CType(0, Short))
		Me._cmbType_0.Location = New System.Drawing.Point(288, 72)
		Me._cmbType_0.Name = "_cmbType_0"
		Me._cmbType_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbType_0.Size = New System.Drawing.Size(65, 22)
		Me._cmbType_0.TabIndex = 5
		Me.ToolTip1.SetToolTip(Me._cmbType_0, "Select momentary or continuous")
		'
		'_cmbContact_0
		'
		Me._cmbContact_0.BackColor = System.Drawing.SystemColors.Window
		Me._cmbContact_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbContact_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbContact_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbContact_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbContact.SetIndex(Me._cmbContact_0, CType(0, Short))
		Me._cmbContact_0.Location = New System.Drawing.Point(304, 32)
		Me._cmbContact_0.Name = "_cmbContact_0"
		Me._cmbContact_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbContact_0.Size = New System.Drawing.Size(49, 22)
		Me._cmbContact_0.TabIndex = 1
		Me.ToolTip1.SetToolTip(Me._cmbContact_0, "Select normally open or normally closed")
		'
		'_cmbTrigger_0
		'
		Me._cmbTrigger_0.BackColor = System.Drawing.SystemColors.Window
		Me._cmbTrigger_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._cmbTrigger_0.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me._cmbTrigger_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._cmbTrigger_0.ForeColor = System.Drawing.SystemColors.WindowText
		Me.cmbTrigger.SetIndex(Me._cmbTrigger_0, CType(0, Short))
		Me._cmbTrigger_0.Location = New System.Drawing.Point(72, 32)
		Me._cmbTrigger_0.Name = "_cmbTrigger_0"
		Me._cmbTrigger_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._cmbTrigger_0.Size = New System.Drawing.Size(161, 22)
		Me._cmbTrigger_0.TabIndex = 0
		Me.ToolTip1.SetToolTip(Me._cmbTrigger_0, "Select wave file to play when Trigger 1 is activated")
		'
		'LabelTiggerState4
		'
		Me.LabelTiggerState4.BackColor = System.Drawing.SystemColors.Control
		Me.LabelTiggerState4.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelTiggerState4.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelTiggerState4.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LabelTiggerState4.Location = New System.Drawing.Point(553, 35)
		Me.LabelTiggerState4.Name = "LabelTiggerState4"
		Me.LabelTiggerState4.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelTiggerState4.Size = New System.Drawing.Size(57, 59)
		Me.LabelTiggerState4.TabIndex = 66
		Me.LabelTiggerState4.Text = "Trigger is currently:"
		Me.LabelTiggerState4.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ToolTip1.SetToolTip(Me.LabelTiggerState4, "Current state of the trigger input. Updated once per second.")
		'
		'LabelTiggerState3
		'
		Me.LabelTiggerState3.BackColor = System.Drawing.SystemColors.Control
		Me.LabelTiggerState3.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelTiggerState3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelTiggerState3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LabelTiggerState3.Location = New System.Drawing.Point(553, 35)
		Me.LabelTiggerState3.Name = "LabelTiggerState3"
		Me.LabelTiggerState3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelTiggerState3.Size = New System.Drawing.Size(57, 59)
		Me.LabelTiggerState3.TabIndex = 65
		Me.LabelTiggerState3.Text = "Trigger is currently:"
		Me.LabelTiggerState3.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ToolTip1.SetToolTip(Me.LabelTiggerState3, "Current state of the trigger input. Updated once per second.")
		'
		'LabelTiggerState2
		'
		Me.LabelTiggerState2.BackColor = System.Drawing.SystemColors.Control
		Me.LabelTiggerState2.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelTiggerState2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelTiggerState2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LabelTiggerState2.Location = New System.Drawing.Point(553, 32)
		Me.LabelTiggerState2.Name = "LabelTiggerState2"
		Me.LabelTiggerState2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelTiggerState2.Size = New System.Drawing.Size(57, 62)
		Me.LabelTiggerState2.TabIndex = 64
		Me.LabelTiggerState2.Text = "Trigger is currently:"
		Me.LabelTiggerState2.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ToolTip1.SetToolTip(Me.LabelTiggerState2, "Current state of the trigger input. Updated once per second.")
		'
		'LabelTiggerState1
		'
		Me.LabelTiggerState1.BackColor = System.Drawing.SystemColors.Control
		Me.LabelTiggerState1.Cursor = System.Windows.Forms.Cursors.Default
		Me.LabelTiggerState1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.LabelTiggerState1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.LabelTiggerState1.Location = New System.Drawing.Point(553, 35)
		Me.LabelTiggerState1.Name = "LabelTiggerState1"
		Me.LabelTiggerState1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.LabelTiggerState1.Size = New System.Drawing.Size(57, 59)
		Me.LabelTiggerState1.TabIndex = 60
		Me.LabelTiggerState1.Text = "Trigger is currently:"
		Me.LabelTiggerState1.TextAlign = System.Drawing.ContentAlignment.TopCenter
		Me.ToolTip1.SetToolTip(Me.LabelTiggerState1, "Current state of the trigger input. Updated once per second.")
		'
		'MainMenu1
		'
		Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuTools, Me.mnuHelp})
		Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
		Me.MainMenu1.Name = "MainMenu1"
		Me.MainMenu1.Size = New System.Drawing.Size(664, 24)
		Me.MainMenu1.TabIndex = 54
		'
		'mnuFile
		'
		Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileOpen, Me.mnuFileSave, Me.mnuBar1, Me.mnuFilePrint, Me.mnuBar2, Me.mnuFileClose, Me.mnuFileExit})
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
		Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToolsResize})
		Me.mnuTools.Name = "mnuTools"
		Me.mnuTools.Size = New System.Drawing.Size(47, 20)
		Me.mnuTools.Text = "&Tools"
		'
		'mnuToolsResize
		'
		Me.mnuToolsResize.Name = "mnuToolsResize"
		Me.mnuToolsResize.Size = New System.Drawing.Size(106, 22)
		Me.mnuToolsResize.Text = "&Resize"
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
		'Timer3
		'
		Me.Timer3.Interval = 1000
		'
		'Timer2
		'
		Me.Timer2.Interval = 1000
		'
		'StatusBar1
		'
		Me.StatusBar1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1, Me._StatusBar1_Panel2, Me._StatusBar1_Panel3})
		Me.StatusBar1.Location = New System.Drawing.Point(0, 617)
		Me.StatusBar1.Name = "StatusBar1"
		Me.StatusBar1.Size = New System.Drawing.Size(664, 25)
		Me.StatusBar1.TabIndex = 53
		'
		'_StatusBar1_Panel1
		'
		Me._StatusBar1_Panel1.AutoSize = False
		Me._StatusBar1_Panel1.BorderSides = CType(((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me._StatusBar1_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._StatusBar1_Panel1.Margin = New System.Windows.Forms.Padding(0)
		Me._StatusBar1_Panel1.Name = "_StatusBar1_Panel1"
		Me._StatusBar1_Panel1.Size = New System.Drawing.Size(201, 25)
		Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'_StatusBar1_Panel2
		'
		Me._StatusBar1_Panel2.AutoSize = False
		Me._StatusBar1_Panel2.BorderSides = CType(((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me._StatusBar1_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._StatusBar1_Panel2.Margin = New System.Windows.Forms.Padding(0)
		Me._StatusBar1_Panel2.Name = "_StatusBar1_Panel2"
		Me._StatusBar1_Panel2.Size = New System.Drawing.Size(247, 25)
		Me._StatusBar1_Panel2.Spring = True
		Me._StatusBar1_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'_StatusBar1_Panel3
		'
		Me._StatusBar1_Panel3.AutoSize = False
		Me._StatusBar1_Panel3.BorderSides = CType(((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom) _
                    Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
		Me._StatusBar1_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
		Me._StatusBar1_Panel3.Margin = New System.Windows.Forms.Padding(0)
		Me._StatusBar1_Panel3.Name = "_StatusBar1_Panel3"
		Me._StatusBar1_Panel3.Size = New System.Drawing.Size(201, 25)
		Me._StatusBar1_Panel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'Timer1
		'
		Me.Timer1.Interval = 500
		'
		'_fraTrigger1_3
		'
		Me._fraTrigger1_3.BackColor = System.Drawing.SystemColors.Control
		Me._fraTrigger1_3.Controls.Add(Me.LabelTiggerState4)
		Me._fraTrigger1_3.Controls.Add(Me._cmbMode_3)
		Me._fraTrigger1_3.Controls.Add(Me._cmbTrigMode_3)
		Me._fraTrigger1_3.Controls.Add(Me._cmbVolume_3)
		Me._fraTrigger1_3.Controls.Add(Me._cmbTrigger_3)
		Me._fraTrigger1_3.Controls.Add(Me._cmbContact_3)
		Me._fraTrigger1_3.Controls.Add(Me._cmbType_3)
		Me._fraTrigger1_3.Controls.Add(Me._cmbRepeat_3)
		Me._fraTrigger1_3.Controls.Add(Me._lblMode_3)
		Me._fraTrigger1_3.Controls.Add(Me._lblTrigMode_3)
		Me._fraTrigger1_3.Controls.Add(Me._lblVolume_3)
		Me._fraTrigger1_3.Controls.Add(Me._lblWave_3)
		Me._fraTrigger1_3.Controls.Add(Me._lblContact_3)
		Me._fraTrigger1_3.Controls.Add(Me._lblType_3)
		Me._fraTrigger1_3.Controls.Add(Me._lblRepeat_3)
		Me._fraTrigger1_3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraTrigger1_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraTrigger1.SetIndex(Me._fraTrigger1_3, CType(3, Short))
		Me._fraTrigger1_3.Location = New System.Drawing.Point(24, 440)
		Me._fraTrigger1_3.Name = "_fraTrigger1_3"
		Me._fraTrigger1_3.Padding = New System.Windows.Forms.Padding(0)
		Me._fraTrigger1_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraTrigger1_3.Size = New System.Drawing.Size(624, 113)
		Me._fraTrigger1_3.TabIndex = 47
		Me._fraTrigger1_3.TabStop = False
		Me._fraTrigger1_3.Text = "Trigger 4"
		'
		'_lblMode_3
		'
		Me._lblMode_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblMode_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblMode_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblMode_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMode.SetIndex(Me._lblMode_3, CType(3, Short))
		Me._lblMode_3.Location = New System.Drawing.Point(376, 72)
		Me._lblMode_3.Name = "_lblMode_3"
		Me._lblMode_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblMode_3.Size = New System.Drawing.Size(81, 17)
		Me._lblMode_3.TabIndex = 65
		Me._lblMode_3.Text = "Playback Mode"
		'
		'_lblTrigMode_3
		'
		Me._lblTrigMode_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblTrigMode_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblTrigMode_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblTrigMode_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTrigMode.SetIndex(Me._lblTrigMode_3, CType(3, Short))
		Me._lblTrigMode_3.Location = New System.Drawing.Point(376, 32)
		Me._lblTrigMode_3.Name = "_lblTrigMode_3"
		Me._lblTrigMode_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblTrigMode_3.Size = New System.Drawing.Size(81, 17)
		Me._lblTrigMode_3.TabIndex = 62
		Me._lblTrigMode_3.Text = "Trigger Mode"
		'
		'_lblVolume_3
		'
		Me._lblVolume_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblVolume_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblVolume_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblVolume_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVolume.SetIndex(Me._lblVolume_3, CType(3, Short))
		Me._lblVolume_3.Location = New System.Drawing.Point(144, 72)
		Me._lblVolume_3.Name = "_lblVolume_3"
		Me._lblVolume_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblVolume_3.Size = New System.Drawing.Size(49, 17)
		Me._lblVolume_3.TabIndex = 57
		Me._lblVolume_3.Text = "Volume"
		'
		'_lblWave_3
		'
		Me._lblWave_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblWave_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblWave_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblWave_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblWave.SetIndex(Me._lblWave_3, CType(3, Short))
		Me._lblWave_3.Location = New System.Drawing.Point(16, 32)
		Me._lblWave_3.Name = "_lblWave_3"
		Me._lblWave_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblWave_3.Size = New System.Drawing.Size(57, 17)
		Me._lblWave_3.TabIndex = 51
		Me._lblWave_3.Text = "Wave File"
		'
		'_lblContact_3
		'
		Me._lblContact_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblContact_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblContact_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblContact_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblContact.SetIndex(Me._lblContact_3, CType(3, Short))
		Me._lblContact_3.Location = New System.Drawing.Point(256, 32)
		Me._lblContact_3.Name = "_lblContact_3"
		Me._lblContact_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblContact_3.Size = New System.Drawing.Size(57, 17)
		Me._lblContact_3.TabIndex = 50
		Me._lblContact_3.Text = "Contact"
		'
		'_lblType_3
		'
		Me._lblType_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblType_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblType_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblType_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblType.SetIndex(Me._lblType_3, CType(3, Short))
		Me._lblType_3.Location = New System.Drawing.Point(256, 72)
		Me._lblType_3.Name = "_lblType_3"
		Me._lblType_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblType_3.Size = New System.Drawing.Size(41, 17)
		Me._lblType_3.TabIndex = 49
		Me._lblType_3.Text = "Type"
		'
		'_lblRepeat_3
		'
		Me._lblRepeat_3.BackColor = System.Drawing.SystemColors.Control
		Me._lblRepeat_3.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblRepeat_3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblRepeat_3.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRepeat.SetIndex(Me._lblRepeat_3, CType(3, Short))
		Me._lblRepeat_3.Location = New System.Drawing.Point(16, 72)
		Me._lblRepeat_3.Name = "_lblRepeat_3"
		Me._lblRepeat_3.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblRepeat_3.Size = New System.Drawing.Size(62, 17)
		Me._lblRepeat_3.TabIndex = 48
		Me._lblRepeat_3.Text = "Play Count"
		'
		'_fraTrigger1_2
		'
		Me._fraTrigger1_2.BackColor = System.Drawing.SystemColors.Control
		Me._fraTrigger1_2.Controls.Add(Me.LabelTiggerState3)
		Me._fraTrigger1_2.Controls.Add(Me._cmbMode_2)
		Me._fraTrigger1_2.Controls.Add(Me._cmbTrigMode_2)
		Me._fraTrigger1_2.Controls.Add(Me._cmbVolume_2)
		Me._fraTrigger1_2.Controls.Add(Me._cmbTrigger_2)
		Me._fraTrigger1_2.Controls.Add(Me._cmbContact_2)
		Me._fraTrigger1_2.Controls.Add(Me._cmbType_2)
		Me._fraTrigger1_2.Controls.Add(Me._cmbRepeat_2)
		Me._fraTrigger1_2.Controls.Add(Me._lblMode_2)
		Me._fraTrigger1_2.Controls.Add(Me._lblTrigMode_2)
		Me._fraTrigger1_2.Controls.Add(Me._lblVolume_2)
		Me._fraTrigger1_2.Controls.Add(Me._lblWave_2)
		Me._fraTrigger1_2.Controls.Add(Me._lblContact_2)
		Me._fraTrigger1_2.Controls.Add(Me._lblType_2)
		Me._fraTrigger1_2.Controls.Add(Me._lblRepeat_2)
		Me._fraTrigger1_2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraTrigger1_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraTrigger1.SetIndex(Me._fraTrigger1_2, CType(2, Short))
		Me._fraTrigger1_2.Location = New System.Drawing.Point(24, 312)
		Me._fraTrigger1_2.Name = "_fraTrigger1_2"
		Me._fraTrigger1_2.Padding = New System.Windows.Forms.Padding(0)
		Me._fraTrigger1_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraTrigger1_2.Size = New System.Drawing.Size(624, 113)
		Me._fraTrigger1_2.TabIndex = 42
		Me._fraTrigger1_2.TabStop = False
		Me._fraTrigger1_2.Text = "Trigger 3"
		'
		'_lblMode_2
		'
		Me._lblMode_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblMode_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblMode_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblMode_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMode.SetIndex(Me._lblMode_2, CType(2, Short))
		Me._lblMode_2.Location = New System.Drawing.Point(376, 72)
		Me._lblMode_2.Name = "_lblMode_2"
		Me._lblMode_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblMode_2.Size = New System.Drawing.Size(81, 17)
		Me._lblMode_2.TabIndex = 64
		Me._lblMode_2.Text = "Playback Mode"
		'
		'_lblTrigMode_2
		'
		Me._lblTrigMode_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblTrigMode_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblTrigMode_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblTrigMode_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTrigMode.SetIndex(Me._lblTrigMode_2, CType(2, Short))
		Me._lblTrigMode_2.Location = New System.Drawing.Point(376, 32)
		Me._lblTrigMode_2.Name = "_lblTrigMode_2"
		Me._lblTrigMode_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblTrigMode_2.Size = New System.Drawing.Size(81, 17)
		Me._lblTrigMode_2.TabIndex = 61
		Me._lblTrigMode_2.Text = "Trigger Mode"
		'
		'_lblVolume_2
		'
		Me._lblVolume_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblVolume_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblVolume_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblVolume_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVolume.SetIndex(Me._lblVolume_2, CType(2, Short))
		Me._lblVolume_2.Location = New System.Drawing.Point(147, 72)
		Me._lblVolume_2.Name = "_lblVolume_2"
		Me._lblVolume_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblVolume_2.Size = New System.Drawing.Size(46, 17)
		Me._lblVolume_2.TabIndex = 56
		Me._lblVolume_2.Text = "Volume"
		'
		'_lblWave_2
		'
		Me._lblWave_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblWave_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblWave_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblWave_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblWave.SetIndex(Me._lblWave_2, CType(2, Short))
		Me._lblWave_2.Location = New System.Drawing.Point(16, 32)
		Me._lblWave_2.Name = "_lblWave_2"
		Me._lblWave_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblWave_2.Size = New System.Drawing.Size(57, 17)
		Me._lblWave_2.TabIndex = 46
		Me._lblWave_2.Text = "Wave File"
		'
		'_lblContact_2
		'
		Me._lblContact_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblContact_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblContact_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblContact_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblContact.SetIndex(Me._lblContact_2, CType(2, Short))
		Me._lblContact_2.Location = New System.Drawing.Point(256, 32)
		Me._lblContact_2.Name = "_lblContact_2"
		Me._lblContact_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblContact_2.Size = New System.Drawing.Size(57, 17)
		Me._lblContact_2.TabIndex = 45
		Me._lblContact_2.Text = "Contact"
		'
		'_lblType_2
		'
		Me._lblType_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblType_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblType_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblType_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblType.SetIndex(Me._lblType_2, CType(2, Short))
		Me._lblType_2.Location = New System.Drawing.Point(256, 72)
		Me._lblType_2.Name = "_lblType_2"
		Me._lblType_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblType_2.Size = New System.Drawing.Size(41, 17)
		Me._lblType_2.TabIndex = 44
		Me._lblType_2.Text = "Type"
		'
		'_lblRepeat_2
		'
		Me._lblRepeat_2.BackColor = System.Drawing.SystemColors.Control
		Me._lblRepeat_2.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblRepeat_2.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblRepeat_2.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRepeat.SetIndex(Me._lblRepeat_2, CType(2, Short))
		Me._lblRepeat_2.Location = New System.Drawing.Point(16, 75)
		Me._lblRepeat_2.Name = "_lblRepeat_2"
		Me._lblRepeat_2.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblRepeat_2.Size = New System.Drawing.Size(62, 17)
		Me._lblRepeat_2.TabIndex = 43
		Me._lblRepeat_2.Text = "Play Count"
		'
		'_fraTrigger1_1
		'
		Me._fraTrigger1_1.BackColor = System.Drawing.SystemColors.Control
		Me._fraTrigger1_1.Controls.Add(Me.LabelTiggerState2)
		Me._fraTrigger1_1.Controls.Add(Me._cmbMode_1)
		Me._fraTrigger1_1.Controls.Add(Me._cmbTrigMode_1)
		Me._fraTrigger1_1.Controls.Add(Me._cmbVolume_1)
		Me._fraTrigger1_1.Controls.Add(Me._cmbTrigger_1)
		Me._fraTrigger1_1.Controls.Add(Me._cmbContact_1)
		Me._fraTrigger1_1.Controls.Add(Me._cmbType_1)
		Me._fraTrigger1_1.Controls.Add(Me._cmbRepeat_1)
		Me._fraTrigger1_1.Controls.Add(Me._lblMode_1)
		Me._fraTrigger1_1.Controls.Add(Me._lblTrigMode_1)
		Me._fraTrigger1_1.Controls.Add(Me._lblVolume_1)
		Me._fraTrigger1_1.Controls.Add(Me._lblWave_1)
		Me._fraTrigger1_1.Controls.Add(Me._lblContact_1)
		Me._fraTrigger1_1.Controls.Add(Me._lblType_1)
		Me._fraTrigger1_1.Controls.Add(Me._lblRepeat_1)
		Me._fraTrigger1_1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraTrigger1_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraTrigger1.SetIndex(Me._fraTrigger1_1, CType(1, Short))
		Me._fraTrigger1_1.Location = New System.Drawing.Point(24, 184)
		Me._fraTrigger1_1.Name = "_fraTrigger1_1"
		Me._fraTrigger1_1.Padding = New System.Windows.Forms.Padding(0)
		Me._fraTrigger1_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraTrigger1_1.Size = New System.Drawing.Size(624, 113)
		Me._fraTrigger1_1.TabIndex = 37
		Me._fraTrigger1_1.TabStop = False
		Me._fraTrigger1_1.Text = "Trigger 2"
		'
		'_lblMode_1
		'
		Me._lblMode_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblMode_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblMode_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblMode_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMode.SetIndex(Me._lblMode_1, CType(1, Short))
		Me._lblMode_1.Location = New System.Drawing.Point(376, 72)
		Me._lblMode_1.Name = "_lblMode_1"
		Me._lblMode_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblMode_1.Size = New System.Drawing.Size(81, 17)
		Me._lblMode_1.TabIndex = 63
		Me._lblMode_1.Text = "Playback Mode"
		'
		'_lblTrigMode_1
		'
		Me._lblTrigMode_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblTrigMode_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblTrigMode_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblTrigMode_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTrigMode.SetIndex(Me._lblTrigMode_1, CType(1, Short))
		Me._lblTrigMode_1.Location = New System.Drawing.Point(376, 32)
		Me._lblTrigMode_1.Name = "_lblTrigMode_1"
		Me._lblTrigMode_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblTrigMode_1.Size = New System.Drawing.Size(81, 17)
		Me._lblTrigMode_1.TabIndex = 60
		Me._lblTrigMode_1.Text = "Trigger Mode"
		'
		'_lblVolume_1
		'
		Me._lblVolume_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblVolume_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblVolume_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblVolume_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVolume.SetIndex(Me._lblVolume_1, CType(1, Short))
		Me._lblVolume_1.Location = New System.Drawing.Point(147, 72)
		Me._lblVolume_1.Name = "_lblVolume_1"
		Me._lblVolume_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblVolume_1.Size = New System.Drawing.Size(46, 17)
		Me._lblVolume_1.TabIndex = 55
		Me._lblVolume_1.Text = "Volume"
		'
		'_lblWave_1
		'
		Me._lblWave_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblWave_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblWave_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblWave_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblWave.SetIndex(Me._lblWave_1, CType(1, Short))
		Me._lblWave_1.Location = New System.Drawing.Point(16, 32)
		Me._lblWave_1.Name = "_lblWave_1"
		Me._lblWave_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblWave_1.Size = New System.Drawing.Size(57, 17)
		Me._lblWave_1.TabIndex = 41
		Me._lblWave_1.Text = "Wave File"
		'
		'_lblContact_1
		'
		Me._lblContact_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblContact_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblContact_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblContact_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblContact.SetIndex(Me._lblContact_1, CType(1, Short))
		Me._lblContact_1.Location = New System.Drawing.Point(256, 32)
		Me._lblContact_1.Name = "_lblContact_1"
		Me._lblContact_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblContact_1.Size = New System.Drawing.Size(57, 17)
		Me._lblContact_1.TabIndex = 40
		Me._lblContact_1.Text = "Contact"
		'
		'_lblType_1
		'
		Me._lblType_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblType_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblType_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblType_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblType.SetIndex(Me._lblType_1, CType(1, Short))
		Me._lblType_1.Location = New System.Drawing.Point(256, 72)
		Me._lblType_1.Name = "_lblType_1"
		Me._lblType_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblType_1.Size = New System.Drawing.Size(41, 17)
		Me._lblType_1.TabIndex = 39
		Me._lblType_1.Text = "Type"
		'
		'_lblRepeat_1
		'
		Me._lblRepeat_1.BackColor = System.Drawing.SystemColors.Control
		Me._lblRepeat_1.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblRepeat_1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblRepeat_1.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRepeat.SetIndex(Me._lblRepeat_1, CType(1, Short))
		Me._lblRepeat_1.Location = New System.Drawing.Point(16, 72)
		Me._lblRepeat_1.Name = "_lblRepeat_1"
		Me._lblRepeat_1.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblRepeat_1.Size = New System.Drawing.Size(65, 17)
		Me._lblRepeat_1.TabIndex = 38
		Me._lblRepeat_1.Text = "Play Count"
		'
		'_fraTrigger1_0
		'
		Me._fraTrigger1_0.BackColor = System.Drawing.SystemColors.Control
		Me._fraTrigger1_0.Controls.Add(Me.LabelTiggerState1)
		Me._fraTrigger1_0.Controls.Add(Me._cmbMode_0)
		Me._fraTrigger1_0.Controls.Add(Me._cmbTrigMode_0)
		Me._fraTrigger1_0.Controls.Add(Me._cmbVolume_0)
		Me._fraTrigger1_0.Controls.Add(Me._cmbRepeat_0)
		Me._fraTrigger1_0.Controls.Add(Me._cmbType_0)
		Me._fraTrigger1_0.Controls.Add(Me._cmbContact_0)
		Me._fraTrigger1_0.Controls.Add(Me._cmbTrigger_0)
		Me._fraTrigger1_0.Controls.Add(Me._lblMode_0)
		Me._fraTrigger1_0.Controls.Add(Me._lblTrigMode_0)
		Me._fraTrigger1_0.Controls.Add(Me._lblVolume_0)
		Me._fraTrigger1_0.Controls.Add(Me._lblRepeat_0)
		Me._fraTrigger1_0.Controls.Add(Me._lblType_0)
		Me._fraTrigger1_0.Controls.Add(Me._lblContact_0)
		Me._fraTrigger1_0.Controls.Add(Me._lblWave_0)
		Me._fraTrigger1_0.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._fraTrigger1_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.fraTrigger1.SetIndex(Me._fraTrigger1_0, CType(0, Short))
		Me._fraTrigger1_0.Location = New System.Drawing.Point(24, 56)
		Me._fraTrigger1_0.Name = "_fraTrigger1_0"
		Me._fraTrigger1_0.Padding = New System.Windows.Forms.Padding(0)
		Me._fraTrigger1_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._fraTrigger1_0.Size = New System.Drawing.Size(624, 113)
		Me._fraTrigger1_0.TabIndex = 32
		Me._fraTrigger1_0.TabStop = False
		Me._fraTrigger1_0.Text = "Trigger 1"
		'
		'_lblMode_0
		'
		Me._lblMode_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblMode_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblMode_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblMode_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblMode.SetIndex(Me._lblMode_0, CType(0, Short))
		Me._lblMode_0.Location = New System.Drawing.Point(376, 72)
		Me._lblMode_0.Name = "_lblMode_0"
		Me._lblMode_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblMode_0.Size = New System.Drawing.Size(81, 17)
		Me._lblMode_0.TabIndex = 59
		Me._lblMode_0.Text = "Playback Mode"
		'
		'_lblTrigMode_0
		'
		Me._lblTrigMode_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblTrigMode_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblTrigMode_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblTrigMode_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblTrigMode.SetIndex(Me._lblTrigMode_0, CType(0, Short))
		Me._lblTrigMode_0.Location = New System.Drawing.Point(376, 32)
		Me._lblTrigMode_0.Name = "_lblTrigMode_0"
		Me._lblTrigMode_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblTrigMode_0.Size = New System.Drawing.Size(81, 17)
		Me._lblTrigMode_0.TabIndex = 58
		Me._lblTrigMode_0.Text = "Trigger Mode"
		'
		'_lblVolume_0
		'
		Me._lblVolume_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblVolume_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblVolume_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblVolume_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblVolume.SetIndex(Me._lblVolume_0, CType(0, Short))
		Me._lblVolume_0.Location = New System.Drawing.Point(147, 72)
		Me._lblVolume_0.Name = "_lblVolume_0"
		Me._lblVolume_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblVolume_0.Size = New System.Drawing.Size(46, 17)
		Me._lblVolume_0.TabIndex = 54
		Me._lblVolume_0.Text = "Volume"
		'
		'_lblRepeat_0
		'
		Me._lblRepeat_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblRepeat_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblRepeat_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblRepeat_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblRepeat.SetIndex(Me._lblRepeat_0, CType(0, Short))
		Me._lblRepeat_0.Location = New System.Drawing.Point(16, 72)
		Me._lblRepeat_0.Name = "_lblRepeat_0"
		Me._lblRepeat_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblRepeat_0.Size = New System.Drawing.Size(65, 17)
		Me._lblRepeat_0.TabIndex = 36
		Me._lblRepeat_0.Text = "Play Count"
		'
		'_lblType_0
		'
		Me._lblType_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblType_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblType_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblType_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblType.SetIndex(Me._lblType_0, CType(0, Short))
		Me._lblType_0.Location = New System.Drawing.Point(256, 72)
		Me._lblType_0.Name = "_lblType_0"
		Me._lblType_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblType_0.Size = New System.Drawing.Size(41, 17)
		Me._lblType_0.TabIndex = 35
		Me._lblType_0.Text = "Type"
		'
		'_lblContact_0
		'
		Me._lblContact_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblContact_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblContact_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblContact_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblContact.SetIndex(Me._lblContact_0, CType(0, Short))
		Me._lblContact_0.Location = New System.Drawing.Point(256, 32)
		Me._lblContact_0.Name = "_lblContact_0"
		Me._lblContact_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblContact_0.Size = New System.Drawing.Size(57, 17)
		Me._lblContact_0.TabIndex = 34
		Me._lblContact_0.Text = "Contact"
		'
		'_lblWave_0
		'
		Me._lblWave_0.BackColor = System.Drawing.SystemColors.Control
		Me._lblWave_0.Cursor = System.Windows.Forms.Cursors.Default
		Me._lblWave_0.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me._lblWave_0.ForeColor = System.Drawing.SystemColors.ControlText
		Me.lblWave.SetIndex(Me._lblWave_0, CType(0, Short))
		Me._lblWave_0.Location = New System.Drawing.Point(16, 32)
		Me._lblWave_0.Name = "_lblWave_0"
		Me._lblWave_0.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me._lblWave_0.Size = New System.Drawing.Size(57, 17)
		Me._lblWave_0.TabIndex = 33
		Me._lblWave_0.Text = "Wave File"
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
		Me.lblName.Size = New System.Drawing.Size(586, 29)
		Me.lblName.TabIndex = 52
		Me.lblName.Text = "Name"
		Me.lblName.TextAlign = System.Drawing.ContentAlignment.TopCenter
		'
		'PrintDialog1
		'
		Me.PrintDialog1.UseEXDialog = True
		'
		'TimerTriggerRefresh
		'
		Me.TimerTriggerRefresh.Interval = 1000
		'
		'TimerScreenCapture
		'
		Me.TimerScreenCapture.Interval = 500
		'
		'frmSetupInputs
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.SystemColors.Control
		Me.ClientSize = New System.Drawing.Size(664, 642)
		Me.Controls.Add(Me.cmdSave)
		Me.Controls.Add(Me.cmdRecv)
		Me.Controls.Add(Me.StatusBar1)
		Me.Controls.Add(Me.cmdSend)
		Me.Controls.Add(Me._fraTrigger1_3)
		Me.Controls.Add(Me._fraTrigger1_2)
		Me.Controls.Add(Me._fraTrigger1_1)
		Me.Controls.Add(Me.cmdClose)
		Me.Controls.Add(Me._fraTrigger1_0)
		Me.Controls.Add(Me.lblName)
		Me.Controls.Add(Me.MainMenu1)
		Me.Cursor = System.Windows.Forms.Cursors.Default
		Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.Location = New System.Drawing.Point(11, 30)
		Me.Name = "frmSetupInputs"
		Me.RightToLeft = System.Windows.Forms.RightToLeft.No
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Triggers"
		Me.MainMenu1.ResumeLayout(False)
		Me.MainMenu1.PerformLayout()
		Me.StatusBar1.ResumeLayout(False)
		Me.StatusBar1.PerformLayout()
		Me._fraTrigger1_3.ResumeLayout(False)
		Me._fraTrigger1_2.ResumeLayout(False)
		Me._fraTrigger1_1.ResumeLayout(False)
		Me._fraTrigger1_0.ResumeLayout(False)
		CType(Me.cmbContact, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbMode, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbRepeat, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbTrigMode, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbTrigger, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbType, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.cmbVolume, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.fraTrigger1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblContact, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblMode, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblRepeat, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTrigMode, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblType, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblVolume, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblWave, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)
		Me.PerformLayout()

	End Sub
#End Region 
End Class
