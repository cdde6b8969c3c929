' Lets the user view and change the unit name. On load it shows the shared name if ReadName
' succeeds. Send checks the text, passes it to WriteName and, on success, updates the shared name
' and the main form's status bar.
Option Strict Off
Option Explicit On
Friend Class frmName
	Inherits System.Windows.Forms.Form
	
	
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		Close()
	End Sub
	Private Sub cmdSend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSend.Click
		
		If Len(txtName.Text) = 0 Then
			MsgBox("No name entered!")
			Exit Sub
		End If
		
		' letters, numbers, space and underscore allowed
		If Not CheckForAlphaNumericCharacters(txtName.Text) Then
			MsgBox("Only letters, numbers, space and underscore are allowed.")
			Exit Sub
		End If
		
		' WriteName signals failure only by returning "error"; any other result counts as success
		' and replaces the shared name.
		If WriteName(txtName.Text) = "error" Then
			StatusBar1.Items(0).Text = "Write error!"
			frmMain1.StatusBar1.Items(1).Text = "Sending name error!"
			MsgBox("Write error!")
		Else
			StatusBar1.Items(0).Text = "New name sent to CTG-2A"
			strUnitName = txtName.Text
			frmMain1.StatusBar1.Items(1).Text = "New name sent to CTG-2A"
			frmMain1.StatusBar1.Items(2).Text = "Unit name is " & Chr(34) & strUnitName & Chr(34)
		End If
		
	End Sub
	Private Sub frmName_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		If ReadName() = "error" Then
			StatusBar1.Items(0).Text = "Read error!"
		Else
			' show the name of the current file
			txtName.Text = strUnitName
			StatusBar1.Items(0).Text = "CTG-2A unit name shown"
		End If
	End Sub
End Class
