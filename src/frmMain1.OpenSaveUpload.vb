' Saves the form's configuration to a line-based .dat text file, loads such a file back into
' shared form-level state, and sends the records and schedule table to a connected unit over the
' serial link. OpenaFile and SaveIt share one fixed line order: a security line, a tab-separated
' settings line, the time base, four trigger lines, fourteen wave-file lines, then one record per
' line. cmdSend_Click always calls SaveIt before it sends anything, and the string flags strSaved,
' strUploaded and strConnectStatus decide which prompts and controls appear. The timers act as
' one-shot deferrals because each Tick handler disables its timer first, and AllOff/AllOn bracket
' the upload.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.IO.Ports
Imports System.IO
Imports System.Security.AccessControl
Imports System.Security.Principal
Imports System.Threading
Imports System.Drawing.Imaging
Imports System.Net.Sockets
Imports System.Windows.Forms
Imports System.IO.Compression
Partial Friend Class frmMain1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One-shot: disabling the timer first makes it fire once. Setting TopMost to True and then
    ''' False brings the discovery form to the front without leaving it pinned above other windows.
    ''' </summary>
    Private Sub Timer3_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer3.Tick
        Timer3.Enabled = False
        frmDiscover.Show()
        frmDiscover.TopMost = True
        frmDiscover.TopMost = False
    End Sub

    ''' <summary>
    ''' Used only as a delay; see the wait loop in frmMain1_FormClosing.
    ''' </summary>
    Private Sub Timer4_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer4.Tick
        ' Clearing Enabled is what ends the wait loops in cmdSend_Click and frmMain1_FormClosing,
        ' which spin on Timer4.Enabled, so the delay lasts one Interval of this timer.
        Timer4.Enabled = False

    End Sub

    ''' <summary>
    ''' Second one-shot route to the discovery form, with the same bring-to-front trick as
    ''' Timer3_Tick.
    ''' </summary>
    Private Sub Timer5_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer5.Tick
        Timer5.Enabled = False
        frmDiscover.Show()
        frmDiscover.TopMost = True
        frmDiscover.TopMost = False
    End Sub

    ''' <summary>
    ''' Control state before any file is loaded: diagnostics and exit stay usable, the tools that
    ''' need loaded data are disabled, and the three top-level menus are shown.
    ''' </summary>
    Private Sub FirstOn()

        mnuToolsDiagnostics.Enabled = True
        cmdExit.Enabled = True
        mnuFileToolsChnagename.Enabled = False
        mnuToolsSetup.Enabled = False
        mnuToolsSetuptriggers.Enabled = False
        mnuToolsCheckconflicts.Enabled = False
        mnuToolsSorttasks.Enabled = False
        mnuToolsViewschedules.Enabled = False
        mnuFile.Visible = True
        mnuTools.Visible = True
        mnuHelp.Visible = True

    End Sub
    ''' <summary>
    ''' Re-enables the controls after a file loads or an upload ends. In "file" mode no unit is
    ''' connected, so send, receive and run stay disabled while every editing command is turned on.
    ''' </summary>
    Private Sub AllOn()
        If strConnectStatus = "file" Then
            cmdSend.Enabled = False
            cmdRecv.Enabled = False
            mnuToolsDiagnostics.Enabled = True
            cmdRun.Enabled = False
        Else
            cmdSend.Enabled = True
            cmdRecv.Enabled = True
            mnuToolsDiagnostics.Enabled = True
            cmdRun.Enabled = True
        End If
        mnuFileToolsChnagename.Enabled = True

        mnuToolsSetup.Enabled = True
        mnuToolsSetuptriggers.Enabled = True
        mnuToolsCheckconflicts.Enabled = True
        mnuToolsSorttasks.Enabled = True
        mnuToolsViewschedules.Enabled = True
        cmdAudio.Enabled = True
        cmdClock.Enabled = True
        cmdConflicts.Enabled = True
        cmdSave.Enabled = True
        cmdSchedule.Enabled = True
        cmdTriggers.Enabled = True
        cmdExit.Enabled = True
    End Sub

    ''' <summary>
    ''' Locks the controls during an upload, including cmdExit. Diagnostics stays enabled here, as
    ''' it does in FirstOn and AllOn.
    ''' </summary>
    Private Sub AllOff()
        cmdAudio.Enabled = False
        cmdSend.Enabled = False
        cmdRecv.Enabled = False
        mnuToolsDiagnostics.Enabled = True
        cmdRun.Enabled = False
        cmdClock.Enabled = False
        cmdConflicts.Enabled = False
        cmdSave.Enabled = False
        cmdSchedule.Enabled = False
        cmdTriggers.Enabled = False
        cmdExit.Enabled = False
        mnuFileToolsChnagename.Enabled = False
        mnuToolsSetup.Enabled = False
        mnuToolsSetuptriggers.Enabled = False
        mnuToolsCheckconflicts.Enabled = False
        mnuToolsSorttasks.Enabled = False
        mnuToolsViewschedules.Enabled = False
    End Sub

    ''' <summary>
    ''' Writes the shared fields in the order OpenaFile reads them. Any error in the writing part
    ''' jumps to ErrorHandler, which closes channel 1 and leaves strSaved and strUploaded unchanged.
    ''' </summary>
    Private Sub SaveIt()
        On Error GoTo ErrorHandler
        Dim intCount As Short, strSpace As String, intSpaceCount As Integer

        ' An empty strFilePath means no file has been created or opened yet, so the Else branch
        ' writes nothing.
        If strFilePath <> "" Then
            intSpaceCount = 0
            ' Counts tabs in the settings line. With fewer than four, a default time-server host
            ' and port 123 are appended as two more fields; for example, "a<tab>b<tab>c" (2 tabs)
            ' becomes 4 tabs and 5 fields. OpenaFile applies the same padding.
            For Each strSpace In strACTnumber
                If strSpace = vbTab Then intSpaceCount = intSpaceCount + 1
            Next
            If intSpaceCount < 4 Then
                strACTnumber = strACTnumber & vbTab & "0.viking.pool.ntp.org" & vbTab & "123"
            End If
            ' OpenMode.Output replaces any existing contents of the file.
            FileOpen(1, strFilePath, OpenMode.Output)
            PrintLine(1, SecWrite(strSecurityCode))
            PrintLine(1, strACTnumber)
            PrintLine(1, strTimeBase)
            PrintLine(1, strTrigger(0))
            PrintLine(1, strTrigger(1))
            PrintLine(1, strTrigger(2))
            PrintLine(1, strTrigger(3))
            ' Exactly fourteen wave-file lines, indices 0 to 13, which matches the fixed read loop
            ' in OpenaFile.
            For intCount = 0 To 13
                PrintLine(1, strWaveFiles(intCount))
            Next
            intCount = 0
            ' Writing stops at the first empty entry, so strRecords must hold an empty string
            ' after the last record; OpenaFile sets that terminator after loading. DoEvents keeps
            ' the window responsive on long lists.
            Do While strRecords(intCount) <> ""
                System.Windows.Forms.Application.DoEvents()
                PrintLine(1, strRecords(intCount))
                intCount = intCount + 1
            Loop
            FileClose(1)
            System.Windows.Forms.Application.DoEvents()
            ' This lets the Users group change the file; its own and inherited rules stay. The file
            ' is written already: where
            ' ACLs cannot be set (Mono), the save still counts, as in Save As.
            On Error Resume Next
            If IsAdmin And strFilePath <> "" Then
                'Grant the Users group modify rights to allow saves
                Dim FileInfoObj = New FileInfo(strFilePath)
                Dim FileSecurity = FileInfoObj.GetAccessControl()
                ' The Users group is named by its well-known SID, not by its display name, so the
                ' lookup does not depend on the Windows language.
                Dim SecurityIdentifier = New SecurityIdentifier(WellKnownSidType.BuiltinUsersSid, Nothing)
                FileSecurity.AddAccessRule(New FileSystemAccessRule(SecurityIdentifier, FileSystemRights.Modify, AccessControlType.Allow))
                FileSecurity.SetAccessRuleProtection(False, True)
                FileInfoObj.SetAccessControl(FileSecurity)
            End If
        Else
            ' Nothing is written and the saved/uploaded flags stay as they were.
            MsgBox("Must create a new file or open an existing file!")
            'Don't hav an open file to save to!
            StatusBar1.Items(1).Text = "File error!"
            Exit Sub
        End If
        ' Reached only after a successful write. The file now differs from what the unit holds,
        ' and strSaved lets the close and network-settings prompts skip their data-loss warning.
        strUploaded = "notuploaded"
        StatusBar1.Items(1).Text = "File """ & strShortFileName & """ is saved"
        strSaved = "saved"

        Exit Sub
ErrorHandler:
        FileClose(1)
        StatusBar1.Items(1).Text = "File error"
    End Sub

    ''' <summary>
    ''' Sends one six-byte frame for each of the 15 schedule slots and stops at the first wrong
    ''' reply. It returns an error message on failure or "" on success; cmdSend_Click calls it only
    ''' after the records were accepted.
    ''' </summary>
    Private Function SendSchedules() As String
        Dim intSchNumber As Integer, intOffset As Integer
        Dim intChecksum As Integer, intCount As Integer
        LoadSchedules()
        ' Slot 0 uses offset 119, and each later slot adds one, up to 133 for slot 14.
        intOffset = 119
        For intCount = 0 To 14
            ' A slot with data is sent as its 1-based number; an empty slot is sent as 0.
            If strSchedules(intCount) <> "" Then intSchNumber = intCount + 1 Else intSchNumber = 0
            ' The checksum makes the frame's bytes sum to a multiple of 256. Example: slot 0 in
            ' use gives 170+1=171, +119 is 290 mod 256 = 34, +13 = 47, so the checksum is 256-47 =
            ' 209; then 170+0+1+119+209+13 = 512.
            intChecksum = 170 + intSchNumber
            intChecksum = (intChecksum + intOffset) Mod 256
            intChecksum = (intChecksum + 13) Mod 256
            ' The outer Mod turns 256 into 0 when the other bytes already sum to a multiple of
            ' 256.
            intChecksum = (256 - intChecksum) Mod 256
            SaxComm.OutputArray = New Byte() {170, 0, intSchNumber, intOffset, intChecksum, 13}
            SaxComm.InputLen = 2
            ' The reply is read as two characters with a 2000 timeout setting and must be "S"
            ' followed by a carriage return.
            SaxComm.InTimeOut = 2000
            strData = SaxComm.Input
            If strData <> "S" & vbCr Then Return "ERROR on Schedule send"
            intOffset = intOffset + 1
        Next
        Return ""

    End Function

    ''' <summary>
    ''' Upload: saves the file, then writes the events from external address 0, four 16-byte
    ''' records (RecordToRaw) per 64-byte block and an all-zero record after the last, as the
    ''' Download reads them, then the schedule table. With no file open, nothing is sent.
    ''' </summary>
    Private Sub cmdSend_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSend.Click
        Dim bytRaw As New List(Of Byte), intBlocks As Integer, intCount As Integer, strError As String = ""
        ' SaveIt shows its own message when no file is open; the path check below then leaves
        ' before any control is disabled or the unit is touched.
        SaveIt()
        If strFilePath = "" Then Exit Sub
        AllOff()
        MuxSet("main")
        ' Pumps messages until Timer4_Tick clears Enabled, which gives the link one timer interval
        ' to settle after MuxSet.
        Timer4.Enabled = True
        Do While Timer4.Enabled
            Application.DoEvents()
        Loop
        StatusBar1.Items(1).Text = "Sending Records - - -"
        For intCount = 0 To intRecCount - 1
            bytRaw.AddRange(RecordToRaw(strRecords(intCount)))
        Next
        ' There is always one more block than the full blocks the records fill. Example: 5 records
        ' are 80 bytes, 80\64+1 = 2 blocks, so 48 zero bytes are added. 4 records (64 bytes) also
        ' give 2 blocks, the second all zeros, and no records give a single zero block.
        intBlocks = bytRaw.Count \ 64 + 1
        ' New Byte(n) {} has upper bound n and length n+1, so this appends exactly intBlocks*64
        ' minus the current count in zero bytes.
        bytRaw.AddRange(New Byte(intBlocks * 64 - bytRaw.Count - 1) {})
        ' The opening exchange sends command 168 with the block count and needs "Q" and a carriage
        ' return back.
        If UnitAsk(Frame(168, intBlocks, 0, 0), 2) <> "Q" & vbCr Then strError = "ERROR on Next"
        For intCount = 0 To intBlocks - 1
            ' Each 64-byte slice is sent after a leading 172. Every block except the last must be
            ' answered "Q" and the last one "S"; with 2 blocks, block 0 expects "Q" and block 1
            ' expects "S". Once strError is set, AndAlso skips the remaining sends.
            If strError = "" AndAlso UnitAsk(Frame(New Byte() {172}.Concat(bytRaw.Skip(64 * intCount).Take(64)).ToArray()), 2) <> If(intCount < intBlocks - 1, "Q", "S") & vbCr Then strError = "ERROR on Data"
        Next
        ' The schedule table is sent only when every record block was accepted.
        If strError = "" Then strError = SendSchedules()
        If strError = "" Then
            strUploaded = "ok"
            StatusBar1.Items(1).Text = "CTG-2A is programmed!"
        Else
            StatusBar1.Items(1).Text = "Upload error!"
            MsgBox(strError)
        End If
        ' Runs after both success and error, so the controls locked by AllOff are always released.
        AllOn()
    End Sub

    ''' <summary>
    ''' Returns whichever of the two record strings should come first. It compares the number before
    ''' the dash in field 1, then in field 2 when the value is 127, then the M/d/yyyy date in field
    ''' 3, then the h:mm tt time in field 6. Fields 1 and 2 are expected to contain a dash after the
    ''' number.
    ''' </summary>
    Private Function CompareEvents(ByRef strOne As String, ByRef strTwo As String) As String
        Dim strData1 As String, strData2 As String, intOne As Short
        Dim intTwo As Short, intPos As Short, datDate1 As Date, datDate2 As Date
        Dim datTime1 As Date, datTime2 As Date

        strData1 = GetData(strOne, 1)
        ' InStr is 1-based, so its result minus one is the count of characters before the dash:
        ' "12-34" gives 3-1 = 2 and keeps "12".
        intPos = InStr(1, strData1, "-") - 1
        strData1 = VB.Left(strData1, intPos)
        intOne = CShort(Val(strData1))
        ' Values of 128 and above lose 128, so 135 compares as 7.
        If intOne > 127 Then intOne = intOne - 128
        strData2 = GetData(strTwo, 1)
        intPos = InStr(1, strData2, "-") - 1
        strData2 = VB.Left(strData2, intPos)
        intTwo = CShort(Val(strData2))
        If intTwo > 127 Then intTwo = intTwo - 128
        If intOne > intTwo Then
            ' When the larger value is 127, that record's field-2 number is compared with the
            ' other record's field-1 number. A tie goes to the record holding 127.
            If intOne = 127 Then
                strData1 = GetData(strOne, 2)
                intPos = InStr(1, strData1, "-") - 1
                strData1 = VB.Left(strData1, intPos)
                intOne = CShort(Val(strData1))
                If intOne > 127 Then intOne = intOne - 128
                If intOne <= intTwo Then
                    CompareEvents = strOne
                    Exit Function
                Else
                    CompareEvents = strTwo
                    Exit Function
                End If
            Else
                CompareEvents = strTwo
                Exit Function
            End If
        ElseIf intOne < intTwo Then
            If intTwo = 127 Then
                strData2 = GetData(strTwo, 2)
                intPos = InStr(1, strData2, "-") - 1
                strData2 = VB.Left(strData2, intPos)
                intTwo = CShort(Val(strData2))
                If intTwo > 127 Then intTwo = intTwo - 128
                If intTwo <= intOne Then
                    CompareEvents = strTwo
                    Exit Function
                Else
                    CompareEvents = strOne
                    Exit Function
                End If
            Else
                CompareEvents = strOne
                Exit Function
            End If
        Else
            ' Both values are 127, so the field-2 numbers decide, then the dates. Equal dates
            ' return strTwo.
            If intOne = 127 Then
                strData1 = GetData(strOne, 2)
                intPos = InStr(1, strData1, "-") - 1
                strData1 = VB.Left(strData1, intPos)
                intOne = CShort(Val(strData1))
                If intOne > 127 Then intOne = intOne - 128
                strData2 = GetData(strTwo, 2)
                intPos = InStr(1, strData2, "-") - 1
                strData2 = VB.Left(strData2, intPos)
                intTwo = CShort(Val(strData2))
                If intTwo > 127 Then intTwo = intTwo - 128
                If intOne > intTwo Then
                    CompareEvents = strTwo
                    Exit Function
                ElseIf intTwo > intOne Then
                    CompareEvents = strOne
                    Exit Function
                Else
                    strData1 = GetData(strOne, 3)
                    datDate1 = Date.ParseExact(strData1, "M/d/yyyy", MyCulture)
                    strData2 = GetData(strTwo, 3)
                    datDate2 = Date.ParseExact(strData2, "M/d/yyyy", MyCulture)
                    If datDate1 < datDate2 Then
                        CompareEvents = strOne
                        Exit Function
                    Else
                        CompareEvents = strTwo
                        Exit Function
                    End If
                End If
            Else
                ' Different non-127 values return early above, so this path is reached only when
                ' both field-1 values are equal and not 127. Here an empty date loses to a filled
                ' one.
                strData1 = GetData(strOne, 3)
                If strData1 <> "" Then
                    datDate1 = Date.ParseExact(strData1, "M/d/yyyy", MyCulture)
                    strData2 = GetData(strTwo, 3)
                    If strData2 <> "" Then
                        datDate2 = Date.ParseExact(strData2, "M/d/yyyy", MyCulture)
                        If datDate1 <> datDate2 Then
                            If datDate1 > datDate2 Then
                                CompareEvents = strTwo
                                Exit Function
                            Else
                                CompareEvents = strOne
                                Exit Function
                            End If
                        Else
                            ' Same date, so the times decide: "9:05 AM" comes before "1:00 PM".
                            ' Equal times return strTwo.
                            strData1 = GetData(strOne, 6)
                            datDate1 = Date.ParseExact(strData1, "h:mm tt", MyCulture)
                            strData2 = GetData(strTwo, 6)
                            datDate2 = Date.ParseExact(strData2, "h:mm tt", MyCulture)
                            If datDate1 < datDate2 Then
                                CompareEvents = strOne
                                Exit Function
                            Else
                                CompareEvents = strTwo
                                Exit Function
                            End If
                        End If
                    Else
                        CompareEvents = strOne
                        Exit Function
                    End If
                Else
                    ' The first record has no date. If the second has one, the second wins; if
                    ' neither has one, the times decide.
                    CompareEvents = strOne
                    strData2 = GetData(strTwo, 3)
                    If strData2 = "" Then
                        strData1 = GetData(strOne, 6)
                        datTime1 = Date.ParseExact(strData1, "h:mm tt", MyCulture)
                        strData2 = GetData(strTwo, 6)
                        datTime2 = Date.ParseExact(strData2, "h:mm tt", MyCulture)
                        If datTime1 < datTime2 Then
                            CompareEvents = strOne
                            Exit Function
                        Else
                            CompareEvents = strTwo
                            Exit Function
                        End If
                    Else
                        CompareEvents = strTwo
                        Exit Function
                    End If
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' One-shot that runs the audio button's handler as if it had been clicked.
    ''' </summary>
    Private Sub Timer7_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer7.Tick
        Timer7.Enabled = False
        cmdAudio_Click(cmdAudio, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Decides whether the window may close. It can warn about unsaved data, offer to start the
    ''' unit running, or warn about Off Mode. It sends a final 166 command when the port is open,
    ''' then closes the port and ends the process. The error handler only closes the port.
    ''' </summary>
    Private Sub frmMain1_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        On Error GoTo ErrorHandler
        ' With blnSkipUnload set there are no prompts: the port is closed and End terminates the
        ' application at once.
        If blnSkipUnload Then
            If SaxComm.PortOpen = True Then SaxComm.PortOpen = False
            End
        End If
        If strSaved = "notsaved" Then
            Select Case MsgBox("Entered data will be lost, continue?", MsgBoxStyle.YesNo)
                Case MsgBoxResult.Yes
                Case MsgBoxResult.No
                    eventArgs.Cancel = True
                    Exit Sub
            End Select
        End If
        If strConnectStatus = "connected" Then
            If intRecCount <> 0 Then
                Select Case MsgBox("               Do you want to start running?", MsgBoxStyle.YesNoCancel)

                    Case MsgBoxResult.Yes
                        ' The loop pumps messages until blnWait is cleared, which must happen in
                        ' code reached from cmdRun_Click. The close is then cancelled, so the
                        ' window stays open.
                        blnWait = True
                        cmdRun_Click(cmdRun, New System.EventArgs())
                        Do While blnWait
                            System.Windows.Forms.Application.DoEvents()
                        Loop
                        eventArgs.Cancel = True
                        Exit Sub
                    Case MsgBoxResult.No
                    ' Cancel keeps the window open; No falls through to the shutdown steps below.
                    Case MsgBoxResult.Cancel
                        eventArgs.Cancel = True
                        Exit Sub
                End Select
            Else
                Select Case MsgBox("Caution: Exiting now will place the unit in the Off Mode, continue?", MsgBoxStyle.YesNo)

                    Case MsgBoxResult.Yes
                    Case MsgBoxResult.No
                        ' Choosing No opens the file dialog instead and keeps the window open.
                        OpenaFile()
                        eventArgs.Cancel = True
                        Exit Sub
                End Select
            End If
            If SaxComm.PortOpen = True Then
                ' After MuxSet the same Timer4 delay used in cmdSend_Click runs, then command 166
                ' and a carriage return are sent with a two-character read.
                MuxSet("main")
                Timer4.Enabled = True
                Do While Timer4.Enabled
                    System.Windows.Forms.Application.DoEvents()
                Loop
                SaxComm.InputLen = 2
                SaxComm.InTimeOut = 2000
                SaxComm.OutputArray = New Byte() {166, 13}
                strData = SaxComm.Input
            End If
        End If
        If SaxComm.PortOpen = True Then SaxComm.PortOpen = False
        End
        Exit Sub
ErrorHandler:
        If SaxComm.PortOpen = True Then SaxComm.PortOpen = False
    End Sub

    ''' <summary>
    ''' Confirms discarding unsaved edits, lets the user pick a .dat file and reads it into the
    ''' shared fields in SaveIt's order. When connected it also checks wave files, redraws the grid
    ''' and may rename the unit after the file. blnIgnoreClick is set at the start, and each return
    ''' path enables TimerReenableClick.
    ''' </summary>
    Private Sub OpenaFile()

        Dim strString As String
        Dim strStr As String, intCount As Short, Results As System.Windows.Forms.DialogResult
        Dim strSpace As String
        blnIgnoreClick = True

        ' Agreeing to lose changes also clears the fourteen strSkipSlot entries.
        If strSaved = "notsaved" Then
            Select Case MsgBox("This action will lose any changes you have made, do you want to continue?", MsgBoxStyle.YesNo)
                Case MsgBoxResult.Yes
                    For intCount = 0 To 13
                        strSkipSlot(intCount) = ""
                    Next
                Case MsgBoxResult.No
                    TimerReenableClick.Enabled = True
                    Exit Sub
            End Select
        End If
        dlgFileOpen.InitialDirectory = strSystemPath
        dlgFileSave.InitialDirectory = strSystemPath
        ' The dialog starts on the unit name when connected, otherwise on the current file path.
        If strConnectStatus = "connected" Then
            dlgFileOpen.Filename = strUnitName
            dlgFileSave.Filename = strUnitName
        Else
            dlgFileOpen.Filename = strFilePath
            dlgFileSave.Filename = strFilePath
        End If

        dlgFileOpen.Filter = "Data Files (*.dat)|*.dat|All Files (*.*)|*.*"
        dlgFileSave.Filter = "Data Files (*.dat)|*.dat|All Files (*.*)|*.*"
        Results = dlgFileOpen.ShowDialog
        dlgFileSave.Filename = dlgFileOpen.Filename
        fgrData.Enabled = False

        ' Loading happens only when a name was chosen and the dialog was not cancelled.
        If dlgFileOpen.Filename <> "" And Results <> System.Windows.Forms.DialogResult.Cancel Then
            ' This looks for ".dat" anywhere in the full path, not only at the end.
            If InStr(1, dlgFileOpen.Filename, ".dat") = 0 Then
                MsgBox("Must select a .dat file")
                TimerReenableClick.Enabled = True
                Exit Sub
            End If
            fgrData.Enabled = False
            ' Clears entries 0 to 1000 so no old records remain past the new ones.
            For intCount = 0 To 1000
                strRecords(intCount) = ""
            Next
            bolReadOnly = dlgFileOpen.ReadOnlyChecked
            ClearDisplay()
            Cursor = System.Windows.Forms.Cursors.WaitCursor
            strFilePath = dlgFileOpen.Filename
            intRecCount = 0
            ' Uses channel 2, separate from SaveIt's channel 1.
            FileOpen(2, strFilePath, OpenMode.Input)
            strString = LineInput(2)
            strSecurityCode = SecRead(strString)
            strACTnumber = LineInput(2)
            Dim intSpaceCount As Integer
            intSpaceCount = 0
            ' Same tab padding as SaveIt, so a file written by an older layout gains the server
            ' and port fields.
            For Each strSpace In strACTnumber
                If strSpace = vbTab Then intSpaceCount = intSpaceCount + 1
            Next
            If intSpaceCount < 4 Then
                strACTnumber = strACTnumber & vbTab & "0.viking.pool.ntp.org" & vbTab & "123"
            End If
            ' Field 2 must be numeric with at most one decimal point; otherwise it is replaced by
            ' "0". For example, "abc" becomes "0". The rebuilt line keeps only fields 0 to 4.
            Dim strtemp() As String = strACTnumber.Split(VB.vbTab)
            intSpaceCount = 0
            If IsNumeric(strtemp(2)) = True Then
                For Each strSpace In strtemp(2)
                    If strSpace = "." Then
                        intSpaceCount = intSpaceCount + 1
                        If intSpaceCount > 1 Then
                            strACTnumber = strtemp(0) & vbTab & strtemp(1) & vbTab & "0" & vbTab & strtemp(3) & vbTab & strtemp(4)

                        End If
                    End If
                Next
            Else

                strACTnumber = strtemp(0) & vbTab & strtemp(1) & vbTab & "0" & vbTab & strtemp(3) & vbTab & strtemp(4)

            End If

            strTimeBase = LineInput(2)
            strTrigger(0) = LineInput(2)
            strTrigger(1) = LineInput(2)
            strTrigger(2) = LineInput(2)
            strTrigger(3) = LineInput(2)
            For intCount = 0 To 13
                strWaveFiles(intCount) = LineInput(2)

            Next
            intRecCount = 0
            ' Blank lines are skipped, so intRecCount counts only non-empty records.
            Do While EOF(2) = False
                strStr = LineInput(2)
                If strStr.Length = 0 Then
                Else
                    strRecords(intRecCount) = strStr
                    intRecCount = intRecCount + 1
                End If
            Loop
            System.Windows.Forms.Application.DoEvents()
            FileClose(2)
            ' Restores the empty terminator that SaveIt's write loop stops on.
            strRecords(intRecCount) = ""
            'Must do a wavefiles check
            If strConnectStatus = "connected" Then
                ' WaveFileCheck(False) returning "bad" triggers the missing-files warning and
                ' form. WaveFileCheck(True) returning anything but "ok" triggers the
                ' unlinked-files message.
                If WaveFileCheck(False) = "bad" Then
                    MsgBox("WARNING: Some Wave Files are not in the CTG-2A," & vbCrLf & "        go to the Audio Screen for loading!")

                    frmMissing.Show()
                    frmMissing.TopMost = True
                    frmMissing.TopMost = False
                End If
                strString = WaveFileCheck(True)
                If strString <> "ok" Then
                    MsgBox("Unit has wave files that are not in the database." & vbCrLf & "  Go to the Audio screen to Link these files")
                End If
            End If

            LoadSchedules()
            ' Turning Redraw off while the grid fills avoids a repaint for each row.
            fgrData.Redraw = False
            DisplayRecords()
            fgrData.Enabled = False
            AutoFitFlexGrid()
            fgrData.Redraw = True
            fgrData.Refresh()
            cmdConflicts.Enabled = True
            strShortFileName = dlgFileOpen.SafeFileName
            StatusBar1.Items(1).Text = """" & strShortFileName & """ file data is displayed"
            blnSkip = True
            Timer1.Enabled = True
            AllOn()
            If bolReadOnly Then
                lblName.Text = dlgFileOpen.Filename & " (Read Only)"
            Else
                lblName.Text = dlgFileOpen.Filename

            End If
            ' In "file" mode there is no unit to rename, so the name handling is skipped.
            If strConnectStatus = "file" Then
            Else
                If strUnitName <> "" Then
                    ' Or means the prompt appears when either stored name differs from the file's
                    ' base name. Example: "Tower.dat" with strUnitName "Tower" but strNAME "Old"
                    ' still asks.
                    If (strUnitName & ".dat" <> dlgFileOpen.SafeFileName Or strNAME & ".dat" <> dlgFileOpen.SafeFileName) Then

                        Select Case MsgBox("File name does not match unit, do you want to change unit name?", MsgBoxStyle.YesNo)

                            Case MsgBoxResult.Yes
                                ' The base name drops the last four characters, ".dat". Both
                                ' stored names change only when WriteName does not return "error".
                                Dim strNewName = Microsoft.VisualBasic.Left(dlgFileOpen.SafeFileName, Len(dlgFileOpen.SafeFileName) - 4)
                                If WriteName(strNewName) = "error" Then
                                    StatusBar1.Items(1).Text = "Error writing name!"
                                Else
                                    strUnitName = Microsoft.VisualBasic.Left(dlgFileOpen.SafeFileName, Len(dlgFileOpen.SafeFileName) - 4)
                                    strNAME = Microsoft.VisualBasic.Left(dlgFileOpen.SafeFileName, Len(dlgFileOpen.SafeFileName) - 4)

                                    StatusBar1.Items(0).Text = "CTG-2A is connected"
                                    StatusBar1.Items(1).Text = "CTG-2A name updated"
                                    StatusBar1.Items(2).Text = "Unit name is """ & strUnitName & """"

                                End If


                            Case MsgBoxResult.No

                        End Select
                    End If
                Else


                    ' A unit with no name is given the file's base name without asking.
                    Dim strNewName = Microsoft.VisualBasic.Left(dlgFileOpen.SafeFileName, Len(dlgFileOpen.SafeFileName) - 4)
                    If WriteName(strNewName) = "error" Then
                        StatusBar1.Items(1).Text = "Error writing name!"
                    Else

                        strUnitName = Microsoft.VisualBasic.Left(dlgFileOpen.SafeFileName, Len(dlgFileOpen.SafeFileName) - 4)
                        strNAME = Microsoft.VisualBasic.Left(dlgFileOpen.SafeFileName, Len(dlgFileOpen.SafeFileName) - 4)

                        StatusBar1.Items(0).Text = "CTG-2A is connected"
                        StatusBar1.Items(1).Text = "CTG-2A name updated"
                        StatusBar1.Items(2).Text = "Unit name is """ & strUnitName & """"

                    End If
                End If
            End If
        End If
        blnSkip = False
        Cursor = System.Windows.Forms.Cursors.Default
        ' Run is enabled only when a unit is connected and at least one record was loaded.
        If intRecCount <> 0 And strConnectStatus = "connected" Then cmdRun.Enabled = True
        cmdSchedule.Enabled = True
        strRecordCopy(0) = ""
        TimerReenableClick.Enabled = True
    End Sub

    ''' <summary>
    ''' One-shot that calls LoadStage2 once.
    ''' </summary>
    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As EventArgs) Handles Timer6.Tick
        Timer6.Enabled = False
        LoadStage2()
    End Sub

    ''' <summary>
    ''' Opens the network settings form only when a unit is connected. With unsaved data, the user
    ''' must first accept losing it; strSaved itself is not changed here.
    ''' </summary>
    Private Sub mnuToolsNetworkSettings_Click(sender As Object, e As EventArgs) Handles mnuToolsNetworkSettings.Click

        If strConnectStatus = "connected" Then
        Else
            MsgBox("CTG-2A must be connected!")
            Exit Sub
        End If
        If strSaved = "notsaved" Then
            Select Case MsgBox("Entered data will be lost, continue?", MsgBoxStyle.YesNo)
                Case MsgBoxResult.Yes

                    frmNetworkSettings.Show()
                    frmNetworkSettings.TopMost = True
                    frmNetworkSettings.TopMost = False


                    Exit Sub
                Case MsgBoxResult.No
                    Exit Sub
            End Select
        Else
            frmNetworkSettings.Show()
            frmNetworkSettings.TopMost = True
            frmNetworkSettings.TopMost = False


        End If


    End Sub

End Class
