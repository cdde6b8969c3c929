Option Strict Off
Option Explicit On

Imports CTG2
Imports CTG2API
Imports Microsoft.VisualBasic.Compatibility

Namespace Global.RALVOVIK
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmAudio
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Declared without WithEvents, so no Handles clause can attach to this control; the same holds
    ''' for the three dialogs declared Public below.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBar1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFilePrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBar2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFileClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToolsChangerate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToolsErase As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToolsLoadall As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToolsClear As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdMain As System.Windows.Forms.Button
    Friend WithEvents cmbVolume As System.Windows.Forms.ComboBox
    Friend WithEvents cmdDoAll As System.Windows.Forms.Button
    Friend WithEvents frmVolume As System.Windows.Forms.GroupBox
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer
    ''' <summary>
    ''' Public, so code outside the form can reach this dialog directly.
    ''' </summary>
    Public dlgPrintSelectColor As System.Windows.Forms.ColorDialog
    Public dlgPrintSelectPrint As System.Windows.Forms.PrintDialog
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents _StatusBar1_Panel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _StatusBar1_Panel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents _StatusBar1_Panel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusBar1 As System.Windows.Forms.StatusStrip
    ''' <summary>
    ''' This is the only delay combo with a field of its own, at index 0.
    ''' </summary>
    Friend WithEvents _cmbDelay_0 As System.Windows.Forms.ComboBox
    Friend WithEvents lblDelay As System.Windows.Forms.Label
    Friend WithEvents fraOptions As System.Windows.Forms.GroupBox
    Friend WithEvents cmdAbort As System.Windows.Forms.Button
    Friend WithEvents cmdPlay As System.Windows.Forms.Button
    Friend WithEvents frmOperation As System.Windows.Forms.GroupBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents cmbMissing As System.Windows.Forms.ComboBox
    Friend WithEvents _txtVol_13 As System.Windows.Forms.TextBox
    Friend WithEvents _txtVol_12 As System.Windows.Forms.TextBox
    Friend WithEvents _txtVol_11 As System.Windows.Forms.TextBox
    Friend WithEvents _txtVol_10 As System.Windows.Forms.TextBox
    Friend WithEvents _txtVol_9 As System.Windows.Forms.TextBox
    Friend WithEvents _txtVol_8 As System.Windows.Forms.TextBox
    Friend WithEvents _txtVol_7 As System.Windows.Forms.TextBox
    Friend WithEvents _txtVol_6 As System.Windows.Forms.TextBox
    Friend WithEvents _txtVol_5 As System.Windows.Forms.TextBox
    Friend WithEvents _txtVol_4 As System.Windows.Forms.TextBox
    Friend WithEvents _txtVol_3 As System.Windows.Forms.TextBox
    Friend WithEvents _txtVol_2 As System.Windows.Forms.TextBox
    Friend WithEvents _txtVol_1 As System.Windows.Forms.TextBox
    Friend WithEvents _txtVol_0 As System.Windows.Forms.TextBox
    Friend WithEvents _txtRate_13 As System.Windows.Forms.TextBox
    Friend WithEvents _txtRate_12 As System.Windows.Forms.TextBox
    Friend WithEvents _txtRate_11 As System.Windows.Forms.TextBox
    Friend WithEvents _txtRate_10 As System.Windows.Forms.TextBox
    Friend WithEvents _txtRate_9 As System.Windows.Forms.TextBox
    Friend WithEvents _txtRate_8 As System.Windows.Forms.TextBox
    Friend WithEvents _txtRate_7 As System.Windows.Forms.TextBox
    Friend WithEvents _txtRate_6 As System.Windows.Forms.TextBox
    Friend WithEvents _txtRate_5 As System.Windows.Forms.TextBox
    Friend WithEvents _txtRate_4 As System.Windows.Forms.TextBox
    Friend WithEvents _txtRate_3 As System.Windows.Forms.TextBox
    Friend WithEvents _txtRate_2 As System.Windows.Forms.TextBox
    Friend WithEvents _txtRate_1 As System.Windows.Forms.TextBox
    Friend WithEvents _txtRate_0 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' The message boxes are declared in two runs, 13 down to 8 here and 0 to 7 further down;
    ''' declaration order has no effect on layout or tab order.
    ''' </summary>
    Friend WithEvents _txtMsg_13 As System.Windows.Forms.TextBox
    Friend WithEvents _txtMsg_12 As System.Windows.Forms.TextBox
    Friend WithEvents _txtMsg_11 As System.Windows.Forms.TextBox
    Friend WithEvents _txtMsg_10 As System.Windows.Forms.TextBox
    Friend WithEvents _txtMsg_9 As System.Windows.Forms.TextBox
    Friend WithEvents _txtMsg_8 As System.Windows.Forms.TextBox
    Friend WithEvents _optLoc_13 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLoc_12 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLoc_11 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLoc_10 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLoc_9 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLoc_8 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLoc_7 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLoc_6 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLoc_5 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLoc_4 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLoc_3 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLoc_2 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLoc_1 As System.Windows.Forms.RadioButton
    Friend WithEvents _optLoc_0 As System.Windows.Forms.RadioButton
    Friend WithEvents cmdChange As System.Windows.Forms.Button
    Friend WithEvents cmdErase As System.Windows.Forms.Button
    Friend WithEvents cmdDirectory As System.Windows.Forms.Button
    Friend WithEvents _txtMsg_0 As System.Windows.Forms.TextBox
    Friend WithEvents _txtMsg_1 As System.Windows.Forms.TextBox
    Friend WithEvents _txtMsg_2 As System.Windows.Forms.TextBox
    Friend WithEvents _txtMsg_3 As System.Windows.Forms.TextBox
    Friend WithEvents _txtMsg_4 As System.Windows.Forms.TextBox
    Friend WithEvents _txtMsg_5 As System.Windows.Forms.TextBox
    Friend WithEvents _txtMsg_6 As System.Windows.Forms.TextBox
    Friend WithEvents _txtMsg_7 As System.Windows.Forms.TextBox
    Friend WithEvents prbLoading As System.Windows.Forms.ProgressBar
    Friend WithEvents lblMissing As System.Windows.Forms.Label
    Friend WithEvents lblVol As System.Windows.Forms.Label
    Friend WithEvents lblVol2 As System.Windows.Forms.Label
    Friend WithEvents lblRate1 As System.Windows.Forms.Label
    Friend WithEvents lblRate As System.Windows.Forms.Label
    Friend WithEvents lblUsage1 As System.Windows.Forms.Label
    Friend WithEvents lblFile2 As System.Windows.Forms.Label
    Friend WithEvents lblMem2 As System.Windows.Forms.Label
    Friend WithEvents lblMem1 As System.Windows.Forms.Label
    Friend WithEvents lblSize As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents fraMessage As System.Windows.Forms.GroupBox
    Public dlgDBselectOpen As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblName As System.Windows.Forms.Label
    ''' <summary>
    ''' The VB6 compatibility arrays share one handler across their members; inside it, GetIndex on
    ''' the sender gives the member's index.
    ''' </summary>
    Friend WithEvents cmbDelay As Microsoft.VisualBasic.Compatibility.VB6.ComboBoxArray
    Friend WithEvents optLoc As Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray
    Friend WithEvents txtMsg As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Friend WithEvents txtRate As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
    Friend WithEvents txtVol As Microsoft.VisualBasic.Compatibility.VB6.TextBoxArray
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
    Friend WithEvents TimerScreenCapture As System.Windows.Forms.Timer

    ''' <summary>
    ''' This is a 32-bit Integer whatever the prefix suggests, so values past 2,147,483,647
    ''' overflow.
    ''' </summary>
    Private lngUnitLength As Integer
    ''' <summary>
    ''' String fields start as Nothing, not as an empty string: Len() returns 0 for Nothing, but
    ''' .Length throws.
    ''' </summary>
    Private strData As String
    Private intStart As Integer
    ''' <summary>
    ''' Starts as Nothing; comparing it with "" using = is True, but calling a method on it throws.
    ''' </summary>
    Private strDisplayMode As String
    ''' <summary>
    ''' All three flags start False, so nothing is skipped until code sets them.
    ''' </summary>
    Private blnSkipVol As Boolean
    Private blnSkipMissing As Boolean
    Private blnSkipDelay As Boolean
    'Progress bar on Audio form and Radio boxes
    Private memoryImage As Bitmap
    ''' <summary>
    ''' Declared without bounds, so the array is Nothing until it is filled; indexing it before then
    ''' throws NullReferenceException.
    ''' </summary>
    Private shpFill2() As NewProgressBar2

    ''' <summary>
    ''' Starts False, so selection is unlocked when the form opens.
    ''' </summary>
    Private SelectionLocked As Boolean

End Class
End Namespace
