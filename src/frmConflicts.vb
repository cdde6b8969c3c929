' Checks a stored event schedule for conflicts by stepping through simulated time one minute at a
' time and replaying each due event against a model of system, relay, wave, time-sync and schedule
' state. cmdReview_Click sets the range of days and the starting weekday. For each minute it picks
' the records whose schedule, time, date range and day mask match, and passes each one to
' CheckTask. CheckTask updates the shared state fields and returns a conflict or warning line for
' lstConflicts, while SetYellow marks the rows of the events involved on frmMain1's grid. The
' finished list can be printed as a screen image or as text pages, or saved as a text file, and
' cmdAbort stops a run between minutes.
Option Strict Off
Option Explicit On
Friend Class frmConflicts
	Inherits System.Windows.Forms.Form
    Private intWaveTimer As Short 'timer so that the next wave doesn't play before last wave completes
    ''' <summary>
    ''' True after an Aux Relay On or Timed Aux Relay event and false after Aux Relay Off.
    ''' </summary>
    Private blnRelayOn As Boolean
    ''' <summary>
    ''' Set by a Timed Aux Relay event so that the main loop clears it and blnRelayOn at the end of
    ''' that same simulated minute.
    ''' </summary>
    Private blnRelayTimed As Boolean
	''' <summary>
	''' Starts each review as True, so a first System Enable is reported against start up.
	''' </summary>
	Private blnSystemOn As Boolean
	''' <summary>
	''' Cleared after every simulated minute, so only two Time Sync events in the same minute
	''' conflict.
	''' </summary>
	Private blnTimeSync As Boolean
	''' <summary>
	''' Set by cmdReview_Click and cleared by cmdAbort_Click; the review loop reads it after each
	''' DoEvents call.
	''' </summary>
	Private blnRun As Boolean
    Private blnClockPulse As Boolean
    ''' <summary>
    ''' The simulated day, which moves forward one day at each 11:59 PM step until it equals
    ''' datNewest.
    ''' </summary>
    Private datOldest As Date
    ''' <summary>
    ''' The day at which the simulation stops; that day itself is not checked.
    ''' </summary>
    Private datNewest As Date
    ''' <summary>
    ''' The simulated minute; only its time of day is used, compared with field 6 as h:mm tt text.
    ''' </summary>
    Private datTime As Date
    ''' <summary>
    ''' Day value for datOldest, tested with a bitwise And against each record's day field.
    ''' </summary>
    Private intDOW As Short
    ''' <summary>
    ''' These fields hold the event number (record index plus one) of the most recent event of each
    ''' kind, with 0 meaning none yet, which the messages show as start up.
    ''' </summary>
    Private intWaveLast As Short
	Private intRelayLast As Short
	Private intSystemLast As Short
	Private intSyncLast As Short
	Private intClockLast As Short
	Private intScheduleLast As Short
	''' <summary>
	''' Schedule name most recently switched to by a Change Schedule event in automatic mode.
	''' </summary>
	Private strScheduleLast As String
	''' <summary>
	''' Schedule whose records are replayed; in automatic mode CheckTask changes it on each Change
	''' Schedule event.
	''' </summary>
	Private strCurrentSchedule As String
    ''' <summary>
    ''' Screen copy of the form made by CaptureScreen and drawn by printDocument1_PrintPage.
    ''' </summary>
    Private memoryImage As Bitmap

    ''' <summary>
    ''' Only flags the stop; the review loop notices it at its next minute, once DoEvents has let
    ''' this click run.
    ''' </summary>
    Private Sub cmdAbort_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAbort.Click
        blnRun = False
    End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub

    Private Sub cmdReview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReview.Click
        Dim intCtr As Short
        Dim intDays As Short
        Dim strPhrase As String
        Dim datETime As Date

        ' Each run starts from the same assumed state: wave idle, relay off, system enabled, no
        ' previous events.
        intWaveTimer = 0
        blnRelayOn = False
        blnRelayTimed = False
        blnSystemOn = True
        blnTimeSync = False
        blnClockPulse = False
        intWaveLast = 0
        intRelayLast = 0
        intSystemLast = 0
        intSyncLast = 0
        intClockLast = 0
        intScheduleLast = 0
        strScheduleLast = ""


        ' Empties the list of missing wave files, so each missing file is warned about once per
        ' run.
        For intCtr = 0 To 99
            strBadWaves(intCtr) = ""
        Next intCtr

        Me.lstConflicts.Items.Clear()
        If intRecCount = 0 Then
            Me.lblStatus.Text = "Error!"
            MsgBox("No Records!")
            Exit Sub
        End If
        If Me.cmbSchedules.Text = "" Then
            Me.lblStatus.Text = "Error!"
            MsgBox("Must select a schedule!")
            Exit Sub
        End If

        ' In automatic mode, replay begins with the first stored schedule and then follows Change
        ' Schedule events.
        If Me.cmbSchedules.Text = "Automatically Switch Schedules" Then
            strCurrentSchedule = strSchedules(0)
        Else
            strCurrentSchedule = Me.cmbSchedules.Text
        End If

        ClearYellow()
        blnRun = True
        ' Only Abort stays usable while the loop runs; each exit path below turns the buttons
        ' back.
        Me.cmdReview.Enabled = False
        Me.cmdClose.Enabled = False
        Me.cmdAbort.Enabled = True
        Me.lblStatus.Text = "Checking events - - -"

        ' In manual mode, the start moves back to the earliest start date (field 3) among the
        ' chosen schedule's records; in automatic mode it is today.
        datOldest = Now.Date
        If Me.cmbSchedules.Text <> "Automatically Switch Schedules" Then
            For intCtr = 0 To intRecCount - 1
                strPhrase = GetData(strRecords(intCtr), 1)
                If strPhrase = strCurrentSchedule Then
                    strPhrase = GetData(strRecords(intCtr), 3)
                    If strPhrase <> "" Then
                        datETime = Date.ParseExact(strPhrase, "M/d/yyyy", MyCulture)
                        If datETime < datOldest Then datOldest = datETime
                    End If
                End If
            Next intCtr
        End If

        ' The end is the latest stop date (field 4) of the chosen schedule, plus wild-card records
        ' in automatic mode, and is never earlier than today.
        datNewest = Now.Date
        For intCtr = 0 To intRecCount - 1
            strPhrase = GetData(strRecords(intCtr), 1)
            If strPhrase = strCurrentSchedule Then
                strPhrase = GetData(strRecords(intCtr), 4)
                If strPhrase <> "" Then
                    datETime = Date.ParseExact(strPhrase, "M/d/yyyy", MyCulture)
                    If datETime > datNewest Then datNewest = datETime
                End If
            ElseIf strPhrase = "255-wild card" And Me.cmbSchedules.Text = "Automatically Switch Schedules" Then
                strPhrase = GetData(strRecords(intCtr), 4)
                If strPhrase <> "" Then
                    datETime = Date.ParseExact(strPhrase, "M/d/yyyy", MyCulture)
                    If datETime > datNewest Then datNewest = datETime
                End If
            End If
        Next intCtr
        ' Automatic mode adds eight more days past the latest stop date.
        If Me.cmbSchedules.Text = "Automatically Switch Schedules" Then datNewest = Date.FromOADate(datNewest.ToOADate() + 8)
        ' A span under seven days is stretched to eight days from the start, so every weekday is
        ' replayed; for example, start and end both today give a difference of 0, and the end
        ' becomes today plus 8.
        If Date.FromOADate(datNewest.ToOADate - datOldest.ToOADate) < Date.FromOADate(7) Then datNewest = Date.FromOADate(datOldest.ToOADate + 8)
        datTime = Date.ParseExact("12:00 AM", "h:mm tt", MyCulture)

        datETime = Date.ParseExact("11/15/2009", "M/d/yyyy", MyCulture) 'Sunday
        ' The days from that Sunday to the start, taken mod 7, give the weekday: 10 days after
        ' gives 3, Wed; 3 days before gives -3, which the next step turns into 4, Thu.
        intDays = datOldest.ToOADate - datETime.ToOADate
        intDays = intDays Mod 7
        If intDays < 0 Then intDays = intDays + 7
        Select Case intDays
            Case 0  'sun
                intDOW = DOW.Sun
            Case 1  'mon
                intDOW = DOW.Mon
            Case 2  'tue
                intDOW = DOW.Tue
            Case 3  'wed
                intDOW = DOW.Wed
            Case 4  'thu
                intDOW = DOW.Thu
            Case 5  'fri
                intDOW = DOW.Fri
            Case 6  'sat
                intDOW = DOW.Sat
        End Select


        ' One pass per simulated minute, so 1440 passes make a day; the loop ends when the day
        ' reaches datNewest.
        Do While datOldest <> datNewest
            ' Lets Abort clicks and repaints be handled during the long run.
            System.Windows.Forms.Application.DoEvents()
            If blnRun = False Then
                Me.lblStatus.Text = "Search stopped!  " & datOldest
                Me.cmdReview.Enabled = True
                Me.cmdClose.Enabled = True
                Me.cmdAbort.Enabled = False
                Exit Sub
            End If

            For intCtr = 0 To intRecCount - 1
                strPhrase = GetData(strRecords(intCtr), 1)
                ' A record takes part if it belongs to the current schedule or, in automatic mode
                ' only, if it is a wild-card record.
                If strPhrase = strCurrentSchedule Or (strPhrase = "255-wild card" And Me.cmbSchedules.Text = "Automatically Switch Schedules") Then
                    strPhrase = GetData(strRecords(intCtr), 6)
                    ' Only records whose time field matches this minute's text form are due now.
                    If strPhrase = datTime.ToString("h:mm tt", MyCulture) Then
                        If datTime = Date.ParseExact("12:01 AM", "h:mm tt", MyCulture) Then 'for debugging
                            intCtr = intCtr
                        End If
                        strPhrase = GetData(strRecords(intCtr), 3)
                        ' With a start date, the day must lie from the start up to the day before
                        ' the stop; without one, only the day mask applies.
                        If strPhrase <> "" Then   'date stamp first begins
                            If datOldest >= Date.ParseExact(strPhrase, "M/d/yyyy", MyCulture) Then 'if date seems ok then does the stamp end that date
                                strPhrase = GetData(strRecords(intCtr), 4)
                                If strPhrase <> "" Then 'date stamp does end
                                    ' The stop date is exclusive: the event is not run on that
                                    ' day.
                                    If datOldest < Date.ParseExact(strPhrase, "M/d/yyyy", MyCulture) Then
                                        strPhrase = GetData(strRecords(intCtr), 5) 'days of the week
                                        'CHECK DAY OF THE WEEK
                                        intDays = Val(strPhrase)
                                        ' Field 5 is read as a number of day flags; a non-zero And
                                        ' with intDOW means the event runs today.
                                        If (intDays And intDOW) Then
                                            strPhrase = CheckTask(intCtr)
                                            If strPhrase = "restart" Then
                                                ' A schedule change ends this minute's scan, because
                                                ' 1001 puts the counter past the loop bound when
                                                ' there are at most 1001 records; replay then goes
                                                ' on at the next minute under the new schedule.
                                                intCtr = 1001
                                            ElseIf strPhrase <> "" Then
                                                Me.lstConflicts.Items.Add(strPhrase)
                                            End If
                                        End If
                                    ElseIf datOldest = Date.ParseExact(strPhrase, "M/d/yyyy", MyCulture) Then 'this day has the schedule change, so reset
                                        If Me.cmbSchedules.Text = "Automatically Switch Schedules" Then
                                            intScheduleLast = 0
                                            strScheduleLast = ""
                                        End If
                                    End If
                                Else
                                    ' A record with a start date but no stop date ends the whole
                                    ' run, since its range cannot be tested.
                                    strPhrase = "Event " & intCtr + 1 & " has no stop date!"
                                    MsgBox(strPhrase)
                                    Me.cmdReview.Enabled = True
                                    Me.cmdClose.Enabled = True
                                    Me.cmdAbort.Enabled = False
                                    Exit Sub
                                End If
                            End If
                        Else
                            ' With no start date, the event is checked on every matching weekday.
                            strPhrase = GetData(strRecords(intCtr), 5) 'days of the week
                            'CHECK DAY OF THE WEEK
                            intDays = Val(strPhrase)
                            If (intDays And intDOW) Then
                                strPhrase = CheckTask(intCtr)
                                If strPhrase = "restart" Then
                                    intCtr = 1001
                                ElseIf strPhrase <> "" Then
                                    Me.lstConflicts.Items.Add(strPhrase)
                                End If
                            End If
                        End If
                    End If
                End If
            Next intCtr

            ' At 11:59 PM the clock wraps to midnight and the next day starts; otherwise it moves
            ' on one minute.
            If datTime.ToString("h:mm tt", MyCulture) = "11:59 PM" Then
                datTime = Date.ParseExact("12:00 AM", "h:mm tt", MyCulture)
                datOldest = Date.FromOADate(datOldest.ToOADate + 1)
                ' The next day is taken as double the current day value, with Sat wrapping to Sun,
                ' so the mask test needs each day's DOW value to be twice the day before.
                If intDOW = DOW.Sat Then
                    intDOW = DOW.Sun
                Else
                    intDOW = intDOW * 2
                End If
                Me.lblStatus.Text = "Checking events - - - " & datOldest
            Else
                datTime = datTime.AddMinutes(1) 'minimum event length is now one minute, so it doesn't have to be tested twice in a row
            End If
            ' At the end of each minute, a playing wave counts down one minute, a timed relay goes
            ' off, and the time sync and clock pulse flags are cleared.
            If intWaveTimer <> 0 Then intWaveTimer = intWaveTimer - 1
            If blnRelayTimed = True Then
                blnRelayTimed = False
                blnRelayOn = False
            End If
            blnTimeSync = False
            blnClockPulse = False
        Loop

        ' The count is compared as text to choose singular or plural wording.
        strPhrase = Me.lstConflicts.Items.Count
        If strPhrase = "0" Then
            Me.lblStatus.Text = "Done!"
        ElseIf strPhrase = "1" Then
            Me.lblStatus.Text = "Done, " & strPhrase & " conflict found!"
        Else
            Me.lblStatus.Text = "Done, " & strPhrase & " conflicts found!"
        End If
        Me.cmdReview.Enabled = True
        Me.cmdClose.Enabled = True
        Me.cmdAbort.Enabled = False
        ' Added after the count is taken, so the status still reads Done.
        If Me.lstConflicts.Items.Count = 0 Then Me.lstConflicts.Items.Add("No conflicts found")

   End Sub

    ''' <summary>
    ''' Automatic mode is listed first and selected by default, followed by the non-empty names
    ''' among the 14 strSchedules entries.
    ''' </summary>
    Private Sub frmConflicts_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim intCtr As Short

        blnRun = False
        Me.cmbSchedules.Items.Add("Automatically Switch Schedules")
        For intCtr = 0 To 13
            If strSchedules(intCtr) <> "" Then
                Me.cmbSchedules.Items.Add(strSchedules(intCtr))
            End If
        Next intCtr
        Me.cmbSchedules.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Reuses the Close button handler.
    ''' </summary>
    Public Sub mnuFileClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileClose.Click
        cmdClose_Click(Me.cmdClose, New System.EventArgs())

    End Sub

    ''' <summary>
    ''' Index of the last list line printed on earlier pages of the current print job; -1 means the
    ''' next page starts at the top of the list.
    ''' </summary>
    Private LastLinePrinted As Integer = -1
    ''' <summary>
    ''' Prints a picture of the form: the screen copy is taken first, then one TimerScreenCapture
    ''' tick is awaited while messages are pumped, and then the print dialog opens.
    ''' </summary>
    Public Sub mnuFilePrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFilePrint.Click
        CaptureScreen()
        TimerScreenCapture.Enabled = True
        While TimerScreenCapture.Enabled
            Application.DoEvents()
        End While

        Dim pDialog As New System.Windows.Forms.PrintDialog
        pDialog.Document = PrintDocument1
        Dim result As DialogResult = pDialog.ShowDialog()

        ' Errors from printing show a message instead of ending the program.
        On Error GoTo Err_Renamed

        If result = DialogResult.OK Then
            PrintDocument1.Print()
        End If
        Exit Sub

