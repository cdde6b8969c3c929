Imports CTG2

Public Class DiagTests
    ''' <summary>Tools > Diagnostics with the passcode typed; the screen if it opened.</summary>
    Private Shared Function OpenDiag(code As String) As frmDiag
        UI.Messages.Clear()
        UI.Typed.Enqueue(code)
        UI.Run(Sub() Forms.frmMain1.mnuToolsDiagnostics_Click(Nothing, EventArgs.Empty))
        Return UI.Run(Function() If(Forms.frmDiag.Visible, Forms.frmDiag, Nothing))
    End Function

    <Fact>
    Public Sub WrongPasscodeIsRefused()
        Dim u = Unit.Connect()
        Assert.Null(OpenDiag("123456"))
        Assert.Equal("Incorrect code!", UI.LastMessage())
        u.Stop()
    End Sub

    <Fact>
    Public Sub MainByteWrittenIsHeldAndReadBack()
        Dim u = Unit.Connect()
        Dim f = OpenDiag("845464")
        UI.Run(Sub()
                   f.txtAddr.Text = "F0" : f.txtEEdata.Text = "5A"
                   f.cmdIntWr.PerformClick()
                   u.EE(&HF1) = &H3C
                   f.cmdReadInt.PerformClick()
               End Sub)
        Assert.Equal(&H5A, u.EE(&HF0))
        Assert.Contains("F0: 5A 3C ", UI.Run(Function() f.txtData.Text))
        UI.Run(Sub() f.Close())
        u.Stop()
    End Sub

    <Fact>
    Public Sub ExternalBlocksWrittenReadBack()
        Dim u = Unit.Connect()
        Dim f = OpenDiag("845464")
        UI.Run(Sub()
                   f.txtAddr.Text = "0100" : f.txtBlocks.Text = "2" : f.txtEEdata.Text = "A5"
                   f.cmdWrite.PerformClick()
                   u.ExtMem(&H17F) = 7
                   f.cmdRead.PerformClick()
               End Sub)
        Assert.True(u.ExtMem.Skip(&H100).Take(127).All(Function(b) b = &HA5) AndAlso u.ExtMem(&HFF) = 0 AndAlso u.ExtMem(&H180) = 0)
        Dim lines = UI.Run(Function() f.txtData.Lines)
        Assert.Equal({"0100: A5 A5 A5 A5 A5 A5 A5 A5   A5 A5 A5 A5 A5 A5 A5 A5 ", "0170: A5 A5 A5 A5 A5 A5 A5 A5   A5 A5 A5 A5 A5 A5 A5 07 "}, {lines(0), lines(7)})
        UI.Run(Sub()
                   f.txtEEdata.Text = "100"
                   f.cmdWrite.PerformClick()
               End Sub)
        Assert.Equal("FF data max!", UI.LastMessage())
        Assert.True(UI.Run(Function() f.cmdWrite.Enabled))
        UI.Run(Sub() f.Close())
        u.Stop()
    End Sub
End Class
