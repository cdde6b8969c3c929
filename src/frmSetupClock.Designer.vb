<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSetupClock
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
	Public WithEvents mnuFilePrint As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuBar2 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuFileClose As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuToolsACTSsync As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuToolsDaylighsavingtime As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelpHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	Public dlgPrintSelectPrint As System.Windows.Forms.PrintDialog
	Public WithEvents cmdSave As System.Windows.Forms.Button
	Public WithEvents cmdPCtime As System.Windows.Forms.Button
	Public WithEvents cmdSync As System.Windows.Forms.Button
	Public WithEvents txtDay As System.Windows.Forms.TextBox
	Public WithEvents cmbTime As System.Windows.Forms.ComboBox
	Public WithEvents cmbDate As System.Windows.Forms.ComboBox
	Public WithEvents cmbYear As System.Windows.Forms.ComboBox
	Public WithEvents cmbMonth As System.Windows.Forms.ComboBox
	Public WithEvents cmdRead As System.Windows.Forms.Button
	Public WithEvents cmdSet As System.Windows.Forms.Button
	Public WithEvents lblTime As System.Windows.Forms.Label
	Public WithEvents lblDate As System.Windows.Forms.Label
	Public WithEvents lblDay As System.Windows.Forms.Label
	Public WithEvents lblYear As System.Windows.Forms.Label
	Public WithEvents lblMonth As System.Windows.Forms.Label
	Public WithEvents fraTime As System.Windows.Forms.GroupBox
	Public WithEvents Timer2 As System.Windows.Forms.Timer
	Public WithEvents Timer1 As System.Windows.Forms.Timer
	Public WithEvents cmdRecv As System.Windows.Forms.Button
	Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _StatusBar1_Panel2 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents _StatusBar1_Panel3 As System.Windows.Forms.ToolStripStatusLabel
	Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Public WithEvents cmdSend As System.Windows.Forms.Button
	Public WithEvents cmdClose As System.Windows.Forms.Button
	Public WithEvents txtSecurityCode As System.Windows.Forms.TextBox
	Public WithEvents cmbRingDelay As System.Windows.Forms.ComboBox
	Public WithEvents txtACTPhoneNumber As System.Windows.Forms.TextBox
	Public WithEvents lblSecurityCode As System.Windows.Forms.Label
	Public WithEvents lblRingDelay As System.Windows.Forms.Label
	Public WithEvents lblACTPhoneNumber As System.Windows.Forms.Label
	Public WithEvents frmModem As System.Windows.Forms.GroupBox
	Public WithEvents chkDSTenable As System.Windows.Forms.CheckBox
	Public WithEvents cmbTimeZone As System.Windows.Forms.ComboBox
	Public WithEvents cmbTimeBase As System.Windows.Forms.ComboBox
	Public WithEvents lblTimeZone As System.Windows.Forms.Label
	Public WithEvents lblTimeBase As System.Windows.Forms.Label
    Public WithEvents frmClock As System.Windows.Forms.GroupBox
    Public WithEvents lblName As System.Windows.Forms.Label
