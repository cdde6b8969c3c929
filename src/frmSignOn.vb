' Startup form. It makes sure the program runs elevated, sets process-wide network options and
' works out the shared data folder. It then hands off to the main form or the quick-start form.
' Load only prepares shared globals and starts tmrSignOn. The tick handler then reads the
' ctg2a.sys setup file into globals such as the device address, ports, MAC and user database. If
' the file is found and its first line is not empty, it opens frmMain1 and closes itself. If the
' file is missing or its first line is empty, it shows frmQuickStart instead.
Imports System.Net
Imports System.Runtime.InteropServices
Imports System.Security.Cryptography
Imports System.Reflection
Imports System.Text


Friend Class frmSignOn
    Inherits System.Windows.Forms.Form

    Private Declare Function SHGetFolderPath Lib "shfolder.dll" Alias "SHGetFolderPathA" (ByVal hwndOwner As Integer, ByVal nFolder As Integer, ByVal hToken As Integer, ByVal dwReserved As Integer, ByVal lpszPath As String) As Integer
    Private Const SHGFP_TYPE_CURRENT As Integer = &H0
    Private Const SHGFP_TYPE_DEFAULT As Integer = &H1

    Private Const MAX_LENGTH As Short = 260
    Private Const S_OK As Short = 0
    Private Const S_FALSE As Short = 1

    ''' <summary>
    ''' When not elevated, the program relaunches itself with the "runas" verb and ends the current
    ''' process. If the start throws, for example because the elevation prompt is declined, it warns
    ''' the user and carries on with IsAdmin False.
    ''' </summary>
    Private Sub frmSignOn_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        bolShowUpdateProgress = False
        If Not IsRunAsAdministrator() Then
            ' It is not possible to launch a ClickOnce app as administrator directly,
            ' so instead we launch the app as administrator in a new process.
            Dim processInfo = New ProcessStartInfo(Assembly.GetExecutingAssembly().CodeBase)

            ' The following properties run the new process as administrator
            processInfo.UseShellExecute = True
            processInfo.Verb = "runas"

            ' Start the new process
            Try
                Process.Start(processInfo)

                ' Shut down the current process
                Process.GetCurrentProcess().Kill()
                Exit Sub
            Catch
                MessageBox.Show("If not run as Administrator, this program will be unable to read your computer's time server settings.")
                IsAdmin = False
            End Try
        Else
            IsAdmin = True
        End If

        ' These ServicePointManager settings are process-wide. They apply to every later HTTP
        ' connection made through that API, and TLS 1.2 becomes the only allowed protocol.
        ServicePointManager.Expect100Continue = True
        ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12
        ServicePointManager.DefaultConnectionLimit = 9999

        Dim lngMonitor As Integer

        tmrSignOn.Enabled = True

        lblVersion.Text = "Version " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build & "." & My.Application.Info.Version.Revision

        strFilePath = ""

        strConnectStatus = "connected"

        lngMonitor = 35

        ' ALLUSERSPROFILE points either to an older profile folder that needs "\Application Data"
        ' added, or to the ProgramData folder, which is used directly. The check below picks the
        ' matching layout for both paths.
        strSystemPath = Environ("ALLUSERSPROFILE") & "\Application Data\Zenvizo\Ctg-2"
        strRootDirectory = Environ("ALLUSERSPROFILE") & "\Application Data"

        If (Environ("ALLUSERSPROFILE").Contains("ProgramData")) Then
            strSystemPath = Environ("ALLUSERSPROFILE") & "\Zenvizo\Ctg-2"
            strRootDirectory = Environ("ALLUSERSPROFILE")
        End If

        ' With AutoReset False, the 500 ms timer fires only once each time it is started.
        ' Timer500mSElapsed starts out cleared.
        Timer500mS = New System.Timers.Timer
        Timer500mS.Interval = 500
        Timer500mSElapsed = False
        Timer500mS.AutoReset = False

        strCalendarYear = Now.ToString("yyyy", MyCulture)

        ' Showing and then hiding runs the update form's Load once while keeping it out of sight.
        PCsoftwareUpdate.Show()
        PCsoftwareUpdate.Hide()

    End Sub

    ''' <summary>
    ''' Expected file layout: an optional "&lt;TIMEOUT&gt;n" line, an optional "&lt;NICMAC&gt;value"
    ''' line, then the address, HTTP port, data port and MAC, each on its own line. All remaining
    ''' text is the user/password database.
    ''' </summary>
    Private Sub tmrSignOn_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles tmrSignOn.Tick
        tmrSignOn.Enabled = False
        Dim filetext(0) As String

        Dim strPath As String = strSystemPath & "\ctg2a.sys"

        Dim strFileExists As Boolean = My.Computer.FileSystem.FileExists(strPath)

        TIMEOUTsetting = 0

        If strFileExists Then
            Dim sr As System.IO.StreamReader = Nothing
            Try
                sr = New System.IO.StreamReader(strPath)
                Dim currline As String = sr.ReadLine
                If currline IsNot Nothing AndAlso currline.Length > 0 Then
                    If currline.Contains("<TIMEOUT>") Then
                        ' Substring(9) skips the nine characters of "<TIMEOUT>", so "<TIMEOUT>30"
                        ' gives 30. If the rest is not a number, TIMEOUTsetting stays 0.
                        If Integer.TryParse(currline.Substring(9), TIMEOUTsetting) = False Then
                            TIMEOUTsetting = 0
                        End If
                        Dim currline2 As String = sr.ReadLine
                        ' If the file ends after the timeout line, currline2 is Nothing, and so
                        ' are the address, ports and MAC read after it.
                        If currline2 IsNot Nothing AndAlso currline2.Contains("<NICMAC>") Then
                            ' Substring(8) skips the eight characters of "<NICMAC>".
                            NICMACsetting = currline2.Substring(8)
                            strCTG2Aaddress = sr.ReadLine
                        Else
                            NICMACsetting = "NotSet"
                            strCTG2Aaddress = currline2
                        End If
                    Else
                        TIMEOUTsetting = 0
                        If currline.Contains("<NICMAC>") Then
                            NICMACsetting = currline.Substring(8)
                            strCTG2Aaddress = sr.ReadLine
                        Else
                            NICMACsetting = "NotSet"
                            strCTG2Aaddress = currline
                        End If
                    End If
                    strCTG2AHTTPPort = sr.ReadLine
                    strCTG2ADataPort = sr.ReadLine
                    strCTG2AMAC = sr.ReadLine
                    strUserPassDatabase = sr.ReadToEnd
                Else
                    ' An empty or missing first line is treated as a bad file. The reader is
                    ' closed before jumping to the quick-start path, so the main form is not
                    ' opened.
                    MessageBox.Show("A problem occurred reading the setup file (" & strPath & "), the file will be replaced with default settings." & vbCrLf & "If the problem persists, please contact Zenvizo Technical Support.", "Error", MessageBoxButtons.OK)
                    NICMACsetting = "NotSet"
                    sr.Close()
                    GoTo Browsers
                End If
                ' If FindUsernamePassword finds no entry for this MAC, default credentials are
                ' protected with DPAPI for the current Windows user. Each is stored as lowercase
                ' hex, two digits per byte, so only the same user on this machine can unprotect
                ' them.
                If (FindUsernamePassword(strCTG2AMAC)) = False Then
                    username = "admin"
                    password = "zenvizo"
                    Dim UsernamebyteArray As Byte() = System.Security.Cryptography.ProtectedData.Protect((System.Text.Encoding.UTF8.GetBytes(username)), Nothing, DataProtectionScope.CurrentUser)
                    Dim stringbuilder As New System.Text.StringBuilder
                    stringbuilder.Clear()
                    For i As Integer = 0 To UsernamebyteArray.Length - 1
                        stringbuilder.Append(UsernamebyteArray(i).ToString("x2"))
                    Next
                    Encyptedusername = stringbuilder.ToString

                    Dim PasswordbyteArray As Byte() = System.Security.Cryptography.ProtectedData.Protect((System.Text.Encoding.UTF8.GetBytes(password)), Nothing, DataProtectionScope.CurrentUser)
                    stringbuilder.Clear()
                    For i As Integer = 0 To PasswordbyteArray.Length - 1
                        stringbuilder.Append(PasswordbyteArray(i).ToString("x2"))
                    Next
                    Encyptedpassword = stringbuilder.ToString

                End If
                sr.Close()
            Catch ex As Exception
                If sr IsNot Nothing Then sr.Close()
                MessageBox.Show("A problem occurred reading the setup file (Program Data\Zenvizo\ctg2a.sys, please check the file is OK and the user can access the directory." & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Error", MessageBoxButtons.OK)
            End Try

        Else
            GoTo Browsers
        End If

        If strCTG2Aaddress = "" Then
            blnPortCheck = True
        Else
            blnPortCheck = False
        End If

        blnPortCheck = True
        ' Both forms show the wait cursor before the main form loads. Setting TopMost to True and
        ' then False brings frmMain1 to the front without keeping it above other windows.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        frmMain1.Cursor = System.Windows.Forms.Cursors.WaitCursor
        ' Run application
        frmMain1.Show()
        frmMain1.TopMost = True
        frmMain1.TopMost = False
        Me.Close()
        Exit Sub

' Reached when the setup file is missing or its first line is empty. The sign-on form is not
' closed on this path.
Browsers:
        blnPortCheck = False
        frmQuickStart.Show()
        frmQuickStart.TopMost = True
        frmQuickStart.TopMost = False
    End Sub

    Private Sub frmSignOn_Shown(sender As Object, e As EventArgs) Handles Me.Shown

    End Sub
End Class
