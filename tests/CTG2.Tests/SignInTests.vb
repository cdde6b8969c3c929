Imports CTG2

Public Class SignInTests
    Implements IDisposable

    ''' <summary>The main window goes back to hidden, as the other tests find it.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        UI.Run(Sub() Forms.frmMain1.Hide())
    End Sub

    <Fact>
    Public Sub LoginWithRightPasswordLetsDownloadFinishAndSaveStoresIt()
        Dim u = Unit.Connect()
        strSystemPath = StartTests.Settings() : strUserPassDatabase = "" : password = "wrong"
        strFilePath = Path.Combine(strSystemPath, "Contoso Business.dat") : intRecCount = 0
        Dim login = ConnectTests.Refused(Sub() UI.Handler(Forms.frmMain1, "cmdRecv_Click"))
        UI.Run(Sub()
                   login.TextBoxPassword1.Text = u.Password
                   login.CheckBoxSavePassword.Checked = True
               End Sub)
        UI.Handler(login, "cmdApply_Click")
        Assert.True(UI.WaitFor(Function() Forms.frmMain1.StatusBar1.Items(1).Text = "CTG-2A unit data displayed!"))
        Assert.Equal(5, intRecCount)
        password = ""
        Assert.True(FindUsernamePassword(u.MacText("-")))
        Assert.Equal(u.Password, password)
        Assert.StartsWith(u.MacText("-") & vbTab, File.ReadAllLines(strSystemPath & "/ctg2a.sys")(6))
        u.Stop()
    End Sub

    <Fact>
    Public Sub RefusedTokenOnLongReplyBringsUpLogin()
        Dim u = Unit.Connect()
        password = "wrong"
        Dim reply As String = Nothing
        Dim login = ConnectTests.Refused(Sub() reply = UnitAsk(Frame(169, 1, 0, 0), 67))
        UI.Handler(login, "cmdCancel_Click")
        Assert.True(UI.WaitFor(Function() reply = ""))
        u.Stop()
    End Sub

    <Fact>
    Public Sub ChangedPasswordIsTheOneTheUnitAcceptsAndMismatchIsRefused()
        Dim u = ConnectTests.Connected()
        BolSavePassword = False
        UI.Run(Sub() Forms.frmMain1.mnuToolsSecuritycode_Click(Nothing, EventArgs.Empty))
        Dim f = UI.Run(Function() Forms.frmUserPass)
        Assert.True(UI.WaitFor(Function() f.cmdApply.Enabled AndAlso Not Forms.frmMain1.Visible))
        Dim enter = Sub(p1 As String, p2 As String)
                        UI.Run(Sub()
                                   f.TextBoxPassword1.Text = p1 : f.TextBoxPassword2.Text = p2
                               End Sub)
                        UI.Handler(f, "cmdApply_Click")
                    End Sub
        enter("bells2025", "bells2026")
        Assert.Equal("Passwords do not match", UI.LastMessage())
        Assert.Equal("zenvizo", u.Password)
        u.Password = "elsewhere"
        enter("bells2025", "bells2025")
        Assert.StartsWith("Error2 HTTP/1.1 401 Unauthorized", UI.LastMessage())
        Assert.DoesNotContain(vbNullChar, UI.LastMessage())
        u.Password = "zenvizo"
        enter("bells2025", "bells2025")
        Assert.Equal({"bells2025", "bells2025"}, {u.Password, password})
        Assert.True(UI.Run(Function() f.IsDisposed AndAlso Forms.frmMain1.Visible))
        Assert.Equal(AscW("F"), CInt(UI.Run(Function() EEread(0))))
        u.Stop()
    End Sub

    <Fact>
    Public Sub NetworkCardChoiceIsWrittenToSettingsAndDiscoveryReturns()
        Dim u As New StandInUnit()
        u.Start(0, 0, 0, 0)
        ConnectTests.Discover(u)
        UI.Handler(Forms.frmDiscover, "cmdNetworkCard_Click")
        Dim card = UI.Run(Function() Forms.FrmNetworkCard)
        UI.Handler(card, "buttonApplyNetworkCard_Click")
        Assert.NotEqual("NotSet", NICMACsetting)
        Assert.Equal("<NICMAC>" & NICMACsetting, File.ReadAllLines(strSystemPath & "/ctg2a.sys")(1))
        Assert.True(UI.WaitFor(Function() Forms.frmDiscover.cmdConnect.Enabled, 15000))
        UI.Run(Sub() Forms.frmDiscover.Close())
        NICMACsetting = "NotSet"
        u.Stop()
    End Sub

    <Fact>
    Public Sub NetworkSettingChangedIsWhatUnitServes()
        Dim u = Unit.Connect()
        strSaved = "ok"
        UI.Handler(Forms.frmMain1, "mnuToolsNetworkSettings_Click")
        Dim f = UI.Run(Function() Forms.frmNetworkSettings)
        Assert.Equal({"CTG2A", "255.0.0.0"}, UI.Run(Function() {f.txtHost.Text, f.txtMask.Text}))
        UI.Run(Sub() f.txtHost.Text = "GymBells")
        UI.Handler(f, "cmdApply_Click")
        Assert.Equal("Network settings sent to CTG-2A", UI.Run(Function() f.lblStatus.Text))
        UI.Run(Sub() f.Close())
        UI.Handler(Forms.frmMain1, "mnuToolsNetworkSettings_Click")
        Assert.Equal("GymBells", UI.Run(Function() Forms.frmNetworkSettings.txtHost.Text))
        UI.Run(Sub() Forms.frmNetworkSettings.Close())
        u.Stop()
    End Sub
End Class
