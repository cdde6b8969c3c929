' Handles the main window's buttons: opening the other screens, exiting, loading a unit's data
' into the grid, starting a run, saving and showing schedules. Handlers talk to the unit through
' SaxComm in one pattern: select the main channel with MuxSet, wait for Timer4 to turn off, set
' InputLen and InTimeOut, write OutputArray and read Input. Shared state ties them together:
' strRecords holds the event list ended by an empty string, intRecCount gives its length, strSaved
' and strUploaded mark unsaved work, and blnWait lets one handler block while another form or
' handler finishes.
Option Strict Off
Option Explicit On

Imports System.Environment
Imports VB = Microsoft.VisualBasic
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.FileIO
Imports System.IO

Partial Friend Class frmMain1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every handler here sets InputLen and InTimeOut before each write to OutputArray and read of
    ''' Input, because each command expects a different reply length (2, 67 or 10 characters).
    ''' </summary>
    Public WithEvents SaxComm As FauxComm

    ''' <summary>
    ''' Showing the audio screen hides this one. Setting TopMost on and then off brings the new form
    ''' to the front without leaving it pinned above other windows.
    ''' </summary>
    Private Sub cmdAudio_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAudio.Click
        frmAudio.Show()
        frmAudio.TopMost = True
        frmAudio.TopMost = False
        Me.Hide()
    End Sub
    ''' <summary>
    ''' Reached from both the button and the Tools menu item.
    ''' </summary>
    Private Sub cmdClock_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClock.Click, mnuToolsSetup.Click
        frmSetupClock.Show()
        frmSetupClock.TopMost = True
        frmSetupClock.TopMost = False
    End Sub
    Private Sub cmdConflicts_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdConflicts.Click
        frmConflicts.Show()
        frmConflicts.TopMost = True
        frmConflicts.TopMost = False
    End Sub
    ''' <summary>
    ''' Ends the whole program with End after closing the port. The unit is only sent the stop
    ''' command when connected, and any error after the handler is set jumps straight to closing the
    ''' port.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click

        If strSaved = "notsaved" Then
            Select Case MsgBox("Entered data will be lost, continue?", MsgBoxStyle.YesNo)
            Case MsgBoxResult.Yes

            Case MsgBoxResult.No
                Exit Sub
            End Select
        End If

        On Error GoTo Leave

        If strConnectStatus = "connected" Then
            If intRecCount <> 0 Then
                ' With events loaded, the user can start a run instead of exiting. Yes returns
                ' without reaching End, so the program keeps running.
                Select Case MsgBox("               Do you want to start running?", MsgBoxStyle.YesNoCancel)
                Case MsgBoxResult.Yes
                    ' Waits until blnWait is cleared: by cmdRun where it refuses to run, else by
                    ' frmRun.
                    blnWait = True
                    cmdRun_Click(cmdRun, New System.EventArgs())
                    Do While blnWait
                        Application.DoEvents()
                    Loop
                    Exit Sub
                Case MsgBoxResult.No
                    'Do nothing
                Case MsgBoxResult.Cancel
                    Exit Sub
                End Select
            Else
                Select Case MsgBox("Caution: Exiting now will place the unit in the Off Mode, continue?", MsgBoxStyle.YesNo)
                Case MsgBoxResult.Yes

                ' No keeps the program open and calls OpenaFile instead of exiting.
                Case MsgBoxResult.No
                    OpenaFile()
                    Exit Sub
                End Select
            End If

            ' Selects the main channel, then waits until Timer4 is switched off again. DoEvents
            ' keeps messages flowing so the timer can tick meanwhile.
            MuxSet("main")

            Timer4.Enabled = True
            Do While Timer4.Enabled
                Application.DoEvents()
            Loop

            ' The stop command expects a two-character reply within two seconds. The reply is read
            ' into strData only to consume it.
            SaxComm.InputLen = 2
            SaxComm.InTimeOut = 2000

            'Send stop command
            If Saxcomm.PortOpen Then
                Saxcomm.OutputArray = New Byte() {166, 13}
                strData = Saxcomm.Input
            End If
        End If
' Reached both normally and after any error, so the port is released before End.
Leave:
        If SaxComm.PortOpen Then

            SaxComm.PortOpen = False
        End If
        End
    End Sub

    ''' <summary>
    ''' Loads event records from the unit. With no linked file it first either reads an existing
    ''' file's header and records or runs the new-file form. It then requests memory blocks from the
    ''' unit, unpacks them into strRecords, redraws the grid and checks the unit's wave files
    ''' through EEdump.
    ''' </summary>
    Private Sub cmdRecv_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRecv.Click
        On Error GoTo RecvError

        Dim x As Short
        Dim strFileName As String
        Dim z As Byte
        Dim y As Short
        Dim answer As DialogResult
        If strFilePath = "" Then
            Select Case MsgBox("Do you want to link this unit to an existing file?", MsgBoxStyle.YesNo)
            Case MsgBoxResult.Yes
                dlgFileOpen.InitialDirectory = strSystemPath
                dlgFileSave.InitialDirectory = strSystemPath
                dlgFileOpen.Filter = "Data Files (*.dat)|*.dat|All Files (*.*)|*.*"
                dlgFileSave.Filter = "Data Files (*.dat)|*.dat|All Files (*.*)|*.*"

                answer = dlgFileOpen.ShowDialog
                dlgFileSave.FileName = dlgFileOpen.FileName
                fgrData.Enabled = False
                If dlgFileOpen.FileName <> "" And Not answer = Windows.Forms.DialogResult.Cancel Then

                    ' Only checks that ".dat" appears somewhere in the name. Later the last four
                    ' characters are dropped as the extension.
                    If InStr(1, dlgFileOpen.FileName, ".dat") = 0 Then
                        MsgBox("Must select a .dat file")
                        Me.Cursor = System.Windows.Forms.Cursors.Default
                        Exit Sub
                    Else
                        bolReadOnly = dlgFileOpen.ReadOnlyChecked
                        ClearDisplay()
                        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                        intRecCount = 0
                        ' File layout: a security line decoded by SecRead, a tab-separated
                        ' settings line, the time base, four trigger lines, fourteen wave-file
                        ' lines, then one record per line to the end.
                        FileOpen(2, dlgFileOpen.FileName, OpenMode.Input)
                        strSecurityCode = SecRead(LineInput(2))
                        strACTnumber = LineInput(2)
                        Dim tabCount = 0
                        For Each character In strACTnumber
                            If character = vbTab Then
                                tabCount += 1
                            End If
                        Next

                        'if the host name and port are missing, add the default ones
                        If tabCount < 4 Then
                            strACTnumber = strACTnumber & vbTab & "0.vendor.pool.ntp.example" & vbTab & "123"
                        End If

                        'This part of code is to enter 0 in the third item if there is no valid number
                        Dim SplitStr As String() = strACTnumber.Split(vbTab)
                        Dim DecimalCount As Int32 = 0
                        ' The third field becomes "0" if it is not numeric or has more than one
                        ' period. For example, "12.5" is kept.
                        If IsNumeric(SplitStr(2)) Then
                            For Each character In SplitStr(2)
                                If character = "." Then
                                    DecimalCount += 1
                                    If DecimalCount > 1 Then
                                        strACTnumber = SplitStr(0) & vbTab & SplitStr(1) & vbTab & "0" & vbTab & SplitStr(3) & vbTab & SplitStr(4)
                                    End If
                                End If
                            Next
                        Else
                            strACTnumber = SplitStr(0) & vbTab & SplitStr(1) & vbTab & "0" & vbTab & SplitStr(3) & vbTab & SplitStr(4)
                        End If

                        strTimeBase = LineInput(2)
                        strTrigger(0) = LineInput(2)
                        strTrigger(1) = LineInput(2)
                        strTrigger(2) = LineInput(2)
                        strTrigger(3) = LineInput(2)
                        For x = 0 To 13
                            strWaveFiles(x) = LineInput(2)
                        Next x

                        intRecCount = 0
                        Do While Not EOF(2)
                            Application.DoEvents()
                            strRecords(intRecCount) = LineInput(2)
                            intRecCount = intRecCount + 1
                        Loop
                        FileClose(2)
                        ' This empty string after the last record is the end marker that scans
                        ' over strRecords, such as cmdSchedule's, stop at.
                        strRecords(intRecCount) = ""
                        Me.Cursor = System.Windows.Forms.Cursors.Default
                        strFilePath = dlgFileOpen.FileName

                        strFileName = dlgFileOpen.SafeFileName
                        strFileName = VB.Left(strFileName, Len(strFileName) - 4)

                        If bolReadOnly Then
                            lblName.Text = dlgFileOpen.FileName & " (Read Only)"
                        Else
                            lblName.Text = dlgFileOpen.FileName
                        End If


                        ' For example, "Plant.dat" gives "Plant". If the unit's stored name
                        ' differs, the user may rename the unit to match, and a failed WriteName
                        ' abandons the load.
                        If Not strFileName = strUnitName Then
                            Select Case MsgBox("Do you want to rename the CTG-2A?", MsgBoxStyle.YesNo)
                            Case MsgBoxResult.Yes
                                strUnitName = strFileName
                                If WriteName(strUnitName) = "error" Then
                                    StatusBar1.Items(1).Text = "Error writing name!"
                                    Me.Cursor = System.Windows.Forms.Cursors.Default
                                    Exit Sub
                                Else
                                    StatusBar1.Items(2).Text = "Unit name is " & Chr(34) & strFileName & Chr(34)
                                End If

                            Case MsgBoxResult.No

                            End Select
                        End If
                    End If

                Else
                    Me.Cursor = System.Windows.Forms.Cursors.Default
                    Exit Sub

                End If
            Case MsgBoxResult.No
                ' Blocks until blnWait is cleared, with DoEvents keeping frmNew responsive.
                ' strFilePath is checked again afterwards, since the user may not have created a
                ' file.
                blnWait = True
                frmNew.Show()
                frmNew.TopMost = True
                frmNew.TopMost = False
                Do While blnWait
                    Application.DoEvents()
                Loop
            End Select
        End If

        If strFilePath = "" Then
            MsgBox("Must select a file or create a new one!")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        ClearDisplay()
        AllOff()
        MuxSet("main")

        Timer4.Enabled = True
        Do While Timer4.Enabled
            Application.DoEvents()
        Loop

        StatusBar1.Items(1).Text = "Receiving Records - - -"
        ' x is the memory address requested, advancing 64 per block.
        x = 0
        strStack(0) = ""
        For y = 0 To 249
            Application.DoEvents()
            ' The checksum byte makes the six sent bytes sum to a multiple of 256. Example for x =
            ' 64: 169+1 = 170, +64 = 234, +0 high byte = 234, +13 = 247, 256-247 = 9. The bytes
            ' then add up as 169+1+64+0+9+13 = 256.
            z = 169
            z = (z + 1) Mod 256      'Max value allowed in Centigram is 255
            z = (z + x Mod 256) Mod 256
            z = (z + x \ 256) Mod 256   'lint division(divide, truncate no rounding)
            z = (z + 13) Mod 256
            z = (256 - z) Mod 256    '256 compliment

            SaxComm.InputLen = 67
            SaxComm.InTimeOut = 2000
            ' The address goes as low byte then high byte; for x = 320 that is 64 and 1.
            SaxComm.OutputArray = New Byte() {169, 1, x Mod 256, x \ 256, z, 13}
            strData = SaxComm.Input
            ' A reply not beginning with "Y" aborts through RecvError, which also drains the port.
            If Not VB.Left(strData, 1) = "Y" Then
                MsgBox("ERROR on receive")
                GoTo RecvError
            End If
            ' A zero second character means the block holds no records, and setting y to 250 makes
            ' Next leave the loop. A zero at character 50 means the fourth slot is empty, so that
            ' block is kept but no more are requested.
            If Mid(strData, 2, 1) = Chr(0) Then
                y = 250
            Else
                strStack(y) = strData
                ' This empty entry marks where the received blocks end for the unpacking loop.
                strStack(y + 1) = ""
                x = x + 64
                If Mid(strData, 50, 1) = Chr(0) Then
                    y = 250
                End If
            End If

        Next y
        intRecPointer = 0
        intRecCount = 0

        ' Each block holds up to four records, starting at characters 1, 17, 33 and 49. A zero one
        ' character after a start ends the list. Clearing the next strRecords slot before each
        ' check keeps the empty end marker after the last record.
        For y = 0 To 249
            If strStack(y) = "" Then Exit For 'added in 1.0.7.0, text was still left in receive buffer when it should have ended
            strRecords(intRecPointer) = ""
            If Mid(strStack(y), 2, 1) = Chr(0) Then Exit For
            strRecords(intRecPointer) = RawToRecord(strStack(y), 1)
            intRecPointer = intRecPointer + 1
            intRecCount = intRecCount + 1
            strRecords(intRecPointer) = ""
            If Mid(strStack(y), 18, 1) = Chr(0) Then Exit For

            strRecords(intRecPointer) = RawToRecord(strStack(y), 17)
            intRecPointer = intRecPointer + 1
            intRecCount = intRecCount + 1

            strRecords(intRecPointer) = ""
            If Mid(strStack(y), 34, 1) = Chr(0) Then Exit For
            strRecords(intRecPointer) = RawToRecord(strStack(y), 33)
            intRecPointer = intRecPointer + 1
            intRecCount = intRecCount + 1

            strRecords(intRecPointer) = ""
            If Mid(strStack(y), 50, 1) = Chr(0) Then Exit For
            strRecords(intRecPointer) = RawToRecord(strStack(y), 49)
            intRecPointer = intRecPointer + 1
            intRecCount = intRecCount + 1
        Next y

        ' Redraw is turned off while the grid is refilled and sized, then turned back on and
        ' refreshed once.
        fgrData.Redraw = False
        DisplayRecords()
        AutoFitFlexGrid()
        fgrData.Redraw = True
        fgrData.Refresh()

        y = EEdump()

        ' EEdump codes -3 and -1024 to -1020, or a failed WaveFileCheck after a good dump, only raise
        ' a warning and fall through to the success path. Any other negative code aborts the load.
        If y = -3 Or (y >= -1024 And y <= -1020) Or (y >= 0 And Not WaveFileCheck(True) = "ok") Then
            MsgBox("Unit has wave files that are not in the database." & ControlChars.CrLf & "  Go to the Audio screen to Link these files")
        ElseIf y < 0 Then
            StatusBar1.Items(1).Text = "Error on loading!"
            AllOn()
            Timer1.Enabled = True
            Me.Cursor = System.Windows.Forms.Cursors.Default
            Exit Sub
        End If

        AllOn()
        Timer1.Enabled = True
        StatusBar1.Items(1).Text = "CTG-2A unit data displayed!"
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Exit Sub

' Reached on any runtime error or a bad reply. File 2 is closed in case the error happened while
' reading it.
RecvError:
        FileClose(2)
        StatusBar1.Items(1).Text = "Read Error!"
        Me.Cursor = System.Windows.Forms.Cursors.Default

        ' Any ten-character value makes the loop run. It keeps reading ten characters with a
        ' half-second timeout until a read returns fewer, discarding data still arriving from the
        ' unit.
        strResponse = "1234567890"
        Do While Len(strResponse) = 10
            Application.DoEvents()
            SaxComm.InputLen = 10
            SaxComm.InTimeOut = 500
            strResponse = SaxComm.Input
        Loop

        AllOn()

    End Sub
    ''' <summary>
    ''' Checks run before frmRun opens. Each refusal clears blnWait so that cmdExit's wait loop can
    ''' end.
    ''' </summary>
    Private Sub cmdRun_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRun.Click
        Dim y As Short
        BolDiscoverAfterRun = False
        ' Unsaved or not-uploaded data only asks for confirmation; answering No refuses the run.
        If strSaved = "notsaved" Or strUploaded = "notuploaded" Then
            Select Case MsgBox("Are you sure the CTG-2A has been uploaded?", MsgBoxStyle.YesNo)
            Case MsgBoxResult.Yes

            Case MsgBoxResult.No
                blnWait = False
                Exit Sub
            End Select
        End If
        If intRecCount = 0 Then

            MsgBox("Blank database not allowed!  You must create at least one event.")
            blnWait = False
            Exit Sub
        End If

        'Check if the Unit was set up before
        MuxSet("main")

        Timer4.Enabled = True
        Do While Timer4.Enabled
            Application.DoEvents()
        Loop
        '09 apr 2006
        y = EEread(248)
        ' Bit value 8 set in what EEread returns for 248 means a clock error. For example, 12
        ' trips it and 7 does not.
        y = y And &H8
        If y = 8 Then
            MsgBox("Unit has a clock/calendar error, go to " & ControlChars.CrLf & "the Set up Clock screen to set the time!")
            blnWait = False
            Exit Sub
        End If
        frmRun.Show()
        frmRun.TopMost = True
        frmRun.TopMost = False

    End Sub
    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click

        ' bolReadOnly comes from the open dialog's read-only box in cmdRecv.
        If bolReadOnly = True Then
            MsgBox(("The dat file is read only."))
            Exit Sub
        End If
        SaveIt()
    End Sub
    ''' <summary>
    ''' Refuses the calendar if any wild-card record (field 1) has its schedule change (field 6) at
    ''' a time other than 12:00 AM. The message numbers events from 1, so strRecords(4) is reported
    ''' as Event 5.
    ''' </summary>
    Private Sub cmdSchedule_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSchedule.Click, mnuToolsViewschedules.Click
        Dim x As Short

        x = 0
        Do While strRecords(x) <> ""
            Application.DoEvents()
            If GetData(strRecords(x), 1) = "255-wild card" Then
                If Not GetData(strRecords(x), 6) = "12:00 AM" Then
                    MsgBox("This feature is not available due to a" & ControlChars.CrLf & "Schedule Change that occurs at a" & ControlChars.CrLf & "time other than 12:00 AM, (see Event " & x + 1 & ")")
                    Exit Sub
                End If
            End If
            x = x + 1
        Loop

        ' Closing first makes Show open a newly created calendar that reflects the current
        ' records.
        frmCalendar.Close()
        frmCalendar.Show()
        frmCalendar.TopMost = True
        frmCalendar.TopMost = False

    End Sub
End Class
