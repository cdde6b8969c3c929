Option Strict Off
Option Explicit On

Partial Friend Class frmSetupInputs
    Inherits System.Windows.Forms.Form

    Public WithEvents LabelTiggerState4 As Label
    Public WithEvents LabelTiggerState3 As Label
    Public WithEvents LabelTiggerState2 As Label
    Public WithEvents LabelTiggerState1 As Label

    Private Sub cmbContact_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmbContact.SelectedIndexChanged
        Dim Index As Short = cmbContact.GetIndex(eventSender)
        strSaved = "notsaved"
    End Sub

    Private Sub cmbMode_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmbMode.SelectedIndexChanged
        Dim Index As Short = cmbMode.GetIndex(eventSender)
        strSaved = "notsaved"
    End Sub

    Private Sub cmbRepeat_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmbRepeat.SelectedIndexChanged
        Dim Index As Short = cmbRepeat.GetIndex(eventSender)
        strSaved = "notsaved"
    End Sub

    Private Sub cmbTrigger_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmbTrigger.SelectedIndexChanged
        Dim Index As Short = cmbTrigger.GetIndex(eventSender)
        strSaved = "notsaved"
        If cmbTrigger(Index).SelectedIndex = 0 Then
            cmbType(Index).Enabled = False
            cmbContact(Index).Enabled = False
            cmbRepeat(Index).Enabled = False
            cmbVolume(Index).Enabled = False
            cmbMode(Index).Enabled = False
            cmbTrigMode(Index).Enabled = False
        Else
            cmbType(Index).Enabled = True
            cmbContact(Index).Enabled = True
            cmbRepeat(Index).Enabled = True
            cmbVolume(Index).Enabled = True
            cmbMode(Index).Enabled = True
            cmbTrigMode(Index).Enabled = True
        End If
    End Sub

    Private Sub cmbTrigMode_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmbTrigMode.SelectedIndexChanged
        Dim Index As Short = cmbTrigMode.GetIndex(eventSender)
        strSaved = "notsaved"
    End Sub

    Private Sub cmbType_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmbType.SelectedIndexChanged
        Dim Index As Short = cmbType.GetIndex(eventSender)
        strSaved = "notsaved"
        If cmbType(Index).Text = "Contin" Then
            cmbRepeat(Index).Text = "CN"
            cmbRepeat(Index).Enabled = False
        Else
            cmbRepeat(Index).Text = "1"
            cmbRepeat(Index).Enabled = True
        End If
    End Sub

    Private Sub cmbVolume_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmbVolume.SelectedIndexChanged
        Dim Index As Short = cmbVolume.GetIndex(eventSender)
        strSaved = "notsaved"
    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdClose.Click
        Dim Response As Microsoft.VisualBasic.MsgBoxResult
        If strSaved = "saved" Then
            Close()
            Exit Sub
        End If
        Response = MsgBox("Entered data will be lost, continue?", MsgBoxStyle.YesNo)
        Select Case Response
            Case MsgBoxResult.Yes
                Close()
            Case MsgBoxResult.No
                Exit Sub
        End Select
    End Sub

    Private Sub cmdRecv_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdRecv.Click
        Dim intEEread As Short
        Dim intj As Short
        Dim strErrorDes As String = ""
        Dim intErrorCount As Integer

        DisableTriggerRefresh()

        AllOff()

        Me.Cursor = Cursors.WaitCursor
        StatusBar1.Items.Item(1).Text = "Receiving data from CTG-2A - - -"

        MuxSet("main")
        Timer3.Enabled = True

        While Timer3.Enabled
            System.Windows.Forms.Application.DoEvents()
        End While

        intEEread = EEdump()

        If intEEread = -3 Then
            For intj = 0 To 3
                If bolTriggerError(intj) = True Then
                    intErrorCount = intErrorCount + 1
                    strErrorDes = strErrorDes & "The wave file selected for Trigger " & intj + 1 & " has changed or is no longer in the unit." & Chr(13) & Chr(10)
                End If
            Next intj
            If intErrorCount = 1 Then
                strErrorDes = strErrorDes & "Please change that trigger or reprogram the wave file."
            Else
                strErrorDes = strErrorDes & "Please change these triggers or reprogram the wave files."
            End If
            MsgBox(strErrorDes)

            ScreenUpdate()
            Try
                StatusBar1.Items.Item(1).Text = "CTG-2A unit data displayed"
            Catch
                Exit Sub
            End Try

        ElseIf intEEread < 0 Then
            Try
                StatusBar1.Items.Item(1).Text = "Error on loading!"
            Catch
                Exit Sub
            End Try
        Else
            ScreenUpdate()
            Try
                StatusBar1.Items.Item(1).Text = "CTG-2A unit data displayed"
            Catch
                Exit Sub
            End Try
        End If
        Me.Cursor = Cursors.Default
        AllOn()
        EnableTriggerRefresh()
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdSave.Click
        Dim intResult As Short
        Dim strTemp As String
        Dim intTrigger As Short
        Dim intTab As Integer
        Dim strTriggerWaveName As String

        For intResult = 0 To 3
            If cmbType(intResult).Text = "Contin" Then
                If cmbTrigMode(intResult).Text = "Activate Only" Then
                    MsgBox("Entry Error: Cannot select Continuous and Activate Only!")
                    Exit Sub
                End If
            End If
        Next intResult

        For intResult = 0 To 3
            intTrigger = cmbTrigger(intResult).SelectedIndex
            If intTrigger = 0 Then
                strTriggerWaveName = "disabled" 'entry is "disabled" for no entry in 1st pos.
            ElseIf intTrigger < 0 Then
                strTriggerWaveName = "disabled"
            Else
                'If cmbTrigger is changed to a name, find position of that displayed name
                'and set intTrigger to that position
                intTrigger = FindMessagePosition(cmbTrigger(intResult).Text)
                strTriggerWaveName = strWaveFiles(intTrigger)
                strTriggerWaveName = GetData(strTriggerWaveName, 1)
            End If

            strTrigger(intResult) = strTriggerWaveName & vbTab & cmbContact(intResult).Text & vbTab & cmbType(intResult).Text & vbTab & cmbRepeat(intResult).Text & vbTab & cmbVolume(intResult).Text & vbTab & cmbMode(intResult).Text & vbTab & cmbTrigMode(intResult).Text

        Next intResult

        intTab = 0
        For Each strTemp In strACTnumber
            If strTemp = vbTab Then
                intTab = intTab + 1
            End If
        Next strTemp

        If intTab < 4 Then
            strACTnumber = strACTnumber & vbTab & "0.timeserver.example" & vbTab & "123"
        End If

        Try
            If bolReadOnly = True Then
                If bolUploadWasClicked = False Then
                    MsgBox("The dat file is read only.") 'But don't show it in the upload sequence.
                End If
                Exit Sub
            End If

            FileOpen(2, strFilePath, OpenMode.Output)

            PrintLine(2, SecWrite(strSecurityCode))
            PrintLine(2, strACTnumber)
            PrintLine(2, strTimeBase)
            PrintLine(2, strTrigger(0))
            PrintLine(2, strTrigger(1))
            PrintLine(2, strTrigger(2))
            PrintLine(2, strTrigger(3))

            For intResult = 0 To 13
                PrintLine(2, strWaveFiles(intResult))
            Next intResult

            intResult = 0
            Do Until strRecords(intResult) = ""
                System.Windows.Forms.Application.DoEvents()
                PrintLine(2, strRecords(intResult))
                intResult = intResult + 1
            Loop

            FileClose(2)
            StatusBar1.Items.Item(1).Text = strShortFileName & " is saved"
            strSaved = "saved"

            Try
                If IsAdmin = True And strFilePath <> "" Then
                    Dim fileInfo As New System.IO.FileInfo(strFilePath)

                    Dim fileSecurity As System.Security.AccessControl.FileSecurity = fileInfo.GetAccessControl()
                    Dim usersSID As System.Security.Principal.SecurityIdentifier = New System.Security.Principal.SecurityIdentifier(System.Security.Principal.WellKnownSidType.BuiltinUsersSid, Nothing)
                    fileSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(usersSID, System.Security.AccessControl.FileSystemRights.Modify, System.Security.AccessControl.AccessControlType.Allow))
                    fileSecurity.SetAccessRuleProtection(False, True)

                    fileInfo.SetAccessControl(fileSecurity)
                End If
            Catch

            End Try
        Catch
            MsgBox("File Error!")
            StatusBar1.Items.Item(1).Text = "Communication Error!"
        End Try
    End Sub

    Private Sub cmdSend_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdSend.Click
        DisableTriggerRefresh()

        AllOff()

        bolUploadWasClicked = True
        cmdSave_Click(cmdSave, New System.EventArgs())
        bolUploadWasClicked = False
        Me.Cursor = Cursors.WaitCursor
        StatusBar1.Items.Item(1).Text = "Sending data to CTG-2A - - -"

        MuxSet("main")
        Timer3.Enabled = True

        While Timer3.Enabled
            System.Windows.Forms.Application.DoEvents()
        End While

        If EEloadTriggersOnly() = "error" Then
            StatusBar1.Items.Item(1).Text = "Error on loading!"
        Else
            StatusBar1.Items.Item(1).Text = "CTG-2A unit updated"
        End If

        If StatusBar1.Items.Item(1).Text <> "Error on loading!" Then StatusBar1.Items.Item(1).Text = "Done!"

        Me.Cursor = Cursors.Default

        AllOn()

        EnableTriggerRefresh()

    End Sub

    Private Sub frmSetupInputs_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        Dim intj As Short
        Dim intk As Short
        Dim strWaveName As String
        Dim strOldName As String
        Dim result As String

        bolUploadWasClicked = False

        lblName.Text = frmMain1.lblName.Text

        TriggerRefreshIsEnabled = False
        'Disable Trigger Refresh until connected
        TimerTriggerRefresh.Enabled = False

        For intj = 0 To 3
            cmbTrigger(intj).Items.Add("disabled")

            strOldName = ""

            For intk = 0 To 13
                strWaveName = GetData(strWaveFiles(intk), 1)
                If strWaveName <> strOldName And strWaveName <> "" Then
                    strOldName = strWaveName
                    strWaveName = GetFileName(strWaveName)
                    cmbTrigger(intj).Items.Add(strWaveName)
                End If
            Next intk

            cmbType(intj).Items.Add("Momen")
            cmbType(intj).Items.Add("Contin")
            cmbContact(intj).Items.Add("N.O.")
            cmbContact(intj).Items.Add("N.C.")
            cmbRepeat(intj).Items.Add("CN")

            For intk = 1 To 99
                cmbRepeat(intj).Items.Add(CStr(intk))
            Next intk

            For intk = 0 To 31
                cmbVolume(intj).Items.Add(CStr(intk))
            Next intk

            cmbTrigMode(intj).Items.Add("Alt Action")
            cmbTrigMode(intj).Items.Add("Activate Only")
            cmbMode(intj).Items.Add("Interrupt")
            cmbMode(intj).Items.Add("Stack")
        Next intj

        On Error GoTo MissingWaveFiles

        If strConnectStatus = "connected" Then
            StatusBar1.Items.Item(0).Text = "CTG-2A is connected"
            StatusBar1.Items.Item(1).Text = "Receiving data from CTG-2A - - -"
            result = WaveFileCheck(False)
            If result <> "ok" Then
                For intj = 0 To 13
                    If strMissingWaves(intj) <> "" Then
                        MsgBox("Unit has missing wave files or wave files that are not in the database." & Chr(13) & "Go to the Audio screen to upload or relink these files." & Chr(13) & "You must relink these files before the triggers can be set.")
                        Exit For
                    End If
                Next intj
            End If
            Timer2.Enabled = True
        ElseIf strConnectStatus = "file" Then
            StatusBar1.Items.Item(0).Text = "CTG-2A is not connected"
            StatusBar1.Items.Item(1).Text = "File data displayed"
            cmdSend.Enabled = False
            cmdRecv.Enabled = False
            ScreenUpdate()
        Else
            StatusBar1.Items.Item(0).Text = "CTG-2A is connected"
            StatusBar1.Items.Item(1).Text = "File data displayed"
            ScreenUpdate()
        End If

        StatusBar1.Items.Item(2).Text = frmMain1.StatusBar1.Items.Item(2).Text
        strSaved = "saved"
        Exit Sub

