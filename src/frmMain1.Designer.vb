Partial Friend Class frmMain1
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents mnuToolsSorttasks As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuToolsViewschedules As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuToolsSecuritycode As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuToolsFirmwaredownload As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuToolsDiagnostics As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpTP As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelpViking As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents Timer8 As System.Windows.Forms.Timer
    Public WithEvents Timer7 As System.Windows.Forms.Timer
    Public WithEvents fgrData As AxMSHierarchicalFlexGridLib.AxMSHFlexGrid
    Public WithEvents cmdSchedule As System.Windows.Forms.Button
    Public WithEvents cmdSave As System.Windows.Forms.Button
    Public WithEvents cmdConflicts As System.Windows.Forms.Button
    Public WithEvents cmdRun As System.Windows.Forms.Button
    Public WithEvents cmdTriggers As System.Windows.Forms.Button
    Public WithEvents cmdClock As System.Windows.Forms.Button
    Public WithEvents cmdRecv As System.Windows.Forms.Button
    Public WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _StatusBar1_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents _StatusBar1_Panel3 As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    Public WithEvents Timer4 As System.Windows.Forms.Timer
    Public WithEvents Timer2 As System.Windows.Forms.Timer
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents cmdSend As System.Windows.Forms.Button
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents Timer5 As System.Windows.Forms.Timer
    Public WithEvents Timer3 As System.Windows.Forms.Timer
    Public WithEvents cmdAudio As System.Windows.Forms.Button
    Public WithEvents lblName As System.Windows.Forms.Label
#End Region
End Class
