Partial Class frmSetupInputs
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub

    Public WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBar1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFilePrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBar2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFileClose As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuToolsResize As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents Timer3 As System.Windows.Forms.Timer
    Public WithEvents Timer2 As System.Windows.Forms.Timer
    Public WithEvents cmdRecv As System.Windows.Forms.Button
    Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _StatusBar1_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _StatusBar1_Panel3 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents cmdSend As System.Windows.Forms.Button
    Public WithEvents _cmbMode_3 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbTrigMode_3 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbVolume_3 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbTrigger_3 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbContact_3 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbType_3 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbRepeat_3 As System.Windows.Forms.ComboBox
    Public WithEvents _lblMode_3 As System.Windows.Forms.Label
    Public WithEvents _lblTrigMode_3 As System.Windows.Forms.Label
    Public WithEvents _lblVolume_3 As System.Windows.Forms.Label
    Public WithEvents _lblWave_3 As System.Windows.Forms.Label
    Public WithEvents _lblContact_3 As System.Windows.Forms.Label
    Public WithEvents _lblType_3 As System.Windows.Forms.Label
    Public WithEvents _lblRepeat_3 As System.Windows.Forms.Label
    Public WithEvents _fraTrigger1_3 As System.Windows.Forms.GroupBox
    Public WithEvents _cmbMode_2 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbTrigMode_2 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbVolume_2 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbTrigger_2 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbContact_2 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbType_2 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbRepeat_2 As System.Windows.Forms.ComboBox
    Public WithEvents _lblMode_2 As System.Windows.Forms.Label
    Public WithEvents _lblTrigMode_2 As System.Windows.Forms.Label
    Public WithEvents _lblVolume_2 As System.Windows.Forms.Label
    Public WithEvents _lblWave_2 As System.Windows.Forms.Label
    Public WithEvents _lblContact_2 As System.Windows.Forms.Label
    Public WithEvents _lblType_2 As System.Windows.Forms.Label
    Public WithEvents _lblRepeat_2 As System.Windows.Forms.Label
    Public WithEvents _fraTrigger1_2 As System.Windows.Forms.GroupBox
    Public WithEvents _cmbMode_1 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbTrigMode_1 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbVolume_1 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbTrigger_1 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbContact_1 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbType_1 As System.Windows.Forms.ComboBox
    Public WithEvents _cmbRepeat_1 As System.Windows.Forms.ComboBox
    Public WithEvents _lblMode_1 As System.Windows.Forms.Label
    Public WithEvents _lblTrigMode_1 As System.Windows.Forms.Label
    Public WithEvents _lblVolume_1 As System.Windows.Forms.Label
    Public WithEvents _lblWave_1 As System.Windows.Forms.Label
    Public WithEvents _lblContact_1 As System.Windows.Forms.Label
    Public WithEvents _lblType_1 As System.Windows.Forms.Label
End Class
