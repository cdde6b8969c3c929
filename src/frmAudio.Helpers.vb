' Helper routines for the audio form, which manages 14 message slots (indices 0 to 13) on a unit
' reached over a serial link. They lock and unlock the controls around device work, fill the rate
' and volume boxes from fields of each slot's wave line, and compare the saved file with the
' unit's directory to find missing waves and list them. They also erase slots, drain stale serial
' input and return to frmMain1 when the form closes. The form-level arrays strWaveFiles,
' strMissingWaves, strUnitDirectories and strStack are shared state, and strConnectStatus decides
' whether device calls are made. MissingReDo writes strMissingWaves, which LoadcmbMissing and
' FindMissingPosition read.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility

Partial Friend Class frmAudio
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Declared WithEvents so that the Handles clause on TimerScreenCapture_Tick can attach to it.
    ''' </summary>
    Friend WithEvents TimerScreenCapture As System.Windows.Forms.Timer

    ' These routines are used for USB communication with the USART.
    Private blnSkipMissing As Boolean
    ''' <summary>
    ''' Locks the form for a device operation and leaves Abort as the only live button. It disables
    ''' the per-slot option and text controls 0 to 13 and the menus, which AllOn re-enables.
    ''' </summary>
    Private Sub AllOff()
        Dim intLp As Short
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        cmdChange.Enabled = False
        cmdAbort.Enabled = True
        cmdDirectory.Enabled = False
        cmdPlay.Enabled = False
        cmdErase.Enabled = False
        cmbDelay(0).Enabled = False
        cmdMain.Enabled = False
        cmdSave.Enabled = False
        cmdDoAll.Enabled = False
        cmbMissing.Enabled = False
        For intLp = 0 To 13
            optLoc(intLp).Enabled = False
            txtMsg(intLp).Enabled = False
        Next
        mnuFile.Enabled = False
        mnuTools.Enabled = False
        mnuHelp.Enabled = False
        cmbVolume.Enabled = False
    End Sub
    ''' <summary>
    ''' Re-enables the editing buttons but leaves Directory, Play and Abort off. Unlike AllOn, it
    ''' leaves the slot controls, menus and volume box as they were.
    ''' </summary>
    Private Sub NoConnect()
        Me.Cursor = System.Windows.Forms.Cursors.Default
        cmdChange.Enabled = True
        cmdAbort.Enabled = False
        cmdDirectory.Enabled = False
        cmdPlay.Enabled = False
        cmdAbort.Enabled = False
        cmdErase.Enabled = True
        cmbDelay(0).Enabled = True
        cmdSave.Enabled = True
        cmdDoAll.Enabled = True
        cmdMain.Enabled = True
        cmbMissing.Enabled = True
    End Sub
    ''' <summary>
    ''' Undoes AllOff. The volume box, Do All and Abort stay off; Directory and Play come on only
    ''' while connected.
    ''' </summary>
    Private Sub AllOn()
        Dim intLp As Short
        Me.Cursor = System.Windows.Forms.Cursors.Default
        cmdChange.Enabled = True
        cmdAbort.Enabled = False
        ' The Directory button, and with it Play and the Clear menu item, comes on only when
        ' strConnectStatus is exactly "connected".
        cmdDirectory.Enabled = (strConnectStatus = "connected")
        cmdPlay.Enabled = cmdDirectory.Enabled
        mnuToolsClear.Enabled = cmdDirectory.Enabled
        cmdErase.Enabled = True
        cmbDelay(0).Enabled = True
        cmdMain.Enabled = True
        cmdSave.Enabled = True
        cmbMissing.Enabled = True
        For intLp = 0 To 13
            optLoc(intLp).Enabled = True
            txtMsg(intLp).Enabled = True
        Next
        mnuFile.Enabled = True
        mnuTools.Enabled = True
        mnuHelp.Enabled = True
    End Sub
    Private Sub Timer5_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer5.Tick
        ' The timer is turned off first, so the hand-back to frmMain1 runs once per time the timer
        ' is enabled.
        Timer5.Enabled = False
        frmMain1.Show()
        ' Setting TopMost on and then straight off brings frmMain1 to the front without leaving it
        ' pinned above other windows.
        frmMain1.TopMost = True
        frmMain1.TopMost = False
        ' blnSkipUnload is true only for the duration of the Close call and is cleared as soon as
        ' Close returns.
        blnSkipUnload = True
        Me.Close()
        blnSkipUnload = False
    End Sub

    Private Sub Timer6_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer6.Tick
        ' The tick only switches the timer off, so enabling it does nothing else.
        Timer6.Enabled = False
    End Sub
    Private Sub txtMsg_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMsg.Click
        Dim Index As Short = txtMsg.GetIndex(eventSender)
        ' Clicking a slot's text box selects that slot and checks its matching option button.
        intMessageSelection = Index
        optLoc(Index).Checked = True
    End Sub
    ''' <summary>
    ''' Halves lngSampleRate and lngRecLength once per step of bytConvertValue and recomputes the
    ''' slot count and the byte fields on every pass, so only the last pass's bytes count. If
    ''' bytConvertValue is 0, the loop does not run. For example, 44100 with bytConvertValue 2 gives
    ''' 22050 and then 11025.
    ''' </summary>
    Private Sub ReduceLength()
        Dim I As Integer
        Dim intNum As Short
        Dim lngData As Integer
        intNum = bytConvertValue - 1
        For I = 0 To intNum
            lngSampleRate = lngSampleRate \ 2
            ' An odd length drops to even before halving, so 100001 becomes 100000 and then 50000.
            If (lngRecLength And 1) Then
                lngRecLength = lngRecLength - 1
            End If
            lngRecLength = lngRecLength \ 2
            lngData = lngRecLength
            lngData = SlotCalc(lngData)
            bytSlots = lngData
            ' The values are split least significant byte first. Rate 22050 (0x5622) gives
            ' bytRate0 = 34 and bytRate1 = 86, and bytRate2 and bytRate3 are 0.
            bytRate0 = lngSampleRate And 255
            lngData = lngSampleRate \ 256
            bytRate1 = lngData And 255
            lngData = lngSampleRate \ 65536
            bytRate2 = lngData And 255
            lngData = lngSampleRate \ 16777216
            bytRate3 = lngData And 255
            bytTotalLSB = lngRecLength And 255
            lngData = lngRecLength \ 256
            bytTotalMIDL = lngData And 255
            lngData = lngRecLength \ 65536
            bytTotalMIDH = lngData And 255
            lngData = lngRecLength \ 16777216
            bytTotalMSB = lngData And 255
        Next
    End Sub
    ''' <summary>
    ''' Field 5 of each occupied slot's wave line is shown as 44k, 22k or 11k. Any other value
    ''' blanks the box. Slots with an empty txtMsg are skipped and keep their old rate text.
    ''' </summary>
    Private Sub ShowRates()
        Dim I As Short
        Dim strAns As String
        For I = 0 To 13
            If txtMsg(I).Text <> "" Then
                strAns = GetData(strWaveFiles(I), 5)
                Select Case strAns
                    Case "44100"
                        txtRate(I).Text = "44k"
                    Case "22050"
                        txtRate(I).Text = "22k"
                    Case "11025"
                        txtRate(I).Text = "11k"
                    Case Else
                        txtRate(I).Text = ""
                End Select
            End If
        Next
    End Sub
    Private Sub ShowVolumes()
        Dim I As Short
        For I = 0 To 13
            If txtMsg(I).Text <> "" Then
                ' The volume box shows field 6 of the wave line unchanged.
                txtVol(I).Text = GetData(strWaveFiles(I), 6)
            End If
        Next
    End Sub
    Private Sub LoadcmbMissing()
        Dim I As Short
        Dim J As Short
        Dim x As Integer
        Dim strAns As String
        cmbMissing.Items.Clear()
        ' The label goes back to the normal system text colour, and turns red below only if at
        ' least one missing entry exists.
        lblMissing.ForeColor = System.Drawing.ColorTranslator.FromOle(&H80000012)
        cmbMissing.Items.Add("(missing wave files listed below)")
        For J = 0 To 13
            strAns = strMissingWaves(J)
            If strAns <> "" Then
                strAns = GetData(strMissingWaves(J), 1)
                strAns = GetFileName(strAns)
                cmbMissing.Items.Add(strAns)
                ' blnSkipMissing is set just before cmbMissing.Text is changed, and the text is
                ' kept on the header item.
                blnSkipMissing = True
                cmbMissing.Text = cmbMissing.Items.Item(0).ToString
                lblMissing.ForeColor = Color.Red
                x = J
                ' Moves J past each later entry whose field 1 names the same file, so a wave
                ' occupying slots 3, 4 and 5 adds one combo item and the outer loop resumes at 6.
                For I = J + 1 To 13
                    If GetData(strMissingWaves(x), 1) = GetData(strMissingWaves(I), 1) Then
                        J = J + 1
                    End If
                Next I
            End If
        Next J
    End Sub
    ''' <summary>
    ''' Returns the first slot whose missing entry has the file name strIn, or -1 when no slot
    ''' matches. The search covers all 14 slots.
    ''' </summary>
    Private Function FindMissingPosition(ByRef strIn As String) As Short
        Dim intCount As Short
        Dim strAns As String
        For intCount = 0 To 13
            strAns = GetData(strMissingWaves(intCount), 1)
            strAns = GetFileName(strAns)
            If strAns = strIn Then
                Return intCount
            End If
        Next intCount
        Return -1
    End Function
    Private Sub MissingReDo()
        Dim I As Short
        Dim J As Short
        Dim strTempFile As String = ""
        Dim fs As Scripting.FileSystemObject
        Dim ts As Scripting.TextStream
        Dim strLine As String = ""
        Dim strSub As String = ""
        Dim intTest As Integer
        ' This local bytSlots hides the shared one that ReduceLength writes, so the slot count
        ' computed here changes nothing outside this method.
        Dim bytSlots As Short
        Dim blnUHOH As Boolean = False
        If strConnectStatus <> "connected" Then
            Exit Sub
        End If
        fs = New Scripting.FileSystemObject
        ts = fs.OpenTextFile(strFilePath, Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)
        ' The first seven lines of the saved file are skipped. The next 14 lines are the wave
        ' lines for slots 0 to 13.
        For I = 1 To 7
            strLine = ts.ReadLine
        Next I
        For I = 0 To 13
            strStack(I) = ts.ReadLine
        Next I
        strStack(I) = ""
        ts.Close()
        fs = Nothing
        For I = 0 To 13
            If strUnitDirectories(I) <> "" Then
                ' The wave name is taken as characters 2 to 17 of the unit's directory entry,
                ' trimmed. A slot counts as present only when its saved line contains that name.
                strSub = Mid(strUnitDirectories(I), 2, 16)
                strSub = Trim_Renamed(strSub)
                If InStr(1, strStack(I), strSub) Then
                    intTest = GetRate(I)
                    If intTest = Val(GetData(strStack(I), 5)) Then
                        intTest = GetLength(I)
                        bytSlots = SlotCalc(intTest)
                        For J = I To I + bytSlots
                            If InStr(1, strStack(J), strSub) Then
                                strMissingWaves(J) = ""
                            Else
                                strMissingWaves(J) = strStack(J)
                                blnUHOH = True
                            End If
                        Next J
                        I = I + bytSlots
                    Else
                        If strStack(I) <> "" Then
                            strTempFile = GetData(strStack(I), 1)
                            Do While GetData(strStack(I), 1) = strTempFile
                                strMissingWaves(I) = strStack(I)
                                I = I + 1
                                blnUHOH = True
                            Loop
                            I = I - 1
                        Else
                            strMissingWaves(I) = ""
                        End If
                    End If
                End If
            Else
                ' The unit has nothing in this slot, so any saved wave lines starting here are all
                ' recorded as missing. A blank saved line clears the slot's entry.
                If strStack(I) <> "" Then
                    strTempFile = GetData(strStack(I), 1)
                    Do While GetData(strStack(I), 1) = strTempFile
                        strMissingWaves(I) = strStack(I)
                        I = I + 1
                        blnUHOH = True
                    Loop
                    I = I - 1
                Else
                    strMissingWaves(I) = ""
                End If
            End If
        Next I
        If blnUHOH Then
        End If
    End Sub
    Private Sub frmAudio_FormClosing(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' cmdMain is off while AllOff has the controls locked, so closing is refused during
        ' device work. The close from Timer5 follows AllOn, so it goes ahead.
        If cmdMain.Enabled Then
            ' With unsaved edits, No cancels the close and Yes marks the data "ok" before the
            ' close continues.
            If strSaved = "notsaved" Then
                Select Case MsgBox("Entered data will be lost, continue?", MsgBoxStyle.YesNo)
                    Case MsgBoxResult.Yes
                        strSaved = "ok"
                    Case MsgBoxResult.No
                        eventArgs.Cancel = True
                        Exit Sub
                End Select
            End If
            ' When connected, a two-byte command ending in carriage return (13) is sent. The reply
            ' is read through Input after InputLen and InTimeOut are set to 2 and 2000, and its
            ' first character is shown in the status bar.
            If strConnectStatus = "connected" Then
                Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
                StatusBar1.Items.Item(1).Text = ""
                'UPGRADE_WARNING: Couldn't resolve default property of object frmMain1.SaxComm.InputLen. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                frmMain1.SaxComm.InputLen = 2
                'UPGRADE_WARNING: Couldn't resolve default property of object frmMain1.SaxComm.InTimeOut. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                frmMain1.SaxComm.InTimeOut = 2000
                'UPGRADE_WARNING: Couldn't resolve default property of object frmMain1.SaxComm.OutputArray. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                frmMain1.SaxComm.OutputArray = New Byte() {90, 13}
                'UPGRADE_WARNING: Couldn't resolve default property of object frmMain1.SaxComm.Input. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                strResponse = frmMain1.SaxComm.Input
                StatusBar1.Items.Item(1).Text = VB.Left(strResponse, 1)
                Me.Cursor = System.Windows.Forms.Cursors.Default
            End If
            blnSkipUnload = True   'this time i mean it
            blnSkipUnload = False
            ' The main form is shown and brought to the front in the same way as in Timer5_Tick.
            frmMain1.Show()
            frmMain1.TopMost = True
            frmMain1.TopMost = False
        Else
            ' The close is refused while cmdMain is disabled.
            eventArgs.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Drains pending serial input by reading blocks of up to 10 with a timeout of 200 until a read
    ''' returns fewer than 10 characters. The ten-character seed forces the first read. For example,
    ''' 23 waiting bytes are read as 10, 10 and 3, and then the loop stops.
    ''' </summary>
    Private Sub ClearCom()
        Dim strAns As String
        StatusBar1.Items.Item(1).Text = "Clearing USART - - -"
        strAns = "1234567890"
        Do While Len(strAns) = 10
            'UPGRADE_WARNING: Couldn't resolve default property of object frmMain1.SaxComm.InputLen. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            frmMain1.SaxComm.InputLen = 10
            'UPGRADE_WARNING: Couldn't resolve default property of object frmMain1.SaxComm.InTimeOut. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            frmMain1.SaxComm.InTimeOut = 200
            'UPGRADE_WARNING: Couldn't resolve default property of object frmMain1.SaxComm.Input. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            strAns = frmMain1.SaxComm.Input
        Loop
        StatusBar1.Items.Item(1).Text = "Ready"
    End Sub
    Public Sub mnuToolsClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsClear.Click
        ClearCom()
    End Sub
    ''' <summary>
    ''' The meter colour of slot i, as the designer sets ProgressBar(i + 1).
    ''' </summary>
    Private Function SetColor(ByVal i As Short) As Color
        ' There are 14 colours, one for each slot 0 to 13, and slots 4 and 13 are both blue. Any
        ' other index raises IndexOutOfRangeException, and the array is rebuilt on every call.
        Dim Palette() As Color = {Color.Yellow, Color.Red, Color.Green, Color.Cyan, Color.Blue, _
            Color.FromArgb(255, 192, 128), Color.FromArgb(128, 128, 255), Color.FromArgb(192, 240, 192), _
            Color.Fuchsia, Color.FromArgb(192, 64, 0), Color.FromArgb(255, 255, 128), _
            Color.FromArgb(255, 128, 128), Color.Gray, Color.Blue}
        Return Palette(i)
    End Function
    ''' <summary>
    ''' Empties slot i: the unit's copy when cmdErase reads "Erase" (connected), then the wave line
    ''' and the slot's boxes and meter.
    ''' </summary>
    Private Sub ClearLocation(ByVal i As Short)
        If cmdErase.Text = "Erase" Then EraseSlot(i)
        strWaveFiles(i) = ""
        txtMsg(i).Text = ""
        txtRate(i).Text = ""
        txtVol(i).Text = ""
        ' The volume box's background goes back to the default window colour along with its text.
        txtVol(i).BackColor = SystemColors.Window
        shpFill2(i).Value = 0
        shpFill2(i).ForeColor = SetColor(i)
    End Sub
    Private Sub EraseSlot(ByVal i As Short)
        ' Sends the erase command with the slot number as its middle byte. Only a reply of "S"
        ' followed by a carriage return counts as success; any other reply puts "Erase error!" in
        ' the status bar.
        If AudioCommand(New Byte() {88, i, 13}) <> "S" & vbCr Then StatusBar1.Items.Item(1).Text = "Erase error!"
    End Sub
    Private Sub UpdateTasks(ByRef strFullPath As String)
        Dim I As Short
        Dim J As Integer
        Dim strSub As String
        Dim strData As String
        strSub = GetFileName(strFullPath)
        strSub = GetName(strSub)
        strSub = Trim_Renamed(strSub)
        For I = 0 To intRecCount - 1
            strData = GetData(strRecords(I), 7)
            If InStr(1, strData, ".wav") Then
                If InStr(1, strData, "\") = 0 Then
                    If strData = strSub & ".wav" Then
                        Select Case MsgBox("There are events that use this file" & VB.Chr(13) & VB.Chr(10) & " do you want to update them?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Overwrite Message")
                            Case MsgBoxResult.Yes
                                strSaved = "notsaved"
                                ' For example, with records 2 and 5 both holding "bell.wav", the
                                ' question comes up at record 2, and Yes updates records 2 and 5.
                                For J = I To intRecCount - 1
                                    If GetData(strRecords(J), 7) = strData Then
                                        UpdateRecordField(J, 7, strFullPath)
                                    End If
                                Next J
                                I = intRecCount
                            Case MsgBoxResult.No
                                I = intRecCount
                        End Select
                    End If
                End If
            End If
        Next I
    End Sub
    Sub mnuHelpTP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ProductManualToolStripMenuItem.Click
        ' Any error while starting the viewer, such as a missing PDF next to the program, jumps to
        ' the message.
        On Error GoTo NoManual
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\" & "CTG-2A.pdf")
        Exit Sub
NoManual:
        MsgBox("Product Manual Not Available!")
    End Sub

    Private Sub TimerScreenCapture_Tick(sender As Object, e As EventArgs) Handles TimerScreenCapture.Tick
        ' The tick only switches this timer off.
        TimerScreenCapture.Enabled = False
    End Sub
End Class
