Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class frmMain1
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True only for an explicit Dispose call and False from the finalizer, so the
		' owned components are released only on the explicit path.
		If Disposing Then
			' Guards against components never having been assigned before disposal.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' The base Dispose runs in both cases, so the form's own resources are released even when
		' Disposing is False.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' WithEvents lets methods declared with Handles on these menu items stay attached, and
	''' assigning a new item to the field moves those handlers to it.
	''' </summary>
	Public WithEvents mnuFileNewfile As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileImport As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileSaveas As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents Bar0 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuFilePrint As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFilePrintdata As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents Bar1 As System.Windows.Forms.ToolStripSeparator
	Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuToolsComport As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuFileToolsChnagename As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuToolsSetup As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuToolsSetuptriggers As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents mnuToolsCheckconflicts As System.Windows.Forms.ToolStripMenuItem
	Public dlgPrintSelectColor As System.Windows.Forms.ColorDialog
	Public dlgPrintSelectPrint As System.Windows.Forms.PrintDialog
	Public dlgFileOpen As System.Windows.Forms.OpenFileDialog
	Public dlgFileSave As System.Windows.Forms.SaveFileDialog
	Friend WithEvents mnuToolsNetworkSettings As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents TimerReenableClick As System.Windows.Forms.Timer
	Friend WithEvents TimerScreenCapture As System.Windows.Forms.Timer
#End Region

	''' <summary>
	''' Plain Dim fields in a class are Private, and Short holds only -32768 to 32767.
	''' </summary>
	Dim intCol, intRow As Short
	Dim strData As String
	Dim intStartRow, intStopRow As Short
	Dim lngColor As Integer
	Dim intButton As Short
	''' <summary>
	''' Each form instance keeps its own copy of these flags, and a Boolean field starts as False
	''' until code sets it.
	''' </summary>
	Dim blnIgnoreClick As Boolean
	Dim blnDoubleClick As Boolean
	Dim strResponse As String
	Dim memoryImage As Bitmap

	''' <summary>
	''' Each new form instance starts this counter at 0.
	''' </summary>
	Dim LastLinePrinted As Integer = 0

End Class
