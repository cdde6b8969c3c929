Partial Friend Class frmMain1
    Inherits System.Windows.Forms.Form

    Private Sub frmMain1_ResizeBegin(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.ResizeBegin
        Me.fgrData.Width = Me.Width - 40
        Me.lblName.Width = Me.Width - 40
        System.Windows.Forms.Application.DoEvents()
        fgrData.Redraw = False
        AutoFitFlexGrid()
        fgrData.Redraw = True
        fgrData.Refresh()
    End Sub

    Private Sub frmMain1_Resize(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Resize
        Me.fgrData.Width = Me.Width - 40
        Me.lblName.Width = Me.Width - 40
        Me.fgrData.Height = Me.Height - 75 - 78 - 28
        Me.cmdAudio.Top = Me.Height - 55 - 55
        Me.cmdClock.Top = Me.Height - 55 - 55
        Me.cmdConflicts.Top = Me.Height - 55 - 55
        Me.cmdExit.Top = Me.Height - 55 - 55
        Me.cmdRecv.Top = Me.Height - 55 - 55
        Me.cmdSend.Top = Me.Height - 55 - 55
        Me.cmdRun.Top = Me.Height - 55 - 55
        Me.cmdSave.Top = Me.Height - 55 - 55
        Me.cmdSchedule.Top = Me.Height - 55 - 55
        Me.cmdTriggers.Top = Me.Height - 55 - 55
        If Me.Width < 864 Then
            Me.cmdAudio.Left = (Me.Width - 800) / 2
            Me.cmdConflicts.Left = 80 + (Me.Width - 800) / 2
            Me.cmdClock.Left = 160 + (Me.Width - 800) / 2
            Me.cmdTriggers.Left = 240 + (Me.Width - 800) / 2
            Me.cmdSchedule.Left = 320 + (Me.Width - 800) / 2
            Me.cmdSave.Left = 400 + (Me.Width - 800) / 2
            Me.cmdSend.Left = 480 + (Me.Width - 800) / 2
            Me.cmdRecv.Left = 560 + (Me.Width - 800) / 2
            Me.cmdRun.Left = 640 + (Me.Width - 800) / 2
            Me.cmdExit.Left = 720 + (Me.Width - 800) / 2
            Me.cmdAudio.Width = 73
            Me.cmdConflicts.Width = 73
            Me.cmdClock.Width = 73
            Me.cmdTriggers.Width = 73
            Me.cmdSchedule.Width = 73
            Me.cmdSave.Width = 73
            Me.cmdSend.Width = 73
            Me.cmdRecv.Width = 73
            Me.cmdRun.Width = 73
            Me.cmdExit.Width = 73
        ElseIf Me.Width < 984 Then
            Me.cmdAudio.Left = 32
            Me.cmdConflicts.Left = 112
            Me.cmdClock.Left = 192
            Me.cmdTriggers.Left = 272
            Me.cmdSchedule.Left = 352
            Me.cmdSave.Left = Me.Width - (432 + 2 * (Me.Width - 864) / 5)
            Me.cmdSend.Left = Me.Width - (352 + 2 * (Me.Width - 864) / 5)
            Me.cmdRecv.Left = Me.Width - (272 + 2 * (Me.Width - 864) / 5)
            Me.cmdRun.Left = Me.Width - (192 + (Me.Width - 864) / 5)
            Me.cmdExit.Left = Me.Width - 112
            Me.cmdAudio.Width = 73
            Me.cmdConflicts.Width = 73
            Me.cmdClock.Width = 73
            Me.cmdTriggers.Width = 73
            Me.cmdSchedule.Width = 73
            Me.cmdSave.Width = 73
            Me.cmdSend.Width = 73
            Me.cmdRecv.Width = 73
            Me.cmdRun.Width = 73
            Me.cmdExit.Width = 73
        Else
            Me.cmdAudio.Left = 32
            Me.cmdConflicts.Left = 112
            Me.cmdClock.Left = 192
            Me.cmdTriggers.Left = 272
            Me.cmdSchedule.Left = 352
            Me.cmdSave.Left = 504
            Me.cmdSend.Left = 584
            Me.cmdRecv.Left = 664
            Me.cmdRun.Left = 768
            Me.cmdExit.Left = 872
            Me.cmdAudio.Width = 73
            Me.cmdConflicts.Width = 73
            Me.cmdClock.Width = 73
            Me.cmdTriggers.Width = 73
            Me.cmdSchedule.Width = 73
            Me.cmdSave.Width = 73
            Me.cmdSend.Width = 73
            Me.cmdRecv.Width = 73
            Me.cmdRun.Width = 73
            Me.cmdExit.Width = 73
        End If
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub DebugToolStripMenuItem_Click(sender As Object, e As EventArgs)

        bolAutoClosePICUpdateWindows = False
        frmPIC32Update.Show()

    End Sub

    Public Sub mnuToolsFirmwaredownload_Click(sender As Object, e As EventArgs) Handles mnuToolsFirmwaredownload.Click

        If strConnectStatus <> "connected" Then
            MsgBox("CTG-2A must be connected!")
            Exit Sub
        End If
        bolAutoClosePICUpdateWindows = False
        frmPIC32Update.Show()

    End Sub

    Private Sub TimerReenableClick_Tick(sender As Object, e As EventArgs) Handles TimerReenableClick.Tick
        TimerReenableClick.Enabled = False
        blnIgnoreClick = False

    End Sub

    Private Sub TimerScreenCapture_Tick(sender As Object, e As EventArgs) Handles TimerScreenCapture.Tick
        TimerScreenCapture.Enabled = False
    End Sub

    ''' <summary>
    ''' Started by LoadStage2 once the data port is open: reads the unit name and shows the menus.
    ''' </summary>
    Private Sub Timer8_Tick(sender As Object, e As EventArgs) Handles Timer8.Tick
        Timer8.Enabled = False
        If ReadName() = "error" Then
            StatusBar1.Items(1).Text = "Error reading name!"
        Else
            StatusBar1.Items(1).Text = "Select a file or create a new one"
        End If
        StatusBar1.Items(0).Text = "CTG-2A is connected"
        StatusBar1.Items(2).Text = "Unit name is """ & strUnitName & """"
        FirstOn()
        Me.Cursor = System.Windows.Forms.Cursors.Default
    End Sub

    Private Async Sub LoadStage2()

        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        If blnPortCheck Then
            Timer3.Enabled = True
            Timer8.Enabled = False
            blnPortCheck = False
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If
        If strConnectStatus = "file" Then
            GoTo File_Mode
        End If
        If strCTG2Aaddress.Equals("") Then GoTo NoConnection
        AllOff()
        Try
            Dim responseContent As String
            Using client As Net.Http.HttpClient = New System.Net.Http.HttpClient()
                client.BaseAddress = New Uri("http://" & strCTG2Aaddress & ":" & strCTG2AHTTPPort & "/")
                ' Call the server and get its response content
                responseContent = Await client.GetStringAsync("name.xml")
            End Using
            ' now show it (or parse it)

            Dim strs As String() = responseContent.Split(vbLf)

            For Each str As String In strs
                If str.StartsWith("<MAC>") Then
                    MACaddress = str.Remove(str.LastIndexOf("<")).Remove(0, "<MAC>".Length)
                    Dim words As Object = MACaddress.Split(":")
                    Dim I As Integer
                    For I = 0 To 5
                        byt64MACaddress(I) = CByte("&H" & words(I))
                    Next
                ElseIf str.StartsWith("<NAME>") Then
                    strNAME = str.Remove(str.LastIndexOf("<")).Remove(0, "<NAME>".Length)
                End If
            Next

        Catch ex As System.Net.Http.HttpRequestException
            MsgBox(ex.Message)
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            AllOn()
        End Try
NoConnection:
        strUnitName = ""
TryConnect:

        Try
            SaxComm.CommPort = strCTG2Aaddress
            SaxComm.NetworkPort = strCTG2ADataPort
            SaxComm.PortOpen = True
            SaxComm.ExtraTimeoutDelay = TIMEOUTsetting

            If Not SaxComm.PortOpen Then
                If strCTG2ADataPort = 9761 Then
                    strCTG2ADataPort = "443"
                Else
                    strCTG2ADataPort = "9761"
                End If

                SaxComm.NetworkPort = strCTG2ADataPort
                SaxComm.PortOpen = True
                If Not SaxComm.PortOpen Then
                    If strCTG2ADataPort = 443 Then
                        GoTo Treat_Like_Offline
                    End If
                    strCTG2ADataPort = "443"
                    SaxComm.NetworkPort = strCTG2ADataPort
                    SaxComm.PortOpen = True
                    If Not SaxComm.PortOpen Then
                        GoTo Treat_Like_Offline
                    End If
                End If
            End If
            Timer8.Enabled = True
            StatusBar1.Items.Item(1).Text = ("Loading unit information - - -")
        Catch
            Try
                If strCTG2ADataPort = 9761 Then
                    strCTG2ADataPort = "443"
                Else
                    strCTG2ADataPort = "9761"
                End If
                SaxComm.CommPort = strCTG2Aaddress
                SaxComm.NetworkPort = strCTG2ADataPort
                SaxComm.PortOpen = True
                SaxComm.ExtraTimeoutDelay = TIMEOUTsetting

                If Not SaxComm.PortOpen Then
                    If strCTG2ADataPort = 9761 Then
                        strCTG2ADataPort = "443"
                    Else
                        strCTG2ADataPort = "9761"
                    End If
                    SaxComm.NetworkPort = strCTG2ADataPort
                    SaxComm.PortOpen = True
                    If Not SaxComm.PortOpen Then
                        If strCTG2ADataPort = 443 Then
                            GoTo Treat_Like_Offline
                        End If
                        strCTG2ADataPort = "443"
                        SaxComm.NetworkPort = strCTG2ADataPort
                        SaxComm.PortOpen = True
                        If Not SaxComm.PortOpen Then
                            GoTo Treat_Like_Offline
                        End If
                    End If
                End If
                Timer8.Enabled = True
                StatusBar1.Items.Item(1).Text = ("Loading unit information - - -")
            Catch
                Try
                    If strCTG2ADataPort = 443 Then
                        GoTo Treat_Like_Offline
                    End If
                    strCTG2ADataPort = "443"
                    SaxComm.CommPort = strCTG2Aaddress
                    SaxComm.NetworkPort = strCTG2ADataPort
                    SaxComm.PortOpen = True
                    SaxComm.ExtraTimeoutDelay = TIMEOUTsetting

                    If Not SaxComm.PortOpen Then
                        GoTo Treat_Like_Offline
                    End If
                    Timer8.Enabled = True
                    StatusBar1.Items.Item(1).Text = ("Loading unit information - - -")
                Catch
                    GoTo Treat_Like_Offline
                End Try
            End Try
        End Try
        GoTo Open_data_files

Treat_Like_Offline:

        Me.Cursor = System.Windows.Forms.Cursors.Default
        Timer8.Enabled = False
        Dim Response As MsgBoxResult = MsgBox("CTG-2A not found, do you want to program Off Line?", vbYesNo)
        Select Case Response
            Case vbYes
                If SaxComm.PortOpen = True Then
                    SaxComm.PortOpen = False
                End If
                strConnectStatus = "file"
                StatusBar1.Items.Item(0).Text = ("CTG-2A is not connected")
                StatusBar1.Items.Item(1).Text = ("Select a file or create a new one")
                cmdSend.Enabled = False
                cmdRecv.Enabled = False
                mnuToolsDiagnostics.Enabled = True
                cmdRun.Enabled = False
                FirstOn()
            Case vbNo
                strConnectStatus = "connected"
                frmDiscover.Show()
                frmDiscover.TopMost = True
                frmDiscover.TopMost = False
        End Select
        Exit Sub

File_Mode:

        Timer8.Enabled = False
        StatusBar1.Items.Item(0).Text = ("CTG-2A is not connected")
        StatusBar1.Items.Item(1).Text = ("Select a file or create a new one")
        cmdSend.Enabled = False
        cmdRecv.Enabled = False
        mnuToolsDiagnostics.Enabled = True
        cmdRun.Enabled = False
        mnuFile.Visible = True
        mnuTools.Visible = True
        mnuHelp.Visible = True
        Me.Cursor = System.Windows.Forms.Cursors.Default
        FirstOn()

Open_data_files:

        'SOURCE DIRECTORY NAMES LIKE   1$$$... TO BE CHANGED

        'MAKE FILE CONFIGURATION BE INDEPENDENT OF CURRENT FOLDER

        '*****************************************************************************
        Dim objReader As System.IO.StreamReader
        Dim instring As String              'input string
        Dim outstring As String             'output string
        Dim starting As Short                'module string start index (string offset)
        Dim ending As Short                  'module spring string end index
        Dim indexk As Short
        Dim indext As Short
        Dim found As Short                   'index into string where found
        objReader = New System.IO.StreamReader(strSystemPath & "\Contoso High School.dat")
        indext = 0
        Do While objReader.EndOfStream = False
            System.Windows.Forms.Application.DoEvents()
            strStack(indext) = objReader.ReadLine
            indext = CShort(indext + 1)
        Loop
        strStack(indext) = ""
        objReader.Close()

        Dim objWriter As System.IO.StreamWriter
        Try
            objWriter = New System.IO.StreamWriter(strSystemPath & "\Contoso High School.dat", False)
            For indexk = 0 To indext
                found = CShort(InStr(1, strStack(CInt(indexk)), "$$$", CompareMethod.Binary))
                If found Then
                    If Not found = 1 Then
                        outstring = Microsoft.VisualBasic.Left(strStack(CInt(indexk)), found - 1)

                        outstring = outstring & strSystemPath

                        starting = CShort(Len(strStack(CInt(indexk))) - 2 - found)
                        outstring = outstring & Microsoft.VisualBasic.Right(strStack(CInt(indexk)), starting)
                    Else
                        outstring = strSystemPath
                        outstring = outstring & Microsoft.VisualBasic.Right(strStack(CInt(indexk)), Len(strStack(CInt(indexk))) - 3)
                    End If
                    objWriter.WriteLine(outstring)
                Else
                    If strStack(CInt(indexk)).Length Or indexk < 23 Then objWriter.WriteLine(strStack(CInt(indexk)))
                End If
            Next indexk
            objWriter.Close()
        Catch ex As UnauthorizedAccessException
            'Just stop trying
        End Try

        objReader = New System.IO.StreamReader(strSystemPath & "\Contoso Business.dat")
        indext = 0
        Do While objReader.EndOfStream = False
            System.Windows.Forms.Application.DoEvents()
            strStack(indext) = objReader.ReadLine
            indext = CShort(indext + 1)
        Loop
        strStack(indext) = ""
        objReader.Close()

        Try
            objWriter = New System.IO.StreamWriter(strSystemPath & "\Contoso Business.dat", False)
            For indexk = 0 To indext
                found = CShort(InStr(1, strStack(CInt(indexk)), "$$$", CompareMethod.Binary))
                If found Then
                    If Not found = 1 Then
                        outstring = Microsoft.VisualBasic.Left(strStack(CInt(indexk)), found - 1)

                        outstring = outstring & strSystemPath

                        starting = CShort(Len(strStack(CInt(indexk))) - 2 - found)
                        outstring = outstring & Microsoft.VisualBasic.Right(strStack(CInt(indexk)), starting)
                    Else
                        outstring = strSystemPath
                        outstring = outstring & Microsoft.VisualBasic.Right(strStack(CInt(indexk)), Len(strStack(CInt(indexk))) - 3)
                    End If
                    objWriter.WriteLine(outstring)
                Else
                    If strStack(CInt(indexk)).Length Or indexk < 23 Then objWriter.WriteLine(strStack(CInt(indexk)))
                End If
            Next indexk
            objWriter.Close()
        Catch ex As UnauthorizedAccessException
            'Just stop trying
        End Try

        'FIX PERMISSIONS
        Try
            If IsAdmin Then 'process as administrator
                Dim fInfo As New IO.FileInfo(strSystemPath & "\Contoso High School.dat")
                Dim fSecurity As System.Security.AccessControl.FileSecurity = fInfo.GetAccessControl()
                ' Add the FileSystemAccessRule to the security settings. 
                Dim usersSID As New System.Security.Principal.SecurityIdentifier(System.Security.Principal.WellKnownSidType.BuiltinUsersSid, Nothing)
                fSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(usersSID, System.Security.AccessControl.FileSystemRights.Modify, System.Security.AccessControl.AccessControlType.Allow))
                'Set the new access settings.
                fSecurity.SetAccessRuleProtection(False, True)
                fInfo.SetAccessControl(fSecurity)

                fInfo = New IO.FileInfo(strSystemPath & "\ctg2a.sys")
                fSecurity = fInfo.GetAccessControl()
                fSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(usersSID, System.Security.AccessControl.FileSystemRights.Modify, System.Security.AccessControl.AccessControlType.Allow))
                'Set the new access settings.
                fSecurity.SetAccessRuleProtection(False, True)
                fInfo.SetAccessControl(fSecurity)

                fInfo = New IO.FileInfo(strSystemPath & "\Contoso Business.dat")
                fSecurity = fInfo.GetAccessControl()
                fSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(usersSID, System.Security.AccessControl.FileSystemRights.Modify, System.Security.AccessControl.AccessControlType.Allow))
                'Set the new access settings.
                fSecurity.SetAccessRuleProtection(False, True)
                fInfo.SetAccessControl(fSecurity)

            End If
        Catch
            ' Why not let it go?
        End Try


    End Sub



End Class
