Imports System.IO
Imports System.Xml
Imports System.Text
Imports System.Net.Http
Imports System.Security.Cryptography
Public Class frmLogin
	''' <summary>
	''' Opened only after a successful login, overwriting the sys file rather than appending, and
	''' closed before the form closes.
	''' </summary>
	Dim srSYSFile As StreamWriter

	Private FWeb As FauxWeb

	''' <summary>
	''' Every way of closing clears bolLoginScreen, but bolLoginCancelled keeps its last value; Load
	''' sets it True and only a successful Apply sets it False, so closing from the title bar counts
	''' as a cancel.
	''' </summary>
	Private Sub frmLogin_FormClosing(ByVal sender As Object,
							   ByVal e As System.Windows.Forms.FormClosingEventArgs) _
							   Handles Me.FormClosing
		bolLoginScreen = False
	End Sub

    ''' <summary>
    ''' Paired with AllOff around each network request; CheckBoxSavePassword is left alone by both.
    ''' </summary>
    Private Sub AllOn()

        Me.Cursor = System.Windows.Forms.Cursors.Default

        TextBoxPassword1.Enabled = True
        TextBoxUsername.Enabled = True
        CheckBoxShowPassword.Enabled = True
        cmdCancel.Enabled = True
        cmdApply.Enabled = True

    End Sub

	''' <summary>
	''' Disabling the inputs keeps a second Apply, by click or by Enter, from starting while a
	''' request is running.
	''' </summary>
	Private Sub AllOff()

		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

		TextBoxPassword1.Enabled = False
		TextBoxUsername.Enabled = False
		CheckBoxShowPassword.Enabled = False
		cmdCancel.Enabled = False
		cmdApply.Enabled = False

	End Sub

	Private Sub cmdCancel_Click(sender As Object, e As EventArgs) Handles cmdCancel.Click
		bolLoginScreen = False
		bolLoginCancelled = True
		Me.Close()
	End Sub

	''' <summary>
	''' The shared username and password are set from the text boxes before the request is made, and
	''' the sys file is rewritten only when the response passes the check below.
	''' </summary>
	Private Sub cmdApply_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdApply.Click
		Dim bolLoginSuccess As Boolean = False
		Dim strValue1 As New StringBuilder()

		username = TextBoxUsername.Text
		password = TextBoxPassword1.Text

		AllOff()

		Try
			Dim tempString As String = FWeb.DownloadString(New Uri("http://" & strCTG2Aaddress & ":"c & strCTG2AHTTPPort & "/protect/Network.xml"))
			AllOn()
			' Success is judged from the response text alone: any reply without the 401 status
			' line counts as a valid login.
			If Not tempString.Contains("HTTP/1.1 401 Unauthorized") Then
				bolLoginSuccess = True
				bolLoginScreen = False
				bolLoginCancelled = False
				' Layout: a TIMEOUT tag line, a NICMAC tag line, then address, HTTP port, data
				' port and MAC on one line each, followed by the raw user/password database text.
				srSYSFile = New StreamWriter(strSystemPath & "\ctg2a.sys", False)
				srSYSFile.WriteLine("<TIMEOUT>" & TIMEOUTsetting.ToString)
				srSYSFile.WriteLine("<NICMAC>" & NICMACsetting)
				srSYSFile.WriteLine(strCTG2Aaddress)
				srSYSFile.WriteLine(strCTG2AHTTPPort)
				srSYSFile.WriteLine(strCTG2ADataPort)
                srSYSFile.WriteLine(strCTG2AMAC)
                If BolSavePassword Then
                    ' DataProtectionScope.CurrentUser means only the same Windows user can
                    ' unprotect these values; each byte becomes two lowercase hex characters, so
                    ' bytes 0A FF 01 give "0aff01".
                    Dim rawUsername() As Byte = ProtectedData.Protect(System.Text.Encoding.UTF8.GetBytes(username), Nothing, DataProtectionScope.CurrentUser)
                    strValue1.Clear()
                    For i As Integer = 0 To rawUsername.Length - 1
                        strValue1.Append(rawUsername(i).ToString("x2"))
                    Next i
                    Encyptedusername = strValue1.ToString()
                    Dim rawPassword() As Byte = ProtectedData.Protect(System.Text.Encoding.UTF8.GetBytes(password), Nothing, DataProtectionScope.CurrentUser)
                    strValue1.Clear()
                    For i As Integer = 0 To rawPassword.Length - 1
                        strValue1.Append(rawPassword(i).ToString("x2"))
                    Next i
                    Encyptedpassword = strValue1.ToString()

                    ' The new record goes first, then every existing line whose first tab field is
                    ' not this MAC, so each MAC keeps a single entry.
                    If IsMACinUserPassDatabase(strCTG2AMAC) Then
                        Dim tmpstr As String
                        tmpstr = strCTG2AMAC & Chr(9) & Encyptedusername & Chr(9) & Encyptedpassword
                        ' CRLF is turned into CR before splitting, so a trailing CRLF yields an
                        ' empty last element, which is appended and keeps that trailing line
                        ' break.
                        For Each tmpstring1 As String In strUserPassDatabase.Replace(vbCrLf, vbCr).Split(Chr(13))
                            If tmpstring1.Split(Chr(9))(0) = strCTG2AMAC Then
                            Else
                                tmpstr = tmpstr & vbCrLf & tmpstring1
                            End If
                        Next
                        strUserPassDatabase = tmpstr
                        srSYSFile.Write(strUserPassDatabase)
                    Else
                        ' For an unknown MAC the record is put in front; with an empty database
                        ' this leaves a single record followed by CRLF.
                        strUserPassDatabase = strCTG2AMAC & Chr(9) & Encyptedusername & Chr(9) & Encyptedpassword & vbCrLf & strUserPassDatabase
                        srSYSFile.Write(strUserPassDatabase)
                    End If
                Else
                    ' Without saving, the existing database is written back unchanged, so stored
                    ' entries stay in the file.
                    srSYSFile.Write(strUserPassDatabase)
                End If


                srSYSFile.Close()
                Me.Close()
            End If
		Catch ex As Exception
			MsgBox(ex.Message & vbCrLf & vbCrLf & ex.StackTrace)
			AllOn()
		End Try
        If bolLoginSuccess = False Then
            MessageBox.Show("Login Failed. Check user credentials and try again.", "Authentication Error", MessageBoxButtons.OK)
        End If
    End Sub

    Private Sub CheckBoxShowPassword_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxShowPassword.CheckedChanged
        If CheckBoxShowPassword.Checked = True Then
            TextBoxPassword1.UseSystemPasswordChar = False
        Else
            TextBoxPassword1.UseSystemPasswordChar = True
        End If
    End Sub

    ''' <summary>
    ''' Enter calls the Apply handler directly; AllOff then blocks repeats until the request ends.
    ''' </summary>
    Private Sub TextBoxPassword1_KeyDown(sender As Object, e As KeyEventArgs) Handles TextBoxPassword1.KeyDown
        If e.KeyCode = Keys.Enter Then
            cmdApply_Click(cmdApply, New EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Only read when Apply succeeds, so the checkbox state at that moment decides whether
    ''' credentials are stored.
    ''' </summary>
    Private Sub CheckBoxSavePassword_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxSavePassword.CheckedChanged
        If CheckBoxSavePassword.Checked = True Then
            BolSavePassword = True
        Else
            BolSavePassword = False
        End If
    End Sub

    Public Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AboutToolStripMenuItem.Click
        frmAbout.Show()
        ' Setting TopMost on and then off brings the About form to the front without keeping it
        ' above other windows.
        frmAbout.TopMost = True
        frmAbout.TopMost = False
    End Sub

    Public Sub mnuHelpHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InstructionsToolStripMenuItem.Click
        ' If Process.Start fails, for example because the file is missing, control jumps to the
        ' message below.
        On Error GoTo MnuHelpHelpClick_Error
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath + "\help.pdf")
        Exit Sub
MnuHelpHelpClick_Error:
        MsgBox("No Instructions Available!")
    End Sub

    Public Sub mnuHelpTP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ProductManualToolStripMenuItem.Click
        On Error GoTo MnuHelpTPClick_Error
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath + "\CTG-2A.pdf")
        Exit Sub
MnuHelpTPClick_Error:
        MsgBox("Product Manual Not Available!")
    End Sub

    ''' <summary>
    ''' Async Sub: the form shows with its inputs disabled while name.xml is fetched, and they are
    ''' enabled again only if parsing succeeds.
    ''' </summary>
    Private Async Sub frmLogin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        bolLoginScreen = True
        bolLoginCancelled = True
        byt64MACaddress = New Byte(5) {}
        FWeb = New FauxWeb()
        AllOff()
        Try
            Dim responseString As String
            Using Client = New HttpClient
                Client.BaseAddress = New Uri("http://" & strCTG2Aaddress & ":"c & strCTG2AHTTPPort & "/")
                ' GetStringAsync throws on a non-success status, which lands in the Catch below.
                responseString = Await Client.GetStringAsync("name.xml")
            End Using
            ' Each tag must start its own line; CR left over from CRLF sits after the last "<" and
            ' is removed with the closing tag.
            Dim myStringArray() As String = responseString.Split(vbLf)
            For Each tmpLine As String In myStringArray
                If tmpLine.StartsWith("<MAC>") Then
                    ' "<MAC>00:11:22:33:44:55</MAC>" is cut at the last "<" and then loses its
                    ' five opening characters, leaving "00:11:22:33:44:55".
                    MACaddress = tmpLine.Remove(tmpLine.LastIndexOf("<")).Remove(0, ("<MAC>").Length)
                    For i As Integer = 0 To 5
                        ' Each colon field is read as hex through the "&H" prefix, so "0A" becomes
                        ' 10; fewer than six fields throws and is caught.
                        byt64MACaddress(i) = CByte("&H" & MACaddress.Split(":")(i))
                    Next
                ElseIf tmpLine.StartsWith("<NAME>") Then
                    strNAME = tmpLine.Remove(tmpLine.LastIndexOf("<")).Remove(0, ("<NAME>").Length)
                End If
            Next
            ' With the example MAC the label shows the name, " / ", then "001122334455".
            LabelName.Text = strNAME & " / " & MACaddress.Replace(":", "")
            TextBoxUsername.Text = username
            TextBoxPassword1.Text = password
            AllOn()
        Catch ex As Exception
            MsgBox(ex.Message)
            ' Only Cancel is enabled again; the other inputs stay disabled, so the user can only
            ' leave the form.
            cmdCancel.Enabled = True
        End Try
    End Sub
End Class
