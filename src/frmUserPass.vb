Option Strict Off
Option Explicit On
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports System.Net
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading
Imports System.Threading.Thread
Imports System.Collections.Specialized
Imports System.Net.Http
Imports System.Media

''' <summary>
''' Form for changing the device's login name and password: it loads the device's name and MAC,
''' checks the new credentials, posts them to the device and, if saving is on, rewrites the local
''' settings file with this user's protected copy of them.
''' </summary>
Public Class frmUserPass
	Inherits System.Windows.Forms.Form
    Private Property strMAC As String
    Private Property strAdminUsername As String
    Private Property strAdminPassword As String
    Private Property strGuestUsername As String
    Private Property strGuestPassword As String
    Dim srSYSFile As StreamWriter
    Dim FWeb As FauxWeb
    ''' <summary>
    ''' Set by Timer10_Tick once the timer fires, since the tick also disables the timer so it fires
    ''' only once per start.
    ''' </summary>
    Dim TimerElapsed As Boolean

    ''' <summary>
    ''' Clears blnWait and shows the main form again. Turning TopMost on and then off brings it to
    ''' the front without leaving it always on top.
    ''' </summary>
    Private Sub frmUserPass_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        blnWait = False
        frmMain1.Show()
        frmMain1.TopMost = True
        frmMain1.TopMost = False

    End Sub

    Private Sub Timer10_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer10.Tick
        Timer10.Enabled = False
        TimerElapsed = True
    End Sub

	Private Sub CheckBoxShowPassword_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxShowPassword.CheckedChanged
		' Both password boxes are switched together, so they are always both masked or both shown.
		If CheckBoxShowPassword.Checked = True Then
			TextBoxPassword1.UseSystemPasswordChar = False
			TextBoxPassword2.UseSystemPasswordChar = False
		Else
			TextBoxPassword1.UseSystemPasswordChar = True
			TextBoxPassword2.UseSystemPasswordChar = True
		End If
	End Sub
	
	''' <summary>
	''' Re-enables every input and restores the normal cursor; AllOff below is its exact inverse and
	''' is used while a request is in flight.
	''' </summary>
	Private Sub AllOn()
		Cursor = System.Windows.Forms.Cursors.Default
		TextBoxPassword1.Enabled = True
		TextBoxPassword2.Enabled = True
		TextBoxUsername.Enabled = True
		CheckBoxShowPassword.Enabled = True
		cmdCancel.Enabled = True
		cmdApply.Enabled = True
	End Sub
	
	Private Sub AllOff()
		Cursor = System.Windows.Forms.Cursors.WaitCursor
		TextBoxPassword1.Enabled = False
		TextBoxPassword2.Enabled = False
		TextBoxUsername.Enabled = False
		CheckBoxShowPassword.Enabled = False
		cmdCancel.Enabled = False
		cmdApply.Enabled = False
	End Sub
	
	Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        blnWait = False
        frmMain1.Show()
        frmMain1.TopMost = True
        frmMain1.TopMost = False
        ' Close raises FormClosing, which repeats the same blnWait and main-form steps.
        Close()
	End Sub
	
	Private Sub cmdApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdApply.Click
		Dim strRespose As String
		Dim NVC As New NameValueCollection
		Dim results() As Byte
		AllOff()
		Dim sb As New Text.StringBuilder()
		
		' Checks run in order and the first failing one wins: mismatch, then the two refused name
		' and password pairs, then username length, then password length. Each failure re-enables
		' the form and sends nothing.
		If Not TextBoxPassword1.Text.Equals(TextBoxPassword2.Text) = True Then
			MsgBox("Passwords do not match")
			AllOn()
		ElseIf TextBoxUsername.Text.Equals("admin") And TextBoxPassword1.Text.Equals("viking") = True Then 
            MsgBox("That combination of username and password is not allowed")
			AllOn()
		ElseIf TextBoxUsername.Text.Equals("guest") And TextBoxPassword1.Text.Equals("password") = True Then
            MsgBox("That combination of username and password is not allowed")
			AllOn()
        ElseIf Encoding.UTF8.GetByteCount(TextBoxUsername.Text) > 32 Then
            ' The message shows the longest leading part of the text that still fits, as computed
            ' by TrimTo32Bytes.
            MsgBox("Your username is too long." & vbNewLine & "The longest that can fit is:" & vbNewLine & """" & TrimTo32Bytes(TextBoxUsername) & """")
            AllOn()
        ElseIf Encoding.UTF8.GetByteCount(TextBoxPassword1.Text) > 32 Then
            MsgBox("Your password is too long." & vbNewLine & "The longest that can fit is:""" & vbNewLine & """" & TrimTo32Bytes(TextBoxPassword1) & """")
            AllOn()
		Else
			sb.Clear
			' Both values are sent as lowercase hex of their UTF-8 bytes. For example, "ab"
			' becomes bytes 0x61 0x62 and is sent as "6162".
			Dim UsernameArray() As Byte = Encoding.UTF8.GetBytes(TextBoxUsername.Text)
			For Index As Integer = 0 To UsernameArray.Length - 1
				sb.Append(UsernameArray(Index).ToString("x2"))
			Next
			NVC.Add("name", sb.ToString)
			sb.Clear
			Dim PasswordArray() As Byte = Encoding.UTF8.GetBytes(TextBoxPassword1.Text)
			For Index As Integer = 0 To PasswordArray.Length - 1
				sb.Append(PasswordArray(Index).ToString("x2"))
			Next
			NVC.Add("pass", sb.ToString)
			
			Try 
                ' A WebException here is caught below. Other exception types are not caught by
                ' this handler.
                results = FWeb.UploadValues(New Uri("http://" & strCTG2Aaddress & ":" & strCTG2AHTTPPort & "/protect/userpass.cgi"), "POST", NVC)
				strRespose = System.Text.Encoding.ASCII.GetString(results)
				
				' Either "SUCCESS" or "Success" in the reply counts as success. Any other reply is
				' shown to the user and the form stays open.
				If Not strRespose.Contains("SUCCESS") And Not strRespose.Contains("Success") Then
					MsgBox("Error2 " & strRespose & vbCrLf)
				Else
                    MsgBox("Username and Password updated!")
                    ' The shared username and password are updated only after the device accepts
                    ' them, so a failed post leaves them unchanged.
                    username = TextBoxUsername.Text
                    password = TextBoxPassword1.Text

                    'Rewrite sys file
                    If BolSavePassword Then

                        ' Append is False, so the settings file is overwritten. It is written in
                        ' this fixed order: timeout, NIC MAC, address, HTTP port, data port,
                        ' device MAC, then the credential table.
                        srSYSFile = New StreamWriter(strSystemPath & "\ctg2a.sys", False)
                        srSYSFile.WriteLine("<TIMEOUT>" & TIMEOUTsetting.ToString)
                        srSYSFile.WriteLine("<NICMAC>" & NICMACsetting)
                        srSYSFile.WriteLine(strCTG2Aaddress)
                        srSYSFile.WriteLine(strCTG2AHTTPPort)
                        srSYSFile.WriteLine(strCTG2ADataPort)
                        srSYSFile.WriteLine(strCTG2AMAC)
						
						' DPAPI with CurrentUser scope means only the same Windows user on this
						' machine can unprotect these bytes. The result is stored as hex text like
						' the posted values.
						Dim UserByte As Byte() = ProtectedData.Protect(Encoding.UTF8.GetBytes(username), Nothing, DataProtectionScope.CurrentUser)
						sb.Clear
						For Index As Integer = 0 To UserByte.Length - 1
							sb.Append(UserByte(Index).ToString("x2"))
						Next
						Encyptedusername = sb.ToString
						
						Dim PasswordByte As Byte() = ProtectedData.Protect(Encoding.UTF8.GetBytes(password), Nothing, DataProtectionScope.CurrentUser)
						sb.Clear
						For Index As Integer = 0 To PasswordByte.Length - 1
							sb.Append(PasswordByte(Index).ToString("x2"))
						Next
						Encyptedpassword = sb.ToString
						
						' The table holds one line per device: MAC, tab, protected username, tab,
						' protected password.
						If IsMACinUserPassDatabase(strCTG2AMAC) Then
							' This local strMAC holds the rebuilt table and hides the property of
							' the same name.
							Dim strMAC, strMACb As String
							' The entry for this device goes first, then every other line whose
							' first tab field is a different MAC is appended. For example, table
							' lines "A…" and "B…" with this MAC B become "B(new)", "A…".
							strMAC = strCTG2AMAC & vbTab & Encyptedusername & vbTab & Encyptedpassword
							For Each line In strUserPassDatabase.Replace(vbCrLf, vbCr).Split(vbCr)
								strMACb = line.Split(vbTab)(0)
                                If Not line.Split(vbTab)(0) = strCTG2AMAC Then strMAC = strMAC & vbCrLf & line
                            Next
							strUserPassDatabase = strMAC
                            srSYSFile.Write(strUserPassDatabase)
						Else
							' For a device with no entry yet, the new line is placed in front of
							' the existing table.
							strUserPassDatabase = strCTG2AMAC & vbTab & Encyptedusername & vbTab & Encyptedpassword & vbCrLf & strUserPassDatabase
                            srSYSFile.Write(strUserPassDatabase)
						End If

						srSYSFile.Close()
					End If
					
					blnWait = False
                    frmMain1.Show()
                    frmMain1.TopMost = True
                    frmMain1.TopMost = False
                    Close()
				End If
			Catch webEx As WebException
                MsgBox("Error1 " & webEx.Message & vbCrLf)
			End Try
			' Runs on every path that reaches the end of the Try, including after an error
			' message, so the form is never left disabled.
			AllOn()
		End If
	End Sub
	
	''' <summary>
	''' The shared BolSavePassword decides whether a successful apply rewrites the settings file.
	''' </summary>
	Private Sub CheckBoxSavePassword_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckBoxSavePassword.CheckedChanged
        If CheckBoxSavePassword.Checked = True Then
            BolSavePassword = True
        Else
            BolSavePassword = False
        End If
	End Sub
	
    ''' <summary>
    ''' Cuts characters from the end until the UTF-8 count fits. For example, 20 two-byte characters
    ''' (40 bytes) are cut to 16 characters, which is exactly 32 bytes.
    ''' </summary>
    Private Function TrimTo32Bytes(TB As TextBox) As String
        If Encoding.UTF8.GetByteCount(TB.Text) > 32 Then
            Dim index As Integer = TB.Text.Length - 1
            Do While Encoding.UTF8.GetByteCount(TB.Text.Remove(index)) > 32
                index -= 1
            Loop
            Return TB.Text.Remove(index)
        Else
            Return TB.Text
        End If
    End Function

    Private Function TrimTo32BytesB(TB As TextBox) As String
        If Encoding.UTF8.GetByteCount(TB.Text) > 32 Then
            Dim cursor As Integer = TextBoxPassword1.SelectionStart + TextBoxPassword1.SelectionLength
            Dim index As Integer = TB.SelectionStart + TB.SelectionLength

            Do While Encoding.UTF8.GetByteCount(TB.Text.Remove(index, cursor - index)) > 32 And index > 0
                index -= 1
            Loop
            Return TB.Text.Remove(index, cursor - index)
        Else
            Return TB.Text
        End If
    End Function

    ''' <summary>
    ''' Enforces the 32-byte limit while typing. It removes characters just before the caret until
    ''' the text fits. For example, pasting "xyz" onto a full 32-byte name puts the caret at 35, and
    ''' index steps back to 32, so exactly the pasted part is removed.
    ''' </summary>
    Private Sub TextBoxUsername_TextChanged(sender As Object, e As EventArgs) Handles TextBoxUsername.TextChanged
        If Encoding.UTF8.GetByteCount(TextBoxUsername.Text) > 32 Then
            SystemSounds.Beep.Play()
            Dim cursor As Integer = TextBoxUsername.SelectionStart + TextBoxUsername.SelectionLength
            Dim index As Integer = cursor
            Do While Encoding.UTF8.GetByteCount(TextBoxUsername.Text.Remove(index, cursor - index)) > 32 And index > 0
                index -= 1
            Loop
            ' Assigning Text raises this handler again, but the text now fits, so the second call
            ' does nothing.
            TextBoxUsername.Text = TextBoxUsername.Text.Remove(index, cursor - index)
            ' Puts the caret where the removed characters began, so typing continues from that
            ' point.
            TextBoxUsername.SelectionStart = index

        End If
    End Sub

    ''' <summary>
    ''' Same caret-based trimming as the username box, applied to the first password box.
    ''' </summary>
    Private Sub TextBoxPassword1_TextChanged(sender As Object, e As EventArgs) Handles TextBoxPassword1.TextChanged
        If Encoding.UTF8.GetByteCount(TextBoxPassword1.Text) > 32 Then
            SystemSounds.Beep.Play()
            Dim cursor As Integer = TextBoxPassword1.SelectionStart + TextBoxPassword1.SelectionLength
            Dim index As Integer = cursor
            Do While Encoding.UTF8.GetByteCount(TextBoxPassword1.Text.Remove(index, cursor - index)) > 32 And index > 0
                index -= 1
            Loop
            TextBoxPassword1.Text = TextBoxPassword1.Text.Remove(index, cursor - index)
            TextBoxPassword1.SelectionStart = index
        End If
    End Sub

    ''' <summary>
    ''' Same trimming for the confirmation box, so both password boxes keep the same 32-byte limit.
    ''' </summary>
    Private Sub TextBoxPassword2_TextChanged(sender As Object, e As EventArgs) Handles TextBoxPassword2.TextChanged
        If Encoding.UTF8.GetByteCount(TextBoxPassword2.Text) > 32 Then
            SystemSounds.Beep.Play()
            Dim cursor As Integer = TextBoxPassword2.SelectionStart + TextBoxPassword2.SelectionLength
            Dim index As Integer = cursor
            Do While Encoding.UTF8.GetByteCount(TextBoxPassword2.Text.Remove(index, cursor - index)) > 32 And index > 0
                index -= 1
            Loop
            TextBoxPassword2.Text = TextBoxPassword2.Text.Remove(index, cursor - index)
            TextBoxPassword2.SelectionStart = index
        End If
    End Sub

    Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AboutToolStripMenuItem.Click
        frmAbout.Show()
        frmAbout.TopMost = True
        frmAbout.TopMost = False
    End Sub

    Sub mnuHelpHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InstructionsToolStripMenuItem.Click
        ' Any failure to open the file, such as a missing PDF, goes to the handler and shows a
        ' message instead.
        On Error GoTo ErrorHandler
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\help.pdf")
        Exit Sub
ErrorHandler:
        MsgBox("No Instructions Available!")
    End Sub

    Sub mnuHelpTP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ProductManualToolStripMenuItem.Click
        On Error GoTo ErrorHandler
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\CTG-2A.pdf")
        Exit Sub
ErrorHandler:
        MsgBox("Product Manual Not Available!")
    End Sub

    ''' <summary>
    ''' Controls stay disabled while the device is queried. Both the success and failure paths
    ''' re-enable them.
    ''' </summary>
    Private Async Sub frmUserPass_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim client As HttpClient
        Dim NameString As String
        Dim TheLine() As String
        client = New HttpClient()
        FWeb = New FauxWeb

        AllOff()

        'Interrogate CTG-2A for NAME AND MAC
        Try
            NameString = Await client.GetStringAsync(New Uri("http://" & strCTG2Aaddress & ":" & strCTG2AHTTPPort & "/name.xml"))
            ' The reply is read line by line, split on LF, and only lines starting with the MAC or
            ' NAME tag are used.
            TheLine = NameString.Split(CChar(vbLf))
            For Each oneline As String In TheLine
                If oneline.StartsWith("<MAC>") Then
                    ' Keeps the text between the opening tag and the last "<". For example,
                    ' "<MAC>00:11:22:33:44:55</MAC>" gives "00:11:22:33:44:55".
                    MACaddress = oneline.Remove(oneline.LastIndexOf("<")).Remove(0, "<MAC>".Length)
                    ' Each colon-separated group is parsed as base-16 into one byte. A MAC with
                    ' fewer than six groups or a non-hex group throws, and the Catch below shows
                    ' the error.
                    byt64MACaddress(0) = Convert.ToByte(MACaddress.Split(":")(0), 16)
                    byt64MACaddress(1) = Convert.ToByte(MACaddress.Split(":")(1), 16)
                    byt64MACaddress(2) = Convert.ToByte(MACaddress.Split(":")(2), 16)
                    byt64MACaddress(3) = Convert.ToByte(MACaddress.Split(":")(3), 16)
                    byt64MACaddress(4) = Convert.ToByte(MACaddress.Split(":")(4), 16)
                    byt64MACaddress(5) = Convert.ToByte(MACaddress.Split(":")(5), 16)
                ElseIf oneline.StartsWith("<NAME>") Then
                    strNAME = oneline.Remove(oneline.LastIndexOf("<")).Remove(0, "<NAME>".Length)
                End If
            Next

            ' Pre-fills the box with the username currently held by the program.
            TextBoxUsername.Text = username

            ' The label shows the device name and the MAC with its colons removed.
            LabelName.Text = strNAME & " / " & MACaddress.Replace(":", "")
            AllOn()
        Catch ex As Exception
            MsgBox(ex.Message)
            AllOn()
        End Try
        
	End Sub

End Class
