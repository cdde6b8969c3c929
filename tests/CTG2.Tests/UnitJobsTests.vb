Imports CTG2

Public Class UnitJobsTests
    Private Shared ReadOnly Events As String() = {"1-Weekday||||62|8:00 AM|Aux Relay On|||Open", "1-Weekday||||62|12:00 PM|Timed Aux Relay|3||Lunch",
        "2-Weekend||6/1/2025|6/30/2025|65|9:30 AM|System Disable||10|", "255-wild card|2-Weekend|||127|12:00 AM|Change Schedule|||"}.Select(Function(e) e.Replace("|", vbTab)).ToArray()

    ''' <summary>A connected stand-in and the four events above as an open, saved file.</summary>
    Private Shared Function Prepare() As StandInUnit
        Dim u = Unit.Connect()
        strFilePath = Path.Combine(StartTests.Settings(), "u.dat") : bolReadOnly = False : strSaved = "ok" : strUploaded = "ok"
        intRecCount = Events.Length
        For i = 0 To 1000
            strRecords(i) = If(i < Events.Length, Events(i), "")
        Next
        LoadSchedules()
        UI.Run(Sub()
                   ClearDisplay()
                   DisplayRecords()
               End Sub)
        UI.Messages.Clear()
        Return u
    End Function

    Private Shared Function Main() As frmMain1
        Return UI.Run(Function() Forms.frmMain1)
    End Function

    <Fact>
    Public Sub UploadedEventsAreHeldByUnitAndDownloadShowsThem()
        Dim u = Prepare()
        Dim held = Function() u.ExtMem.Take(128).Concat(u.EE.Skip(119).Take(15)).ToArray()
        Dim before = held()
        strFilePath = ""
        UI.Handler(Main(), "cmdSend_Click")
        Assert.Equal("Must create a new file or open an existing file!", UI.LastMessage())
        Assert.Equal(before, held())
        strFilePath = Path.Combine(StartTests.Settings(), "u.dat")
        UI.Handler(Main(), "cmdSend_Click")
        Assert.Equal(New Byte() {1, 0, 0, 0, 0, 0, 62, 224, 1, 18, 255, 255, 255, 0, 0, 0}, u.ExtMem.Take(16).ToArray())
        Assert.Equal(New Byte() {255, 2, 0, 0, 0, 0, 127, 0, 0, 22, 255, 255, 255, 0, 0, 0, 0}, u.ExtMem.Skip(48).Take(17).ToArray())
        Assert.Equal(New Byte() {1, 2, 0}, u.EE.Skip(119).Take(3).ToArray())
        Assert.Equal(Events.Length, File.ReadAllLines(strFilePath).Length - 21)
        UI.Handler(Main(), "cmdRecv_Click")
        Dim noNotes = Function(r As String) r.Remove(r.LastIndexOf(vbTab))
        Assert.Equal(Events.Select(noNotes), strRecords.Take(intRecCount).Select(noNotes))
        ' A dump that fails (time base byte out of range) is an error, even where the unit also has
        ' waves that the file lacks.
        u.EE(59) = 3
        For i = 0 To 13
            strWaveFiles(i) = ""
        Next
        UI.Handler(Main(), "cmdRecv_Click")
        Assert.Equal("Error on loading!", UI.Run(Function() Main().StatusBar1.Items(1).Text))
        u.Stop()
    End Sub

    <Fact>
    Public Sub RunIsRefusedWithNoEventsOrClockError()
        Dim u = Prepare()
        intRecCount = 0
        UI.Handler(Main(), "cmdRun_Click")
        Assert.StartsWith("Blank database not allowed!", UI.LastMessage())
        intRecCount = Events.Length : u.EE(248) = 8
        UI.Handler(Main(), "cmdRun_Click")
        Assert.StartsWith("Unit has a clock/calendar error", UI.LastMessage())
        Assert.False(UI.Run(Function() Application.OpenForms.OfType(Of frmRun).Any()))
        ' Exit's "start running?" Yes, with the run refused, comes back instead of waiting for ever.
        Dim done = False
        UI.Answers.Enqueue(DialogResult.Yes)
        UI.Post(Sub()
                    UI.Handler(Main(), "cmdExit_Click")
                    done = True
                End Sub)
        Dim returned = UI.WaitFor(Function() done, 8000)
        blnWait = False
        Assert.True(returned)
        Assert.StartsWith("Unit has a clock/calendar error", UI.LastMessage())
        u.Stop()
    End Sub

    <Fact>
    Public Sub RunStartsChosenScheduleWithRelayAndLockout()
        Dim u = Prepare()
        UI.Handler(Main(), "cmdRun_Click")
        BolDiscoverAfterRun = True ' as Tools > Connect starts it; from the Run button Start ends the program
        Dim f = UI.Run(Function() Forms.frmRun)
        UI.Run(Sub()
                   f.cmbSchedules.Text = "2-Weekend" : f.chkRelayOn.Checked = True : f.chkDisable.Checked = True
               End Sub)
        UI.Handler(f, "cmdStart_Click")
        Assert.Equal({1, 2, 3, 16, 2}, {If(u.Running, 1, 0), u.RunSchedule, u.Ram(56) And 3, u.Ram(58) And 16, CInt(u.Ram(110))})
        Assert.False(UI.Run(Function() f.Visible))
        u.Stop()
    End Sub

    <Fact>
    Public Sub ConnectWhileConnectedTurnsUnitOff()
        Dim u = Prepare()
        intRecCount = 0 : u.Running = True
        Environment.SetEnvironmentVariable("CTG2_DISCOVERY", "127.0.0.1:" & u.DiscoveryPort)
        UI.Answers.Enqueue(DialogResult.Yes)
        UI.Run(Sub() Forms.frmMain1.mnuToolsComport_Click(Nothing, EventArgs.Empty))
        Assert.StartsWith("Caution: This will place", UI.LastMessage())
        Assert.False(u.Running)
        UI.Run(Sub() Forms.frmDiscover.Close())
        u.Stop()
    End Sub

    <Fact>
    Public Sub NameIsReadAndNewNameWritten()
        Dim u = Prepare()
        UI.Run(Sub() Forms.frmMain1.mnuFileToolsChnagename_Click(Nothing, EventArgs.Empty))
        Dim f = UI.Run(Function() Forms.frmName)
        Assert.Equal("Front Office", UI.Run(Function() f.txtName.Text))
        UI.Run(Sub() f.txtName.Text = "Gym-2")
        UI.Handler(f, "cmdSend_Click")
        Assert.StartsWith("Only letters", UI.LastMessage())
        UI.Run(Sub() f.txtName.Text = "Gym 2")
        UI.Handler(f, "cmdSend_Click")
        Assert.Equal("Gym 2", u.UnitName())
        UI.Run(Sub() f.Close())
        UI.Run(Sub() Forms.frmMain1.mnuFileToolsChnagename_Click(Nothing, EventArgs.Empty))
        Assert.Equal("Gym 2", UI.Run(Function() Forms.frmName.txtName.Text))
        UI.Run(Sub() Forms.frmName.Close())
        u.Stop()
    End Sub
End Class