MissingWaveFiles:
        MsgBox("Missing wave files!")
        Close()
    End Sub

    Public Sub mnuFileClose_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuFileClose.Click
        TriggerRefreshIsEnabled = False
        'Disable Trigger Refresh
        TimerTriggerRefresh.Enabled = False
        Me.Close()
    End Sub

    Public Sub mnuFileExit_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuFileExit.Click
        Dim strEchodata As String
        Dim shortEEread As Short
        Dim Response As MsgBoxResult

        DisableTriggerRefresh()

        If strSaved = "notsaved" Then
            Response = MsgBox("Entered data will be lost, continue?", MsgBoxStyle.YesNo)
            If Response = MsgBoxResult.Yes Then
                'Continue
            Else
                'Exit
                EnableTriggerRefresh()

                Exit Sub
            End If
        End If

        If strConnectStatus = "connected" Then
            If intRecCount <> 0 Then
                Response = MsgBox("                  Do you want to start running?", MsgBoxStyle.YesNoCancel)
                If Response = MsgBoxResult.Yes Then
                    blnWait = True
                    If strSaved = "notsaved" Or strUploaded = "notuploaded" Then
                        Response = MsgBox("Unit has not been uploaded, continue?", MsgBoxStyle.YesNo)
                        If Response = MsgBoxResult.Yes Then
                            'Response is yes. Continue.
                        Else
                            'Response is no. Exit.
                            EnableTriggerRefresh()

                            Exit Sub
                        End If
                    End If

                    MuxSet("main")
                    Timer3.Enabled = True

                    While Timer3.Enabled
                        System.Windows.Forms.Application.DoEvents()
                    End While

                    shortEEread = EEread(248)

                    shortEEread = shortEEread And (8)

                    If shortEEread = 8 Then
                        MsgBox("Unit has a clock/calendar error, go to " & Chr(13) & Chr(10) & "the Set up Clock screen to set the time!")
                        EnableTriggerRefresh()
                        Exit Sub
                    End If

                    frmRun.Show()
                    frmRun.TopMost = True
                    frmRun.TopMost = False
                    While blnWait
                        System.Windows.Forms.Application.DoEvents()
                    End While
                ElseIf Response = MsgBoxResult.No Then
                    'Continue
                Else
                    EnableTriggerRefresh()
                    Exit Sub
                End If
            End If
            'Reset Com Buttons
            frmMain1.SaxComm.InputLen = 2
            frmMain1.SaxComm.InTimeOut = 1000
            frmMain1.SaxComm.OutputArray = New Byte() {166, 13}
            strEchodata = frmMain1.SaxComm.Input
        End If
        End
    End Sub

    Public Sub mnuFileOpen_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuFileOpen.Click
        Dim strTemp As String
        Dim intTemp As Short
        Dim FSO As Scripting.FileSystemObject
        Dim fs1 As Scripting.TextStream

        On Error GoTo ErrorOpen

        FSO = New Scripting.FileSystemObject
        fs1 = FSO.OpenTextFile(strFilePath, Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)

        For intTemp = 1 To 3
            strTemp = fs1.ReadLine
        Next intTemp

        For intTemp = 0 To 3
            strTrigger(intTemp) = fs1.ReadLine
        Next intTemp

        fs1.Close()
        FSO = Nothing

        ScreenUpdate()
        StatusBar1.Items.Item(1).Text = "File data displayed"
        Exit Sub

