Option Strict Off
Option Explicit On
Imports System.Net.Http
''' <summary>
''' Compares the unit's firmware version (EE 141-144, four characters, e.g. "2.10") with the one the
''' update server offers in CTG2AFWver.txt (line 1 "V" and the version, e.g. "V2.11"; line 2 the
''' firmware file name) and, on Update, downloads that file and sends it to the unit.
''' </summary>
Friend Class frmPIC32Update
	Inherits System.Windows.Forms.Form

	Private FWeb As FauxWeb
	Private strNewVersion As String
	Private strFirmwareFile As String

	Private Async Sub frmPIC32Update_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		FWeb = New FauxWeb()
		If Not ReadUnitVersion() Then Exit Sub
		Try
			Using client As New HttpClient()
				Dim SplitVar() As String = (Await client.GetStringAsync(PCsoftwareUpdate.UpdateURL & "CTG2AFWver.txt")).Replace(vbCr, "").Split(vbLf)
				strNewVersion = SplitVar(0).Trim
				strFirmwareFile = SplitVar(1).Trim
			End Using
		Catch ex As Exception
			lblStatus.Text = "Error retrieving firmware version: " & ex.Message
			Exit Sub
		End Try
		lblServer.Text = "Available firmware version: " & strNewVersion
		If Val(Mid(strNewVersion, 2)) > Val(strUnitVersion) Then
			lblStatus.Text = "New firmware " & strNewVersion & " available!"
			cmdUpdate.Enabled = True
		ElseIf bolAutoClosePICUpdateWindows Then
			Me.Close()
		Else
			lblStatus.Text = "CTG-2A firmware is up to date!"
		End If
	End Sub

	''' <summary>
	''' Reads strUnitVersion as frmDiag's Unit Version does.
	''' </summary>
	Private Function ReadUnitVersion() As Boolean
		Dim strVer As String = ""
		Dim intData As Short
		For intAddress As Short = 141 To 144
			intData = EEread(intAddress)
			If intData < 0 Then
				lblStatus.Text = "Error reading CTG-2A firmware version!"
				Return False
			End If
			strVer = strVer & Chr(intData)
		Next
		strUnitVersion = strVer
		lblUnit.Text = "CTG-2A firmware version: " & strUnitVersion
		Return True
	End Function

	Private Async Sub cmdUpdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpdate.Click
		cmdUpdate.Enabled = False
		cmdClose.Enabled = False
		Cursor = System.Windows.Forms.Cursors.WaitCursor
		Try
			lblStatus.Text = "Downloading firmware - - -"
			Dim FWbytes() As Byte
			Using client As New HttpClient()
				FWbytes = Await client.GetByteArrayAsync(PCsoftwareUpdate.UpdateURL & strFirmwareFile)
			End Using
			lblStatus.Text = "Sending firmware to CTG-2A - - -"
			Dim strReply As String = System.Text.Encoding.ASCII.GetString(FWeb.UploadFile(New Uri("http://" & strCTG2Aaddress & ":" & strCTG2AHTTPPort & "/protect/firmware.cgi"), "POST", FWbytes))
			If Not strReply.Contains("SUCCESS") And Not strReply.Contains("Success") Then
				lblStatus.Text = "Error sending firmware!"
			ElseIf ReadUnitVersion() Then
				lblStatus.Text = "CTG-2A firmware updated!"
			End If
		Catch ex As Exception
			lblStatus.Text = "Error: " & ex.Message
		End Try
		Cursor = System.Windows.Forms.Cursors.Default
		cmdClose.Enabled = True
	End Sub

	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		Me.Close()
	End Sub
End Class
