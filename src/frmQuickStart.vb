Option Strict Off
Option Explicit On
Imports VB6 = Microsoft.VisualBasic
''' <summary>
''' Resets the program's shared settings to defaults and prepares its data files, then hands control
''' to the main form. Loading closes the sign-on form, tries to open the quick-start PDF, and then
''' calls the close handler directly, so the whole reset runs without a click. The close handler
''' encrypts the default credentials for the current Windows user. It rewrites ctg2a.sys and the two
''' .dat files under strSystemPath. When IsAdmin is set, it opens those three files to local users,
''' then shows frmMain1. Timer1 and cmdClose run the same handler.
''' </summary>
Friend Class frmQuickStart
    Inherits System.Windows.Forms.Form
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        ' These assignments overwrite shared settings; strACTnumber, strTimeBase and each
        ' strTrigger entry pack several fields into one string separated by tabs, so field order
        ' must be kept.
        strBaudRate = "460800"
        strCTG2Aaddress = ""
        strCTG2AHTTPPort = "80"
        strCTG2ADataPort = "9761"
        strCTG2AMAC = ""
        intModemPort = 2
        strSecurityCode = "845464"
        strACTnumber = "9,1-(303)-494-4774" & vbTab & "1" & vbTab & "0" & vbTab & "0.contoso.pool.ntp.example" & vbTab & "123"
        strTimeBase = "Internal Clock" & vbTab & "0" & vbTab & "Central" & vbTab & "DST enabled" & vbTab & "March" & vbTab & "Second" & vbTab & "November" & vbTab & "First"
        '---Set up the four trigger ports 
        strTrigger(0) = "disabled" & vbTab & "N.O." & vbTab & "Momen" & vbTab & "1" & vbTab & "15" & vbTab & "Interrupt" & vbTab & "Alt Action"
        strTrigger(1) = "disabled" & vbTab & "N.O." & vbTab & "Momen" & vbTab & "1" & vbTab & "15" & vbTab & "Interrupt" & vbTab & "Alt Action"
        strTrigger(2) = "disabled" & vbTab & "N.O." & vbTab & "Momen" & vbTab & "1" & vbTab & "15" & vbTab & "Interrupt" & vbTab & "Alt Action"
        strTrigger(3) = "disabled" & vbTab & "N.O." & vbTab & "Momen" & vbTab & "1" & vbTab & "15" & vbTab & "Interrupt" & vbTab & "Alt Action"

        ' This value is written to ctg2a.sys after the <NICMAC> tag below.
        NICMACsetting = "NotSet"

        ' The parent folder is checked and created before the nested Ctg-2 folder inside it.
        If My.Computer.FileSystem.DirectoryExists(strRootDirectory & "\" & "Zenvizo") = False Then MkDir(strRootDirectory & "\" & "Zenvizo")
        If My.Computer.FileSystem.DirectoryExists(strRootDirectory & "\" & "Zenvizo" & "\" & "Ctg-2") = False Then MkDir(strRootDirectory & "\" & "Zenvizo" & "\" & "Ctg-2")

        username = "admin"
        password = "zenvizo"
        strUserPassDatabase = ""

        Dim xx As Short
        Dim zz As Short
        Dim yy As String
        Dim tt As Short
        Dim q As System.IO.StreamWriter
        Dim r As System.IO.StreamReader
        Dim yyy As Short

        Dim secureData1() As Byte
        Dim sb1 As System.Text.StringBuilder = New System.Text.StringBuilder()
        secureData1 = System.Text.Encoding.UTF8.GetBytes(username)
        ' Encrypt the specified data.
        Dim protectedData1() As Byte = System.Security.Cryptography.ProtectedData.Protect(secureData1, Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser)
        sb1.Clear()
        Dim j1 As Integer
        ' Each byte becomes two lowercase hex digits (byte 10 gives "0a"), so the string is twice
        ' as long as the protected data.
        For j1 = 0 To protectedData1.Length - 1
            ' Byte values are concatenated and stored in a StringBuilder.
            sb1.Append(protectedData1(j1).ToString("x2"))
        Next
        Encyptedusername = sb1.ToString()

        Dim secureData2() As Byte
        secureData2 = System.Text.Encoding.UTF8.GetBytes(password)
        ' Encrypt the specified data.
        Dim protectedData2() As Byte = System.Security.Cryptography.ProtectedData.Protect(secureData2, Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser)
        ' The same StringBuilder is reused, so clearing it keeps the username hex out of the
        ' password result.
        sb1.Clear()
        Dim j2 As Integer
        For j2 = 0 To protectedData2.Length - 1
            ' Byte values are concatenated and stored in a StringBuilder.
            sb1.Append(protectedData2(j2).ToString("x2"))
        Next
        Encyptedpassword = sb1.ToString()


        Try
            ' Passing False overwrites the file. Readers depend on position: two tagged lines,
            ' then address, HTTP port, data port and MAC, then the database text with no trailing
            ' newline.
            q = New System.IO.StreamWriter(strSystemPath & "\ctg2a.sys", False)
            q.WriteLine("<TIMEOUT>" & TIMEOUTsetting.ToString())
            q.WriteLine("<NICMAC>" & NICMACsetting)
            q.WriteLine(strCTG2Aaddress)
            q.WriteLine(strCTG2AHTTPPort)
            q.WriteLine(strCTG2ADataPort)
            q.WriteLine(strCTG2AMAC)
            q.Write(strUserPassDatabase)
            q.Close()
        Catch oExec As System.UnauthorizedAccessException
            ' Only access-denied errors are caught here; other I/O errors leave the handler.
            MsgBox(strSystemPath & "\ctg2a.sys is read only.")
        End Try

        ' Loads every line into the shared strStack array; afterwards xx holds the line count and
        ' an empty entry marks the end.
        r = New System.IO.StreamReader(strSystemPath & "\Contoso High School.dat")
        xx = 0
        Do Until r.EndOfStream
            ' DoEvents lets the form process window messages while the file is read.
            System.Windows.Forms.Application.DoEvents()
            strStack(xx) = r.ReadLine()
            'increase the arraysize if needed
            xx = xx + 1
        Loop
        strStack(xx) = ""
        r.Close()

        Try
            q = New System.IO.StreamWriter(strSystemPath & "\Contoso High School.dat", False)
            For zz = 0 To xx - 1
                ' Each "$$$" marker is replaced by strSystemPath. For "ab$$$cd", tt is 3: Left
                ' gives "ab", and the tail "cd" is appended after the path.
                tt = InStr(1, strStack(zz), "$$$")
                If tt <> 0 Then
                    If tt <> 1 Then
                        yy = Strings.Left(strStack(zz), tt - 1)
                        yy = yy & strSystemPath
                        ' This is the count of characters after the marker; in the example, 7 - 2
                        ' - 3 = 2.
                        yyy = Len(strStack(zz)) - 2 - tt
                        yy = yy & Strings.Right(strStack(zz), yyy)
                    Else
                        ' If the marker starts the line, only the text after its three characters
                        ' is kept: "$$$cd" becomes the path followed by "cd".
                        yy = strSystemPath
                        yy = yy & Strings.Right(strStack(zz), Len(strStack(zz)) - 3)
                    End If
                    q.WriteLine(yy)
                Else
                    q.WriteLine(strStack(zz))
                End If
            Next zz
            q.Close()
        Catch oExec As System.UnauthorizedAccessException
            MsgBox(strSystemPath & "\Contoso High School.dat is read only.")
        End Try

        ' Same read-and-substitute pass as above, for the business data file.
        r = New System.IO.StreamReader(strSystemPath & "\Contoso Business.dat")
        xx = 0
        Do Until r.EndOfStream
            System.Windows.Forms.Application.DoEvents()
            strStack(xx) = r.ReadLine()
            'increase the arraysize if needed
            xx = xx + 1
        Loop
        strStack(xx) = ""
        r.Close()

        Try
            q = New System.IO.StreamWriter(strSystemPath & "\Contoso Business.dat", False)
            For zz = 0 To xx - 1
                tt = InStr(1, strStack(zz), "$$$")
                If tt <> 0 Then
                    If tt <> 1 Then
                        yy = Strings.Left(strStack(zz), tt - 1)
                        yy = yy & strSystemPath
                        yyy = Len(strStack(zz)) - 2 - tt
                        yy = yy & Strings.Right(strStack(zz), yyy)
                    Else
                        yy = strSystemPath
                        yy = yy & Strings.Right(strStack(zz), Len(strStack(zz)) - 3)
                    End If
                    q.WriteLine(yy)
                Else
                    q.WriteLine(strStack(zz))
                End If
            Next zz
            q.Close()
        Catch oExec As System.UnauthorizedAccessException
            MsgBox(strSystemPath & "\Contoso Business.dat is read only.")
        End Try

        Try
            'Added Admin Check
            If IsAdmin Then
                ' Only an elevated run adds a Modify allow rule for the built-in Users group to
                ' each of the three files, so later runs without elevation can rewrite them.
                Dim FileInfo As New System.IO.FileInfo(strSystemPath & "\Contoso High School.dat")
                Dim FileAcl As System.Security.AccessControl.FileSecurity = FileInfo.GetAccessControl()

                Dim NTAccountId As System.Security.Principal.SecurityIdentifier
                NTAccountId = New System.Security.Principal.SecurityIdentifier(System.Security.Principal.WellKnownSidType.BuiltinUsersSid, Nothing)

                FileAcl.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(NTAccountId, System.Security.AccessControl.FileSystemRights.Modify, System.Security.AccessControl.AccessControlType.Allow))
                ' Passing False keeps inherited rules applying alongside the added one.
                FileAcl.SetAccessRuleProtection(False, True)

                FileInfo.SetAccessControl(FileAcl)
                FileInfo = New System.IO.FileInfo(strSystemPath & "\ctg2a.sys")
                FileAcl = FileInfo.GetAccessControl()
                FileAcl.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(NTAccountId, System.Security.AccessControl.FileSystemRights.Modify, System.Security.AccessControl.AccessControlType.Allow))
                FileAcl.SetAccessRuleProtection(False, True)
                FileInfo.SetAccessControl(FileAcl)
                FileInfo = New System.IO.FileInfo(strSystemPath & "\Contoso Business.dat")
                FileAcl = FileInfo.GetAccessControl()
                FileAcl.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(NTAccountId, System.Security.AccessControl.FileSystemRights.Modify, System.Security.AccessControl.AccessControlType.Allow))
                FileAcl.SetAccessRuleProtection(False, True)
                FileInfo.SetAccessControl(FileAcl)
            End If
        Catch ex As Exception
        End Try

        ' Set before the main form is shown.
        blnPortCheck = True

        frmMain1.Show()
        ' Switching TopMost on and off brings the main form to the front without leaving it pinned
        ' above other windows.
        frmMain1.TopMost = True
        frmMain1.TopMost = False
        Me.Close()

    End Sub
    ''' <summary>
    ''' End stops the program immediately, without closing the forms one by one.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click
        End
    End Sub

    Private Sub frmQuickStart_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        frmSignOn.Close()
        Try
            ' Opens the PDF with whatever program the system associates with it; if that fails, a
            ' message is shown and loading continues.
            Process.Start(My.Application.Info.DirectoryPath & "\quickstart.pdf")
        Catch ex As Exception
            MsgBox("No Instructions Available!")
        End Try
        ' Calling the handler from Load means defaults and file rewrites happen before the form
        ' waits for any input.
        cmdClose_Click(cmdClose, New System.EventArgs())
    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        ' A tick runs the same full reset and hand-off as the Close button.
        cmdClose_Click(cmdClose, New System.EventArgs())
    End Sub
End Class
