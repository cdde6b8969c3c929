Imports System.Threading
Imports CTG2

Public Class ConnectTests
    Implements IDisposable

    ''' <summary>The main window goes back to hidden, as the other tests find it.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        UI.Run(Sub() Forms.frmMain1.Hide())
    End Sub

    ''' <summary>The discovery screen over the main window (as the start shows it), once it has found the unit by its MAC address.</summary>
    Friend Shared Function Discover(u As StandInUnit) As frmDiscover
        Environment.SetEnvironmentVariable("CTG2_DISCOVERY", "127.0.0.1:" & u.DiscoveryPort)
        strSystemPath = StartTests.Settings() : NICMACsetting = "NotSet" : strUserPassDatabase = ""
        strCTG2AMAC = u.MacText("-") : strCTG2AHTTPPort = CStr(u.HttpPort) : strCTG2ADataPort = CStr(u.DataPort)
        username = u.UserName : password = u.Password : blnPortCheck = False : strConnectStatus = "file"
        UI.Run(Sub() Forms.frmMain1.Show())
        Dim f = UI.Run(Function() Forms.frmDiscover)
        UI.Run(Sub() f.Show())
        Assert.True(UI.WaitFor(Function() f.cmdConnect.Enabled, 15000), UI.LastMessage())
        Assert.Equal("CTG-2A found at 127.0.0.1", UI.Run(Function() f.lblStatus.Text))
        UI.Run(Sub()
                   Forms.frmMain1.StatusBar1.Items(0).Text = "" : Forms.frmMain1.StatusBar1.Items(2).Text = ""
                   Forms.frmMain1.mnuFile.Visible = False
               End Sub)
        Return f
    End Function

    ''' <summary>A stand-in unit found by discovery and connected to with Connect, once the connected start is done.</summary>
    Friend Shared Function Connected() As StandInUnit
        Dim u As New StandInUnit()
        u.Start(0, 0, 0, 0)
        UI.Handler(Discover(u), "cmdConnect_Click")
        Assert.True(UI.WaitFor(Function() Forms.frmMain1.mnuFile.Visible AndAlso Forms.frmMain1.StatusBar1.Items(2).Text = "Unit name is ""Front Office"""))
        Return u
    End Function

    ''' <summary>Starts a unit command on the forms' thread, which the unit refuses, and returns the login screen it brings up.</summary>
    Friend Shared Function Refused(command As Action) As frmLogin
        UI.Run(Sub() SynchronizationContext.Current.Post(Sub(s) command(), Nothing))
        Assert.True(UI.WaitFor(Function() Application.OpenForms.OfType(Of frmLogin).Any(Function(l) l.cmdApply.Enabled)))
        Return UI.Run(Function() Application.OpenForms.OfType(Of frmLogin).First())
    End Function

    <Fact>
    Public Sub DiscoveryFindsUnitByMacAndConnectShowsItsNameMenusAndRecords()
        Dim u = Connected()
        Dim m = UI.Run(Function() Forms.frmMain1)
        Assert.Equal("CTG-2A is connected", UI.Run(Function() m.StatusBar1.Items(0).Text))
        Assert.Equal({"127.0.0.1", CStr(u.HttpPort), CStr(u.DataPort), u.MacText("-")}, File.ReadAllLines(strSystemPath & "/ctg2a.sys").Skip(2).Take(4))
        strFilePath = Path.Combine(strSystemPath, "Contoso Business.dat")
        UI.Handler(m, "cmdRecv_Click")
        Dim cell = Function(r As Integer) UI.Run(Function()
                                                     m.fgrData.Row = r : m.fgrData.Col = 6
                                                     Return m.fgrData.Text
                                                 End Function)
        Assert.Equal({"8:00 AM", "12:00 PM", "3:00 PM", "9:00 AM", "12:00 AM", ""}, Enumerable.Range(1, 6).Select(cell))
        u.Stop()
    End Sub

    <Fact>
    Public Sub OffLineGivesFileMode()
        Dim u As New StandInUnit()
        u.Start(0, 0, 0, 0)
        Dim f = Discover(u)
        strConnectStatus = "connected"
        UI.Handler(f, "cmdOffline_Click")
        Dim m = UI.Run(Function() Forms.frmMain1)
        Assert.True(UI.WaitFor(Function() m.StatusBar1.Items(0).Text = "CTG-2A is not connected"))
        Assert.Equal({"file", "True", "False"}, UI.Run(Function() {strConnectStatus, CStr(m.mnuFile.Visible), CStr(m.cmdRecv.Enabled)}))
        u.Stop()
    End Sub

    <Fact>
    Public Sub WrongPasswordTokenIsRefusedAndLoginComesUp()
        Dim u = Unit.Connect()
        password = "wrong"
        Dim result As Short = 0
        Dim login = Refused(Sub() result = EEread(141))
        Assert.Equal("Front Office / 18E80F2A5107", UI.Run(Function() login.LabelName.Text))
        UI.Handler(login, "cmdCancel_Click")
        Assert.True(UI.WaitFor(Function() result = -1))
        u.Stop()
    End Sub
End Class
