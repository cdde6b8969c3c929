Imports CTG2

Public Class TriggerTests
    ''' <summary>A .dat path, waves Bell (slot 0) and Chime (slot 1) as the stand-in holds them, all triggers off; then the trigger screen.</summary>
    Private Shared Function Open(status As String, ByRef dat As String) As frmSetupInputs
        dat = Path.Combine(StartTests.Settings(), "t.dat")
        strFilePath = dat : bolReadOnly = False : strConnectStatus = status : strRecords(0) = "" : intRecCount = 0
        For i = 0 To 13
            strWaveFiles(i) = If(i = 0, "C:\w\Bell.wav|0|22050|0|11025|15", If(i = 1, "C:\w\Chime.wav|1|88200|0|22050|15", "")).Replace("|", vbTab)
        Next
        For i = 0 To 3
            strTrigger(i) = "disabled|N.O.|Momen|1|15|Interrupt|Alt Action".Replace("|", vbTab)
        Next
        UI.Messages.Clear()
        Dim f = UI.Run(Function() Forms.frmSetupInputs)
        UI.Run(Sub() f.Show())
        Return f
    End Function

    <Fact>
    Public Sub TriggerChangedSavedUploadedIsWhatDownloadShows()
        Dim dat = "", u = Unit.Connect(), f = Open("connected", dat)
        Assert.True(UI.WaitFor(Function() f.cmbTrigger(0).Text = "Bell.wav" AndAlso f.cmdRecv.Enabled))
        UI.Run(Sub()
                   f.cmbTrigger(1).Text = "Chime.wav" : f.cmbType(1).Text = "Contin" : f.cmbContact(1).Text = "N.C."
                   f.cmbVolume(1).Text = "20" : f.cmbMode(1).Text = "Stack"
               End Sub)
        UI.Handler(f, "cmdSend_Click")
        Assert.Equal(New Byte() {1, 7, 0, 20}, u.EE.Skip(164).Take(4).ToArray())
        Assert.Equal("C:\w\Chime.wav|N.C.|Contin|CN|20|Stack|Alt Action".Replace("|", vbTab), File.ReadAllLines(dat)(4))
        UI.Run(Sub() f.cmbTrigger(1).Text = "disabled")
        UI.Handler(f, "cmdRecv_Click")
        Assert.Equal({"Chime.wav", "Contin", "CN", "N.C.", "Stack"}, UI.Run(Function() {f.cmbTrigger(1).Text, f.cmbType(1).Text, f.cmbRepeat(1).Text, f.cmbContact(1).Text, f.cmbMode(1).Text}))
        u.Stop()
        UI.Handler(f, "cmdSend_Click")
        Assert.Equal("Error on loading!", UI.Run(Function() f.StatusBar1.Items(1).Text))
        UI.Run(Sub() f.Close())
    End Sub

    <Fact>
    Public Sub InputStateFollowsTheUnit()
        Dim dat = "", u = Unit.Connect(), f = Open("connected", dat)
        u.Ram(6) = 5
        Assert.True(UI.WaitFor(Function() f.LabelTiggerState1.Text.EndsWith("OPEN") AndAlso f.LabelTiggerState2.Text.EndsWith("CLOSED") AndAlso f.LabelTiggerState3.Text.EndsWith("OPEN")))
        u.Ram(6) = 2
        Assert.True(UI.WaitFor(Function() f.LabelTiggerState1.Text.EndsWith("CLOSED") AndAlso f.LabelTiggerState2.Text.EndsWith("OPEN")))
        UI.Run(Sub() f.Close())
        u.Stop()
    End Sub

    <Fact>
    Public Sub DownloadWarnsWhenTriggerWaveIsNotInTheFile()
        Dim dat = "", u = Unit.Connect()
        u.EE(168) = 5
        Dim f = Open("connected", dat)
        Assert.True(UI.WaitFor(Function() f.cmdRecv.Enabled AndAlso f.StatusBar1.Items(1).Text = "CTG-2A unit data displayed"))
        Assert.StartsWith("The wave file selected for Trigger 3 has changed", UI.LastMessage())
        Assert.Equal("disabled", UI.Run(Function() f.cmbTrigger(2).Text))
        UI.Run(Sub() f.Close())
        u.Stop()
    End Sub

    <Fact>
    Public Sub ContinuousWithActivateOnlyIsRefusedOnSave()
        Dim dat = "", f = Open("file", dat)
        UI.Run(Sub()
                   f.cmbTrigger(2).Text = "Bell.wav" : f.cmbType(2).Text = "Contin" : f.cmbTrigMode(2).Text = "Activate Only"
               End Sub)
        UI.Handler(f, "mnuFileSave_Click")
        Assert.Equal("Entry Error: Cannot select Continuous and Activate Only!", UI.LastMessage())
        Assert.False(File.Exists(dat))
        UI.Run(Sub() f.Close())
    End Sub

    <Fact>
    Public Sub FileOpenShowsTheFilesTriggers()
        Dim dat = "", f = Open("file", dat)
        File.WriteAllLines(dat, {"", "", "", strTrigger(0), strTrigger(1), strTrigger(2), "C:\w\Chime.wav|N.C.|Momen|7|9|Stack|Activate Only".Replace("|", vbTab)})
        UI.Handler(f, "mnuFileOpen_Click")
        Assert.Equal({"Chime.wav", "7", "9", "Activate Only"}, UI.Run(Function() {f.cmbTrigger(3).Text, f.cmbRepeat(3).Text, f.cmbVolume(3).Text, f.cmbTrigMode(3).Text}))
        UI.Run(Sub() f.Close())
    End Sub
End Class
