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
		' Disposing is True only on an explicit Dispose call. From the finalizer, other managed
		' objects may already be finalized, so they are not touched.
		If Disposing Then
			' components stays Nothing when no component needed the container, so this check
			' prevents a NullReferenceException.
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		' Runs on both paths so the base Form always releases its window handle and its own
		' resources.
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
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
	''' <summary>
	''' The dialogs and ToolTip1 are declared without WithEvents, so no method can attach to their
	''' events with a Handles clause. Only AddHandler works for them.
	''' </summary>
	Public dlgPrintSelectColor As System.Windows.Forms.ColorDialog
	Public dlgPrintSelectPrint As System.Windows.Forms.PrintDialog
	Public dlgFileOpen As System.Windows.Forms.OpenFileDialog
	Public dlgFileSave As System.Windows.Forms.SaveFileDialog
	Friend WithEvents mnuToolsNetworkSettings As System.Windows.Forms.ToolStripMenuItem
	Friend WithEvents TimerReenableClick As System.Windows.Forms.Timer
	Friend WithEvents TimerScreenCapture As System.Windows.Forms.Timer
#End Region

	''' <summary>
	''' In VB.NET one As clause types every name in the list, so intCol and intRow are both Short,
	''' limited to -32768 to 32767.
	''' </summary>
	Dim intCol, intRow As Short
	Dim strData As String
	''' <summary>
	''' intStartRow and intStopRow are both Short as well, since they share one As clause.
	''' </summary>
	Dim intStartRow, intStopRow As Short
	Dim lngColor As Integer
	Dim intButton As Short
	Dim blnIgnoreClick As Boolean
	Dim blnDoubleClick As Boolean
	Dim strResponse As String
	Dim memoryImage As Bitmap

	Dim LastLinePrinted As Integer = 0

End Class