Err_Renamed:
        MsgBox("Print Error!")
    End Sub


    Private Sub printDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Draws the saved screen copy at its own size at the page's top-left corner.
        e.Graphics.DrawImage(memoryImage, 0, 0)

    End Sub

    ''' <summary>
    ''' Copies the screen area under the form, at its location and full outer size, into
    ''' memoryImage, disposing of any earlier copy first.
    ''' </summary>
    Private Sub CaptureScreen()

        Dim myGraphics As Graphics = Me.CreateGraphics()
        Dim s As Size = Me.Size
        If memoryImage IsNot Nothing Then memoryImage.Dispose()
        memoryImage = New Bitmap(s.Width, s.Height, myGraphics)
        Dim memoryGraphics As Graphics = Graphics.FromImage(memoryImage)
        ' CopyFromScreen reads whatever is shown there, so anything covering the form is captured
        ' too.
        memoryGraphics.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, s)
        memoryGraphics.Dispose()
        myGraphics.Dispose()

    End Sub

    ''' <summary>
    ''' Prints the conflict list as text, with quarter-inch side margins and half-inch top and
    ''' bottom margins (hundredths of an inch).
    ''' </summary>
    Public Sub mnuFilePrintdata_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFilePrintdata.Click
        Dim pDialog As New System.Windows.Forms.PrintDialog
        pDialog.Document = PrintDocument2
        Dim result As DialogResult = pDialog.ShowDialog()

        On Error GoTo Err_Renamed

        If result = DialogResult.OK Then
            PrintDocument2.DefaultPageSettings.Margins = New Printing.Margins(25, 25, 50, 50)
            PrintDocument2.Print()
        End If
        Exit Sub

