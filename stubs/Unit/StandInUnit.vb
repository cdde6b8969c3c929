' Stand-in for the CTG-2A unit, a networked device this machine lacks: its main and audio micros,
' clock chip, external event memory, web server, discovery responder and the NTP server its
' settings name. It keeps the unit's memory as plain state and answers from it, on 127.0.0.1 only.
'
' Start: mono CTG2Unit.exe [dataPort [httpPort [discoveryPort [ntpPort]]]]  (9761 80 30304 1123);
' the program finds it with CTG2_DISCOVERY=127.0.0.1:30304. Credentials admin / zenvizo.
'
' TCP (src/FauxComm.vb): request [len_hi,len_lo][32-byte token][payload]; reply 0 + data, or 1 + the
' 16-character nonce when the token is not SHA-256(SHA-256(user ":" MAC ":" pass) ":" nonce).
' A new connection gets a new nonce. {cmd,a,b,c,k,13} frames, 172 blocks and the "[", "\", "Y"
' replies carry k so that all their bytes sum to 0 mod 256 (a bad sum answers "E\r").
'   90 / 165 mux main / audio -> "S\r"      113 query -> "CTG-2A" (main) or "ctg-2A" (audio) + version
'   166 off -> "S\r"     167 NTP sync from the NTP server named by NTP.xml (loopback only) -> "S\r"/"E\r"
'   173,0,0,N run schedule N (0 = automatic) -> "S\r"
'   171,bank,0,a / 170,bank,d,a  EEPROM (bank 0) or RAM (bank 1) read -> "[" b k CR / write -> "S\r"
'   169,1,lo,hi  64 bytes of external memory -> "Y" 64 bytes k CR;  169,1,255,r clock register -> "\" b k CR;
'   169,1,255,255 time -> "\" registers 0-7 k CR
'   168,d,255,r  clock register write -> "S\r";  168,n,lo,hi (n blocks) / 168,1,255,255 (time) -> "Q\r",
'   then each 172 + 64 bytes + k + 13 (framed, or raw bytes) -> "Q\r", "S\r" after the last
' Audio (no checksum): 68 "D" / 78 "N" first / next directory entry, 29 bytes: slot, name (16, space
' padded), rate (4 bytes LSB first), length (4 bytes LSB first), extra slots, 0, 0, 13; after the last
' 28 "K" + CR.  82,a -> b,13   87,a,d -> "S\r"   69,48,0,77 -> 6-byte memory maker code.
' Defined here for the audio screen:
'   85 "U",slot,extra slots,rate(4),length(4),name(16),13  upload -> "Q\r" (data due) / "S\r" / "E\r"
'   65 "A",data...,13  upload data -> "Q\r" while more is due, "S\r" when the length is in
'   80 "P",slot,13 play   83 "S",13 stop (also drops an upload)   88 "X",slot (255 = all),13 erase -> "S\r"/"E\r"
' A wave takes ceil((length + 32) / 589824) slots; the directory lists it at its first slot.
'
' EEPROM: 0-31 unit name (0 ends), 32-51 phone, 52 ring delay, 53-58 security code, 59 time base
' (0 Internal Clock, 1 AC Line 60Hz, 2 AC Line 50Hz), 60 time zone (hours; 4-10 = Atlantic ..
' Hawaii-Aleutian), 61 DST on, 119-133 schedule table, 141-144 version, 160-175 triggers 0-3 x
' {wave slot (255 = disabled), flags (1 N.C., 2 Contin, 4 Stack, 8 Activate Only), repeat (0 = CN),
' volume}, 225-228 DST start month (BCD), start week, end month, end week, 242/244 calibration,
' 246 message delay (half seconds), 248 flags (bit 3 = clock error).
' RAM: 6 PortB (bits 0-3 inputs, 1 = open; bit 5 relay, follows FLAGS4 bits 0-1), 56 FLAGS4,
' 58 FLAGS6, 110 RLTIME.  Clock registers (BCD): 0 seconds, 1 zero, 2 minutes, 3 hour (24 h),
' 4 weekday (1 = Sun), 5 date, 6 month, 7 year; 8 digital trim, 18 analog trim.
'
' Event record, 16 bytes, 4 per block from external address 0; a first byte 0 ends the list:
'   0 schedule (1-15, 255 = wild card)  1 target schedule (0 = none)  2-3 start date, 4-5 stop date
'   ((year - 2000) * 512 + month * 32 + day, LSB first; 0 = none)  6 weekday mask (1 = Sun)
'   7-8 time (minutes after midnight, LSB first; 65535 = none)  9 task: wave slot 0-13, or 16-22 =
'   System Enable, System Disable, Aux Relay On, Aux Relay Off, Timed Aux Relay, Time Sync, Change
'   Schedule (255 = none)  10-11 relay time (65535 = none)  12 volume (255 = none)  13-15 zero.
'   Schedule names and notes are not kept on the unit.
'
' HTTP (Digest, realm MYVIKING; a nonce other than the current one gets 401 stale="true" and the
' current nonce): GET /name.xml (no login), GET /protect/Network.xml, POST /protect/network.cgi
' (k=v fields host, ip, mask, gw, dns1, dns2, dhcp -> "Success"; the listeners stay on 127.0.0.1),
' POST /protect/userpass.cgi (name, pass in hex UTF-8 -> "SUCCESS"), GET /protect/NTP.xml,
' POST /protect/CTG2A.htm (server, port, intrvl -> 302), GET /protect/CTG2A.htm (the settings and
' " Success <br>" with a Main Page link), POST /protect/firmware.cgi
' (multipart field "i", an image whose first line is "V" + the 4-character version -> EE 141-144, "Success").
' UDP discovery: "Discovery: ..." -> CRLF lines name, "CTG-2A", MAC 18-E8-0F-xx-xx-xx, version,
' READY / RUNNING / BOOTING.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions
Imports System.Threading

