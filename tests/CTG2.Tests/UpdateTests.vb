Imports System.Reflection
Imports CTG2

Public Class UpdateTests
    ''' <summary>The program's version as My.Application.Info finds it: the entry assembly's, else (as under xunit) the program's.</summary>
    Private Shared ReadOnly Ver As Version = If(Assembly.GetEntryAssembly(), GetType(frmAbout).Assembly).GetName().Version
    Private Const Flags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>An update server stand-in serving the given file name / content pairs, with the program pointed at it.</summary>
    Private Shared Function Serve(ParamArray files As String()) As UpdateServer
        Dim dir = Path.Combine(Path.GetTempPath(), "ctg2-update-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        For i = 0 To files.Length - 1 Step 2
            File.WriteAllText(Path.Combine(dir, files(i)), files(i + 1))
        Next
        Dim s As New UpdateServer(dir)
        s.Start()
        Environment.SetEnvironmentVariable("CTG2_UPDATE_URL", "http://127.0.0.1:" & s.Port & "/")
        UI.Messages.Clear()
        Return s
    End Function

    ''' <summary>Shows a new update check (as the sign-on screen does, which leaves its own one loaded) and returns it.</summary>
    Private Shared Function Check() As PCsoftwareUpdate
        Return UI.Run(Function()
                          Forms.PCsoftwareUpdate.Close()
                          Forms.PCsoftwareUpdate.Show()
                          Return Forms.PCsoftwareUpdate
                      End Function)
    End Function

    <Fact>
    Public Sub AboutShowsVersionAndClearsOpenFlag()
        boolAboutScreenIsOpen = True
        UI.Run(Sub() Forms.frmMain1.mnuHelpAbout_Click(Nothing, EventArgs.Empty))
        Dim f = UI.Run(Function() Forms.frmAbout)
        Assert.Equal("Version " & Ver.ToString(), UI.Run(Function() f.lblVersion.Text))
        UI.Handler(f, "cmdOK_Click")
        Assert.False(boolAboutScreenIsOpen)
    End Sub

    <Fact>
    Public Sub UpdateCheckReportsUpToDate()
        Dim s = Serve("CTG2APCver.txt", "V" & Ver.ToString() & vbCrLf & "CTG2Setup.zip" & vbCrLf)
        Dim f = Check()
        Assert.True(UI.WaitFor(Function() f.TSSLbl.Text = "Your PC software is up to date!"))
        Assert.Empty(UI.Messages)
        UI.Run(Sub() f.Close())
        s.Stop()
    End Sub

    <Fact>
    Public Sub NewVersionDownloadsInstallerToChosenFile()
        Dim s = Serve("CTG2APCver.txt", String.Format("V{0}.{1}.{2}.{3}", Ver.Major, Ver.Minor, Ver.Build, Ver.Revision + 1) & vbCrLf & "CTG2Setup.zip", "CTG2Setup.zip", "installer")
        Dim target = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".zip")
        UI.Answers.Enqueue(DialogResult.Yes)
        Dim f = Check()
        Dim isDialog = Function(x As Form) x.GetType().Name = "DialogForm"
        Assert.True(UI.WaitFor(Function() Application.OpenForms.Cast(Of Form).Any(isDialog)))
        UI.Run(Sub()
                   Dim d = Application.OpenForms.Cast(Of Form).First(isDialog)
                   Dim save = d.GetType().GetField("owner", Flags).GetValue(d)
                   DirectCast(GetType(FileDialog).GetField("fileNameComboBox", Flags).GetValue(save), ComboBox).Text = target
                   DirectCast(GetType(FileDialog).GetField("openSaveButton", Flags).GetValue(save), Button).PerformClick()
               End Sub)
        Assert.True(UI.WaitFor(Function() UI.LastMessage() = "Download complete."))
        Assert.StartsWith("New software V" & Ver.Major, UI.Messages(0))
        Assert.Equal("installer", File.ReadAllText(target))
        UI.Run(Sub() f.Close())
        s.Stop()
    End Sub

    <Fact>
    Public Sub VersionFileTheCheckCannotReadIsReported()
        Dim s = Serve("CTG2APCver.txt", "V2")
        Dim f = Check()
        Assert.True(UI.WaitFor(Function() UI.LastMessage().StartsWith("Error retrieving PC version: ")))
        UI.Run(Sub() f.Close())
        s.Stop()
    End Sub

    <Fact>
    Public Sub FirmwareDownloadMovesUnitToNewVersion()
        Dim u = Unit.Connect()
        Dim s = Serve("CTG2AFWver.txt", "V2.11" & vbCrLf & "fw.bin", "fw.bin", "V2.11" & vbCrLf & ChrW(0) & "&a=1" & ChrW(200) & "&a=2" & ChrW(255))
        UI.Run(Sub() Forms.frmMain1.mnuToolsFirmwaredownload_Click(Nothing, EventArgs.Empty))
        Dim f = UI.Run(Function() Forms.frmPIC32Update)
        Assert.True(UI.WaitFor(Function() f.cmdUpdate.Enabled))
        Assert.Equal("CTG-2A firmware version: 2.10", UI.Run(Function() f.lblUnit.Text))
        UI.Handler(f, "cmdUpdate_Click")
        Assert.True(UI.WaitFor(Function() f.lblStatus.Text = "CTG-2A firmware updated!"))
        Assert.Equal({"2.11", "2.11"}, {Text.Encoding.ASCII.GetString(u.EE, 141, 4), strUnitVersion})
        UI.Run(Sub() f.Close())
        s.Stop() : u.Stop()
    End Sub
End Class
