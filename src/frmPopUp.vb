Option Strict Off
Option Explicit On
''' <summary>
''' Empty Windows form; declares no controls, fields or handlers of its own.
''' </summary>
Friend Class frmPopUp
	Inherits System.Windows.Forms.Form
End Class