Public Class UnitWave
    Public Name As String, Rate As Integer, Length As Integer, Extra As Integer, Data As Byte()
End Class

Public Class StandInUnit
    Public Const SlotSize As Integer = 589824
    Public EE(255) As Byte, Ram(255) As Byte, Clock(31) As Byte, ExtMem(65535) As Byte, AudioEE(255) As Byte
    Public Waves(13) As UnitWave
    Public Mac As Byte() = {&H18, &HE8, &HF, &H2A, &H51, &H7}
    Public UserName As String = "admin", Password As String = "zenvizo", Nonce As String = NewNonce()
    Public Network As New Dictionary(Of String, String) From {{"host", "CTG2A"}, {"ip", "127.0.0.1"}, {"mask", "255.0.0.0"}, {"gw", "127.0.0.1"}, {"dns1", "127.0.0.1"}, {"dns2", "0.0.0.0"}, {"dhcp", "0"}}
    Public NtpServer As String = "127.0.0.1", NtpPortSetting As Integer, NtpInterval As String = "6000"
    Public Mux As String = "main", Running As Boolean, RunSchedule As Integer, Booting As Boolean, Playing As Integer = -1
    Public MakerCode As Byte() = {&H1F, &H27, &H1, &H1, 0, 13}
    Public DataPort, HttpPort, DiscoveryPort, NtpPort As Integer

    Private Shared ReadOnly Latin As Encoding = Encoding.GetEncoding(28591)
    Private PendingBlocks, BlockAddr, DirNext, UploadSlot, UploadGot As Integer
    Private Upload As UnitWave
    Private Listeners As New List(Of TcpListener), Udps As New List(Of UdpClient), Clients As New List(Of TcpClient)

    Public Sub New()
        PutText(0, "Front Office", 32) : PutText(32, "555-0100", 20) : PutText(53, "845464", 6) : PutText(141, "2.10", 4)
        EE(52) = 5 : EE(60) = 5 : EE(61) = 1 : EE(119) = 1 : EE(120) = 2 : EE(246) = 2
        Array.Copy(New Byte() {0, 0, 1, 15, 255, 0, 1, 15, 255, 0, 1, 15, 255, 0, 1, 15}, 0, EE, 160, 16)
        Array.Copy(New Byte() {3, 2, &H11, 1}, 0, EE, 225, 4)
        Ram(6) = &HF
        SetClock(DateTime.Now)
        Waves(0) = New UnitWave With {.Name = "Bell", .Rate = 11025, .Length = 22050, .Data = New Byte(22049) {}}
        Waves(1) = New UnitWave With {.Name = "Chime", .Rate = 22050, .Length = 88200, .Data = New Byte(88199) {}}
        Dim records As Byte() = {1, 0, 0, 0, 0, 0, 62, 224, 1, 0, 255, 255, 15, 0, 0, 0,
                                 1, 0, 0, 0, 0, 0, 62, 208, 2, 1, 255, 255, 15, 0, 0, 0,
                                 1, 0, 0, 0, 0, 0, 62, 132, 3, 20, 5, 0, 255, 0, 0, 0,
                                 2, 0, 33, 49, 207, 50, 65, 28, 2, 0, 255, 255, 10, 0, 0, 0,
                                 255, 2, 0, 0, 0, 0, 65, 0, 0, 22, 255, 255, 255, 0, 0, 0}
        records.CopyTo(ExtMem, 0)
    End Sub

    Public Sub Start(ByVal dataPort As Integer, ByVal httpPort As Integer, ByVal discoveryPort As Integer, ByVal ntpPort As Integer)
        Dim data As New TcpListener(IPAddress.Loopback, dataPort), web As New TcpListener(IPAddress.Loopback, httpPort)
        Dim disc As New UdpClient(New IPEndPoint(IPAddress.Loopback, discoveryPort)), ntp As New UdpClient(New IPEndPoint(IPAddress.Loopback, ntpPort))
        data.Start() : web.Start()
        Listeners.AddRange({data, web}) : Udps.AddRange({disc, ntp})
        Me.DataPort = CType(data.LocalEndpoint, IPEndPoint).Port : Me.HttpPort = CType(web.LocalEndpoint, IPEndPoint).Port
        Me.DiscoveryPort = CType(disc.Client.LocalEndPoint, IPEndPoint).Port : Me.NtpPort = CType(ntp.Client.LocalEndPoint, IPEndPoint).Port
        If NtpPortSetting = 0 Then NtpPortSetting = Me.NtpPort
        Run(Sub() Accept(data, AddressOf Serve))
        Run(Sub() Accept(web, AddressOf ServeWeb))
        Run(Sub() Answer(disc, AddressOf DiscoveryReply))
        Run(Sub() Answer(ntp, AddressOf NtpReply))
    End Sub

    Public Sub [Stop]()
        Listeners.ForEach(Sub(l) l.Stop())
        Udps.ForEach(Sub(u) u.Close())
        SyncLock Clients
            Clients.ForEach(Sub(c) c.Close())
        End SyncLock
    End Sub

    Public Shared Function Token(ByVal user As String, ByVal pass As String, ByVal mac As Byte(), ByVal nonce As String) As Byte()
        Using sha = SHA256.Create()
            Dim inner = Encoding.UTF8.GetBytes(user & ":").Concat(mac).Concat(Encoding.UTF8.GetBytes(":" & pass)).ToArray()
            Return sha.ComputeHash(sha.ComputeHash(inner).Concat(Encoding.ASCII.GetBytes(":" & nonce)).ToArray())
        End Using
    End Function

    Public Function UnitName() As String
        Return Latin.GetString(EE, 0, 32).Split(ChrW(0))(0)
    End Function

    Public Function MacText(ByVal separator As String) As String
        Return String.Join(separator, Mac.Select(Function(b) b.ToString("X2")))
    End Function

    Private Shared Sub Run(ByVal work As ThreadStart)
        Dim t As New Thread(work) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Shared Sub Accept(ByVal listener As TcpListener, ByVal handler As Action(Of TcpClient))
        Try
            Do
                Dim c = listener.AcceptTcpClient()
                Run(Sub() handler(c))
            Loop
        Catch
        End Try
    End Sub

    Private Shared Sub Answer(ByVal udp As UdpClient, ByVal reply As Func(Of Byte(), Byte()))
        Try
            Do
                Dim from As IPEndPoint = Nothing
                Dim answerBytes = reply(udp.Receive(from))
                If answerBytes IsNot Nothing Then udp.Send(answerBytes, answerBytes.Length, from)
            Loop
        Catch
        End Try
    End Sub

    Private Shared Function ReadBytes(ByVal s As Stream, ByVal count As Integer) As Byte()
        Dim b(count - 1) As Byte, got As Integer
        Do While got < count
            Dim n = s.Read(b, got, count - got)
            If n = 0 Then Throw New EndOfStreamException()
            got += n
        Loop
        Return b
    End Function

    Private Sub Serve(ByVal c As TcpClient)
        SyncLock Clients
            Clients.Add(c)
        End SyncLock
        SyncLock Me
            Nonce = NewNonce()
        End SyncLock
        Try
            Dim s = c.GetStream()
            Do
                Dim first = ReadBytes(s, 1), payload As Byte(), authentic As Boolean = True
                If PendingBlocks > 0 AndAlso first(0) = 172 Then
                    payload = first.Concat(ReadBytes(s, 66)).ToArray()
                Else
                    Dim frame = ReadBytes(s, first(0) * 256 + ReadBytes(s, 1)(0) - 2)
                    payload = frame.Skip(32).ToArray()
                    SyncLock Me
                        authentic = frame.Take(32).SequenceEqual(Token(UserName, Password, Mac, Nonce))
                    End SyncLock
                End If
                Dim reply As Byte()
                SyncLock Me
                    reply = If(authentic, {CByte(0)}.Concat(Handle(payload)), {CByte(1)}.Concat(Latin.GetBytes(Nonce))).ToArray()
                End SyncLock
                s.Write(reply, 0, reply.Length)
            Loop
        Catch
        Finally
            c.Close()
        End Try
    End Sub

    Private Function Handle(ByVal p As Byte()) As Byte()
        Dim S As Byte() = Latin.GetBytes("S" & vbCr), E As Byte() = Latin.GetBytes("E" & vbCr), Q As Byte() = Latin.GetBytes("Q" & vbCr)
        If p(0) >= 168 AndAlso p(0) <= 173 AndAlso p.Sum(Function(b) CInt(b)) Mod 256 <> 0 Then Return E
        Select Case p(0)
            Case 90, 165
                Mux = If(p(0) = 90, "main", "audio")
                Return S
            Case 113
                Return Latin.GetBytes(If(Mux = "main", "CTG-2A", "ctg-2A") & Latin.GetString(EE, 141, 4))
            Case 166
                Running = False
                Return S
            Case 167
                Return If(NtpSync(), S, E)
            Case 173
                Running = True
                RunSchedule = p(3)
                Return S
            Case 171
                Return Summed(91, New Byte() {If(p(1) = 0, EE, Ram)(p(3))})
            Case 170
                If p(1) = 0 Then
                    EE(p(3)) = p(2)
                Else
                    Ram(p(3)) = p(2)
                    If p(3) = 56 Then Ram(6) = (Ram(6) And &HDF) Or If((p(2) And 3) <> 0, 32, 0)
                End If
                Return S
            Case 169
                If p(2) <> 255 Then Return Summed(89, Enumerable.Range(p(2) + 256 * p(3), 64).Select(Function(a) ExtMem(a And &HFFFF)))
                Return Summed(92, If(p(3) = 255, Clock.Take(8), New Byte() {Clock(p(3) And 31)}))
            Case 168
                If p(2) = 255 AndAlso p(3) <> 255 Then
                    Clock(p(3) And 31) = p(1)
                    Return S
                End If
                BlockAddr = If(p(2) = 255, -1, p(2) + 256 * p(3))
                PendingBlocks = Math.Max(1, CInt(p(1)))
                Return Q
            Case 172
                If PendingBlocks = 0 OrElse p.Length <> 67 Then Return E
                If BlockAddr < 0 Then
                    Array.Copy(p, 1, Clock, 0, 8)
                Else
                    For i = 0 To 63
                        ExtMem((BlockAddr + i) And &HFFFF) = p(1 + i)
                    Next
                    BlockAddr += 64
                End If
                PendingBlocks -= 1
                Return If(PendingBlocks > 0, Q, S)
            Case 68, 78
                If p(0) = 68 Then DirNext = 0
                Do While DirNext < 14
                    Dim w = Waves(DirNext)
                    DirNext += 1
                    If w IsNot Nothing Then Return {CByte(DirNext - 1)}.Concat(Latin.GetBytes(w.Name.PadRight(16).Substring(0, 16))).Concat(BitConverter.GetBytes(w.Rate)).Concat(BitConverter.GetBytes(w.Length)).Concat(New Byte() {w.Extra, 0, 0, 13}).ToArray()
                Loop
                Return Latin.GetBytes(New String("K"c, 28) & vbCr)
            Case 82
                Return New Byte() {AudioEE(p(1)), 13}
            Case 87
                AudioEE(p(1)) = p(2)
                Return S
            Case 69
                Return MakerCode
            Case 85
                If p.Length <> 28 Then Return E
                Dim slot As Integer = p(1), extra As Integer = p(2), length = BitConverter.ToInt32(p, 7)
                If slot + extra > 13 OrElse length < 0 OrElse length + 32 > (extra + 1) * SlotSize Then Return E
                For i = 0 To 13
                    If Waves(i) IsNot Nothing AndAlso i <= slot + extra AndAlso i + Waves(i).Extra >= slot Then Waves(i) = Nothing
                Next
                Upload = New UnitWave With {.Name = Latin.GetString(p, 11, 16).TrimEnd(), .Rate = BitConverter.ToInt32(p, 3), .Length = length, .Extra = extra, .Data = New Byte(length - 1) {}}
                UploadSlot = slot : UploadGot = 0
                Return UploadData(p)
            Case 65
                Return If(Upload Is Nothing, E, UploadData(p))
            Case 80
                If p(1) > 13 OrElse Waves(p(1)) Is Nothing Then Return E
                Playing = p(1)
                Return S
            Case 83
                Playing = -1 : Upload = Nothing
                Return S
            Case 88
                For i = 0 To 13
                    If p(1) = 255 OrElse p(1) = i Then Waves(i) = Nothing
                Next
                Return If(p(1) = 255 OrElse p(1) <= 13, S, E)
        End Select
        Return E
    End Function

    Private Function UploadData(ByVal p As Byte()) As Byte()
        If p(0) = 65 Then
            Dim n = Math.Min(p.Length - 2, Upload.Length - UploadGot)
            Array.Copy(p, 1, Upload.Data, UploadGot, n)
            UploadGot += n
        End If
        If UploadGot < Upload.Length Then Return Latin.GetBytes("Q" & vbCr)
        Waves(UploadSlot) = Upload
        Upload = Nothing
        Return Latin.GetBytes("S" & vbCr)
    End Function

    Private Shared Function Summed(ByVal first As Byte, ByVal data As IEnumerable(Of Byte)) As Byte()
        Dim b = {first}.Concat(data).ToList()
        b.AddRange(New Byte() {(256 - (b.Sum(Function(x) CInt(x)) + 13) Mod 256) Mod 256, 13})
        Return b.ToArray()
    End Function

    Private Sub PutText(ByVal addr As Integer, ByVal text As String, ByVal size As Integer)
        Latin.GetBytes(text.PadRight(size, ChrW(0)).Substring(0, size)).CopyTo(EE, addr)
    End Sub

    Private Shared Function NewNonce() As String
        Dim b(7) As Byte
        Using r = RandomNumberGenerator.Create()
            r.GetBytes(b)
        End Using
        Return String.Concat(b.Select(Function(x) x.ToString("X2")))
    End Function

    Private Sub SetClock(ByVal t As DateTime)
        Dim bcd = Function(v As Integer) CByte((v \ 10) * 16 + v Mod 10)
        Dim regs As Byte() = {bcd(t.Second), 0, bcd(t.Minute), bcd(t.Hour), CByte(t.DayOfWeek + 1), bcd(t.Day), bcd(t.Month), bcd(t.Year Mod 100)}
        regs.CopyTo(Clock, 0)
    End Sub

    Private Function NtpSync() As Boolean
        Dim a As IPAddress = Nothing
        If NtpServer <> "localhost" AndAlso Not (IPAddress.TryParse(NtpServer, a) AndAlso IPAddress.IsLoopback(a)) Then Return False
        Try
            Using u As New UdpClient()
                u.Client.ReceiveTimeout = 3000
                Dim q(47) As Byte
                q(0) = 27
                u.Send(q, 48, New IPEndPoint(IPAddress.Loopback, NtpPortSetting))
                Dim from As IPEndPoint = Nothing, r = u.Receive(from)
                Dim secs = (CLng(r(40)) << 24) Or (CLng(r(41)) << 16) Or (CLng(r(42)) << 8) Or r(43)
                SetClock(New DateTime(1900, 1, 1, 0, 0, 0, DateTimeKind.Utc).AddSeconds(secs).ToLocalTime())
            End Using
            Return True
        Catch
            Return False
        End Try
    End Function

    Private Shared Function NtpReply(ByVal request As Byte()) As Byte()
        If request.Length < 48 Then Return Nothing
        Dim r(47) As Byte
        r(0) = &H1C : r(1) = 1
        Array.Copy(request, 40, r, 24, 8)
        Dim ms = CULng((DateTime.UtcNow - New DateTime(1900, 1, 1, 0, 0, 0, DateTimeKind.Utc)).TotalMilliseconds)
        Dim stamp = BitConverter.GetBytes(((ms \ 1000UL) << 32) Or (((ms Mod 1000UL) << 32) \ 1000UL))
        Array.Reverse(stamp)
        stamp.CopyTo(r, 32) : stamp.CopyTo(r, 40)
        Return r
    End Function

    Private Function DiscoveryReply(ByVal request As Byte()) As Byte()
        If Not Encoding.ASCII.GetString(request).StartsWith("Discovery:") Then Return Nothing
        SyncLock Me
            Return Encoding.ASCII.GetBytes(String.Join(vbCrLf, {UnitName(), "CTG-2A", MacText("-"), Latin.GetString(EE, 141, 4), If(Booting, "BOOTING", If(Running, "RUNNING", "READY")), ""}))
        End SyncLock
    End Function

    Private Sub ServeWeb(ByVal c As TcpClient)
        Try
            Using c
                Dim s = c.GetStream(), head As New StringBuilder
                Do Until head.Length > 3 AndAlso head.ToString(head.Length - 4, 4) = vbCrLf & vbCrLf
                    Dim b = s.ReadByte()
                    If b < 0 Then Return
                    head.Append(ChrW(b))
                Loop
                Dim h = head.ToString(), size = Regex.Match(h, "Content-Length: *(\d+)", RegexOptions.IgnoreCase)
                Dim body = If(size.Success, Latin.GetString(ReadBytes(s, CInt(size.Groups(1).Value))), "")
                Dim reply As Byte()
                SyncLock Me
                    reply = Latin.GetBytes(WebReply(h.Split(" "c)(0), h.Split(" "c)(1), h, body))
                End SyncLock
                ' As the unit's web server does, the head and the page go out in separate segments.
                Dim headLength = Latin.GetString(reply).IndexOf(vbCrLf & vbCrLf) + 4
                s.Write(reply, 0, headLength)
                Thread.Sleep(50)
                s.Write(reply, headLength, reply.Length - headLength)
            End Using
        Catch
        End Try
    End Sub

    Private Function WebReply(ByVal method As String, ByVal path As String, ByVal head As String, ByVal body As String) As String
        If method = "GET" AndAlso path = "/name.xml" Then Return Page("200 OK", Xml({"MAC", MacText(":"), "NAME", UnitName()}))
        If Not path.StartsWith("/protect/") Then Return Page("404 Not Found", "Not found")
        Dim auth = Digest(method, head)
        If auth <> "ok" Then Return "HTTP/1.1 401 Unauthorized" & vbCrLf & "WWW-Authenticate: Digest realm=""MYVIKING"", nonce=""" & Nonce & """, stale=""" & If(auth = "stale", "true", "false") & """" & vbCrLf & "Content-Length: 12" & vbCrLf & "Connection: close" & vbCrLf & vbCrLf & "Unauthorized"
        ' A repeated key keeps its last value, so that any bytes (a firmware image) may be posted.
        Dim f As New Dictionary(Of String, String)
        For Each kv In body.Split("&"c).Where(Function(x) x.Contains("="))
            f(kv.Split("="c)(0)) = kv.Substring(kv.IndexOf("=") + 1)
        Next
        Select Case method & " " & path
            Case "GET /protect/Network.xml"
                Return Page("200 OK", Xml(Network.SelectMany(Function(kv) {kv.Key, kv.Value}).ToArray()))
            Case "POST /protect/network.cgi"
                For Each k In f.Keys.Where(Function(x) Network.ContainsKey(x))
                    Network(k) = f(k)
                Next
                Return Page("200 OK", "Success")
            Case "POST /protect/userpass.cgi"
                UserName = FromHex(f("name")) : Password = FromHex(f("pass"))
                Return Page("200 OK", "SUCCESS")
            Case "GET /protect/NTP.xml"
                Return Page("200 OK", Xml({"server", NtpServer, "port", CStr(NtpPortSetting), "interval", NtpInterval}))
            Case "POST /protect/CTG2A.htm"
                NtpServer = f("server") : NtpPortSetting = CInt(f("port")) : NtpInterval = f("intrvl")
                Return "HTTP/1.1 302 Found" & vbCrLf & "Location: /protect/CTG2A.htm" & vbCrLf & "Content-Length: 0" & vbCrLf & "Connection: close" & vbCrLf & vbCrLf
            Case "POST /protect/firmware.cgi"
                ' multipart field "i": the image's first line is "V" + the version for EE 141-144
                Dim img = body.Substring(body.IndexOf(vbCrLf & vbCrLf) + 4)
                If Not img.StartsWith("V") Then Return Page("200 OK", "Bad image")
                PutText(141, img.Substring(1, 4), 4)
                Return Page("200 OK", "Success")
            Case "GET /protect/CTG2A.htm"
                Return Page("200 OK", "<html><body>NTP server " & NtpServer & " port " & NtpPortSetting & " interval " & NtpInterval & " Success <br><a href=""/protect/CTG2A.htm"">Main Page</a></body></html>")
        End Select
        Return Page("404 Not Found", "Not found")
    End Function

    Private Function Digest(ByVal method As String, ByVal head As String) As String
        Dim line = head.Split({vbCrLf}, StringSplitOptions.None).FirstOrDefault(Function(l) l.StartsWith("Authorization: Digest "))
        If line Is Nothing Then Return "bad"
        Dim v = Regex.Matches(line, "(\w+)=""([^""]*)""").Cast(Of Match)().ToDictionary(Function(m) m.Groups(1).Value, Function(m) m.Groups(2).Value)
        If Not v.ContainsKey("nonce") OrElse v("nonce") <> Nonce Then Return "stale"
        Dim ha1 = Md5Hex(Encoding.UTF8.GetBytes(UserName & ":MYVIKING:" & Password)), ha2 = Md5Hex(Latin.GetBytes(method & ":" & v("uri")))
        Dim ok = v("username") = UserName AndAlso v("realm") = "MYVIKING" AndAlso v("response") = Md5Hex(Encoding.ASCII.GetBytes(ha1 & ":" & Nonce & ":" & ha2))
        Return If(ok, "ok", "bad")
    End Function

    Private Shared Function Md5Hex(ByVal data As Byte()) As String
        Using md5 = System.Security.Cryptography.MD5.Create()
            Return String.Concat(md5.ComputeHash(data).Select(Function(b) b.ToString("x2")))
        End Using
    End Function

    Private Shared Function FromHex(ByVal hex As String) As String
        Return Encoding.UTF8.GetString(Enumerable.Range(0, hex.Length \ 2).Select(Function(i) Convert.ToByte(hex.Substring(2 * i, 2), 16)).ToArray())
    End Function

    Private Shared Function Xml(ByVal pairs As String()) As String
        Dim x As New StringBuilder("<?xml version=""1.0""?>" & vbLf & "<response>" & vbLf)
        For i = 0 To pairs.Length - 1 Step 2
            x.Append("<" & pairs(i) & ">" & pairs(i + 1) & "</" & pairs(i) & ">" & vbLf)
        Next
        Return x.Append("</response>" & vbLf).ToString()
    End Function

    Private Shared Function Page(ByVal status As String, ByVal body As String) As String
        Return "HTTP/1.1 " & status & vbCrLf & "Content-Type: " & If(body.StartsWith("<?xml"), "text/xml", "text/html") & vbCrLf & "Content-Length: " & body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf & body
    End Function
End Class

Module Program
    Sub Main(ByVal args As String())
        Dim ports = {9761, 80, 30304, 1123}
        For i = 0 To Math.Min(args.Length, 4) - 1
            ports(i) = CInt(args(i))
        Next
        Dim unit As New StandInUnit()
        unit.Start(ports(0), ports(1), ports(2), ports(3))
        Console.WriteLine("CTG-2A stand-in " & unit.MacText(":") & " on 127.0.0.1: data " & unit.DataPort & ", HTTP " & unit.HttpPort & ", discovery " & unit.DiscoveryPort & ", NTP " & unit.NtpPort)
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Module
