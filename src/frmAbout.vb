Option Strict Off
Option Explicit On
''' <summary>
''' Help > About of every screen. The trigger screen waits on boolAboutScreenIsOpen until this
''' form closes.
''' </summary>
Friend Class frmAbout
	Inherits System.Windows.Forms.Form

	Private Sub frmAbout_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Me.Text = "About " & My.Application.Info.Title
		lblTitle.Text = My.Application.Info.ProductName
		lblVersion.Text = "Version " & My.Application.Info.Version.ToString()
	End Sub

	Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
		Me.Close()
	End Sub

	Private Sub frmAbout_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		boolAboutScreenIsOpen = False
	End Sub
End Class
