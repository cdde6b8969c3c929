Imports CTG2

Public Class ClockTests
    Private Shared Function Prepare(status As String) As String
        Dim dat = Path.Combine(StartTests.Settings(), "c.dat")
        strFilePath = dat : bolReadOnly = False : strConnectStatus = status : strRecords(0) = "" : intRecCount = 0 : strNTPServer = "" : strNTPServerPort = ""
        For i = 0 To 13
            strWaveFiles(i) = ""
        Next
        strACTnumber = "555-0100" & vbTab & "5" & vbTab & "1" & vbTab & "127.0.0.1" & vbTab & "123"
        strTimeBase = "Internal Clock" & vbTab & vbTab & "Eastern" & vbTab & "DST enabled" & vbTab & "March" & vbTab & "Second" & vbTab & "November" & vbTab & "First"
        UI.Messages.Clear()
        Return dat
    End Function

    ''' <summary>Opens the clock screen connected to a fresh stand-in and waits for its download.</summary>
    Private Shared Function OpenClock(ByRef u As StandInUnit) As frmSetupClock
        u = Unit.Connect()
        Dim f = UI.Run(Function() Forms.frmSetupClock)
        UI.Run(Sub() f.Show())
        Assert.True(UI.WaitFor(Function() f.cmdRecv.Enabled AndAlso f.cmbYear.Text.Trim() <> ""))
        Return f
    End Function

    <Fact>
    Public Sub ZoneAndServerSavedUploadedAreWhatDownloadShows()
        Dim dat = Prepare(""), u As StandInUnit = Nothing
        Dim f = OpenClock(u)
        Assert.Equal({"Eastern", "127.0.0.1", CStr(u.NtpPort)}, UI.Run(Function() {f.cmbTimeZone.Text, f.TextBoxNTPServer.Text, CStr(f.NumericUpDownNTPport.Value)}))
        Assert.NotEqual("Unable to connect to time server", UI.Run(Function() f.LabelServerTime.Text))
        UI.Run(Sub()
                   f.cmbTimeZone.Text = "Pacific" : f.TextBoxNTPServer.Text = "localhost"
               End Sub)
        UI.Answers.Enqueue(DialogResult.No)
        UI.Handler(f, "cmdSend_Click")
        Assert.Equal("CTG-2A unit updated", UI.Run(Function() f.StatusBar1.Items(1).Text))
        Assert.Equal({8, "localhost"}, New Object() {CInt(u.EE(60)), u.NtpServer})
        Assert.Contains("Pacific", File.ReadAllLines(dat)(2))
        UI.Run(Sub() f.cmbTimeZone.Text = "Central")
        UI.Handler(f, "cmdRecv_Click")
        Assert.Equal({"Pacific", "localhost"}, UI.Run(Function() {f.cmbTimeZone.Text, f.TextBoxNTPServer.Text}))
        Dim closed As New Net.Sockets.UdpClient(0) ' a port no time server answers on
        u.NtpPortSetting = CType(closed.Client.LocalEndPoint, Net.IPEndPoint).Port : closed.Close()
        UI.Handler(f, "cmdRecv_Click")
        Assert.Equal("Unable to connect to time server", UI.Run(Function() f.LabelServerTime.Text))
        UI.Run(Sub() f.Close())
        u.Stop()
    End Sub

    <Fact>
    Public Sub UploadWithWrongSecurityCodeIsRefused()
        Prepare("")
        Dim u As StandInUnit = Nothing, f = OpenClock(u)
        UI.Run(Sub()
                   f.txtSecurityCode.Text = "84546A" : f.TextBoxNTPServer.Text = "localhost"
               End Sub)
        UI.Handler(f, "cmdSend_Click")
        Assert.Equal("An error occured. Please try again.", UI.LastMessage())
        Assert.Equal("127.0.0.1", u.NtpServer)
        UI.Run(Sub() f.Close())
        u.Stop()
    End Sub

    <Fact>
    Public Sub SetPutsChosenTimeIntoUnitAndReadShowsIt()
        Prepare("")
        Dim u As StandInUnit = Nothing, f = OpenClock(u)
        UI.Run(Sub()
                   f.cmbDate.Text = " " : f.cmbYear.Text = "2031" : f.cmbMonth.Text = "February" : f.cmbDate.Text = "30"
               End Sub)
        Assert.Equal({"February does not have 30 days!", " "}, {UI.LastMessage(), UI.Run(Function() f.cmbDate.Text)})
        UI.Run(Sub()
                   f.cmbYear.Text = "2031" : f.cmbMonth.Text = "October" : f.cmbDate.Text = "14" : f.txtDay.Text = "Tuesday" : f.cmbTime.Text = "7:05 PM"
               End Sub)
        UI.Handler(f, "cmdSet_Click")
        Assert.Equal(New Byte() {&H5, &H19, 3, &H14, &H10, &H31}, u.Clock.Skip(2).Take(6).ToArray())
        u.Clock(4) = 1 ' a wrong weekday: Read puts the date's weekday back
        UI.Handler(f, "cmdRead_Click")
        Assert.Equal({"2031", "October", "14", "Tuesday", "7:05 PM"}, UI.Run(Function() {f.cmbYear.Text, f.cmbMonth.Text, f.cmbDate.Text, f.txtDay.Text, f.cmbTime.Text}))
        Assert.Equal(3, CInt(u.Clock(4)))
        UI.Run(Sub() f.Close())
        u.Stop()
    End Sub

    <Fact>
    Public Sub UploadOrSetThatFailsLeavesTheButtonsOn()
        Prepare("")
        Dim u As StandInUnit = Nothing, f = OpenClock(u)
        u.Stop()
        UI.Handler(f, "cmdSend_Click")
        Assert.Equal({"Error", "True"}, UI.Run(Function() {f.StatusBar1.Items(1).Text, CStr(f.cmdClose.Enabled)}))
        UI.Handler(f, "cmdSet_Click")
        Assert.Equal({"ERROR on Next", "True"}, {UI.LastMessage(), UI.Run(Function() CStr(f.cmdClose.Enabled))})
        UI.Run(Sub() f.Close())
    End Sub

    <Fact>
    Public Sub SyncSetsUnitClockFromTimeServer()
        Prepare("")
        Dim u As StandInUnit = Nothing, f = OpenClock(u)
        u.Clock(7) = 1
        UI.Answers.Enqueue(DialogResult.No)
        UI.Handler(f, "cmdSync_Click")
        Assert.Equal("The NTP Sync has been completed!", UI.LastMessage())
        Assert.Equal(Now.ToString("yyyy"), UI.Run(Function() f.cmbYear.Text))
        UI.Run(Sub() f.Close())
        u.Stop()
    End Sub

    <Fact>
    Public Sub FileOpenShowsTheFilesClockSettings()
        Dim dat = Prepare("file")
        File.WriteAllLines(dat, {SecWrite("123456"), "555-0199" & vbTab & "7" & vbTab & "3", "AC Line 50Hz" & vbTab & vbTab & "Alaskan" & vbTab & "DST disabled"})
        Dim f = UI.Run(Function() Forms.frmSetupClock)
        UI.Run(Sub() f.Show())
        UI.Handler(f, "mnuFileOpen_Click")
        Assert.Equal({"AC Line 50Hz", "Alaskan", "123456", "7", "0.viking.pool.ntp.org", "123"}, UI.Run(Function() {f.cmbTimeBase.Text, f.cmbTimeZone.Text, f.txtSecurityCode.Text, f.cmbRingDelay.Text, f.TextBoxNTPServer.Text, CStr(f.NumericUpDownNTPport.Value)}))
        UI.Run(Sub() f.Close())
    End Sub

    <Fact>
    Public Sub DstChangeSavedUploadedIsWhatTheScreenShowsAgain()
        Dim dat = Prepare("")
        Dim u = Unit.Connect()
        u.EE(160) = 255 ' trigger 1 off: its wave is not in this .dat, which EEdump reports as -3
        Dim f = UI.Run(Function() Forms.frmDST)
        UI.Run(Sub() f.Show())
        Assert.Equal({"March", "Second", "November", "First"}, UI.Run(Function() {f.cmbMonthStart.Text, f.cmbSundayStart.Text, f.cmbMonthStop.Text, f.cmbSundayStop.Text}))
        UI.Run(Sub()
                   f.cmbMonthStart.Text = "April" : f.cmbSundayStart.Text = "Third" : f.cmbMonthStop.Text = "October"
               End Sub)
        strRecords(0) = String.Join(vbTab, {"1-Day", "", "", "", "62", "8:00 AM", "Gone.wav", "", "15", ""}) : intRecCount = 1
        UI.Answers.Enqueue(DialogResult.No) ' the wave is not in the Audio screen: No stops the upload too
        UI.Handler(f, "cmdUpload_Click")
        Assert.Equal({"CTG-2A unit data displayed", "True"}, UI.Run(Function() {f.StatusBar1.Items(1).Text, CStr(f.cmdClose.Enabled)}))
        strRecords(0) = "" : intRecCount = 0
        UI.Handler(f, "cmdUpload_Click")
        Assert.Equal(New Byte() {4, 3, &H10, 1}, u.EE.Skip(225).Take(4).ToArray())
        Assert.EndsWith("April" & vbTab & "Third" & vbTab & "October" & vbTab & "First", File.ReadAllLines(dat)(2))
        UI.Run(Sub() f.Close())
        f = UI.Run(Function() Forms.frmDST)
        UI.Run(Sub() f.Show())
        Assert.Equal({"April", "Third", "October"}, UI.Run(Function() {f.cmbMonthStart.Text, f.cmbSundayStart.Text, f.cmbMonthStop.Text}))
        UI.Run(Sub() f.Close())
        u.Stop()
    End Sub
End Class
