Imports CTG2

Public Class StartTests
    ''' <summary>A settings folder as the installer leaves it, with the given ctg2a.sys lines.</summary>
    Public Shared Function Settings(ParamArray sys As String()) As String
        Dim root = Path.Combine(Path.GetTempPath(), "ctg2-" & Guid.NewGuid().ToString("N"), "ProgramData")
        Dim dir = Path.Combine(root, "Zenvizo", "Ctg-2")
        Directory.CreateDirectory(dir)
        Dim samples = Path.Combine(Path.GetDirectoryName(GetType(StartTests).Assembly.Location), "..", "..", "..", "..", "..", "src", "Samples")
        For Each f In Directory.GetFiles(samples, "*.dat")
            File.Copy(f, Path.Combine(dir, Path.GetFileName(f)))
        Next
        If sys.Length > 0 Then File.WriteAllText(Path.Combine(dir, "ctg2a.sys"), String.Join(vbCrLf, sys) & vbCrLf)
        Environment.SetEnvironmentVariable("ALLUSERSPROFILE", root)
        Environment.SetEnvironmentVariable("CTG2_UPDATE_URL", "http://127.0.0.1:1/")
        Return dir
    End Function

    <Fact>
    Public Sub SignOnReadsSettingsAndOpensMainWindow()
        Dim dir = Settings("<TIMEOUT>250", "<NICMAC>NotSet", "", "80", "9761", "")
        Environment.SetEnvironmentVariable("CTG2_DISCOVERY", "127.0.0.1:1")
        UI.Run(Sub() Forms.frmMain1 = Nothing) ' a main window not loaded yet, as at a real start
        UI.Run(Sub() Forms.frmSignOn.Show())
        Assert.True(UI.WaitFor(Function() Forms.frmMain1.Visible, 15000))
        Assert.Equal(dir.Replace("/", "\").Length, strSystemPath.Length)
        Assert.Equal(250, TIMEOUTsetting)
        ' The start ends on the discovery screen. Its client holds UDP 30303 and its MAC box the
        ' start's, so it is closed here: a later test would otherwise find it open and discover nothing.
        Assert.True(UI.WaitFor(Function() Application.OpenForms.OfType(Of frmDiscover).Any()))
        UI.Run(Sub() Forms.frmDiscover.Close())
    End Sub

    <Fact>
    Public Sub FirstStartWritesSettingsAndKeepsTheSamplesLines()
        Dim dir = Settings(), sample = Path.Combine(dir, "Contoso High School.dat")
        Dim lines = File.ReadAllLines(sample).Length
        Environment.SetEnvironmentVariable("CTG2_DISCOVERY", "127.0.0.1:1")
        UI.Run(Sub() Forms.frmMain1 = Nothing)
        UI.Run(Sub() Forms.frmSignOn.Show())
        Assert.True(UI.WaitFor(Function() Forms.frmMain1.Visible, 15000))
        Assert.True(File.Exists(Path.Combine(dir, "ctg2a.sys")))
        Assert.Equal(lines, File.ReadAllLines(sample).Length)
        Assert.True(UI.WaitFor(Function() Application.OpenForms.OfType(Of frmDiscover).Any()))
        UI.Run(Sub() Forms.frmDiscover.Close())
    End Sub
End Class
