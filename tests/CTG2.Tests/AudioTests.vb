Imports System.Reflection
Imports CTG2

Public Class AudioTests
    Private Shared dir As String

    ''' <summary>A .dat whose slots 0 and 1 hold the stand-in's Bell and Chime; the audio screen opened on it.</summary>
    Private Shared Function Open(status As String) As frmAudio
        dir = StartTests.Settings()
        Dim lines = File.ReadAllLines(Path.Combine(dir, "Contoso Business.dat"))
        lines(7) = "C:\w\Bell.wav" & vbTab & "0" & vbTab & "22050" & vbTab & "0" & vbTab & "11025" & vbTab & "15"
        lines(8) = "C:\w\Chime.wav" & vbTab & "1" & vbTab & "88200" & vbTab & "0" & vbTab & "22050" & vbTab & "20"
        strFilePath = Path.Combine(dir, "a.dat") : File.WriteAllLines(strFilePath, lines)
        If status <> "connected" Then strConnectStatus = status
        strSystemPath = dir : lngSlotSize = 589824 : strSaved = "saved" : bolReadOnly = False : strACTnumber = lines(1)
        For i = 0 To 13
            strWaveFiles(i) = lines(7 + i) : strMissingWaves(i) = ""
        Next
        strRecords(0) = "1-Weekday" & vbTab & vbTab & vbTab & vbTab & "62" & vbTab & "8:00 AM" & vbTab & "C:\w\Bell.wav" & vbTab & vbTab & "15" & vbTab
        strRecords(1) = "" : intRecCount = 1
        UI.Run(Sub() ClearDisplay()) ' the main window's grid, laid out as its Load does
        UI.Messages.Clear()
        Dim f = UI.Run(Function() Forms.frmAudio)
        UI.Run(Sub() f.Show())
        Assert.True(UI.WaitFor(Function() f.cmdMain.Enabled, 15000))
        Return f
    End Function

    Private Shared Sub Done(f As frmAudio, Optional u As StandInUnit = Nothing)
        UI.Run(Sub() f.Dispose())
        If u IsNot Nothing Then u.Stop()
    End Sub

    ''' <summary>A 16-bit mono .wav at 44.1 kHz; data byte i is i mod 251.</summary>
    Private Shared Function Wav(name As String, seconds As Integer) As String
        Dim p = Path.Combine(dir, name & ".wav"), n = 88200 * seconds
        Using w As New BinaryWriter(File.Create(p))
            w.Write("RIFF".ToCharArray()) : w.Write(36 + n) : w.Write("WAVEfmt ".ToCharArray()) : w.Write(16) : w.Write(&H10001)
            w.Write(44100) : w.Write(88200) : w.Write(&H100002) : w.Write("data".ToCharArray()) : w.Write(n)
            w.Write(Enumerable.Range(0, n).Select(Function(i) CByte(i Mod 251)).ToArray())
        End Using
        Return p
    End Function

    ''' <summary>When a form of this type shows (Mono's file/print dialog: DialogForm), runs act on it.</summary>
    Private Shared Sub OnForm(typeName As String, act As Action(Of Form))
        UI.Run(Sub()
                   Dim t As New Timer With {.Interval = 200}
                   AddHandler t.Tick, Sub()
                                          Dim d = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.GetType().Name = typeName AndAlso x.Visible)
                                          If d Is Nothing Then Return
                                          t.Stop()
                                          act(d)
                                      End Sub
                   t.Start()
               End Sub)
    End Sub

    ''' <summary>Picks file p in the screen's open dialog (Mono's FileDialog: file name box, Open button).</summary>
    Private Shared Sub Pick(f As frmAudio, p As String)
        Dim field = Function(n As String) GetType(FileDialog).GetField(n, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f.dlgDBselectOpen)
        OnForm("DialogForm", Sub(d)
                                 CType(field("fileNameComboBox"), ComboBox).Text = p
                                 CType(field("openSaveButton"), Button).PerformClick()
                             End Sub)
    End Sub

    <Fact>
    Public Sub OpenInFileModeShowsTheFilesWaveSlots()
        Dim f = Open("file")
        Assert.Equal({"32", "256", "Bell", "11k", "15", "Delete", "0"}, UI.Run(Function() {CStr(f.cmbVolume.Items.Count), CStr(f.cmbDelay(0).Items.Count), f.txtMsg(0).Text, f.txtRate(0).Text, f.txtVol(0).Text, f.cmdErase.Text, f.cmbDelay(0).Text}))
        Assert.True(UI.Run(Function() f.shpFill2(0) Is f.ProgressBar1 AndAlso f.shpFill2(13) Is f.ProgressBar14 AndAlso f.shpFill2(1).Maximum = 800 AndAlso f.shpFill2(0).Value = 40))
        Assert.Equal({True, True, True, True, True, False, False, False}, UI.Run(Function() {f.optLoc(2).Enabled, f.txtMsg(2).Enabled, f.mnuFile.Enabled, f.mnuTools.Enabled, f.mnuHelp.Enabled, f.cmdDirectory.Enabled, f.cmdPlay.Enabled, f.mnuToolsClear.Enabled}))
        Done(f)
    End Sub

    <Fact>
    Public Sub OpenConnectedRefreshesFromTheUnit()
        Dim u = Unit.Connect()
        u.EE(246) = 7
        Dim f = Open("connected")
        Assert.Equal({"Bell", "Chime", "22k", "3.5", "Erase", "True"}, UI.Run(Function() {f.txtMsg(0).Text.Trim(), f.txtMsg(1).Text.Trim(), f.txtRate(1).Text, f.cmbDelay(0).Text, f.cmdErase.Text, CStr(f.mnuToolsClear.Enabled)}))
        Assert.Equal(0, UI.Messages.Count)
        Done(f, u)
    End Sub

    <Fact>
    Public Sub RefreshKeepsACancelledRelinkAndGivesTheScreenBackAfterASwitchError()
        Dim u = Unit.Connect()
        Dim f = Open("connected"), lines = File.ReadAllLines(strFilePath), gong = CType(lines.Clone(), String())
        gong(7) = "C:\w\Gong.wav" & vbTab & "0" & vbTab & "22050" & vbTab & "0" & vbTab & "11025" & vbTab & "15"
        File.WriteAllLines(strFilePath, gong)
        strRecords(0) = strRecords(0).Replace("C:\w\Bell.wav", "Bell.wav")
        UI.Answers.Enqueue(DialogResult.Yes)
        OnForm("DialogForm", Sub(d) CType(GetType(FileDialog).GetField("cancelButton", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f.dlgDBselectOpen), Button).PerformClick())
        UI.Handler(f, "cmdDirectory_Click")
        Assert.Equal("Bell.wav" & vbTab & "0" & vbTab & "22050" & vbTab & "0" & vbTab & "11025" & vbTab & "15", strWaveFiles(0))
        Assert.DoesNotContain(UI.Messages, Function(m) m.StartsWith("There are events that use this file"))
        File.WriteAllLines(strFilePath, lines)
        UI.Messages.Clear()
        Dim t As Timer = Nothing
        UI.Run(Sub()
                   t = New Timer With {.Interval = 20}
                   AddHandler t.Tick, Sub()
                                          If f.StatusBar1.Items(1).Text <> "Clearing USART - - -" Then Return
                                          t.Stop()
                                          u.Stop()
                                      End Sub
                   t.Start()
               End Sub)
        UI.Handler(f, "cmdDirectory_Click")
        UI.Run(Sub() t.Dispose())
        Assert.Equal({"ERROR on switch Main micro", "USB switching error!"}, UI.Messages)
        Assert.True(UI.Run(Function() f.cmdMain.Enabled AndAlso f.cmdDirectory.Enabled))
        Done(f, u)
    End Sub

    <Fact>
    Public Sub SelectingASlotShowsItsVolume()
        Dim f = Open("file")
        UI.Run(Sub() f.optLoc(1).Checked = True)
        Assert.Equal({"1", "20", "True"}, UI.Run(Function() {CStr(intMessageSelection), f.cmbVolume.Text, CStr(f.cmbVolume.Enabled)}))
        UI.Run(Sub() f.optLoc(5).Checked = True)
        Assert.False(UI.Run(Function() f.cmbVolume.Enabled OrElse f.cmdDoAll.Enabled))
        Done(f)
    End Sub

    <Fact>
    Public Sub VolumeMarksTheSlotAndUpdateAllSetsItsEvents()
        Dim f = Open("file")
        UI.Run(Sub() f.cmbVolume.Text = "25")
        Assert.True(UI.Run(Function() f.txtVol(0).BackColor = Drawing.Color.Red AndAlso f.txtVol(0).Text = "25"))
        Assert.Equal("25", GetData(strWaveFiles(0), 6))
        UI.Answers.Enqueue(DialogResult.Yes)
        UI.Handler(f, "cmdDoAll_Click")
        Assert.Equal("25", GetData(strRecords(0), 9))
        Assert.Equal("notsaved", strSaved)
        Done(f)
    End Sub

    <Fact>
    Public Sub DelayIsWrittenToTheUnitAndTheActLine()
        Dim u = Unit.Connect()
        Dim f = Open("connected")
        UI.Run(Sub() f.cmbDelay(0).SelectedIndex = 5)
        Assert.Equal(5, CInt(u.EE(246)))
        Assert.Equal("2.5", GetData(strACTnumber, 3))
        Done(f, u)
    End Sub

    <Fact>
    Public Sub MissingWaveSelectsItsSlot()
        Dim g = Open("file")
        strMissingWaves(4) = "C:\w\Gong.wav" & vbTab & "4"
        UI.Handler(g, "LoadcmbMissing")
        Assert.Equal({"(missing wave files listed below)", "Gong.wav"}, UI.Run(Function() g.cmbMissing.Items.Cast(Of String).ToArray()))
        UI.Run(Sub() g.cmbMissing.SelectedIndex = 1)
        Assert.True(UI.Run(Function() g.optLoc(4).Checked AndAlso intMessageSelection = 4))
        Done(g)
    End Sub

    <Fact>
    Public Sub OpenSendsAWaveToTheSlotAndRefreshShowsIt()
        Dim u = Unit.Connect()
        u.EE(246) = 2
        Dim f = Open("connected"), p = Wav("tone", 3)
        UI.Run(Sub() f.optLoc(2).Checked = True)
        Pick(f, p)
        UI.Handler(f, "cmdChange_Click")
        Assert.Equal({"tone", "44100", "264600"}, {u.Waves(2).Name, CStr(u.Waves(2).Rate), CStr(u.Waves(2).Length)})
        Assert.Equal(File.ReadAllBytes(p).Skip(44), u.Waves(2).Data)
        Assert.Equal(p & vbTab & "2" & vbTab & "264600" & vbTab & "0" & vbTab & "44100" & vbTab & "15", strWaveFiles(2))
        UI.Handler(f, "cmdSave_Click")
        UI.Handler(f, "cmdDirectory_Click")
        Assert.Equal({"tone", "44k"}, UI.Run(Function() {f.txtMsg(2).Text.Trim(), f.txtRate(2).Text}))
        Done(f, u)
    End Sub

    <Fact>
    Public Sub WaveTooLongForTheFreeSlotsIsConvertedTo22K()
        Dim u = Unit.Connect()
        Dim f = Open("connected"), p = Wav("long", 10), proceed = True
        UI.Run(Sub() f.optLoc(13).Checked = True)
        Pick(f, p)
        OnForm("frmOverflow", Sub(o)
                                  proceed = CType(o, frmOverflow).cmdProceed.Visible
                                  CType(o, frmOverflow).cmdConvert.PerformClick()
                              End Sub)
        UI.Handler(f, "cmdChange_Click")
        Assert.False(proceed)
        Assert.Equal({"22050", "441000", "0"}, {CStr(u.Waves(13).Rate), CStr(u.Waves(13).Length), CStr(u.Waves(13).Extra)})
        Assert.Equal(Of Byte)({0, 1, 4, 5, 8, 9}, u.Waves(13).Data.Take(6))
        Assert.Equal("22050", GetData(strWaveFiles(13), 5))
        Done(f, u)
    End Sub

    <Fact>
    Public Sub LoadAllSendsEveryWaveOfTheFile()
        Dim u = Unit.Connect()
        Dim f = Open("connected")
        strWaveFiles(0) = Wav("one", 1) : strWaveFiles(3) = Wav("two", 2) : strWaveFiles(1) = ""
        UI.Handler(f, "mnuToolsLoadall_Click")
        Assert.Equal({"one", "Chime", "two"}, {u.Waves(0).Name, u.Waves(1).Name, u.Waves(3).Name})
        Assert.Equal("176400", GetData(strWaveFiles(3), 3))
        Done(f, u)
    End Sub

    <Fact>
    Public Sub ChangeRateSendsTheSlotAgainAtTheChosenRate()
        Dim u = Unit.Connect()
        Dim f = Open("connected")
        strWaveFiles(0) = Wav("bell", 1)
        OnForm("frmOverflow", Sub(o) CType(o, frmOverflow).cmdConvert2.PerformClick())
        UI.Handler(f, "mnuToolsChangerate_Click")
        Assert.Equal({"bell", "11025", "22050"}, {u.Waves(0).Name, CStr(u.Waves(0).Rate), CStr(u.Waves(0).Length)})
        Assert.Equal("11k", UI.Run(Function() f.txtRate(0).Text))
        Done(f, u)
    End Sub

    <Fact>
    Public Sub PlayAndStop()
        Dim u = Unit.Connect()
        Dim f = Open("connected")
        UI.Run(Sub() f.optLoc(1).Checked = True)
        UI.Handler(f, "cmdPlay_Click")
        Assert.Equal(1, u.Playing)
        Assert.True(UI.Run(Function() f.cmdAbort.Enabled))
        UI.Handler(f, "cmdAbort_Click")
        Assert.Equal(-1, u.Playing)
        UI.Run(Sub() f.optLoc(5).Checked = True)
        UI.Handler(f, "cmdPlay_Click")
        Assert.Equal("Play error on Location 6", UI.Run(Function() f.StatusBar1.Items(1).Text))
        Done(f, u)
    End Sub

    <Fact>
    Public Sub EraseEmptiesTheUnitSlotAndEraseAllEveryOne()
        Dim u = Unit.Connect()
        Dim f = Open("connected")
        UI.Answers.Enqueue(DialogResult.Yes)
        UI.Handler(f, "cmdErase_Click")
        Assert.True(u.Waves(0) Is Nothing AndAlso u.Waves(1) IsNot Nothing AndAlso strWaveFiles(0) = "")
        UI.Answers.Enqueue(DialogResult.Yes)
        UI.Handler(f, "mnuToolsErase_Click")
        Assert.True(u.Waves.All(Function(w) w Is Nothing) AndAlso strWaveFiles(1) = "")
        Assert.Equal("", UI.Run(Function() f.txtMsg(1).Text))
        Done(f, u)
    End Sub

    <Fact>
    Public Sub ClearComDrainsTheLink()
        Dim u = Unit.Connect()
        Dim f = Open("connected")
        UI.Handler(f, "mnuToolsClear_Click")
        Assert.Equal("Ready", UI.Run(Function() f.StatusBar1.Items(1).Text))
        Done(f, u)
    End Sub

    <Fact>
    Public Sub SaveWritesTheWaveLinesAndFileOpenRereadsThem()
        Dim f = Open("file")
        UI.Run(Sub() f.cmbVolume.Text = "9")
        UI.Handler(f, "cmdSave_Click")
        Assert.Equal(strWaveFiles(0), File.ReadAllLines(strFilePath)(7))
        Assert.Equal("saved", strSaved)
        strWaveFiles(0) = "" : strWaveFiles(1) = ""
        UI.Handler(f, "mnuFileOpen_Click")
        Assert.Equal({"9", "Chime"}, {GetData(strWaveFiles(0), 6), UI.Run(Function() f.txtMsg(1).Text)})
        Done(f)
    End Sub

    <Fact>
    Public Sub PrintCloseExitAboutHelpAndManual()
        Dim f = Open("file"), printed = False
        OnForm("DialogForm", Sub(d)
                                 printed = True
                                 d.DialogResult = DialogResult.Cancel
                             End Sub)
        UI.Handler(f, "mnuFilePrint_Click")
        Assert.True(printed)
        strSaved = "notsaved"
        UI.Answers.Enqueue(DialogResult.No) : UI.Answers.Enqueue(DialogResult.No)
        UI.Handler(f, "mnuFileClose_Click")
        UI.Handler(f, "mnuFileExit_Click")
        Assert.True(UI.Run(Function() f.Visible))
        UI.Handler(f, "mnuHelpAbout_Click")
        Assert.True(UI.Run(Function() Forms.frmAbout.Visible))
        UI.Run(Sub() Forms.frmAbout.Close())
        UI.Handler(f, "mnuHelpHelp_Click")
        UI.Handler(f, "mnuHelpTP_Click")
        Assert.Equal({"Entered data will be lost, continue?", "Entered data will be lost, continue?", "No Instructions Available!", "Product Manual Not Available!"}, UI.Messages)
        Done(f)
    End Sub
End Class