#End Region

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSetupClock))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmdSave = New System.Windows.Forms.Button()
        Me.cmdPCtime = New System.Windows.Forms.Button()
        Me.cmdSync = New System.Windows.Forms.Button()
        Me.cmbTime = New System.Windows.Forms.ComboBox()
        Me.cmbDate = New System.Windows.Forms.ComboBox()
        Me.cmbYear = New System.Windows.Forms.ComboBox()
        Me.cmbMonth = New System.Windows.Forms.ComboBox()
        Me.cmdRead = New System.Windows.Forms.Button()
        Me.cmdSet = New System.Windows.Forms.Button()
        Me.cmdRecv = New System.Windows.Forms.Button()
        Me.cmdSend = New System.Windows.Forms.Button()
        Me.cmdClose = New System.Windows.Forms.Button()
        Me.txtSecurityCode = New System.Windows.Forms.TextBox()
        Me.cmbRingDelay = New System.Windows.Forms.ComboBox()
        Me.txtACTPhoneNumber = New System.Windows.Forms.TextBox()
        Me.chkDSTenable = New System.Windows.Forms.CheckBox()
        Me.cmbTimeZone = New System.Windows.Forms.ComboBox()
        Me.cmbTimeBase = New System.Windows.Forms.ComboBox()
        Me.TextBoxNTPServer = New System.Windows.Forms.TextBox()
        Me.TextBoxNTPQueryInterval = New System.Windows.Forms.TextBox()
        Me.NumericUpDownNTPport = New System.Windows.Forms.NumericUpDown()
        Me.cmdPCsettings = New System.Windows.Forms.Button()
        Me.MainMenu1 = New System.Windows.Forms.MenuStrip()
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBar1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFilePrint = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuBar2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuFileClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolsACTSsync = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuToolsDaylighsavingtime = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuHelpHelp = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProductManualToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.dlgPrintSelectPrint = New System.Windows.Forms.PrintDialog()
        Me.fraTime = New System.Windows.Forms.GroupBox()
        Me.txtDay = New System.Windows.Forms.TextBox()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lblDay = New System.Windows.Forms.Label()
        Me.lblYear = New System.Windows.Forms.Label()
        Me.lblMonth = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.StatusBar1 = New System.Windows.Forms.StatusStrip()
        Me._StatusBar1_Panel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._StatusBar1_Panel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me._StatusBar1_Panel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.frmModem = New System.Windows.Forms.GroupBox()
        Me.frmNTP = New System.Windows.Forms.GroupBox()
        Me.ButtonDefaultTimeServer = New System.Windows.Forms.Button()
        Me.LabelServerTime = New System.Windows.Forms.Label()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TextBoxPCNTPServer = New System.Windows.Forms.TextBox()
        Me.LabelServerTimeLabel = New System.Windows.Forms.Label()
        Me.LabelNTPQueryInterval = New System.Windows.Forms.Label()
        Me.LabelNTPport = New System.Windows.Forms.Label()
        Me.LblNTPserver = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblSecurityCode = New System.Windows.Forms.Label()
        Me.lblRingDelay = New System.Windows.Forms.Label()
        Me.lblACTPhoneNumber = New System.Windows.Forms.Label()
        Me.frmClock = New System.Windows.Forms.GroupBox()
        Me.lblTimeZone = New System.Windows.Forms.Label()
        Me.lblTimeBase = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer6 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer7 = New System.Windows.Forms.Timer(Me.components)
        Me.TimerScreenCapture = New System.Windows.Forms.Timer(Me.components)
        CType(Me.NumericUpDownNTPport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainMenu1.SuspendLayout()
        Me.fraTime.SuspendLayout()
        Me.StatusBar1.SuspendLayout()
        Me.frmModem.SuspendLayout()
        Me.frmNTP.SuspendLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frmClock.SuspendLayout()
        Me.SuspendLayout()
        '
        'cmdSave
        '
        Me.cmdSave.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSave.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSave.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSave.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSave.Location = New System.Drawing.Point(32, 288)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSave.Size = New System.Drawing.Size(65, 25)
        Me.cmdSave.TabIndex = 12
        Me.cmdSave.Text = "Save"
        Me.ToolTip1.SetToolTip(Me.cmdSave, "Save the entered data to the system file")
        Me.cmdSave.UseVisualStyleBackColor = False
        '
        'cmdPCtime
        '
        Me.cmdPCtime.BackColor = System.Drawing.SystemColors.Control
        Me.cmdPCtime.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdPCtime.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPCtime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdPCtime.Location = New System.Drawing.Point(24, 112)
        Me.cmdPCtime.Name = "cmdPCtime"
        Me.cmdPCtime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdPCtime.Size = New System.Drawing.Size(74, 25)
        Me.cmdPCtime.TabIndex = 5
        Me.cmdPCtime.Text = "PC Time"
        Me.ToolTip1.SetToolTip(Me.cmdPCtime, "Send PC time to CTG-2A")
        Me.cmdPCtime.UseVisualStyleBackColor = False
        '
        'cmdSync
        '
        Me.cmdSync.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSync.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSync.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSync.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSync.Location = New System.Drawing.Point(24, 152)
        Me.cmdSync.Name = "cmdSync"
        Me.cmdSync.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSync.Size = New System.Drawing.Size(74, 25)
        Me.cmdSync.TabIndex = 6
        Me.cmdSync.Text = "NTP Sync"
        Me.ToolTip1.SetToolTip(Me.cmdSync, "Force a Time Syncronization cycle")
        Me.cmdSync.UseVisualStyleBackColor = False
        '
        'cmbTime
        '
        Me.cmbTime.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbTime.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTime.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTime.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTime.Location = New System.Drawing.Point(160, 160)
        Me.cmbTime.Name = "cmbTime"
        Me.cmbTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbTime.Size = New System.Drawing.Size(73, 22)
        Me.cmbTime.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.cmbTime, "Select the Time of Day to set")
        '
        'cmbDate
        '
        Me.cmbDate.BackColor = System.Drawing.SystemColors.Window
        Me.cmbDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbDate.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbDate.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbDate.Location = New System.Drawing.Point(160, 96)
        Me.cmbDate.Name = "cmbDate"
        Me.cmbDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbDate.Size = New System.Drawing.Size(57, 22)
        Me.cmbDate.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.cmbDate, "Select the Date to set")
        '
        'cmbYear
        '
        Me.cmbYear.BackColor = System.Drawing.SystemColors.Window
        Me.cmbYear.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbYear.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbYear.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbYear.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbYear.Location = New System.Drawing.Point(160, 32)
        Me.cmbYear.Name = "cmbYear"
        Me.cmbYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbYear.Size = New System.Drawing.Size(57, 22)
        Me.cmbYear.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.cmbYear, "Select the Year to set")
        '
        'cmbMonth
        '
        Me.cmbMonth.BackColor = System.Drawing.SystemColors.Window
        Me.cmbMonth.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMonth.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbMonth.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbMonth.Location = New System.Drawing.Point(160, 64)
        Me.cmbMonth.Name = "cmbMonth"
        Me.cmbMonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbMonth.Size = New System.Drawing.Size(89, 22)
        Me.cmbMonth.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.cmbMonth, "Select the Month to set")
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
        Me.cmdRead.Size = New System.Drawing.Size(74, 25)
        Me.cmdRead.TabIndex = 3
        Me.cmdRead.Text = "Read"
        Me.ToolTip1.SetToolTip(Me.cmdRead, "Retrieve the present clock data from the CTG-2A")
        Me.cmdRead.UseVisualStyleBackColor = False
        '
        'cmdSet
        '
        Me.cmdSet.BackColor = System.Drawing.SystemColors.Control
        Me.cmdSet.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdSet.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdSet.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdSet.Location = New System.Drawing.Point(24, 72)
        Me.cmdSet.Name = "cmdSet"
        Me.cmdSet.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSet.Size = New System.Drawing.Size(74, 25)
        Me.cmdSet.TabIndex = 4
        Me.cmdSet.Text = "Set"
        Me.ToolTip1.SetToolTip(Me.cmdSet, "Send Clock data to the CTG-2A")
        Me.cmdSet.UseVisualStyleBackColor = False
        '
        'cmdRecv
        '
        Me.cmdRecv.BackColor = System.Drawing.SystemColors.Control
        Me.cmdRecv.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdRecv.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdRecv.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdRecv.Location = New System.Drawing.Point(32, 352)
        Me.cmdRecv.Name = "cmdRecv"
        Me.cmdRecv.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdRecv.Size = New System.Drawing.Size(65, 25)
        Me.cmdRecv.TabIndex = 14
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
        Me.cmdSend.Location = New System.Drawing.Point(32, 320)
        Me.cmdSend.Name = "cmdSend"
        Me.cmdSend.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdSend.Size = New System.Drawing.Size(65, 25)
        Me.cmdSend.TabIndex = 13
        Me.cmdSend.Text = "Upload"
        Me.ToolTip1.SetToolTip(Me.cmdSend, "Send the entered data to the CTG-2A")
        Me.cmdSend.UseVisualStyleBackColor = False
        '
        'cmdClose
        '
        Me.cmdClose.BackColor = System.Drawing.SystemColors.Control
        Me.cmdClose.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmdClose.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdClose.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdClose.Location = New System.Drawing.Point(32, 384)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmdClose.Size = New System.Drawing.Size(65, 25)
        Me.cmdClose.TabIndex = 15
        Me.cmdClose.Text = "Close"
        Me.ToolTip1.SetToolTip(Me.cmdClose, "Close this screen")
        Me.cmdClose.UseVisualStyleBackColor = False
        '
        'txtSecurityCode
        '
        Me.txtSecurityCode.AcceptsReturn = True
        Me.txtSecurityCode.BackColor = System.Drawing.SystemColors.Window
        Me.txtSecurityCode.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSecurityCode.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSecurityCode.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSecurityCode.Location = New System.Drawing.Point(96, 32)
        Me.txtSecurityCode.MaxLength = 6
        Me.txtSecurityCode.Name = "txtSecurityCode"
        Me.txtSecurityCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtSecurityCode.Size = New System.Drawing.Size(73, 20)
        Me.txtSecurityCode.TabIndex = 16
        Me.ToolTip1.SetToolTip(Me.txtSecurityCode, "Must be 6 digits, 0 to 9")
        '
        'cmbRingDelay
        '
        Me.cmbRingDelay.BackColor = System.Drawing.SystemColors.Window
        Me.cmbRingDelay.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbRingDelay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRingDelay.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbRingDelay.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbRingDelay.Location = New System.Drawing.Point(336, 32)
        Me.cmbRingDelay.Name = "cmbRingDelay"
        Me.cmbRingDelay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbRingDelay.Size = New System.Drawing.Size(57, 22)
        Me.cmbRingDelay.TabIndex = 17
        Me.ToolTip1.SetToolTip(Me.cmbRingDelay, "Number of incoming rings before the CTG-2A answers the call")
        '
        'txtACTPhoneNumber
        '
        Me.txtACTPhoneNumber.AcceptsReturn = True
        Me.txtACTPhoneNumber.BackColor = System.Drawing.SystemColors.Window
        Me.txtACTPhoneNumber.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtACTPhoneNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtACTPhoneNumber.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtACTPhoneNumber.Location = New System.Drawing.Point(160, 80)
        Me.txtACTPhoneNumber.MaxLength = 50
        Me.txtACTPhoneNumber.Name = "txtACTPhoneNumber"
        Me.txtACTPhoneNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtACTPhoneNumber.Size = New System.Drawing.Size(185, 20)
        Me.txtACTPhoneNumber.TabIndex = 18
        Me.ToolTip1.SetToolTip(Me.txtACTPhoneNumber, "Phone number of the Time Syncronizaton Service, "","" is a pause")
        '
        'chkDSTenable
        '
        Me.chkDSTenable.BackColor = System.Drawing.SystemColors.Control
        Me.chkDSTenable.Checked = True
        Me.chkDSTenable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDSTenable.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkDSTenable.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDSTenable.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkDSTenable.Location = New System.Drawing.Point(40, 144)
        Me.chkDSTenable.Name = "chkDSTenable"
        Me.chkDSTenable.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkDSTenable.Size = New System.Drawing.Size(169, 17)
        Me.chkDSTenable.TabIndex = 2
        Me.chkDSTenable.Text = "Daylight Saving Time Enabled"
        Me.ToolTip1.SetToolTip(Me.chkDSTenable, "Enable Daylight Saving Time operation")
        Me.chkDSTenable.UseVisualStyleBackColor = False
        '
        'cmbTimeZone
        '
        Me.cmbTimeZone.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTimeZone.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbTimeZone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTimeZone.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTimeZone.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTimeZone.Location = New System.Drawing.Point(88, 88)
        Me.cmbTimeZone.Name = "cmbTimeZone"
        Me.cmbTimeZone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbTimeZone.Size = New System.Drawing.Size(121, 22)
        Me.cmbTimeZone.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cmbTimeZone, "Select the Time Zone that the CTG-2A will use")
        '
        'cmbTimeBase
        '
        Me.cmbTimeBase.BackColor = System.Drawing.SystemColors.Window
        Me.cmbTimeBase.Cursor = System.Windows.Forms.Cursors.Default
        Me.cmbTimeBase.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTimeBase.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTimeBase.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTimeBase.Location = New System.Drawing.Point(88, 40)
        Me.cmbTimeBase.Name = "cmbTimeBase"
        Me.cmbTimeBase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.cmbTimeBase.Size = New System.Drawing.Size(121, 22)
        Me.cmbTimeBase.TabIndex = 0
        Me.ToolTip1.SetToolTip(Me.cmbTimeBase, "Select the Time Base that the CTG-2A will use")
        '
        'TextBoxNTPServer
        '
        Me.TextBoxNTPServer.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.TextBoxNTPServer.Location = New System.Drawing.Point(6, 36)
        Me.TextBoxNTPServer.MaxLength = 59
        Me.TextBoxNTPServer.Name = "TextBoxNTPServer"
        Me.TextBoxNTPServer.Size = New System.Drawing.Size(418, 20)
        Me.TextBoxNTPServer.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.TextBoxNTPServer, "NTP Server address (e.g. 0.viking.pool.ntp.org)")
        '
        'TextBoxNTPQueryInterval
        '
        Me.TextBoxNTPQueryInterval.Location = New System.Drawing.Point(275, 98)
        Me.TextBoxNTPQueryInterval.Name = "TextBoxNTPQueryInterval"
        Me.TextBoxNTPQueryInterval.Size = New System.Drawing.Size(100, 20)
        Me.TextBoxNTPQueryInterval.TabIndex = 5
        Me.TextBoxNTPQueryInterval.Text = "10"
        Me.ToolTip1.SetToolTip(Me.TextBoxNTPQueryInterval, "How many minutes to wait between NTP requests")
        Me.TextBoxNTPQueryInterval.Visible = False
        '
        'NumericUpDownNTPport
        '
        Me.NumericUpDownNTPport.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.NumericUpDownNTPport.Location = New System.Drawing.Point(10, 89)
        Me.NumericUpDownNTPport.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.NumericUpDownNTPport.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.NumericUpDownNTPport.Name = "NumericUpDownNTPport"
        Me.NumericUpDownNTPport.Size = New System.Drawing.Size(51, 20)
        Me.NumericUpDownNTPport.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.NumericUpDownNTPport, "NTP Server port (usually 123)")
        Me.NumericUpDownNTPport.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cmdPCsettings
        '
        Me.cmdPCsettings.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.cmdPCsettings.Location = New System.Drawing.Point(314, 86)
        Me.cmdPCsettings.Name = "cmdPCsettings"
        Me.cmdPCsettings.Size = New System.Drawing.Size(110, 23)
        Me.cmdPCsettings.TabIndex = 16
        Me.cmdPCsettings.Text = "Read PC's Settings"
        Me.ToolTip1.SetToolTip(Me.cmdPCsettings, "Read your PC's time server setting and copy it into the box above.")
        Me.cmdPCsettings.UseVisualStyleBackColor = True
        '
        'MainMenu1
        '
        Me.MainMenu1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuTools, Me.mnuHelp})
        Me.MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.MainMenu1.Name = "MainMenu1"
        Me.MainMenu1.Size = New System.Drawing.Size(572, 24)
        Me.MainMenu1.TabIndex = 29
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
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToolsACTSsync, Me.mnuToolsDaylighsavingtime})
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Size = New System.Drawing.Size(47, 20)
        Me.mnuTools.Text = "&Tools"
        '
        'mnuToolsACTSsync
        '
        Me.mnuToolsACTSsync.Name = "mnuToolsACTSsync"
        Me.mnuToolsACTSsync.Size = New System.Drawing.Size(186, 22)
        Me.mnuToolsACTSsync.Text = "&NTP Sync"
        '
        'mnuToolsDaylighsavingtime
        '
        Me.mnuToolsDaylighsavingtime.Name = "mnuToolsDaylighsavingtime"
        Me.mnuToolsDaylighsavingtime.Size = New System.Drawing.Size(186, 22)
        Me.mnuToolsDaylighsavingtime.Text = "&Daylight Saving Time"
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
        'fraTime
        '
        Me.fraTime.BackColor = System.Drawing.SystemColors.Control
        Me.fraTime.Controls.Add(Me.cmdPCtime)
        Me.fraTime.Controls.Add(Me.cmdSync)
        Me.fraTime.Controls.Add(Me.txtDay)
        Me.fraTime.Controls.Add(Me.cmbTime)
        Me.fraTime.Controls.Add(Me.cmbDate)
        Me.fraTime.Controls.Add(Me.cmbYear)
        Me.fraTime.Controls.Add(Me.cmbMonth)
        Me.fraTime.Controls.Add(Me.cmdRead)
        Me.fraTime.Controls.Add(Me.cmdSet)
        Me.fraTime.Controls.Add(Me.lblTime)
        Me.fraTime.Controls.Add(Me.lblDate)
        Me.fraTime.Controls.Add(Me.lblDay)
        Me.fraTime.Controls.Add(Me.lblYear)
        Me.fraTime.Controls.Add(Me.lblMonth)
        Me.fraTime.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.fraTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.fraTime.Location = New System.Drawing.Point(280, 56)
        Me.fraTime.Name = "fraTime"
        Me.fraTime.Padding = New System.Windows.Forms.Padding(0)
        Me.fraTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.fraTime.Size = New System.Drawing.Size(273, 201)
        Me.fraTime.TabIndex = 28
        Me.fraTime.TabStop = False
        Me.fraTime.Text = "Clock Time"
        '
        'txtDay
        '
        Me.txtDay.AcceptsReturn = True
        Me.txtDay.BackColor = System.Drawing.SystemColors.Window
        Me.txtDay.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtDay.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDay.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDay.Location = New System.Drawing.Point(160, 128)
        Me.txtDay.MaxLength = 0
        Me.txtDay.Name = "txtDay"
        Me.txtDay.ReadOnly = True
        Me.txtDay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.txtDay.Size = New System.Drawing.Size(89, 20)
        Me.txtDay.TabIndex = 10
        Me.txtDay.TabStop = False
        '
        'lblTime
        '
        Me.lblTime.BackColor = System.Drawing.SystemColors.Control
        Me.lblTime.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTime.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTime.Location = New System.Drawing.Point(120, 160)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTime.Size = New System.Drawing.Size(33, 17)
        Me.lblTime.TabIndex = 33
        Me.lblTime.Text = "Time"
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.SystemColors.Control
        Me.lblDate.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDate.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDate.Location = New System.Drawing.Point(120, 96)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDate.Size = New System.Drawing.Size(34, 17)
        Me.lblDate.TabIndex = 32
        Me.lblDate.Text = "Date"
        '
        'lblDay
        '
        Me.lblDay.BackColor = System.Drawing.SystemColors.Control
        Me.lblDay.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblDay.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDay.Location = New System.Drawing.Point(120, 128)
        Me.lblDay.Name = "lblDay"
        Me.lblDay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDay.Size = New System.Drawing.Size(34, 17)
        Me.lblDay.TabIndex = 31
        Me.lblDay.Text = "Day"
        '
        'lblYear
        '
        Me.lblYear.BackColor = System.Drawing.SystemColors.Control
        Me.lblYear.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblYear.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblYear.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblYear.Location = New System.Drawing.Point(120, 32)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblYear.Size = New System.Drawing.Size(34, 17)
        Me.lblYear.TabIndex = 30
        Me.lblYear.Text = "Year"
        '
        'lblMonth
        '
        Me.lblMonth.BackColor = System.Drawing.SystemColors.Control
        Me.lblMonth.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblMonth.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonth.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMonth.Location = New System.Drawing.Point(120, 64)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblMonth.Size = New System.Drawing.Size(45, 17)
        Me.lblMonth.TabIndex = 29
        Me.lblMonth.Text = "Month"
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'StatusBar1
        '
        Me.StatusBar1.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.StatusBar1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me._StatusBar1_Panel1, Me._StatusBar1_Panel2, Me._StatusBar1_Panel3})
        Me.StatusBar1.Location = New System.Drawing.Point(0, 432)
        Me.StatusBar1.Name = "StatusBar1"
        Me.StatusBar1.Size = New System.Drawing.Size(572, 25)
        Me.StatusBar1.TabIndex = 27
        '
        '_StatusBar1_Panel1
        '
        Me._StatusBar1_Panel1.AutoSize = False
        Me._StatusBar1_Panel1.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._StatusBar1_Panel1.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar1_Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar1_Panel1.Name = "_StatusBar1_Panel1"
        Me._StatusBar1_Panel1.Size = New System.Drawing.Size(134, 25)
        Me._StatusBar1_Panel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_StatusBar1_Panel2
        '
        Me._StatusBar1_Panel2.AutoSize = False
        Me._StatusBar1_Panel2.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._StatusBar1_Panel2.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar1_Panel2.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar1_Panel2.Name = "_StatusBar1_Panel2"
        Me._StatusBar1_Panel2.Size = New System.Drawing.Size(423, 25)
        Me._StatusBar1_Panel2.Spring = True
        Me._StatusBar1_Panel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        '_StatusBar1_Panel3
        '
        Me._StatusBar1_Panel3.AutoSize = False
        Me._StatusBar1_Panel3.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me._StatusBar1_Panel3.BorderStyle = System.Windows.Forms.Border3DStyle.SunkenOuter
        Me._StatusBar1_Panel3.Margin = New System.Windows.Forms.Padding(0)
        Me._StatusBar1_Panel3.Name = "_StatusBar1_Panel3"
        Me._StatusBar1_Panel3.Size = New System.Drawing.Size(201, 25)
        Me._StatusBar1_Panel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmModem
        '
        Me.frmModem.BackColor = System.Drawing.SystemColors.Control
        Me.frmModem.Controls.Add(Me.frmNTP)
        Me.frmModem.Controls.Add(Me.txtSecurityCode)
        Me.frmModem.Controls.Add(Me.cmbRingDelay)
        Me.frmModem.Controls.Add(Me.txtACTPhoneNumber)
        Me.frmModem.Controls.Add(Me.lblSecurityCode)
        Me.frmModem.Controls.Add(Me.lblRingDelay)
        Me.frmModem.Controls.Add(Me.lblACTPhoneNumber)
        Me.frmModem.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmModem.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmModem.Location = New System.Drawing.Point(123, 288)
        Me.frmModem.Name = "frmModem"
        Me.frmModem.Padding = New System.Windows.Forms.Padding(0)
        Me.frmModem.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmModem.Size = New System.Drawing.Size(430, 121)
        Me.frmModem.TabIndex = 20
        Me.frmModem.TabStop = False
        Me.frmModem.Text = "Modem Parameters"
        '
        'frmNTP
        '
        Me.frmNTP.Controls.Add(Me.ButtonDefaultTimeServer)
        Me.frmNTP.Controls.Add(Me.NumericUpDownNTPport)
        Me.frmNTP.Controls.Add(Me.LabelServerTime)
        Me.frmNTP.Controls.Add(Me.cmdPCsettings)
        Me.frmNTP.Controls.Add(Me.NumericUpDown1)
        Me.frmNTP.Controls.Add(Me.Label3)
        Me.frmNTP.Controls.Add(Me.Label2)
        Me.frmNTP.Controls.Add(Me.TextBoxPCNTPServer)
        Me.frmNTP.Controls.Add(Me.LabelServerTimeLabel)
        Me.frmNTP.Controls.Add(Me.TextBoxNTPQueryInterval)
        Me.frmNTP.Controls.Add(Me.TextBoxNTPServer)
        Me.frmNTP.Controls.Add(Me.LabelNTPQueryInterval)
        Me.frmNTP.Controls.Add(Me.LabelNTPport)
        Me.frmNTP.Controls.Add(Me.LblNTPserver)
        Me.frmNTP.Controls.Add(Me.Label1)
        Me.frmNTP.Location = New System.Drawing.Point(0, 0)
        Me.frmNTP.Name = "frmNTP"
        Me.frmNTP.Size = New System.Drawing.Size(430, 121)
        Me.frmNTP.TabIndex = 30
        Me.frmNTP.TabStop = False
        Me.frmNTP.Text = "Time Server Settings"
        '
        'ButtonDefaultTimeServer
        '
        Me.ButtonDefaultTimeServer.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.ButtonDefaultTimeServer.Location = New System.Drawing.Point(314, 60)
        Me.ButtonDefaultTimeServer.Name = "ButtonDefaultTimeServer"
        Me.ButtonDefaultTimeServer.Size = New System.Drawing.Size(110, 23)
        Me.ButtonDefaultTimeServer.TabIndex = 17
        Me.ButtonDefaultTimeServer.Text = "Default"
        Me.ButtonDefaultTimeServer.UseVisualStyleBackColor = True
        '
        'LabelServerTime
        '
        Me.LabelServerTime.AutoSize = True
        Me.LabelServerTime.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.LabelServerTime.Location = New System.Drawing.Point(84, 90)
        Me.LabelServerTime.Name = "LabelServerTime"
        Me.LabelServerTime.Size = New System.Drawing.Size(0, 14)
        Me.LabelServerTime.TabIndex = 9
        Me.LabelServerTime.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.NumericUpDown1.Location = New System.Drawing.Point(60, 124)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {123, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {123, 0, 0, 0})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.ReadOnly = True
        Me.NumericUpDown1.Size = New System.Drawing.Size(51, 20)
        Me.NumericUpDown1.TabIndex = 15
        Me.NumericUpDown1.Value = New Decimal(New Integer() {123, 0, 0, 0})
        Me.NumericUpDown1.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label3.Location = New System.Drawing.Point(117, 127)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 14)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Server's time"
        Me.Label3.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label2.Location = New System.Drawing.Point(6, 127)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 14)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "NTP port"
        Me.Label2.Visible = False
        '
        'TextBoxPCNTPServer
        '
        Me.TextBoxPCNTPServer.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.TextBoxPCNTPServer.Location = New System.Drawing.Point(6, 104)
        Me.TextBoxPCNTPServer.Name = "TextBoxPCNTPServer"
        Me.TextBoxPCNTPServer.ReadOnly = True
        Me.TextBoxPCNTPServer.Size = New System.Drawing.Size(418, 20)
        Me.TextBoxPCNTPServer.TabIndex = 11
        Me.TextBoxPCNTPServer.Visible = False
        '
        'LabelServerTimeLabel
        '
        Me.LabelServerTimeLabel.AutoSize = True
        Me.LabelServerTimeLabel.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.LabelServerTimeLabel.Location = New System.Drawing.Point(84, 69)
        Me.LabelServerTimeLabel.Name = "LabelServerTimeLabel"
        Me.LabelServerTimeLabel.Size = New System.Drawing.Size(70, 14)
        Me.LabelServerTimeLabel.TabIndex = 8
        Me.LabelServerTimeLabel.Text = "Server's time"
        '
        'LabelNTPQueryInterval
        '
        Me.LabelNTPQueryInterval.AutoSize = True
        Me.LabelNTPQueryInterval.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.LabelNTPQueryInterval.Location = New System.Drawing.Point(285, 77)
        Me.LabelNTPQueryInterval.Name = "LabelNTPQueryInterval"
        Me.LabelNTPQueryInterval.Size = New System.Drawing.Size(75, 14)
        Me.LabelNTPQueryInterval.TabIndex = 2
        Me.LabelNTPQueryInterval.Text = "Query Interval"
        Me.LabelNTPQueryInterval.Visible = False
        '
        'LabelNTPport
        '
        Me.LabelNTPport.AutoSize = True
        Me.LabelNTPport.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.LabelNTPport.Location = New System.Drawing.Point(6, 69)
        Me.LabelNTPport.Name = "LabelNTPport"
        Me.LabelNTPport.Size = New System.Drawing.Size(48, 14)
        Me.LabelNTPport.TabIndex = 1
        Me.LabelNTPport.Text = "NTP port"
        '
        'LblNTPserver
        '
        Me.LblNTPserver.AutoSize = True
        Me.LblNTPserver.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.LblNTPserver.Location = New System.Drawing.Point(7, 19)
        Me.LblNTPserver.Name = "LblNTPserver"
        Me.LblNTPserver.Size = New System.Drawing.Size(106, 14)
        Me.LblNTPserver.TabIndex = 0
        Me.LblNTPserver.Text = "NTP Server Address"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label1.Location = New System.Drawing.Point(7, 86)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 14)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "PC's NTP server address"
        Me.Label1.Visible = False
        '
        'lblSecurityCode
        '
        Me.lblSecurityCode.BackColor = System.Drawing.SystemColors.Control
        Me.lblSecurityCode.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblSecurityCode.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSecurityCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblSecurityCode.Location = New System.Drawing.Point(16, 32)
        Me.lblSecurityCode.Name = "lblSecurityCode"
        Me.lblSecurityCode.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSecurityCode.Size = New System.Drawing.Size(81, 17)
        Me.lblSecurityCode.TabIndex = 24
        Me.lblSecurityCode.Text = "Security Code"
        '
        'lblRingDelay
        '
        Me.lblRingDelay.BackColor = System.Drawing.SystemColors.Control
        Me.lblRingDelay.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblRingDelay.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRingDelay.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRingDelay.Location = New System.Drawing.Point(208, 32)
        Me.lblRingDelay.Name = "lblRingDelay"
        Me.lblRingDelay.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblRingDelay.Size = New System.Drawing.Size(137, 17)
        Me.lblRingDelay.TabIndex = 22
        Me.lblRingDelay.Text = "Auto Answer Ring Delay"
        '
        'lblACTPhoneNumber
        '
        Me.lblACTPhoneNumber.BackColor = System.Drawing.SystemColors.Control
        Me.lblACTPhoneNumber.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblACTPhoneNumber.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblACTPhoneNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblACTPhoneNumber.Location = New System.Drawing.Point(40, 80)
        Me.lblACTPhoneNumber.Name = "lblACTPhoneNumber"
        Me.lblACTPhoneNumber.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblACTPhoneNumber.Size = New System.Drawing.Size(114, 17)
        Me.lblACTPhoneNumber.TabIndex = 21
        Me.lblACTPhoneNumber.Text = "ACTS Phone Number"
        '
        'frmClock
        '
        Me.frmClock.BackColor = System.Drawing.SystemColors.Control
        Me.frmClock.Controls.Add(Me.chkDSTenable)
        Me.frmClock.Controls.Add(Me.cmbTimeZone)
        Me.frmClock.Controls.Add(Me.cmbTimeBase)
        Me.frmClock.Controls.Add(Me.lblTimeZone)
        Me.frmClock.Controls.Add(Me.lblTimeBase)
        Me.frmClock.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frmClock.ForeColor = System.Drawing.SystemColors.ControlText
        Me.frmClock.Location = New System.Drawing.Point(16, 56)
        Me.frmClock.Name = "frmClock"
        Me.frmClock.Padding = New System.Windows.Forms.Padding(0)
        Me.frmClock.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.frmClock.Size = New System.Drawing.Size(241, 201)
        Me.frmClock.TabIndex = 19
        Me.frmClock.TabStop = False
        Me.frmClock.Text = "Clock Parameters"
        '
        'lblTimeZone
        '
        Me.lblTimeZone.BackColor = System.Drawing.SystemColors.Control
        Me.lblTimeZone.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTimeZone.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeZone.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTimeZone.Location = New System.Drawing.Point(24, 88)
        Me.lblTimeZone.Name = "lblTimeZone"
        Me.lblTimeZone.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTimeZone.Size = New System.Drawing.Size(57, 17)
        Me.lblTimeZone.TabIndex = 25
        Me.lblTimeZone.Text = "Time Zone"
        '
        'lblTimeBase
        '
        Me.lblTimeBase.BackColor = System.Drawing.SystemColors.Control
        Me.lblTimeBase.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblTimeBase.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeBase.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTimeBase.Location = New System.Drawing.Point(24, 40)
        Me.lblTimeBase.Name = "lblTimeBase"
        Me.lblTimeBase.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblTimeBase.Size = New System.Drawing.Size(57, 17)
        Me.lblTimeBase.TabIndex = 23
        Me.lblTimeBase.Text = "Time Base"
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.SystemColors.Control
        Me.lblName.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblName.Location = New System.Drawing.Point(16, 24)
        Me.lblName.Name = "lblName"
        Me.lblName.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblName.Size = New System.Drawing.Size(537, 25)
        Me.lblName.TabIndex = 26
        Me.lblName.Text = "Status"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintDocument1
        '
        '
        'Timer4
        '
        Me.Timer4.Interval = 1000
        '
        'Timer6
        '
        '
        'Timer7
        '
        Me.Timer7.Interval = 60000
        '
        'TimerScreenCapture
        '
        Me.TimerScreenCapture.Interval = 500
        '
        'frmSetupClock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 14.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(572, 457)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.fraTime)
        Me.Controls.Add(Me.cmdRecv)
        Me.Controls.Add(Me.StatusBar1)
        Me.Controls.Add(Me.cmdSend)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.frmModem)
        Me.Controls.Add(Me.frmClock)
        Me.Controls.Add(Me.lblName)
        Me.Controls.Add(Me.MainMenu1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Location = New System.Drawing.Point(10, 29)
        Me.MaximizeBox = False
        Me.Name = "frmSetupClock"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Clock"
        CType(Me.NumericUpDownNTPport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainMenu1.ResumeLayout(False)
        Me.MainMenu1.PerformLayout()
        Me.fraTime.ResumeLayout(False)
        Me.fraTime.PerformLayout()
        Me.StatusBar1.ResumeLayout(False)
        Me.StatusBar1.PerformLayout()
        Me.frmModem.ResumeLayout(False)
        Me.frmModem.PerformLayout()
        Me.frmNTP.ResumeLayout(False)
        Me.frmNTP.PerformLayout()
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frmClock.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents frmNTP As System.Windows.Forms.GroupBox
    Friend WithEvents TextBoxNTPQueryInterval As System.Windows.Forms.TextBox
    Friend WithEvents TextBoxNTPServer As System.Windows.Forms.TextBox
    Friend WithEvents LabelNTPQueryInterval As System.Windows.Forms.Label
    Friend WithEvents LabelNTPport As System.Windows.Forms.Label
    Friend WithEvents LblNTPserver As System.Windows.Forms.Label
    Friend WithEvents NumericUpDownNTPport As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelServerTime As System.Windows.Forms.Label
    Friend WithEvents LabelServerTimeLabel As System.Windows.Forms.Label
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents Timer7 As System.Windows.Forms.Timer
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBoxPCNTPServer As System.Windows.Forms.TextBox
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdPCsettings As System.Windows.Forms.Button
    Friend WithEvents ProductManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ButtonDefaultTimeServer As System.Windows.Forms.Button
    Friend WithEvents TimerScreenCapture As System.Windows.Forms.Timer
End Class
