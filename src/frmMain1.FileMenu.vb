' Drives the main form's grid, timers and File, Tools and Help menus for an in-memory schedule
' held in strRecords, with intRecCount records followed by an empty entry. A grid click records
' the marked rows, colours them and starts Timer2. fgrData_DblClick can set blnDoubleClick in the
' meantime, and the tick then opens either the event editor or the block editor. Import and Save
' As write the same file layout: a security line, an account line, a time base, four trigger
' lines, fourteen wave lines, then the records up to the first empty entry. Data printing pages
' through the records across PrintPage calls, carrying the position in LastLinePrinted.
Option Strict Off
Option Explicit On
Imports System.Threading

Imports System.Globalization

Partial Friend Class frmMain1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Raising TopMost and dropping it at once brings the setup form in front of this one without
    ''' pinning it above other windows.
    ''' </summary>
    Private Sub cmdTriggers_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTriggers.Click, mnuToolsSetuptriggers.Click
        frmSetupInputs.Show()
        frmSetupInputs.TopMost = True
        frmSetupInputs.TopMost = False
    End Sub
    ''' <summary>
    ''' Only sets the flag. The click handler clears it and starts Timer2, so this must arrive
    ''' within the timer's interval to change which editor opens.
    ''' </summary>
    Private Sub fgrData_DblClick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fgrData.DblClick
        blnDoubleClick = True
    End Sub
    ''' <summary>
    ''' Fires 500 ms after a click, so a double click has set blnDoubleClick by then. A double click
    ''' opens the event editor for the row (strEdit "new" or "edit"); a single click or a dragged
    ''' range opens the block editor for the marked rows. Both open fresh.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer2.Tick
        ' Disabled first so each click starting the timer yields exactly one tick.
        Timer2.Enabled = False
        If blnDoubleClick Then
            frmEvent.Close()
            frmEvent.Show()
        Else
            frmEditBlock.Close()
            frmEditBlock.Show()
        End If
    End Sub
    ''' <summary>
    ''' Loading disables the grid; this gives it back 2 s later.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        ' One-shot: the timer turns itself off, so the grid is re-enabled once for each time
        ' something enables the timer.
        Timer1.Enabled = False
        fgrData.Enabled = True
    End Sub
    ''' <summary>
    ''' Insertion sort of the records by CompareEvents; ties keep their order. The "" after the last
    ''' record stays where it is.
    ''' </summary>
    Private Sub mnuToolsSorttasks_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsSorttasks.Click
        Dim I, J As Short
        Dim strTemp As String

        For I = 1 To intRecCount - 1
            strTemp = strRecords(I)
            J = I - 1
            ' Records move up one slot while CompareEvents returns something other than
            ' strRecords(J). When it returns strRecords(J), or J drops below 0, the held record
            ' goes into slot J + 1.
            Do While J >= 0 AndAlso CompareEvents(strTemp, strRecords(J)) <> strRecords(J)
                strRecords(J + 1) = strRecords(J)
                J = J - 1
            Loop
            strRecords(J + 1) = strTemp
        Next I

        ' Redraw is off while the grid is rebuilt and resized, so it repaints once at the end
        ' instead of for every cell.
        fgrData.Redraw = False
        DisplayRecords()
        AutoFitFlexGrid()
        fgrData.Redraw = True
        fgrData.Refresh()
        ' The new order exists only in memory until a save writes it out.
        strSaved = "notsaved"
    End Sub
    Private Sub fgrData_ClickEvent(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles fgrData.ClickEvent

        Dim I As Short
        Dim intTemp As Short

        ' Set while the Save As dialog is open, so clicks that reach the grid then are dropped.
        If blnIgnoreClick = True Then Exit Sub
        ' Cleared before Timer2 starts; fgrData_DblClick can set it again before the tick decides
        ' which editor to open.
        blnDoubleClick = False
        ' Row and column 0 are the fixed headers. A click that starts or ends on them selects
        ' nothing.
        If fgrData.Row = 0 Then Exit Sub
        If fgrData.Col = 0 Then Exit Sub
        If fgrData.MouseRow = 0 Then Exit Sub
        If fgrData.MouseCol = 0 Then Exit Sub
        ' Row intRecCount + 1 is the blank row used to add a record. Rows below it are ignored.
        If fgrData.MouseRow > (intRecCount + 1) Then Exit Sub

        'capture the start and stop flex grid rows and columns
        intStartRow = fgrData.Row
        ' Row is where the selection began and MouseRow is where the mouse is now. A drag from row
        ' 5 up to row 2 gives 5 and 2, and the swap below turns that into 2..5.
        intStopRow = fgrData.MouseRow

        If intStopRow < intStartRow Then
            intTemp = intStartRow
            intStartRow = intStopRow
            intStopRow = intTemp
        End If

        If strFilePath = "" Then
            MsgBox("Must select a file or create a new one!")
            Exit Sub
        End If

        ' Checked only after the row range has been stored, so the stored range changes even when
        ' this exits.
        If blnSkip = True Then Exit Sub
        ResetColor()
        fgrData.Redraw = False
        ' When the top marked row lies past the last record, the click means add: the edit range
        ' becomes the single blank row after the records.
        If intStartRow > intRecCount Then
            strEdit = "new"
            fgrData.Row = intRecCount + 1
            intLastRowChanged = fgrData.Row
            intLastRowChangedEnd = intLastRowChanged
        Else
            strEdit = "edit"
            intLastRowChanged = intStartRow
            intLastRowChangedEnd = intStopRow
        End If

        ' Column 1 keeps its colour if it is already red. Columns 2 to 16 are always set to the
        ' highlight colour for every marked row.
        For I = intStartRow To intStopRow
            fgrData.Row = I
            fgrData.Col = 1

            If fgrData.CellBackColor = System.Drawing.Color.Red Then
                'don't change the color
            Else
                fgrData.CellBackColor = System.Drawing.ColorTranslator.FromOle(&H80FF80)
            End If

            For intTemp = 2 To 16
                fgrData.Col = intTemp
                fgrData.CellBackColor = System.Drawing.ColorTranslator.FromOle(&H80FF80)
            Next
        Next I

        ' The wait cursor and Loading text stay until the editor Timer2 opens changes them.
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        StatusBar1.Items(1).Text = "Loading - - -"
        Timer2.Enabled = True
        fgrData.Redraw = True
        fgrData.Refresh() 'To force the RED now

    End Sub

    Private Sub frmMain1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' Fixes the thread culture so number and date parsing and formatting do not depend on the
        ' machine's regional settings.
        System.Threading.Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        SaxComm = New FauxComm() 'assigns commid to class-(CTG2 only!)

        frmSignOn.Close()

        intRow = 0
        intCol = 0
        intRecCount = 0
        intMessageSelection = 0
        intLastRowChanged = 0
        intLastRowChangedEnd = 0
        strRecordCopy(0) = ""
        strSaved = "ok"
        strUploaded = "ok"
        blnSkipUnload = False
        blnIgnoreClick = False
        ' Separators are set on MyCulture only; the thread culture set above is untouched.
        MyCulture.DateTimeFormat.DateSeparator = "/"
        MyCulture.DateTimeFormat.TimeSeparator = ":"
        intResize = 2

        'setup flex grid
        fgrData.Redraw = False
        ' Column 0 is the fixed row-number column and columns 1 to 16 hold record data.
        fgrData.Cols = 17

        fgrData.ColWidth(0) = 550
        fgrData.ColWidth(1) = 2300
        fgrData.ColWidth(2) = 0  'wav file, stores the actual filename associated with the schedule
        fgrData.ColWidth(3) = 1035
        fgrData.ColWidth(4) = 350
        fgrData.ColWidth(5) = 1000
        fgrData.ColWidth(6) = 800
        fgrData.ColWidth(7) = 1000
        fgrData.ColWidth(8) = 430
        fgrData.ColWidth(9) = 430
        fgrData.ColWidth(10) = 430
        fgrData.ColWidth(11) = 430
        fgrData.ColWidth(12) = 430
        fgrData.ColWidth(13) = 430
        fgrData.ColWidth(14) = 430
        fgrData.ColWidth(15) = 1830
        fgrData.ColWidth(16) = 3500

        fgrData.ColAlignment(0) = 1
        fgrData.ColAlignment(1) = 1
        fgrData.ColAlignment(2) = 1
        fgrData.ColAlignment(3) = 1
        fgrData.ColAlignment(4) = 1
        fgrData.ColAlignment(5) = 1
        fgrData.ColAlignment(6) = 1
        fgrData.ColAlignment(7) = 1
        fgrData.ColAlignment(8) = 1
        fgrData.ColAlignment(9) = 1
        fgrData.ColAlignment(10) = 1
        fgrData.ColAlignment(11) = 1
        fgrData.ColAlignment(12) = 1
        fgrData.ColAlignment(13) = 1
        fgrData.ColAlignment(14) = 1
        fgrData.ColAlignment(15) = 1

        'Set up screen
        ClearDisplay()

        If bolReadOnly Then
            lblName.Text = strFilePath & " (File Read Only)"
        Else
            lblName.Text = strFilePath
        End If

        StatusBar1.Items(1).Text = "Connecting..."

        bolLoginCancelled = False 'used to let GetCTGData frm know that a cancel occured

        ' 256 × 2304 = 589,824 bytes.
        lngSlotSize = 256 * 2304       'USB fixed slot size in bytes
        ' Upper bound 5 gives six bytes, indices 0 to 5.
        ReDim byt64MACaddress(5)
        ' Load ends here with the status reading Connecting; further startup work is left to
        ' Timer6's handler.
        Timer6.Enabled = True



    End Sub
    Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        ' Exiting from the menu runs the same handler as the Exit button, so both paths behave
        ' alike.
        cmdExit_Click(cmdExit, New System.EventArgs())
    End Sub
    Public Sub mnuFileImport_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileImport.Click
        ' Any error from here on, including a failed write, jumps to ErrHandler, which closes file
        ' 2 and shows a message.
        On Error GoTo ErrHandler
        Dim strDirectory, strName, strTemp, strData As String
        Dim I, J As Short
        Dim intCol, intCount As Integer
        Dim arrData() As String

        ' Read-only display is turned off only for this open and restored right after.
        dlgFileOpen.ShowReadOnly = False 'allow file to be recorded
        OpenaFile()
        dlgFileOpen.ShowReadOnly = True

        strDirectory = strSystemPath & "\wavefiles\"

        ' Each of the four trigger paths not already under the wavefiles folder is moved there
        ' with the file name kept. For example, C:\old\a.wav with strSystemPath D:\app becomes
        ' D:\app\wavefiles\a.wav.
        For I = 0 To 3 'triggers
            If InStr(1, strTrigger(I), strDirectory) = 0 Then
                strTemp = GetData(strTrigger(I), 1) 'isolate the filename from the path
                strName = GetFileName(strTemp) 'isolate the filename from the path
                strName = strDirectory & strName 'add the new path
                UpdateTriggerField(I, 1, strName) 'update the filename to the new path
            End If
        Next

        ' Same rewrite for the fourteen wave entries, skipping empty ones.
        For I = 0 To 13 'waves
            If Not strWaveFiles(I) = "" Then
                If InStr(1, strWaveFiles(I), strDirectory) = 0 Then
                    strTemp = GetData(strWaveFiles(I), 1) 'isolate the filename from the path
                    strName = GetFileName(strTemp) 'isolate the filename from the path
                    strName = strDirectory & strName 'add the new path
                    UpdateWaveField(I, 1, strName) 'update the filename to the new path
                End If
            End If
        Next

        ' Only records containing .wav in any letter case are touched, and the path is taken from
        ' field 7.
        For I = 0 To intRecCount - 1 'schedules
            If InStr(LCase(strRecords(I)), ".wav") Then
                If InStr(1, strRecords(I), strDirectory) = 0 Then
                    strTemp = GetData(strRecords(I), 7) 'isolate the filename from the path
                    strName = GetFileName(strTemp) 'isolate the filename from the path
                    strName = strDirectory & strName 'add the new path
                    UpdateRecordField(I, 7, strName) 'update the filename to the new path
                End If
            End If
        Next

        ' The data file itself is also moved to strSystemPath under its own file name, and that is
        ' where it is written below.
        strName = GetFileName(strFilePath)
        strFilePath = strSystemPath & "\" & strName

        lblName.Text = dlgFileOpen.FileName
        StatusBar1.Items(1).Text = strName & " is saved"

        'Check if strACTnumber has 4 central boxes
        intCount = 0
        ' Counts tabs in the account line. Fewer than four means fields are missing, so a default
        ' NTP host and port 123 are appended as two more fields.
        For Each item In strACTnumber
            If item = vbTab Then
                intCount = intCount + 1
            End If
        Next
        'Check if box 3 has value tab, by checking the tab count. (NTP Server)
        If intCount < 4 Then
            strACTnumber = strACTnumber & vbTab & "0.viking.pool.ntp.org" & vbTab & "123"
        End If

        ' The line is rebuilt from fields 0 to 4 only, so it needs at least five fields here. Any
        ' fields after index 4 are dropped when it is rebuilt.
        arrData = strACTnumber.Split(vbTab) 'Post number, phone number, server, port
        intCount = 0
        'Check if there are too many decimal points. (NTP Server)
        If IsNumeric(arrData(2)) Then
            For Each item In arrData(2)
                If item = "." Then
                    intCount = intCount + 1
                    If intCount > 1 Then
                        strACTnumber = arrData(0) & vbTab & arrData(1) & vbTab & "0" & vbTab & arrData(3) & vbTab & arrData(4)
                    End If
                End If
            Next
        Else
            strACTnumber = arrData(0) & vbTab & arrData(1) & vbTab & "0" & vbTab & arrData(3) & vbTab & arrData(4)
        End If

        ' Layout: security line, account line, time base, four triggers, fourteen wave lines, then
        ' records. Readers of the file depend on this order.
        FileOpen(2, strFilePath, OpenMode.Output)
        ' The security code is written only in the form SecWrite returns.
        PrintLine(2, SecWrite(strSecurityCode))
        PrintLine(2, strACTnumber)
        PrintLine(2, strTimeBase)
        PrintLine(2, strTrigger(0))
        PrintLine(2, strTrigger(1))
        PrintLine(2, strTrigger(2))
        PrintLine(2, strTrigger(3))

        For I = 0 To 13
            PrintLine(2, strWaveFiles(I))

        Next I

        I = 0
        ' Stops at the first empty entry, so an empty string must follow the last record. DoEvents
        ' keeps the window responsive during long writes.
        Do Until strRecords(I) = ""
            Application.DoEvents()
            PrintLine(2, strRecords(I))
            I = I + 1
        Loop
        FileClose(2)

        strSaved = "saved"
        Exit Sub

ErrHandler:
        FileClose(2)
        MsgBox("File error!")
    End Sub
    Public Sub mnuFileNewfile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileNewfile.Click

        Dim I As Short

        ' Clears all fourteen skip slots before the new-file form appears.
        For I = 0 To 13
            strSkipSlot(I) = ""
        Next

        frmNew.Show()
        frmNew.TopMost = True
        frmNew.TopMost = False

        ' Show does not wait for frmNew to close, so this test sees the record count from before
        ' any new file is made.
        If intRecCount <> 0 Then
            cmdRun.Enabled = True
            Exit Sub
        End If
    End Sub
    Public Sub mnuFileOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileOpen.Click
        OpenaFile()
        ' Opening a file re-enables the grid even if loading had disabled it.
        fgrData.Enabled = True
    End Sub
    Public Sub mnuFilePrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFilePrint.Click
        'To capture screen for printing
        CaptureScreen()
        TimerScreenCapture.Enabled = True
        ' Busy-waits, pumping messages, until TimerScreenCapture.Enabled is turned off by other
        ' code. Printing only starts after that.
        While TimerScreenCapture.Enabled = True
            Application.DoEvents()
        End While
        Dim pd As PrintDialog = New PrintDialog()
        pd.PrinterSettings.DefaultPageSettings.Landscape = True
        PrintDocument1.DefaultPageSettings.Landscape = True
        pd.Document = PrintDocument1
        Dim result As DialogResult
        result = pd.ShowDialog()
        If result = Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If

    End Sub
    Private Sub printDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' The whole snapshot goes onto one page at the top-left corner. HasMorePages is never set,
        ' so the job is one page.
        e.Graphics.DrawImage(memoryImage, 0, 0)
    End Sub
    Private Sub CaptureScreen()
        ' code to capture current screen area and store in a memory image
        Dim myGraphics As System.Drawing.Graphics = Me.CreateGraphics()
        Dim s As Size = Me.Size

        ' The previous snapshot is disposed before being replaced, so repeated prints do not pile
        ' up bitmaps.
        If memoryImage IsNot Nothing Then memoryImage.Dispose()
        memoryImage = New Bitmap(s.Width, s.Height, myGraphics)
        Dim memoryGraphics As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(memoryImage)
        memoryGraphics.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, s)
        memoryGraphics.Dispose()
        myGraphics.Dispose()

    End Sub
    Public Sub mnuFilePrintdata_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFilePrintdata.Click
        Dim pd As PrintDialog = New PrintDialog()

        pd.PrinterSettings.DefaultPageSettings.Landscape = True
        PrintDocument2.DefaultPageSettings.Landscape = True
        pd.Document = PrintDocument2
        Dim result As DialogResult
        result = pd.ShowDialog()
        If result = Windows.Forms.DialogResult.OK Then
            ' Margins are in hundredths of an inch: none at the sides and half an inch at the top
            ' and bottom. They are applied only after the user confirms.
            PrintDocument2.DefaultPageSettings.Margins = New Printing.Margins(0, 0, 50, 50)
            PrintDocument2.Print()

        End If

    End Sub
    Private Sub printDocument2_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument2.PrintPage
        Dim intTemp As Short
        Dim strName As String
        Dim strTemp As String
        Dim strLine As String = String.Empty
        Dim intLength As Short
        Dim intLPadding As Integer
        Dim leftMargin As Single
        Dim topMargin As Single
        Dim yPos As Single
        Dim printFont As Font
        Dim lastLine As Integer
        Dim linesPerPage As Integer

        ' With no records this returns before drawing, so HasMorePages keeps its default of false
        ' and the job ends.
        If intRecCount = 0 Then MsgBox("No Data!") : Exit Sub

        leftMargin = e.MarginBounds.Left
        topMargin = e.MarginBounds.Top
        yPos = topMargin

        ' LastLinePrinted 0 marks the start of a job. The title prints only then, and -1 is stored
        ' so the first page starts at record 0.
        If LastLinePrinted = 0 Then
            printFont = New Font("Courier New", 12) 'Spacing is consistant with this font.
            'to format the Name, Date, and Time
            strTemp = lblName.Text & "     " & Now
            intLength = Len(strTemp)
            ' Centres the title in 75 monospaced columns. For example, a 35-character title gets
            ' (75 - 35) \ 2 = 20 leading spaces. A title of 75 or more characters is not padded.
            intLPadding = (75 - intLength) \ 2 '75 is horizontal width of the printing area
            If intLPadding > 0 Then
                strName = Space(intLPadding) & strTemp
            Else
                strName = strTemp
            End If

            strLine = strName & vbNewLine & vbNewLine

            e.Graphics.DrawString(strLine, printFont, Brushes.Black, leftMargin, yPos)

            yPos = yPos + printFont.GetHeight() * 2
            LastLinePrinted = -1
        End If

        'to format the column headings
        printFont = New Font("Courier New", 8, FontStyle.Underline)
        strName = "Event       Task             RlyTm  Vol    Start       Time      Stop      S M T W T F S            Schedule                    Notes       "
        strLine = strName
        e.Graphics.DrawString(strLine, printFont, Brushes.Black, leftMargin, yPos)

        yPos = yPos + printFont.GetHeight

        printFont = New Font("Courier New", 8)
        'Print the data
        strLine = String.Empty
        ' Lines that fit below the headings, minus one because every record is preceded by a
        ' newline.
        linesPerPage = (e.MarginBounds.Height - yPos) / printFont.GetHeight - 1 'how many lines
        ' Remaining records are intRecCount - 1 - LastLinePrinted. With 100 records and 60 lines
        ' per page, page 1 prints records 0..59 and page 2 prints 60..99.
        If linesPerPage < (intRecCount - 1 - LastLinePrinted) Then
            lastLine = linesPerPage + LastLinePrinted
            e.HasMorePages = True
        Else
            ' When the rest fits, this page prints through the last record and the job ends.
            lastLine = intRecCount - 1
            e.HasMorePages = False
        End If

        For intTemp = (LastLinePrinted + 1) To lastLine
            strTemp = FormatRecord(intTemp)
            strLine = strLine + vbNewLine + strTemp
        Next

        If e.HasMorePages = True Then
            LastLinePrinted = lastLine
        Else
            ' Reset to 0 so the next data print starts again with the title.
            LastLinePrinted = 0
        End If

        e.Graphics.DrawString(strLine, printFont, Brushes.Black, leftMargin, yPos)

    End Sub
    Private Function FormatRecord(ByVal intRec As Short) As String

        Dim intBinary As Integer
        Dim strActive As String
        Dim strTemp As String
        Dim strRecord As String
        Dim intTemp As Short
        Dim intLength As Short

        If intRec = 17 Then strRecord = ""
        ' The record number is intRec + 1 in a six-character cell: 5 becomes "   5  ", 12 becomes
        ' "  12  " and 123 becomes " 123  ".
        strRecord = CStr(intRec + 1) 'record number

        If Len(strRecord) = 1 Then
            strRecord = "   " & strRecord & "  "
        ElseIf Len(strRecord) = 2 Then
            strRecord = "  " & strRecord & "  "
        Else
            strRecord = " " & strRecord & "  "
        End If

        ' When field 7 contains .wav, it is reduced to the message name by GetFileName and then
        ' GetName, and padded to 24 characters.
        strTemp = GetData(strRecords(intRec), 7) 'wav file
        If InStr(1, strTemp, ".wav") Then
            strTemp = GetFileName(strTemp) 'isolate the filename from the path
            strTemp = GetName(strTemp)  'isolate the actual name of the message
        End If
        intTemp = Len(strTemp)
        strRecord = strRecord & strTemp & Space(24 - intTemp) 'pad the end with spaces

        strTemp = GetData(strRecords(intRec), 8) 'start date
        If strTemp = "" Then
            ' Blank fields get the full width of spaces so later columns stay aligned.
            strRecord = strRecord & Space(5)
        Else
            strRecord = strRecord & strTemp & Space(5 - Len(strTemp))  'pad the end
        End If

        strTemp = GetData(strRecords(intRec), 9) 'Start time
        If strTemp = "" Then
            strRecord = strRecord & Space(6)
        Else
            strRecord = strRecord & strTemp & Space(6 - Len(strTemp))  'pad the end
        End If

        strTemp = GetData(strRecords(intRec), 3) 'type
        If strTemp = "" Then
            strRecord = strRecord & Space(12)
        Else
            strRecord = strRecord & strTemp & Space(12 - Len(strTemp))  'pad the end
        End If


        strTemp = GetData(strRecords(intRec), 6) 'task
        strRecord = strRecord & strTemp & Space(10 - Len(strTemp))  'pad the end

        strTemp = GetData(strRecords(intRec), 4) 'rly
        If strTemp = "" Then
            strRecord = strRecord & Space(12)
        Else
            strRecord = strRecord & strTemp & Space(12 - Len(strTemp))  'pad the end
        End If


        ' Field 5 is a bit mask. Bits 1, 2, 4, 8, 16, 32 and 64 fill the seven day cells in the
        ' heading's S M T W T F S order, in two characters each. For example, 65 (1 + 64) gives "x
        ' " then ten spaces then "x ".
        strTemp = GetData(strRecords(intRec), 5) 'bit-mapped
        intBinary = Val(strTemp)

        If intBinary And 1 Then
            strActive = "x "
        Else
            strActive = "  "
        End If

        If intBinary And 2 Then
            strActive = strActive & "x "
        Else
            strActive = strActive & "  "
        End If


        If intBinary And 4 Then
            strActive = strActive & "x "
        Else
            strActive = strActive & "  "
        End If

        If intBinary And 8 Then
            strActive = strActive & "x "
        Else
            strActive = strActive & "  "
        End If


        If intBinary And 16 Then
            strActive = strActive & "x "
        Else
            strActive = strActive & "  "
        End If


        If intBinary And 32 Then
            strActive = strActive & "x "
        Else
            strActive = strActive & "  "
        End If


        If intBinary And 64 Then
            strActive = strActive & "x "
        Else
            strActive = strActive & "  "
        End If

        strRecord = strRecord & strActive

        strTemp = GetData(strRecords(intRec), 1) 'schedule 
        ' A schedule of 255-wild card is shown using field 2 instead.
        If strTemp = "255-wild card" Then
            strTemp = GetData(strRecords(intRec), 2)
        End If

        ' Shorter values are padded to 32 characters. Values of 30 or more characters are cut to
        ' 30 plus two spaces, so the block after the two leading spaces is 32 wide either way.
        If Len(strTemp) < 30 Then
            strRecord = strRecord & Space(2) & strTemp & Space(32 - Len(strTemp))  'pad the end
        Else
            strRecord = strRecord & Space(2) & strTemp.Substring(0, 30) & Space(2) 'truncate
        End If

        ' Notes go last and are not padded, so they cannot push any other column.
        strTemp = GetData(strRecords(intRec), 10)
        If Not strTemp = "" Then
            strRecord = strRecord & strTemp
        End If

        Return strRecord

    End Function
    Public Sub mnuFileSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSave.Click

        ' A file opened read-only is never written through Save. Save As clears the flag after a
        ' successful write.
        If bolReadOnly = True Then
            MsgBox("The dat file is read only.")
        Else
            SaveIt()
        End If

    End Sub
    Public Sub mnuFileSaveas_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSaveas.Click

        Dim I As Integer
        Dim dr As System.Windows.Forms.DialogResult

        'set common dialog defaults
        dlgFileOpen.Filter = "Data Files (*.dat)|*.dat|All Files (*.*)|*.*"
        dlgFileSave.Filter = "Data Files (*.dat)|*.dat|All Files (*.*)|*.*"
        If strFilePath <> "" Then
            dlgFileOpen.FileName = strFilePath
            dlgFileSave.FileName = strFilePath
        End If

        blnIgnoreClick = True 'so we won't take a click while in Common Dialog box
        dr = dlgFileSave.ShowDialog()
        ' The chosen name is copied to the open dialog, and the code below reads it from there.
        dlgFileOpen.FileName = dlgFileSave.FileName
        blnIgnoreClick = False

        If dlgFileOpen.FileName <> "" And dr <> Windows.Forms.DialogResult.Cancel Then

            ' Names over 36 characters are refused, which is 32 characters plus four for the
            ' extension.
            If Len(dlgFileOpen.SafeFileName) > 32 + 4 Then
                MsgBox("32 character maximum!")
                Exit Sub
            End If

            ' Only re-saving to the current path asks about overwriting here.
            If strFilePath = dlgFileOpen.FileName Then
                Select Case MsgBox(dlgFileOpen.FileName & " already exists, do want to overwrite?", MsgBoxStyle.YesNo)
                    Case MsgBoxResult.Yes
                    Case MsgBoxResult.No
                        Exit Sub
                End Select
            End If
            strFilePath = dlgFileOpen.FileName
            lblName.Text = dlgFileOpen.FileName
            StatusBar1.Items(1).Text = dlgFileOpen.SafeFileName & " is saved"

            Dim intCount As Integer = 0
            'Check if strACTnumber has 4 central boxes
            For Each item In strACTnumber
                If item = vbTab Then intCount = intCount + 1
            Next
            'Check if box 3 has value tab, by checking the tab count. (NTP Server)
            If intCount < 4 Then strACTnumber = strACTnumber & vbTab & "0.viking.pool.ntp.org" & vbTab & "123"

            ' Only UnauthorizedAccessException is caught here. Other errors from opening or
            ' writing pass to the caller.
            Try
                FileOpen(1, strFilePath, OpenMode.Output)
                PrintLine(1, SecWrite(strSecurityCode))
                PrintLine(1, strACTnumber)
                PrintLine(1, strTimeBase)
                PrintLine(1, strTrigger(0))
                PrintLine(1, strTrigger(1))
                PrintLine(1, strTrigger(2))
                PrintLine(1, strTrigger(3))

                For I = 0 To 13
                    PrintLine(1, strWaveFiles(I))
                Next I

                I = 0
                Do Until strRecords(I) = ""
                    Application.DoEvents()
                    PrintLine(1, strRecords(I))
                    I = I + 1
                Loop
                FileClose(1)
                strSaved = "saved"
                ' After a successful write the data counts as saved, and the file is no longer
                ' treated as read-only.
                bolReadOnly = False


                Dim file As System.IO.FileInfo

                Try
                    ' Only runs for an administrator. It adds one rule: the Users group may change
                    ' the file; its own and inherited rules stay. Any failure here is swallowed
                    ' and the save still counts as done.
                    If IsAdmin And Not strFilePath = "" Then

                        file = New System.IO.FileInfo(strFilePath)

                        Dim fSecurity As System.Security.AccessControl.FileSecurity =
                                        file.GetAccessControl()

                        Dim account As System.Security.Principal.SecurityIdentifier =
                                      New System.Security.Principal.SecurityIdentifier(
                                          System.Security.Principal.WellKnownSidType.BuiltinUsersSid, Nothing)

                        fSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(account,
                                                                                                       System.Security.AccessControl.FileSystemRights.Modify,
                                                                                                       System.Security.AccessControl.AccessControlType.Allow))
                        fSecurity.SetAccessRuleProtection(False, True)
                        file.SetAccessControl(fSecurity)
                    End If
                Catch
                End Try

            Catch ex As UnauthorizedAccessException
                MsgBox("Error: the file is read only!")
            End Try
        End If
    End Sub
    Public Sub mnuFileToolsChnagename_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileToolsChnagename.Click
        frmName.Show()
        frmName.TopMost = True
        frmName.TopMost = False
    End Sub
    Public Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
        frmAbout.Show()
        frmAbout.TopMost = True
        frmAbout.TopMost = False
    End Sub
    Public Sub mnuHelpHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpHelp.Click
        On Error GoTo ErrHandler
        ' Any failure to start the viewer, such as a missing file, ends in the message below.
        Process.Start(My.Application.Info.DirectoryPath & "\help.pdf")
        Exit Sub

ErrHandler:
        MsgBox("No Instructions Available!")

    End Sub
    Public Sub mnuHelpTP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpTP.Click
        On Error GoTo ErrHandler
        Process.Start(My.Application.Info.DirectoryPath & "\CTG-2A.pdf")
        Exit Sub

ErrHandler:
        MsgBox("Product Manual Not Available!")

    End Sub
    Public Sub mnuHelpViking_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpViking.Click
        ' Opens the web address with the system's default handler for it. There is no error
        ' handling, so a failure passes to the caller.
        Process.Start("http://www.devicemaker.example")

    End Sub
    Public Sub mnuToolsCheckconflicts_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsCheckconflicts.Click
        ' The menu item and the Conflicts button run the same check.
        cmdConflicts_Click(cmdConflicts, New System.EventArgs())
    End Sub

End Class
