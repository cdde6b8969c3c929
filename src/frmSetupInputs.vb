<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Friend Class frmSetupInputs
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
	Public dlgPrintSelectPrint As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    ''' <summary>
    ''' WithEvents lets a method bind to this document's PrintPage and other events through a
    ''' Handles clause.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents ProductManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Each timer's Tick event can be bound by a Handles clause because both timers are declared
    ''' WithEvents.
    ''' </summary>
    Friend WithEvents TimerTriggerRefresh As System.Windows.Forms.Timer
    Friend WithEvents TimerScreenCapture As System.Windows.Forms.Timer
#End Region
        ''' <summary>
        ''' Nothing until assigned, so code reading it must allow for no image.
        ''' </summary>
        Dim memoryImage As Bitmap
        ''' <summary>
        ''' Boolean fields default to False, so both flags start cleared when the form is created.
        ''' </summary>
        Private bolUploadWasClicked As Boolean
        Private TriggerRefreshIsEnabled As Boolean

    End Class
