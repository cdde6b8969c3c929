Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmDiag
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
        <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
                MyBase.New()
                'This call is required by the Windows Form Designer.
                InitializeComponent()
        End Sub
        'Form overrides dispose to clean up the component list.
        <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
                ' Managed members are released only on an explicit Dispose; on the finalizer path
                ' they may already be collected, so they are left alone.
                If Disposing Then
                        If Not components Is Nothing Then
                                components.Dispose()
                        End If
                End If
                ' The base form is disposed on both paths, so its own resources are released
                ' either way.
                MyBase.Dispose(Disposing)
        End Sub
        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer
        ''' <summary>
        ''' This is not WithEvents, so no Handles clause can attach to it.
        ''' </summary>
        Public ToolTip1 As System.Windows.Forms.ToolTip
        ''' <summary>
        ''' WithEvents lets Handles clauses bind to these fields; assigning a different control to a
        ''' field moves its handlers to that control.
        ''' </summary>
        Public WithEvents mnuFilePrint As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents mnuBar1 As System.Windows.Forms.ToolStripSeparator
        Public WithEvents mnuFileClose As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents mnuToolsClearcom As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents mnuToolsClearmemory As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents mnuToolsModem As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents mnuToolsPartid As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents mnuToolsUnitversion As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents mnuToolsFirmwareupdate As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents mnuToolsExitprog As System.Windows.Forms.ToolStripMenuItem
        Public WithEvents mnuToolsRunsimulator As System.Windows.Forms.ToolStripMenuItem
        Public dlgPrintSelectPrint As System.Windows.Forms.PrintDialog
        Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
        ''' <summary>
        ''' PrintPage is raised once per page, and further pages print only while the handler sets
        ''' HasMorePages.
        ''' </summary>
        Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
        Friend WithEvents DiscoverToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents InstructionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ProductManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents TimerAllOn As System.Windows.Forms.Timer
        Friend WithEvents KeepButtonsEnabledToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ByteTestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        ''' <summary>
        ''' Value is a Decimal kept between the control's Minimum and Maximum; with Option Strict
        ''' Off it converts implicitly when read into another numeric type.
        ''' </summary>
        Friend WithEvents NumericUpDownAddedTimeout As System.Windows.Forms.NumericUpDown
        Friend WithEvents Label1 As System.Windows.Forms.Label
        Friend WithEvents ButtonTriggerStatus As System.Windows.Forms.Button
#End Region
    ''' <summary>
    ''' Dim at class level makes these fields Private, so only this form can read or set them.
    ''' </summary>
    Dim strData As String
    ''' <summary>
    ''' Short holds at most 32767, so assigning a larger count here raises an overflow error.
    ''' </summary>
    Dim intBlockCount As Short
    ''' <summary>
    ''' Byte holds 0 to 255; with Option Strict Off a wider value is narrowed implicitly, and
    ''' anything outside that range raises an overflow error at run time.
    ''' </summary>
    Dim bytAnalog As Byte
    Dim bytDigital As Byte
    Dim blnSkipRead As Boolean
    Dim DisableAllOff As Boolean
    Dim SkipAllOn As Boolean = False
    Dim LastLinePrinted As Integer = -1
End Class