ErrorOpen:
        If Not fs1 Is Nothing Then fs1.Close()
        MsgBox("Error reading data file!")
    End Sub

    Public Sub mnuFilePrint_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuFilePrint.Click

        CaptureScreen()
        TimerScreenCapture.Enabled = True
        While TimerScreenCapture.Enabled
            System.Windows.Forms.Application.DoEvents()
        End While
        Dim printDlg As PrintDialog = New PrintDialog()
        printDlg.Document = PrintDocument1
        Dim result As DialogResult = printDlg.ShowDialog()

        On Error GoTo PrintError
        If (result = System.Windows.Forms.DialogResult.OK) Then
            PrintDocument1.Print()
        End If
        Exit Sub

PrintError:
        MsgBox("Print Error!")
    End Sub

    Private Sub printDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        e.Graphics.DrawImage(memoryImage, 0, 0)
    End Sub

    Private Sub CaptureScreen()

        Dim myGraphics As Graphics = Me.CreateGraphics()
        Dim s As Size = Me.Size
        If Not memoryImage Is Nothing Then memoryImage.Dispose()
        memoryImage = New Bitmap(s.Width, s.Height, myGraphics)
        Dim memoryGraphics As Graphics = Graphics.FromImage(memoryImage)
        memoryGraphics.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, s)
        memoryGraphics.Dispose()
        myGraphics.Dispose()

    End Sub

    Public Sub mnuFileSave_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuFileSave.Click
        bolUploadWasClicked = False
        cmdSave_Click(cmdSave, New System.EventArgs())
    End Sub

    Public Sub mnuHelpAbout_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuHelpAbout.Click
        DisableTriggerRefresh()
        boolAboutScreenIsOpen = True
        frmAbout.Show()
        frmAbout.TopMost = True
        frmAbout.TopMost = False

        While boolAboutScreenIsOpen
            System.Windows.Forms.Application.DoEvents()
        End While
        EnableTriggerRefresh()
    End Sub

    Public Sub mnuHelpHelp_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuHelpHelp.Click
        On Error GoTo Instructions

        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & ("\help.pdf"))
        Exit Sub

