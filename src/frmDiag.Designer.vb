Partial Friend Class frmDiag
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    Public WithEvents mnuToolsDatapath As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Public WithEvents cmdWriteRAM As System.Windows.Forms.Button
    Public WithEvents cmdReadRAM As System.Windows.Forms.Button
    Public WithEvents frmRam As System.Windows.Forms.GroupBox
    Public WithEvents _optRelay_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optRelay_0 As System.Windows.Forms.RadioButton
    Public WithEvents frmRelay As System.Windows.Forms.GroupBox
    Public WithEvents cmdExit As System.Windows.Forms.Button
    Public WithEvents cmdClose As System.Windows.Forms.Button
    Public WithEvents cmbDigital As System.Windows.Forms.ComboBox
    Public WithEvents cmbAnalog As System.Windows.Forms.ComboBox
    Public WithEvents cmdCalRead As System.Windows.Forms.Button
    Public WithEvents lblDigital As System.Windows.Forms.Label
    Public WithEvents lblAnalog As System.Windows.Forms.Label
    Public WithEvents frmClock As System.Windows.Forms.GroupBox
    Public WithEvents Timer2 As System.Windows.Forms.Timer
    Public WithEvents cmdRead As System.Windows.Forms.Button
    Public WithEvents cmdWrite As System.Windows.Forms.Button
    Public WithEvents frmExternal As System.Windows.Forms.GroupBox
    Public WithEvents cmdIntWr As System.Windows.Forms.Button
    Public WithEvents cmdReadInt As System.Windows.Forms.Button
    Public WithEvents frmInternal As System.Windows.Forms.GroupBox
    Public WithEvents cmdClear As System.Windows.Forms.Button
    Public WithEvents cmdQuery As System.Windows.Forms.Button
    Public WithEvents frmTest As System.Windows.Forms.GroupBox
    Public WithEvents _optSelect_2 As System.Windows.Forms.RadioButton
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents _optSelect_1 As System.Windows.Forms.RadioButton
    Public WithEvents _optSelect_0 As System.Windows.Forms.RadioButton
    Public WithEvents txtEEdata As System.Windows.Forms.TextBox
    Public WithEvents txtBlocks As System.Windows.Forms.TextBox
    Public WithEvents txtAddr As System.Windows.Forms.TextBox
    Public WithEvents txtData As System.Windows.Forms.TextBox
    Public WithEvents lblData As System.Windows.Forms.Label
    Public WithEvents lblStatus As System.Windows.Forms.Label
    Public WithEvents lblBlocks As System.Windows.Forms.Label
    Public WithEvents lblAddr As System.Windows.Forms.Label
    Public WithEvents optRelay As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Public WithEvents optSelect As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
#End Region 
End Class