Err_Renamed:
        MsgBox("Print Error!")
    End Sub

    ''' <summary>
    ''' Runs once per page; LastLinePrinted carries the position from one page to the next.
    ''' </summary>
    Private Sub printDocument2_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        Dim intCtr As Short
        Dim fltLeft As Single
        Dim fltTop As Single
        Dim fltMore As Single
        Dim myfont As Font
        Dim s As String = String.Empty

        On Error GoTo Err_Renamed
        If Me.lstConflicts.Items.Count = 0 Then
            MsgBox("No Data!")
            Exit Sub
        End If

        fltLeft = e.MarginBounds.Left
        fltTop = e.MarginBounds.Top
        fltMore = fltTop
        myfont = New Font("Courier New", 10)
        s = String.Empty
        ' Lines that fit on this page, less one: for a height of 900 minus a top of 100 and a line
        ' height of 16, 800 / 16 - 1 gives 49.
        Dim numberOfLines As Integer = (e.MarginBounds.Height - fltMore) / myfont.GetHeight() - 1
        Dim lastLineToPrint As Integer
        ' With 49 lines per page and 100 items, page one prints 0 to 48 and page two prints 49 to
        ' 97; on page three 49 is not below 100 - 1 - 97 = 2, so it prints 98 and 99 and ends the
        ' job.
        If numberOfLines < Me.lstConflicts.Items.Count - 1 - LastLinePrinted Then
            lastLineToPrint = numberOfLines + LastLinePrinted
            e.HasMorePages = True
        Else
            lastLineToPrint = Me.lstConflicts.Items.Count - 1
            e.HasMorePages = False
        End If
        For intCtr = LastLinePrinted + 1 To lastLineToPrint
            ' Each line is preceded by a line break, so the text begins with an empty line.
            s &= vbCrLf & Me.lstConflicts.Items(intCtr).ToString()
        Next intCtr

        If e.HasMorePages Then
            LastLinePrinted = lastLineToPrint
        Else
            ' Reset to -1 after the last page so that a later print job starts at the top.
            LastLinePrinted = -1
        End If
        ' The whole page is drawn as one string in 10 point Courier New from the top-left margin.
        e.Graphics.DrawString(s, myfont, Brushes.Black, fltLeft, fltMore)
        Exit Sub
Err_Renamed:
        Me.lblStatus.Text = "Error!"

    End Sub


    ''' <summary>
    ''' Writes each list line as a text line to the chosen file, then, for an administrator, grants
    ''' the Users group modify rights on it.
    ''' </summary>
    Public Sub mnuFileSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSave.Click
        Dim strFilename As String
        Dim intCtr As Short

        If Me.lstConflicts.Items.Count = 0 Then
            MsgBox("No data!")
            Exit Sub
        End If
        Me.lblStatus.Text = "Saving file - - -"
        On Error GoTo Err_Renamed
        Me.dlgFileSaveSave.Filter = "Data Files (*.con)|*.con|All Files (*.*)|*.*"
        If Me.dlgFileSaveSave.ShowDialog() <> DialogResult.OK Then Exit Sub
        If Me.dlgFileSaveSave.FileName = "" Then Exit Sub
        strFilename = Me.dlgFileSaveSave.FileName
        Me.lblStatus.Text = Me.dlgFileSaveSave.FileName & " is saved"

        ' File number 1 is used for the whole write and is closed before the access rules change.
        FileOpen(1, strFilename, OpenMode.Output)
        For intCtr = 0 To Me.lstConflicts.Items.Count - 1
            PrintLine(1, Me.lstConflicts.Items.Item(intCtr).ToString)
        Next intCtr
        FileClose(1)
        Me.lblStatus.Text = "Done!"

        ' For an administrator, the Users group may also change the file; its own and inherited
        ' rules stay.
        ' Where ACLs cannot be set (Mono), the saved list stays "Done!".
        On Error Resume Next
        If IsAdmin And strFilePath <> "" Then
            Dim fi As New IO.FileInfo(strFilename)

            ' Reads the file's current rules, adds one Allow rule for the built-in Users group and
            ' writes the set back.
            Dim fs As System.Security.AccessControl.FileSecurity = fi.GetAccessControl()
            Dim id As New System.Security.Principal.SecurityIdentifier( _
                System.Security.Principal.WellKnownSidType.BuiltinUsersSid, Nothing)

            fs.AddAccessRule( _
                New System.Security.AccessControl.FileSystemAccessRule( _
                    id, System.Security.AccessControl.FileSystemRights.Modify, _
                    System.Security.AccessControl.AccessControlType.Allow))
            fs.SetAccessRuleProtection(False, True)
            fi.SetAccessControl(fs)
        End If

        Exit Sub
Err_Renamed:
        Me.lblStatus.Text = "File error!"
    End Sub

    ''' <summary>
    ''' Setting TopMost on and then off brings the About form to the front without keeping it above
    ''' other windows.
    ''' </summary>
    Public Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
        frmAbout.Show()

        frmAbout.TopMost = True
        frmAbout.TopMost = False
    End Sub

    Public Sub mnuHelpHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpHelp.Click
        On Error GoTo Err_Renamed
        ' Opens the document in the program's folder with its associated application; a missing
        ' file or viewer gives a message instead.
        Process.Start(My.Application.Info.DirectoryPath & "\help.pdf")
        Exit Sub
Err_Renamed:
        MsgBox("No Instructions Available!")
    End Sub


    ''' <summary>
    ''' Replays one record's task (field 7) against the simulated state. It returns a conflict or
    ''' warning line, "restart" after a schedule change, or an empty string when nothing is wrong.
    ''' </summary>
    Private Function CheckTask(ByVal intSel As Short) As String
        Dim intFlag As Short
        Dim intFreq As Integer
        Dim intSpeed As Integer
        Dim intRate As Integer
        Dim intMin As Integer
        Dim sngMin As Single
        CheckTask = ""
        Dim strTask As String = GetData(strRecords(intSel), 7)

        If InStr(1, strTask, ".wav") <> 0 Then 'just to cut down on clock pulse waves
            ' On a match among the 14 strWaveFiles entries, intFlag is set to 100 and Next makes
            ' it 101; otherwise the loop ends at 14, so a value below 100 means not found.
            For intFlag = 0 To 13
                If strTask = GetData(strWaveFiles(intFlag), 1) Then intFlag = 100
            Next intFlag
            If intFlag < 100 Then
                ' The same check against the 100 strBadWaves slots: found ends at 102 and not
                ' found at 100, so a missing wave is warned about only the first time.
                For intFlag = 0 To 99
                    If strBadWaves(intFlag) = strTask Then intFlag = 101
                Next intFlag
                If intFlag < 101 Then
                    intFlag = 0
                    ' Finds the first empty slot in which to remember this wave.
                    Do Until strBadWaves(intFlag) = ""
                        intFlag = intFlag + 1
                        System.Windows.Forms.Application.DoEvents()
                    Loop
                    strBadWaves(intFlag) = strTask
                    CheckTask = "Warning: wave file not in the system - " & strTask
                    SetYellow(0, intSel + 1)
                End If
            End If
            ' A wave started in an earlier minute is still counting down, so the two overlap.
            If intWaveTimer <> 0 Then
                CheckTask = "Conflict: wave file already on, Event " & intWaveLast & " and Event " & intSel + 1 & "    " & ShowDOW(intDOW) & "    " & datOldest & "    " & datTime
                SetYellow(intWaveLast, intSel + 1)
            End If
            ' The countdown comes from fields 3 and 5 of the matching entry, rounded up to whole
            ' minutes: for 1440000 and 8000, half of 1440000 is 720000, divided by 8000 gives 90,
            ' and 90 / 60 = 1.5 becomes 2.
            For intFlag = 0 To 13
                If strTask = GetData(strWaveFiles(intFlag), 1) Then
                    strTask = GetData(strWaveFiles(intFlag), 3)
                    intFreq = Val(strTask)
                    intFreq = intFreq \ 2
                    strTask = GetData(strWaveFiles(intFlag), 5)
                    intSpeed = Val(strTask)
                    intRate = intFreq \ intSpeed
                    sngMin = intRate / 60
                    intMin = intRate \ 60
                    If intMin <> sngMin Then
                        intWaveTimer = intMin + 1
                    Else
                        intWaveTimer = intMin
                    End If
                    intWaveLast = intSel + 1
                    Exit For
                End If
            Next intFlag
        Else
            ' Each non-wave task compares the requested state with the one set by the previous
            ' event of the same kind, and updates the state and the last event number even when it
            ' conflicts.
            Select Case strTask
                Case "System Enable"
                    ' The system starts enabled, so an enable before any disable is reported
                    ' against start up.
                    If blnSystemOn = True Then
                        If intSystemLast = 0 Then
                            CheckTask = "Conflict: system already enabled, Start up and Event " & intSel + 1 & "    " & ShowDOW(intDOW) & "    " & datOldest & "    " & datTime
                        Else
                            CheckTask = "Conflict: system already enabled, Event " & intSystemLast & " and Event " & intSel + 1 & "    " & ShowDOW(intDOW) & "    " & datOldest & "    " & datTime
                        End If
                        ' When intSystemLast is 0, SetYellow marks only this event's row.
                        SetYellow(intSystemLast, intSel + 1)
                    End If
                    blnSystemOn = True
                    intSystemLast = intSel + 1
                Case "System Disable"
                    If blnSystemOn = False Then
                        CheckTask = "Conflict: system already disabled, Event " & intSystemLast & " and Event " & intSel + 1 & "    " & ShowDOW(intDOW) & "    " & datOldest & "    " & datTime
                        SetYellow(intSystemLast, intSel + 1)
                    End If
                    blnSystemOn = False
                    intSystemLast = intSel + 1
                Case "Aux Relay On"
                    If blnRelayOn = True Then
                        CheckTask = "Conflict: auxiliary relay already on, Event " & intRelayLast & " and Event " & intSel + 1 & "    " & ShowDOW(intDOW) & "    " & datOldest & "    " & datTime
                        SetYellow(intRelayLast, intSel + 1)
                    End If
                    blnRelayOn = True
                    intRelayLast = intSel + 1
                Case "Aux Relay Off"
                    ' The relay starts off, so an off before any on is reported against start up.
                    If blnRelayOn = False Then
                        If intRelayLast = 0 Then
                            CheckTask = "Conflict: auxiliary relay already off, Start up and Event " & intSel + 1 & "    " & ShowDOW(intDOW) & "    " & datOldest & "    " & datTime
                        Else
                            CheckTask = "Conflict: auxiliary relay already off, Event " & intRelayLast & " and Event " & intSel + 1 & "    " & ShowDOW(intDOW) & "    " & datOldest & "    " & datTime
                        End If
                        SetYellow(intRelayLast, intSel + 1)
                    End If
                    blnRelayOn = False
                    intRelayLast = intSel + 1
                Case "Timed Aux Relay"
                    ' A timed relay conflicts with a relay left on in the same way as a plain on;
                    ' the main loop turns it off one minute later.
                    If blnRelayOn = True Then
                        CheckTask = "Conflict: auxiliary relay already on, Event " & intRelayLast & " and Event " & intSel + 1 & "    " & ShowDOW(intDOW) & "    " & datOldest & "    " & datTime
                        SetYellow(intRelayLast, intSel + 1)
                    End If
                    blnRelayOn = True
                    blnRelayTimed = True
                    intRelayLast = intSel + 1
                Case "Time Sync"
                    If blnTimeSync = True Then
                        CheckTask = "Conflict: time sync already on, Event " & intSyncLast & " and Event " & intSel + 1 & "    " & ShowDOW(intDOW) & "    " & datOldest & "    " & datTime
                        SetYellow(intSyncLast, intSel + 1)
                    End If
                    blnTimeSync = True
                    intSyncLast = intSel + 1
                Case "Change Schedule"
                    ' Schedule changes are followed only in automatic mode; in manual mode they
                    ' give no message.
                    If Me.cmbSchedules.Text = "Automatically Switch Schedules" Then
                        If intSel <> intScheduleLast - 1 Then 'don't test if the task hasn't been restarted or overridden by a manual schedule change
                            ' Field 2 names the schedule to switch to; the main loop stops this
                            ' minute's scan when it sees the restart result.
                            strTask = GetData(strRecords(intSel), 2)
                            strCurrentSchedule = strTask
                            CheckTask = "restart" ' to indicate to restart searching from the beginning to veify that there is no errors with changing schedules in the middle of a string of tasks
                            ' Switching to the schedule last switched to is reported, and that
                            ' earlier event stays the reference.
                            If strScheduleLast = strCurrentSchedule Then
                                CheckTask = "Conflict: schedule already on, Event " & intScheduleLast & " and Event " & intSel + 1 & "    " & ShowDOW(intDOW) & "    " & datOldest & "    " & datTime
                                SetYellow(intScheduleLast, intSel + 1)
                            Else
                                strScheduleLast = strCurrentSchedule
                                intScheduleLast = intSel + 1
                            End If
                        End If
                    End If
                Case Else
                    ' Any other task text is listed as invalid, without highlighting.
                    CheckTask = "Event " & intSel + 1 & ": invalid task"
            End Select
        End If

    End Function

    ''' <summary>
    ''' Turns a day value into its three-letter name for the messages; an unmatched value gives Mon.
    ''' </summary>
    Private Function ShowDOW(ByVal intSel As Short) As String
        Select Case intSel
            Case DOW.Sun
                ShowDOW = "Sun"
            Case DOW.Mon
                ShowDOW = "Mon"
            Case DOW.Tue
                ShowDOW = "Tue"
            Case DOW.Wed
                ShowDOW = "Wed"
            Case DOW.Thu
                ShowDOW = "Thu"
            Case DOW.Fri
                ShowDOW = "Fri"
            Case DOW.Sat
                ShowDOW = "Sat"
            Case Else
                ShowDOW = "Mon"
        End Select
    End Function

    ''' <summary>
    ''' Highlights columns 1 to 16 of the grid rows for two event numbers on frmMain1, using each
    ''' event number directly as the row. A 0 skips that side, and a row whose column 2 is already
    ''' yellow is left alone.
    ''' </summary>
    Private Sub SetYellow(ByVal intA As Short, ByVal intB As Short)
        Dim intCtr As Short

        ' Drawing is paused while cells change, then turned back on with a refresh at the end.
        frmMain1.fgrData.Redraw = False
        If intA <> 0 Then
            frmMain1.fgrData.Row = intA
            frmMain1.fgrData.Col = 2
            If frmMain1.fgrData.CellBackColor <> System.Drawing.Color.Yellow Then
                For intCtr = 1 To 16
                    frmMain1.fgrData.Col = intCtr
                    frmMain1.fgrData.CellBackColor = System.Drawing.Color.Yellow
                Next intCtr
            End If
        End If
        If intB <> 0 Then
            frmMain1.fgrData.Row = intB
            frmMain1.fgrData.Col = 2
            If frmMain1.fgrData.CellBackColor <> System.Drawing.Color.Yellow Then
                frmMain1.fgrData.Col = 1
                For intCtr = 1 To 16
                    frmMain1.fgrData.Col = intCtr
                    frmMain1.fgrData.CellBackColor = System.Drawing.Color.Yellow
                Next intCtr
            End If
        End If

        frmMain1.fgrData.Redraw = True
        frmMain1.fgrData.Refresh()

    End Sub

    Public Sub mnuHelpTP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ProductManualToolStripMenuItem.Click
        On Error GoTo Err_Renamed
        ' Opens the product manual in the program's folder, or shows a message if it cannot.
        Process.Start(My.Application.Info.DirectoryPath & "\CTG-2A.pdf")
        Exit Sub
Err_Renamed:
        MsgBox("Product Manual Not Available!")
    End Sub


    ''' <summary>
    ''' Ends the wait loop in mnuFilePrint_Click at the first tick.
    ''' </summary>
    Private Sub TimerScreenCapture_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerScreenCapture.Tick
        TimerScreenCapture.Enabled = False
    End Sub
End Class