Instructions:
        MsgBox("No Instructions Available!")
    End Sub

    Private Function GetType_Renamed(ByVal intSel As Short) As Short
        Dim intType As Short

        intType = 0

        If GetData(strTrigger(intSel), 2) = "N.C." Then
            intType = 1
        End If

        If GetData(strTrigger(intSel), 3) = "Contin" Then
            intType = intType + 2
        End If

        GetType_Renamed = intType

    End Function

    Public Sub mnuToolsResize_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuToolsResize.Click

        If Me.Height = 672 Then
            Me.Height = 606
            Me.Width = 739
            Me.cmdSave.Top = 376
            Me.cmdSend.Top = 424
            Me.cmdRecv.Top = 456
            Me.cmdClose.Top = 504
            Me.cmdSave.Left = 657
            Me.cmdSend.Left = 657
            Me.cmdRecv.Left = 657
            Me.cmdClose.Left = 657
        Else
            Me.Height = 672
            Me.Width = 672
            Me.cmdSave.Top = 576
            Me.cmdSend.Top = 576
            Me.cmdRecv.Top = 576
            Me.cmdClose.Top = 576
            Me.cmdSave.Left = 32
            Me.cmdSend.Left = 152
            Me.cmdRecv.Left = 224
            Me.cmdClose.Left = 512
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False

        Close()
    End Sub

    Private Sub Timer2_Tick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False

        DisableTriggerRefresh()

        AllOff()

        cmdRecv_Click(cmdRecv, New System.EventArgs())
        While cmdRecv.Enabled = False
            System.Windows.Forms.Application.DoEvents()
        End While
        strSaved = "saved"

    End Sub
End Class
