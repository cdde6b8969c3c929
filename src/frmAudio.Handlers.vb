Option Strict Off
Option Explicit On

''' <summary>
''' The audio screen's event handlers and the wave upload. Audio commands (upload 85/65, play 80,
''' stop 83, erase 88) are listed at the top of stubs/Unit/StandInUnit.vb.
''' </summary>
Partial Friend Class frmAudio

    Private blnUploading, blnAbort As Boolean

    Private Sub frmAudio_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim I As Short
        shpFill2 = New NewProgressBar2() {ProgressBar1, ProgressBar2, ProgressBar3, ProgressBar4, ProgressBar5, ProgressBar6, ProgressBar7, _
            ProgressBar8, ProgressBar9, ProgressBar10, ProgressBar11, ProgressBar12, ProgressBar13, ProgressBar14}
        For I = 0 To 13
            shpFill2(I).Maximum = 800
        Next I
        For I = 0 To 31
            cmbVolume.Items.Add(CStr(I))
        Next I
        ' The unit keeps the delay in half seconds, so item n is n / 2 seconds (EEPROM 246 = n).
        For I = 0 To 255
            cmbDelay(0).Items.Add(CStr(I / 2))
        Next I
        lblName.Text = frmMain1.lblName.Text
        StatusBar1.Items.Item(0).Text = frmMain1.StatusBar1.Items.Item(0).Text
        StatusBar1.Items.Item(2).Text = frmMain1.StatusBar1.Items.Item(2).Text
        blnSkipDelay = True
        cmbDelay(0).Text = GetData(strACTnumber, 3)
        blnSkipDelay = False
        intMessageSelection = 0
        ' Connected, Timer2 refreshes from the unit; in file mode the file's wave lines are shown.
        If strConnectStatus = "connected" Then
            cmdErase.Text = "Erase"
            AllOff()
            Timer2.Enabled = True
        Else
            AllOn()
            ShowWaveFiles()
            LoadcmbMissing()
            ShowVolume()
            StatusBar1.Items.Item(1).Text = "File data displayed"
        End If
    End Sub

    ''' <summary>One-shot waits: the loops spin until the tick turns the timer off.</summary>
    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick, Timer3.Tick, Timer4.Tick
        eventSender.Enabled = False
    End Sub

    Private Sub Timer2_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False
        AllOff()
        cmdDirectory_Click(cmdDirectory, New System.EventArgs())
    End Sub

    Private Sub optLoc_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optLoc.CheckedChanged
        If eventSender.Checked Then
            intMessageSelection = optLoc.GetIndex(eventSender)
            ShowVolume()
        End If
    End Sub

    ''' <summary>The selected slot's volume (field 6); the volume box and Update All only for a slot with a wave.</summary>
    Private Sub ShowVolume()
        blnSkipVol = True
        cmbVolume.Enabled = txtMsg(intMessageSelection).Text <> ""
        cmdDoAll.Enabled = cmbVolume.Enabled
        cmbVolume.Text = GetData(strWaveFiles(intMessageSelection), 6)
        blnSkipVol = False
    End Sub

    Private Sub cmbVolume_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbVolume.SelectedIndexChanged
        If blnSkipVol Then Exit Sub
        ' Red marks the slots that Update All applies to the events.
        txtVol(intMessageSelection).Text = cmbVolume.Text
        txtVol(intMessageSelection).BackColor = Color.Red
        UpdateWaveField(intMessageSelection, 6, cmbVolume.Text)
        strSaved = "notsaved"
    End Sub

    Private Sub cmbDelay_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDelay.SelectedIndexChanged
        If blnSkipDelay Then Exit Sub
        If strConnectStatus = "connected" AndAlso EEwrite(cmbDelay(0).SelectedIndex, 246) < 0 Then
            StatusBar1.Items.Item(1).Text = "Error on Delay Write!"
        End If
        strACTnumber = GetData(strACTnumber, 1) & vbTab & GetData(strACTnumber, 2) & vbTab & cmbDelay(0).Text & vbTab & _
            GetData(strACTnumber, 4) & vbTab & GetData(strACTnumber, 5)
        strSaved = "notsaved"
    End Sub

    Private Sub cmbMissing_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMissing.SelectedIndexChanged
        Dim strName As String = cmbMissing.Text
        ' Item 0 is the heading that LoadcmbMissing selects (blnSkipMissing).
        If cmbMissing.SelectedIndex < 1 Then Exit Sub
        Dim I As Short = FindMissingPosition(strName)
        If I >= 0 Then optLoc(I).Checked = True
        StatusBar1.Items.Item(1).Text = "Open """ & strName & """ to load Location " & I + 1
    End Sub

    Private Sub cmdPlay_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPlay.Click
        cmdAbort.Enabled = AudioCommand(New Byte() {80, intMessageSelection, 13}) = "S" & vbCr
        StatusBar1.Items.Item(1).Text = If(cmdAbort.Enabled, "Playing", "Play error on") & " Location " & intMessageSelection + 1
    End Sub

    ''' <summary>Stop: ends the play, or the upload under way.</summary>
    Private Sub cmdAbort_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdAbort.Click
        If blnUploading Then
            blnAbort = True
        Else
            AudioCommand(New Byte() {83, 13})
            cmdAbort.Enabled = False
            StatusBar1.Items.Item(1).Text = "Stopped"
        End If
    End Sub

    ''' <summary>Sends one command to the audio micro and returns its reply; the main micro is selected after.</summary>
    Private Function AudioCommand(ByVal bytOut() As Byte) As String
        MuxSet("audio")
        AudioCommand = UnitAsk(bytOut, 2)
        MuxSet("main")
    End Function

    Private Sub cmdChange_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdChange.Click
        dlgDBselectOpen.InitialDirectory = strSystemPath & "\wavefiles"
        dlgDBselectOpen.FileName = ""
        dlgDBselectOpen.Filter = "Wave Files (*.wav)|*.wav"
        If dlgDBselectOpen.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        AllOff()
        SendWave(dlgDBselectOpen.FileName, False)
        AllOn()
        ShowVolume()
    End Sub

    Private Sub mnuToolsLoadall_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsLoadall.Click
        Dim I, intSel As Short
        Dim strTmp As String
        AllOff()
        intSel = intMessageSelection
        For I = 0 To 13
            strTmp = GetData(strWaveFiles(I), 1)
            If strTmp <> "" And (I = 0 OrElse strTmp <> GetData(strWaveFiles(I - 1), 1)) Then
                intMessageSelection = I
                SendWave(strTmp, False)
            End If
        Next I
        intMessageSelection = intSel
        AllOn()
        ShowVolume()
    End Sub

    ''' <summary>Sends the selected slot's wave again with frmOverflow's choices (22K, 11K).</summary>
    Private Sub mnuToolsChangerate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsChangerate.Click
        If strWaveFiles(intMessageSelection) = "" Then Exit Sub
        AllOff()
        SendWave(GetData(strWaveFiles(intMessageSelection), 1), True)
        AllOn()
        ShowVolume()
    End Sub

    ''' <summary>
    ''' Puts the .wav at strPath into slot intMessageSelection: reads its rate and data length, offers
    ''' frmOverflow when it needs more than the slot (or blnAsk), halves the rate bytConvertValue
    ''' times (ReduceLength), sends it to the unit when connected and writes the slots' wave lines.
    ''' </summary>
    Private Sub SendWave(ByVal strPath As String, ByVal blnAsk As Boolean)
        Dim bytWave(), bytData() As Byte
        Dim I, J, lngStart, lngRate, lngLength As Integer
        Dim strTmp As String
        Try
            bytWave = IO.File.ReadAllBytes(strPath)
            I = 12
            Do Until System.Text.Encoding.ASCII.GetString(bytWave, I, 4) = "data"
                If System.Text.Encoding.ASCII.GetString(bytWave, I, 4) = "fmt " Then lngRate = BitConverter.ToInt32(bytWave, I + 12)
                I = I + 8 + BitConverter.ToInt32(bytWave, I + 4)
            Loop
            lngStart = I + 8
            lngLength = Math.Min(BitConverter.ToInt32(bytWave, I + 4), bytWave.Length - lngStart)
        Catch
            MsgBox("File error!" & Chr(13) & Chr(10) & strPath)
            Exit Sub
        End Try
        lngSampleRate = lngRate
        lngRecLength = lngLength
        bytConvertValue = 0
        bytSlots = SlotCalc(lngRecLength)
        If bytSlots > 0 Or blnAsk Then
            strWait = "Wait"
            frmOverflow.Show()
            Do While strWait = "Wait"
                System.Windows.Forms.Application.DoEvents()
            Loop
            If strWait = "Cancel" Then Exit Sub
            ' frmOverflow halved its own copies; ReduceLength starts again from the file's values.
            lngSampleRate = lngRate
            lngRecLength = lngLength
            ReduceLength()
        End If
        If intMessageSelection + bytSlots > 13 Then
            MsgBox("Wave file too long for Location " & intMessageSelection + 1 & "!")
            Exit Sub
        End If

        ' 16-bit samples: every (2 ^ bytConvertValue)th one is kept.
        ReDim bytData(lngRecLength - 1)
        For I = 0 To lngRecLength \ 2 - 1
            Array.Copy(bytWave, lngStart + I * 2 * (1 << bytConvertValue), bytData, I * 2, 2)
        Next I
        If strConnectStatus = "connected" AndAlso Not UploadWave(Strings.Left(GetName(GetFileName(strPath)), 16), bytData) Then
            StatusBar1.Items.Item(1).Text = "Error loading Location " & intMessageSelection + 1
            Exit Sub
        End If

        ' The unit drops the waves the new one overlaps, so their lines go too.
        For I = intMessageSelection To intMessageSelection + bytSlots
            strTmp = GetData(strWaveFiles(I), 1)
            For J = 0 To 13
                If strTmp <> "" And GetData(strWaveFiles(J), 1) = strTmp Then strWaveFiles(J) = ""
            Next J
        Next I
        For I = intMessageSelection To intMessageSelection + bytSlots
            strWaveFiles(I) = strPath & vbTab & I & vbTab & lngRecLength & vbTab & "0" & vbTab & lngSampleRate & vbTab & "15"
        Next I
        For I = 0 To 13
            If GetData(strMissingWaves(I), 1) = strPath Then strMissingWaves(I) = ""
        Next I
        LoadcmbMissing()
        ShowWaveFiles()
        UpdateTasks(strPath)
        strSaved = "notsaved"
        StatusBar1.Items.Item(1).Text = "Location " & intMessageSelection + 1 & " loaded"
    End Sub

    ''' <summary>
    ''' Upload header 85 (slot, extra slots, rate and length LSB first, 16-character name), then 65
    ''' blocks of at most 64000 bytes while the unit answers "Q"; "S" when it has the whole wave.
    ''' </summary>
    Private Function UploadWave(ByVal strName As String, ByVal bytData() As Byte) As Boolean
        Dim bytOut As New List(Of Byte) From {85, intMessageSelection, bytSlots}
        Dim lngSent, lngBlock As Integer
        Dim strAns As String
        bytOut.AddRange(BitConverter.GetBytes(lngSampleRate))
        bytOut.AddRange(BitConverter.GetBytes(lngRecLength))
        bytOut.AddRange(System.Text.Encoding.GetEncoding(28591).GetBytes(strName.PadRight(16)))
        bytOut.Add(13)
        StatusBar1.Items.Item(1).Text = "Loading Location " & intMessageSelection + 1 & " - - -"
        MuxSet("audio")
        Timer1.Enabled = True
        Do While Timer1.Enabled
            System.Windows.Forms.Application.DoEvents()
        Loop
        If blnSwitchError Then
            blnSwitchError = False
            Return False
        End If
        blnUploading = True
        blnAbort = False
        prbLoading.Value = 0
        prbLoading.Visible = True
        strAns = UnitAsk(bytOut.ToArray(), 2)
        Do While strAns = "Q" & vbCr And Not blnAbort
            lngBlock = Math.Min(64000, lngRecLength - lngSent)
            Dim bytBlock(lngBlock + 1) As Byte
            bytBlock(0) = 65
            Array.Copy(bytData, lngSent, bytBlock, 1, lngBlock)
            bytBlock(lngBlock + 1) = 13
            strAns = UnitAsk(bytBlock, 2)
            lngSent = lngSent + lngBlock
            prbLoading.Value = lngSent * 100L \ lngRecLength
            System.Windows.Forms.Application.DoEvents()
        Loop
        If blnAbort Then UnitAsk(New Byte() {83, 13}, 2)
        blnUploading = False
        prbLoading.Visible = False
        MuxSet("main")
        Return strAns = "S" & vbCr And Not blnAbort
    End Function

    ''' <summary>Shows strWaveFiles: name, meter (the used share of each slot, at least 40 of 800), rate, volume.</summary>
    Private Sub ShowWaveFiles()
        Dim I, intFirst As Short
        Dim lngLeft As Integer
        For I = 0 To 13
            If I = 0 OrElse GetData(strWaveFiles(I), 1) <> GetData(strWaveFiles(I - 1), 1) Then intFirst = I
            txtMsg(I).Text = Strings.Left(GetName(GetFileName(GetData(strWaveFiles(I), 1))), 16)
            txtRate(I).Text = ""
            txtVol(I).Text = ""
            lngLeft = Val(GetData(strWaveFiles(I), 3)) + 32 - (I - intFirst) * lngSlotSize
            shpFill2(I).Value = If(txtMsg(I).Text = "", 0, Math.Max(40, Math.Min(800, lngLeft * 800.0 / lngSlotSize)))
            shpFill2(I).ForeColor = SetColor(intFirst)
        Next I
        ShowRates()
        ShowVolumes()
    End Sub

    Private Sub mnuToolsErase_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsErase.Click
        Dim I As Short
        If MsgBox("Are you sure you want to " & LCase(cmdErase.Text) & " all Locations?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Erase All") = MsgBoxResult.No Then Exit Sub
        AllOff()
        For I = 0 To 13
            strErased(I) = ""
            ClearLocation(I)
            strUnitDirectories(I) = ""
        Next I
        strSaved = "notsaved"
        If strConnectStatus = "connected" Then
            MissingReDo()
            LoadcmbMissing()
        End If
        StatusBar1.Items.Item(1).Text = "All Locations " & LCase(cmdErase.Text) & "d"
        AllOn()
        ShowVolume()
    End Sub

    Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click, mnuFileSave.Click
        frmMain1.mnuFileSave_Click(eventSender, eventArgs)
        If strSaved = "saved" Then StatusBar1.Items.Item(1).Text = GetFileName(strFilePath) & " is saved"
    End Sub

    Private Sub mnuFileOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileOpen.Click
        Dim I As Short
        Dim fs As Scripting.FileSystemObject
        Dim ts As Scripting.TextStream
        On Error GoTo ErrorOpen
        fs = New Scripting.FileSystemObject
        ts = fs.OpenTextFile(strFilePath, Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)
        For I = 1 To 7
            ts.ReadLine()
        Next I
        For I = 0 To 13
            strWaveFiles(I) = ts.ReadLine
        Next I
        ts.Close()
        ShowWaveFiles()
        ShowVolume()
        StatusBar1.Items.Item(1).Text = "File data displayed"
        Exit Sub
ErrorOpen:
        MsgBox("Error reading data file!")
    End Sub

    Private Sub mnuFilePrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFilePrint.Click
        CaptureScreen()
        TimerScreenCapture.Enabled = True
        Do While TimerScreenCapture.Enabled
            System.Windows.Forms.Application.DoEvents()
        Loop
        PrintDialog1.Document = PrintDocument1
        On Error GoTo PrintError
        If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then PrintDocument1.Print()
        Exit Sub
PrintError:
        MsgBox("Print Error!")
    End Sub

    Private Sub printDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        e.Graphics.DrawImage(memoryImage, 0, 0)
    End Sub

    Private Sub CaptureScreen()
        Dim myGraphics As Graphics = Me.CreateGraphics()
        If memoryImage IsNot Nothing Then memoryImage.Dispose()
        memoryImage = New Bitmap(Me.Size.Width, Me.Size.Height, myGraphics)
        Dim memoryGraphics As Graphics = Graphics.FromImage(memoryImage)
        memoryGraphics.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, Me.Size)
        memoryGraphics.Dispose()
        myGraphics.Dispose()
    End Sub

    Private Sub mnuFileClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileClose.Click
        Me.Close()
    End Sub

    Private Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        If strSaved = "notsaved" Then
            If MsgBox("Entered data will be lost, continue?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Exit Sub
        End If
        If strConnectStatus = "connected" Then
            'Return to in-comm
            UnitAsk(New Byte() {166, 13}, 2, 1000)
        End If
        End
    End Sub

    Private Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
        frmAbout.Show()
        frmAbout.TopMost = True
        frmAbout.TopMost = False
    End Sub

    Private Sub mnuHelpHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpHelp.Click
        On Error GoTo NoHelp
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\help.pdf")
        Exit Sub
NoHelp:
        MsgBox("No Instructions Available!")
    End Sub
End Class
