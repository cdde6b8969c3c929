Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class frmDiag
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
        ''' <summary>
        ''' Builds the form through the base Form constructor, then creates and lays out its
        ''' controls; any code that touches a control field needs this to have run first, or the
        ''' field is still Nothing.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
                MyBase.New()
                'This call is required by the Windows Form Designer.
                InitializeComponent()
        End Sub
        'Form overrides dispose to clean up the component list.
        <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
                ' Disposing is True when Dispose is called explicitly and False when called from
                ' finalization, so the component container is released only in the explicit case.
                If Disposing Then
                        ' The container can be Nothing when the designer created no components
                        ' that need it, so calling Dispose on it without this check would throw.
                        If Not components Is Nothing Then
                                components.Dispose()
                        End If
                End If
                ' Runs in both cases so the base form always frees its own resources, and runs
                ' last so the components are released before the form.
                MyBase.Dispose(Disposing)
        End Sub
        'Required by the Windows Form Designer
        Private components As System.ComponentModel.IContainer
        Public ToolTip1 As System.Windows.Forms.ToolTip
        ''' <summary>
        ''' WithEvents lets any method with a Handles clause on these menu items be wired to their
        ''' events whenever the field is assigned.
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
        Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
        Friend WithEvents DiscoverToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents InstructionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ProductManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        ''' <summary>
        ''' Declared WithEvents so a Tick handler with a Handles clause can be bound to it.
        ''' </summary>
        Friend WithEvents TimerAllOn As System.Windows.Forms.Timer
        Friend WithEvents KeepButtonsEnabledToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents ByteTestToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents NumericUpDownAddedTimeout As System.Windows.Forms.NumericUpDown
        Friend WithEvents Label1 As System.Windows.Forms.Label
        Friend WithEvents ButtonTriggerStatus As System.Windows.Forms.Button
#End Region
    Dim strData As String
    ''' <summary>
    ''' Short limits the count to -32768 through 32767.
    ''' </summary>
    Dim intBlockCount As Short
    ''' <summary>
    ''' Byte fields hold only 0 through 255.
    ''' </summary>
    Dim bytAnalog As Byte
    Dim bytDigital As Byte
    Dim blnSkipRead As Boolean
    Dim DisableAllOff As Boolean
    ''' <summary>
    ''' Starts False, which is the default Boolean value anyway, so the initializer has no effect on
    ''' behaviour.
    ''' </summary>
    Dim SkipAllOn As Boolean = False
    ''' <summary>
    ''' Starts at -1 rather than the 0 an Integer field would otherwise get.
    ''' </summary>
    Dim LastLinePrinted As Integer = -1
End Class
