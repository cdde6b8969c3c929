Partial Friend Class frmAudio
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public shpFill2(14) As NewProgressBar2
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
    Public WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBar1 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFilePrint As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuBar2 As System.Windows.Forms.ToolStripSeparator
    Public WithEvents mnuFileClose As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuToolsChangerate As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuToolsErase As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuToolsLoadall As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuToolsClear As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents cmdMain As System.Windows.Forms.Button
    Public WithEvents cmbVolume As System.Windows.Forms.ComboBox
    Public WithEvents cmdDoAll As System.Windows.Forms.Button
    Public WithEvents frmVolume As System.Windows.Forms.GroupBox
    Public WithEvents Timer6 As System.Windows.Forms.Timer
    Public WithEvents Timer5 As System.Windows.Forms.Timer
    Public WithEvents Timer3 As System.Windows.Forms.Timer
    Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _StatusBar1_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _StatusBar1_Panel3 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Public WithEvents _cmbDelay_0 As System.Windows.Forms.ComboBox
    Public WithEvents lblDelay As System.Windows.Forms.Label
    Public WithEvents fraOptions As System.Windows.Forms.GroupBox
    Public WithEvents cmdAbort As System.Windows.Forms.Button
    Public WithEvents cmdPlay As System.Windows.Forms.Button
    Public WithEvents frmOperation As System.Windows.Forms.GroupBox
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents Timer2 As System.Windows.Forms.Timer
    Public WithEvents Timer4 As System.Windows.Forms.Timer
    Public WithEvents cmbMissing As System.Windows.Forms.ComboBox
#End Region 
    Public WithEvents _txtVol_13 As System.Windows.Forms.TextBox
    Public WithEvents _txtVol_12 As System.Windows.Forms.TextBox
    Public WithEvents _txtVol_11 As System.Windows.Forms.TextBox
    Public WithEvents _txtVol_10 As System.Windows.Forms.TextBox
    Public WithEvents _txtVol_9 As System.Windows.Forms.TextBox
    Public WithEvents _txtVol_8 As System.Windows.Forms.TextBox
    Public WithEvents _txtVol_7 As System.Windows.Forms.TextBox
    Public WithEvents _txtVol_6 As System.Windows.Forms.TextBox
    Public WithEvents _txtVol_5 As System.Windows.Forms.TextBox
    Public WithEvents _txtVol_4 As System.Windows.Forms.TextBox
    Public WithEvents _txtVol_3 As System.Windows.Forms.TextBox
    Public WithEvents _txtVol_2 As System.Windows.Forms.TextBox
    Public WithEvents _txtVol_1 As System.Windows.Forms.TextBox
    Public WithEvents _txtVol_0 As System.Windows.Forms.TextBox
    Public WithEvents _txtRate_13 As System.Windows.Forms.TextBox
    Public WithEvents _txtRate_12 As System.Windows.Forms.TextBox
    Public WithEvents _txtRate_11 As System.Windows.Forms.TextBox
    Public WithEvents _txtRate_10 As System.Windows.Forms.TextBox
    Public WithEvents _txtRate_9 As System.Windows.Forms.TextBox
    Public WithEvents _txtRate_8 As System.Windows.Forms.TextBox
    Public WithEvents _txtRate_7 As System.Windows.Forms.TextBox
    Public WithEvents _txtRate_6 As System.Windows.Forms.TextBox
    Public WithEvents _txtRate_5 As System.Windows.Forms.TextBox
End Class
