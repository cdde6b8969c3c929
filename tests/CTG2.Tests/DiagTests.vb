Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports CTG2

Public Class DiagTests
    ''' <summary>Tools > Diagnostics with the passcode typed; the screen if it opened.</summary>
    Private Shared Function OpenDiag(code As String) As frmDiag
        UI.Messages.Clear()
        UI.Typed.Enqueue(code)
        UI.Run(Sub() Forms.frmMain1.mnuToolsDiagnostics_Click(Nothing, EventArgs.Empty))
        Return UI.Run(Function() If(Forms.frmDiag.Visible, Forms.frmDiag, Nothing))
    End Function

    ''' <summary>A unit on loopback whose data replies are what answer gives for each request's payload, connected to as Unit.Connect does.</summary>
    Private Shared Function Answering(answer As Func(Of Byte(), Byte())) As TcpListener
        Dim l As New TcpListener(IPAddress.Loopback, 0)
        l.Start()
        Dim t As New Thread(Sub()
                                Try
                                    Using c = l.AcceptTcpClient(), s = c.GetStream()
                                        Do
                                            Dim frame(s.ReadByte() * 256 + s.ReadByte() - 3) As Byte, got = 0
                                            Do While got < frame.Length
                                                Dim n = s.Read(frame, got, frame.Length - got)
                                                If n = 0 Then Return
                                                got += n
                                            Loop
                                            Dim reply = New Byte() {0}.Concat(answer(frame.Skip(32).ToArray())).ToArray()
                                            s.Write(reply, 0, reply.Length)
                                        Loop
                                    End Using
                                Catch
                                End Try
                            End Sub) With {.IsBackground = True}
        t.Start()
        strConnectStatus = "connected"
        UI.Run(Sub()
                   Forms.frmMain1.SaxComm = New FauxComm() With {.CommPort = "127.0.0.1", .NetworkPort = CType(l.LocalEndpoint, IPEndPoint).Port}
                   Forms.frmMain1.SaxComm.PortOpen = True
               End Sub)
        Return l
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

    <Fact>
    Public Sub RepliesTooShortOrLongAreReportedAsErrors()
        Dim audio As Byte()() = {New Byte() {5, 13}, New Byte() {5, 13, 7}}
        Dim l = Answering(Function(p) If(p(0) = 82, audio(Math.Min(p(1), audio.Length - 1)), If(p(0) = 171, New Byte() {91}, New Byte() {83, 13})))
        Dim f = OpenDiag("845464")
        UI.Run(Sub()
                   f.optSelect(1).Checked = True
                   f.cmdReadInt.PerformClick()
               End Sub)
        Assert.Contains("Byte Number:1This Byte message:05 0D 07 " & vbCrLf, UI.LastMessage())
        audio = {New Byte() {5}}
        UI.Run(Sub() f.cmdReadInt.PerformClick())
        Assert.Contains("Byte Number:0This Byte message:05 " & vbCrLf, UI.LastMessage())
        UI.Run(Sub() f.ButtonTriggerStatus.PerformClick())
        Assert.Equal("ERROR on PortB read", UI.LastMessage())
        Assert.True(UI.Run(Function() f.cmdReadInt.Enabled))
        UI.Run(Sub()
                   f.Close()
                   Forms.frmMain1.SaxComm.PortOpen = False
               End Sub)
        l.Stop()
    End Sub
End Class
