' Sends hand-built HTTP/1.1 requests with Digest authorization over raw TCP and returns the raw
' reply, headers included. Each request is written in pieces: text ending just before the nonce
' value, a middle piece holding the nonce and the response hash, then the remaining headers and
' any body. The shared Nonce field feeds HTTPDigestResponse. On a 401 reply marked stale="true", a
' method copies a new nonce from the reply into that field, rebuilds only the middle piece and
' resends on a new connection, until the reply is no longer a stale 401. Replies are read to
' connection close through ReadResponse, or after a fixed Timer2 wait in DownloadString.
Option Strict On
Option Explicit On

Imports System.Text
Imports System.Net
Imports System.IO
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Timers
Public Class FauxWeb
    Private WithEvents Timer1 As System.Timers.Timer
    Private WithEvents Timer2 As System.Timers.Timer
    ''' <summary>
    ''' Set by either timer's Elapsed handler; DownloadString clears it, starts Timer2 and polls it
    ''' until it turns True.
    ''' </summary>
    Private TimerElapsed As Boolean
    Dim MyTcpClient As System.Net.Sockets.TcpClient
    Dim MyNetworkStream As NetworkStream
    ''' <summary>
    ''' Sent in every Authorization header and mixed into the response hash. It starts as the value
    ''' held by frmMain1.SaxComm and is replaced whenever a stale 401 supplies a new one, so later
    ''' calls on the same instance reuse the latest nonce.
    ''' </summary>
    Public Nonce As String
    ''' <summary>
    ''' Assigned only in DownloadString's retry path, from the first quoted value followed by a
    ''' comma in the reply.
    ''' </summary>
    Public Realm As String

    Public Sub New()

        ' Both timers are one-shot (AutoReset False), so each Start raises Elapsed once: after
        ' 1000 ms for Timer1 and 500 ms for Timer2.
        Timer1 = New System.Timers.Timer
        Timer1.Interval = 1000
        TimerElapsed = False
        Timer1.AutoReset = False
        Timer2 = New System.Timers.Timer
        Timer2.Interval = 500
        TimerElapsed = False
        Timer2.AutoReset = False

        ' The first request already carries this nonce, so frmMain1.SaxComm must be set before
        ' this constructor runs.
        Nonce = frmMain1.SaxComm.Nonce
    End Sub

    ''' <summary>
    ''' Sends data as a form-encoded body with the given method to address.LocalPath and returns the
    ''' raw reply bytes, status line and headers included; the query string of address is not sent.
    ''' </summary>
    Public Function UploadValues(ByVal address As Uri, ByVal method As String, ByVal data As System.Collections.Specialized.NameValueCollection) As Byte()
        Dim MyTcpClient As System.Net.Sockets.TcpClient
        Dim MyNetworkStream As NetworkStream
        Dim byData() As Byte
        Dim strResp As String
        Dim strData As String
        Dim intLen, i As Integer
        Dim strURIandQueryString As String
        Dim strAuthorizationHeaders As String
        Dim strHTTPheaders As String
        Dim byURIandQueryString() As Byte
        Dim byAuthHeaders() As Byte
        Dim byHTTPheaders() As Byte

        ' Pairs are joined as key=value with & between them, values as given. For keys a and b
        ' with values 1 and 2, the loop builds "&a=1&b=2" and Substring(1) drops the leading & to
        ' give "a=1&b=2". At least one pair is needed, since Substring(1) on an empty string
        ' raises an exception.
        intLen = data.Count
        strData = ""

        For i = 0 To intLen - 1
            strData = strData & "&" & data.GetKey(i) & "=" & data.Get(i)
        Next
        strData = strData.Substring(1)

        ' The three strings are one header block split around the nonce. This piece ends with
        ' nonce=" so the middle piece can start with the bare nonce, and the third piece opens
        ' with the closing quote; only the middle piece changes on a retry.
        strURIandQueryString = method & " " & address.LocalPath & " HTTP/1.1" & vbCr & vbLf & "Content-Type: application/x-www-form-urlencoded" & vbCr & vbLf & "Authorization: Digest username=" & Chr(34) & modDeclarations.username & Chr(34) & ", realm=" & Chr(34) & "MYVIKING" & Chr(34) & ", nonce=" & Chr(34)
        ' HTTPDigestResponse reads the Nonce field, so that field must hold the nonce being sent
        ' before this line runs. The uri= value, the path hashed there and the path in the request
        ' line must be the same string.
        strAuthorizationHeaders = Nonce & (Chr(34) & ", uri=") & Chr(34) & address.LocalPath & Chr(34) & ", response=" & Chr(34) & HTTPDigestResponse(address.LocalPath, method)
        ' Content-Length uses strData.Length in characters, which equals the byte count because
        ' code page 28591 (ISO-8859-1) writes each character as one byte.
        strHTTPheaders = Chr(34) & vbCr & vbLf & "Host: " & address.Host & vbCr & vbLf & "Content-Length: " & strData.Length.ToString & vbCr & vbLf & "Expect: 100-continue" & vbCr & vbLf & vbCr & vbLf & strData

        byURIandQueryString = System.Text.Encoding.GetEncoding(28591).GetBytes(strURIandQueryString)
        byAuthHeaders = System.Text.Encoding.GetEncoding(28591).GetBytes(strAuthorizationHeaders)
        byHTTPheaders = System.Text.Encoding.GetEncoding(28591).GetBytes(strHTTPheaders)

        MyTcpClient = New TcpClient
        ' Each request opens a fresh connection, and its reply is read until the peer closes it.
        MyTcpClient.Connect(address.Host, address.Port)
        MyNetworkStream = MyTcpClient.GetStream
        MyNetworkStream.Write(byURIandQueryString, 0, byURIandQueryString.Length)
        MyNetworkStream.Write(byAuthHeaders, 0, byAuthHeaders.Length)
        MyNetworkStream.Write(byHTTPheaders, 0, byHTTPheaders.Length)

        'get the response
        ReDim byData(1048576)
        ' The buffer has 1048577 bytes, but ReadResponse fills at most 1048576. ReDim Preserve
        ' then trims it to the count read: 350 bytes read leaves byData(0 To 349), and zero bytes
        ' read leaves an empty array.
        MyNetworkStream.ReadTimeout = 1000
        ReDim Preserve byData(ReadResponse(MyNetworkStream, byData) - 1)

        'decode the response
        strResp = (System.Text.Encoding.GetEncoding(28591).GetString(byData))
        MyNetworkStream.Close()
        MyTcpClient.Close()

        ' A retry happens only while the reply is a 401 that also contains stale="true". Any other
        ' reply, including a 401 without it, ends the loop and is returned; there is no retry
        ' limit.
        Do While strResp.Contains("HTTP/1.1 401 Unauthorized") And strResp.Contains("stale=" & Chr(34) & "true" & Chr(34))

            MyTcpClient = New TcpClient
            MyTcpClient.Connect(address.Host, address.Port)
            MyNetworkStream = MyTcpClient.GetStream

            ' The new nonce is the text between the last `",` in the reply and the quote before
            ' it. For a reply ending nonce="n7", stale="true", the prefix up to the last `", ends
            ' with "n7, and the second Remove drops everything through that quote, leaving n7.
            ' With no `", in the reply, LastIndexOf gives -1 and Remove raises an exception.
            Nonce = strResp.Remove(strResp.LastIndexOf(Chr(34) & ",")).Remove(0, strResp.Remove(strResp.LastIndexOf(Chr(34) & ",")).LastIndexOf(Chr(34)) + 1)
            ' This piece is rebuilt after Nonce changes so the hash uses the new nonce; the first
            ' and third pieces are reused unchanged.
            strAuthorizationHeaders = Nonce & (Chr(34) & ", uri=") & Chr(34) & address.LocalPath & Chr(34) & ", response=" & Chr(34) & HTTPDigestResponse(address.LocalPath, method)
            byAuthHeaders = System.Text.Encoding.GetEncoding(28591).GetBytes(strAuthorizationHeaders)
            MyNetworkStream.Write(byURIandQueryString, 0, byURIandQueryString.Length)
            MyNetworkStream.Write(byAuthHeaders, 0, byAuthHeaders.Length)
            MyNetworkStream.Write(byHTTPheaders, 0, byHTTPheaders.Length)

            'get the response
            ReDim byData(1048576)
            MyNetworkStream.ReadTimeout = 1000
            ReDim Preserve byData(ReadResponse(MyNetworkStream, byData) - 1)

            MyNetworkStream.Close()
            MyTcpClient.Close()

            'decode the response
            strResp = (System.Text.Encoding.GetEncoding(28591).GetString(byData))
        Loop

        'return the response
        Return byData
    End Function

    ''' <summary>
    ''' GETs address.PathAndQuery, query included, with Keep-Alive, and returns the whole reply as a
    ''' string. Instead of reading to close, it waits a fixed 500 ms on Timer2 while pumping UI
    ''' messages. It then reads whatever has arrived and keeps reading while the socket reports
    ''' bytes available.
    ''' </summary>
    Public Function DownloadString(ByVal address As Uri) As String
        Dim MyTcpClient As System.Net.Sockets.TcpClient
        Dim MyNetworkStream As NetworkStream
        Dim byData() As Byte
        Dim strResp As String
        Dim strURIandQueryString As String
        Dim strAuthorizationHeaders As String
        Dim strHTTPheaders As String
        Dim byURIandQueryString() As Byte
        Dim byAuthHeaders() As Byte
        Dim byHTTPheaders() As Byte
        Dim httpMethod As String = "GET"

        strURIandQueryString = httpMethod & " " & address.PathAndQuery & " HTTP/1.1" & vbCr & vbLf & "Authorization: Digest username=" & Chr(34) & modDeclarations.username & Chr(34) & ", realm=" & Chr(34) & "MYVIKING" & Chr(34) & ", nonce=" & Chr(34)
        ' PathAndQuery is used in the request line, in uri= and in the hash alike, so the three
        ' stay equal.
        strAuthorizationHeaders = Nonce & (Chr(34) & ", uri=") & Chr(34) & address.PathAndQuery & Chr(34) & ", response=" & Chr(34) & HTTPDigestResponse(address.PathAndQuery, httpMethod)
        strHTTPheaders = Chr(34) & vbCr & vbLf & "Host: " & address.Host & vbCr & vbLf & "Connection: Keep-Alive" & vbCr & vbLf & vbCr & vbLf

        byURIandQueryString = System.Text.Encoding.GetEncoding(28591).GetBytes(strURIandQueryString)
        byAuthHeaders = System.Text.Encoding.GetEncoding(28591).GetBytes(strAuthorizationHeaders)
        byHTTPheaders = System.Text.Encoding.GetEncoding(28591).GetBytes(strHTTPheaders)

        MyTcpClient = New TcpClient
        MyTcpClient.Connect(address.Host, address.Port)
        MyNetworkStream = MyTcpClient.GetStream

        MyNetworkStream.Write(byURIandQueryString, 0, byURIandQueryString.Length)
        MyNetworkStream.Write(byAuthHeaders, 0, byAuthHeaders.Length)
        MyNetworkStream.Write(byHTTPheaders, 0, byHTTPheaders.Length)

        ' We set TimerElapsed to False just before we start the timer so 
        ' that it isn't possible that there is a leftover True value hanging 
        ' around from a previous use of the timer.
        TimerElapsed = False
        Timer2.Start()
        ' Loop until Timer2_Tick gets called.

        ' When Timer2_Tick gets called, it will set TimerElapsed to True and 
        ' the following loop will end.
        Do While TimerElapsed = False
            ' Each DoEvents call returns at once, so this loop spins on the calling thread for the
            ' whole 500 ms while window messages keep being handled.
            Application.DoEvents()
        Loop

        ' We need to stop the timer now because it already executed Timer2_Tick 
        ' and it will cause problems if we leave it running.
        Timer2.Stop()
        Dim dataavailable4 As Integer = MyTcpClient.Available
        'get the response
        ReDim byData(1048576)
        MyNetworkStream.ReadTimeout = 1000
        ' One Read returns what has arrived so far, up to 1048576 bytes, into a zeroed
        ' 1048577-byte buffer. At least the last byte stays 0, so IndexOf always finds an end.
        ' Decoding stops at the first 0 byte, so a reply containing a 0 byte is cut there.
        MyNetworkStream.Read(byData, 0, 1048576)

        'decode the response
        strResp = (System.Text.Encoding.GetEncoding(28591).GetString(byData, 0, Array.IndexOf(byData, CByte(0))))

        ' Drains bytes that arrived during the first read; bytes arriving after Available reaches
        ' zero are not read.
        Do While MyTcpClient.Available > 0
            ReDim byData(1048576)
            MyNetworkStream.ReadTimeout = 1000
            MyNetworkStream.Read(byData, 0, 1048576)
            strResp = strResp & System.Text.Encoding.GetEncoding(28591).GetString(byData, 0, Array.IndexOf(byData, CByte(0)))
        Loop

        MyNetworkStream.Close()
        MyTcpClient.Close()

        Do While strResp.Contains("HTTP/1.1 401 Unauthorized") And strResp.Contains("stale=" & Chr(34) & "true" & Chr(34))
            MyTcpClient = New TcpClient
            MyTcpClient.Connect(address.Host, address.Port)
            MyNetworkStream = MyTcpClient.GetStream

            Nonce = strResp.Remove(strResp.LastIndexOf(Chr(34) & ",")).Remove(0, strResp.Remove(strResp.LastIndexOf(Chr(34) & ",")).LastIndexOf(Chr(34)) + 1)
            ' Realm is taken the same way as the nonce, but from the first `", in the reply
            ' instead of the last.
            Realm = strResp.Remove(strResp.IndexOf(Chr(34) & ",")).Remove(0, strResp.Remove(strResp.IndexOf(Chr(34) & ",")).LastIndexOf(Chr(34)) + 1)
            strAuthorizationHeaders = Nonce & (Chr(34) & ", uri=") & Chr(34) & address.PathAndQuery & Chr(34) & ", response=" & Chr(34) & HTTPDigestResponse(address.PathAndQuery, httpMethod)
            byAuthHeaders = System.Text.Encoding.GetEncoding(28591).GetBytes(strAuthorizationHeaders)
            MyNetworkStream.Write(byURIandQueryString, 0, byURIandQueryString.Length)
            MyNetworkStream.Write(byAuthHeaders, 0, byAuthHeaders.Length)
            MyNetworkStream.Write(byHTTPheaders, 0, byHTTPheaders.Length)
            ' The retry waits the same 500 ms as the first attempt before reading.
            TimerElapsed = False
            Timer2.Start()
            ' Loop until Timer2_Tick gets called.

            ' When Timer2_Tick gets called, it will set TimerElapsed to True and 
            ' the following loop will end.
            Do While TimerElapsed = False
                Application.DoEvents()
            Loop

            ' We need to stop the timer now because it already executed Timer2_Tick 
            ' and it will cause problems if we leave it running.
            Timer2.Stop()
            'get the response
            ReDim byData(1048576)
            MyNetworkStream.ReadTimeout = 1000
            MyNetworkStream.Read(byData, 0, 1048576)

            'decode the response
            strResp = (System.Text.Encoding.GetEncoding(28591).GetString(byData, 0, Array.IndexOf(byData, CByte(0))))
            Do While MyTcpClient.Available > 0
                ReDim byData(1048576)
                MyNetworkStream.ReadTimeout = 1000
                MyNetworkStream.Read(byData, 0, 1048576)
                strResp = strResp & System.Text.Encoding.GetEncoding(28591).GetString(byData, 0, Array.IndexOf(byData, CByte(0)))
            Loop
            ' Only the client is closed here; the loop condition is then checked against the
            ' retried reply.
            MyTcpClient.Close()
        Loop


        'return the response
        Return strResp
    End Function

    ''' <summary>
    ''' GETs address.LocalPath, without the query string, and returns the reply as a string. Unlike
    ''' DownloadString, it reads to connection close through ReadResponse with a 250 ms read
    ''' timeout, so it returns as soon as the device closes the connection.
    ''' </summary>
    Public Function FastDownloadString(ByVal address As Uri) As String
        Dim MyTcpClient As System.Net.Sockets.TcpClient
        Dim MyNetworkStream As NetworkStream
        Dim byData() As Byte
        Dim strResp As String
        Dim strURIandQueryString As String
        Dim strAuthorizationHeaders As String
        Dim strHTTPheaders As String
        Dim byURIandQueryString() As Byte
        Dim byAuthHeaders() As Byte
        Dim byHTTPheaders() As Byte
        Dim httpMethod As String = "GET"

        strURIandQueryString = httpMethod & " " & address.LocalPath & " HTTP/1.1" & vbCr & vbLf & "Authorization: Digest username=" & Chr(34) & modDeclarations.username & Chr(34) & ", realm=" & Chr(34) & "MYVIKING" & Chr(34) & ", nonce=" & Chr(34)
        strAuthorizationHeaders = Nonce & (Chr(34) & ", uri=") & Chr(34) & address.LocalPath & Chr(34) & ", response=" & Chr(34) & HTTPDigestResponse(address.LocalPath, httpMethod)
        strHTTPheaders = Chr(34) & vbCr & vbLf & "Host: " & address.Host & vbCr & vbLf & "Connection: Keep-Alive" & vbCr & vbLf & vbCr & vbLf

        byURIandQueryString = System.Text.Encoding.GetEncoding(28591).GetBytes(strURIandQueryString)
        byAuthHeaders = System.Text.Encoding.GetEncoding(28591).GetBytes(strAuthorizationHeaders)
        byHTTPheaders = System.Text.Encoding.GetEncoding(28591).GetBytes(strHTTPheaders)

        MyTcpClient = New TcpClient
        MyTcpClient.Connect(address.Host, address.Port)
        MyNetworkStream = MyTcpClient.GetStream

        MyNetworkStream.Write(byURIandQueryString, 0, byURIandQueryString.Length)
        MyNetworkStream.Write(byAuthHeaders, 0, byAuthHeaders.Length)
        MyNetworkStream.Write(byHTTPheaders, 0, byHTTPheaders.Length)

        'get the response
        ReDim byData(1048576)
        ' 250 ms bounds each Read inside ReadResponse. If the peer neither sends nor closes within
        ' that time, NetworkStream.Read raises an IOException instead of returning 0.
        MyNetworkStream.ReadTimeout = 250
        ReDim Preserve byData(ReadResponse(MyNetworkStream, byData) - 1)
        strResp = (System.Text.Encoding.GetEncoding(28591).GetString(byData))
        MyNetworkStream.Close()
        MyTcpClient.Close()
        Do While strResp.Contains("HTTP/1.1 401 Unauthorized") And strResp.Contains("stale=" & Chr(34) & "true" & Chr(34))
            MyTcpClient = New TcpClient
            MyTcpClient.Connect(address.Host, address.Port)
            MyNetworkStream = MyTcpClient.GetStream
            Nonce = strResp.Remove(strResp.LastIndexOf(Chr(34) & ",")).Remove(0, strResp.Remove(strResp.LastIndexOf(Chr(34) & ",")).LastIndexOf(Chr(34)) + 1)
            strAuthorizationHeaders = Nonce & (Chr(34) & ", uri=") & Chr(34) & address.LocalPath & Chr(34) & ", response=" & Chr(34) & HTTPDigestResponse(address.LocalPath, httpMethod)
            byAuthHeaders = System.Text.Encoding.GetEncoding(28591).GetBytes(strAuthorizationHeaders)
            MyNetworkStream.Write(byURIandQueryString, 0, byURIandQueryString.Length)
            MyNetworkStream.Write(byAuthHeaders, 0, byAuthHeaders.Length)
            MyNetworkStream.Write(byHTTPheaders, 0, byHTTPheaders.Length)
            'get the response
            ReDim byData(1048576)
            MyNetworkStream.ReadTimeout = 250
            ReDim Preserve byData(ReadResponse(MyNetworkStream, byData) - 1)

            MyNetworkStream.Close()
            MyTcpClient.Close()
            'decode the response
            strResp = (System.Text.Encoding.GetEncoding(28591).GetString(byData))
        Loop


        'return the response
        Return strResp
    End Function

    ''' <summary>
    ''' Sends data as the single file part named i of a multipart/form-data body and returns the raw
    ''' reply bytes. The fixed boundary and part headers are written around the file bytes, so the
    ''' file is written straight from data.
    ''' </summary>
    Public Function UploadFile(ByVal address As Uri, ByVal method As String, ByVal data() As Byte) As Byte()

        Dim MyTcpClient As System.Net.Sockets.TcpClient
        Dim MyNetworkStream As NetworkStream
        Dim byData() As Byte
        Dim strResp As String
        Dim strURIandQueryString As String
        Dim strAuthorizationHeaders As String
        Dim strHTTPheaders1 As String
        Dim strHTTPheaders2 As String
        Dim byURIandQueryString() As Byte
        Dim byAuthHeaders() As Byte
        Dim byHTTPheaders1() As Byte
        Dim byHTTPheaders2() As Byte

        strURIandQueryString = method & " " & address.LocalPath & " HTTP/1.1" & vbCr & vbLf & "Authorization: Digest username=" & Chr(34) & modDeclarations.username & Chr(34) & ", realm=" & Chr(34) & "MYVIKING" & Chr(34) & ", nonce=" & Chr(34)
        strAuthorizationHeaders = Nonce & (Chr(34) & ", uri=") & Chr(34) & address.LocalPath & Chr(34) & ", response=" & Chr(34) & HTTPDigestResponse(address.LocalPath, method)
        ' 199 is the byte count of the fixed multipart text around the file. That is 45 for the
        ' opening boundary line, 67 for the Content-Disposition line, 38 for the Content-Type line
        ' and blank line, and 49 for the closing boundary in strHTTPheaders2. Changing any of that
        ' text means changing 199.
        strHTTPheaders1 = Chr(34) & vbCr & vbLf & "Host: " & address.Host & vbCr & vbLf & "Content-Type: multipart/form-data; boundary=---------------------------25097280771427" & vbCr & vbLf & "Content-Length: " & (data.Length + 199).ToString & vbCr & vbLf & vbCr & vbLf & "-----------------------------25097280771427" & vbCr & vbLf & "Content-Disposition: form-data; name=" & Chr(34) & "i" & Chr(34) & "; filename=" & Chr(34) & "MPFSImg2.bin" & Chr(34) & vbCr & vbLf & "Content-Type: application/x-binary" & vbCr & vbLf & vbCr & vbLf
        strHTTPheaders2 = vbCr & vbLf & "-----------------------------25097280771427--" & vbCr & vbLf

        byURIandQueryString = System.Text.Encoding.GetEncoding(28591).GetBytes(strURIandQueryString)
        byAuthHeaders = System.Text.Encoding.GetEncoding(28591).GetBytes(strAuthorizationHeaders)
        byHTTPheaders1 = System.Text.Encoding.GetEncoding(28591).GetBytes(strHTTPheaders1)
        byHTTPheaders2 = System.Text.Encoding.GetEncoding(28591).GetBytes(strHTTPheaders2)

        MyTcpClient = New TcpClient
        MyTcpClient.Connect(address.Host, address.Port)
        MyNetworkStream = MyTcpClient.GetStream

        MyNetworkStream.Write(byURIandQueryString, 0, byURIandQueryString.Length)
        MyNetworkStream.Write(byAuthHeaders, 0, byAuthHeaders.Length)
        MyNetworkStream.Write(byHTTPheaders1, 0, byHTTPheaders1.Length)
        MyNetworkStream.Write(data, 0, data.Length)
        MyNetworkStream.Write(byHTTPheaders2, 0, byHTTPheaders2.Length)

        'get the response
        ReDim byData(1048576)
        ' The first reply gets 2000 ms per read; the retry reply gets 1000 ms.
        MyNetworkStream.ReadTimeout = 2000
        ReDim Preserve byData(ReadResponse(MyNetworkStream, byData) - 1)
        strResp = (System.Text.Encoding.GetEncoding(28591).GetString(byData))
        MyNetworkStream.Close()
        MyTcpClient.Close()
        Do While strResp.Contains("HTTP/1.1 401 Unauthorized") And strResp.Contains("stale=" & Chr(34) & "true" & Chr(34))
            MyTcpClient = New TcpClient
            MyTcpClient.Connect(address.Host, address.Port)
            MyNetworkStream = MyTcpClient.GetStream
            Nonce = strResp.Remove(strResp.LastIndexOf(Chr(34) & ",")).Remove(0, strResp.Remove(strResp.LastIndexOf(Chr(34) & ",")).LastIndexOf(Chr(34)) + 1)
            ' Only the middle piece is rebuilt; the file bytes and both multipart pieces are
            ' resent unchanged.
            strAuthorizationHeaders = Nonce & (Chr(34) & ", uri=") & Chr(34) & address.LocalPath & Chr(34) & ", response=" & Chr(34) & HTTPDigestResponse(address.LocalPath, method)
            byAuthHeaders = System.Text.Encoding.GetEncoding(28591).GetBytes(strAuthorizationHeaders)
            MyNetworkStream.Write(byURIandQueryString, 0, byURIandQueryString.Length)
            MyNetworkStream.Write(byAuthHeaders, 0, byAuthHeaders.Length)
            MyNetworkStream.Write(byHTTPheaders1, 0, byHTTPheaders1.Length)
            MyNetworkStream.Write(data, 0, data.Length)
            MyNetworkStream.Write(byHTTPheaders2, 0, byHTTPheaders2.Length)
            'get the response
            ReDim byData(1048576)
            MyNetworkStream.ReadTimeout = 1000
            ReDim Preserve byData(ReadResponse(MyNetworkStream, byData) - 1)

            MyNetworkStream.Close()
            MyTcpClient.Close()
            'decode the response
            strResp = (System.Text.Encoding.GetEncoding(28591).GetString(byData))
        Loop


        'return the response
        Return byData
    End Function

    ''' <summary>
    ''' Reads the response into byData from its start until the device closes the connection, as
    ''' it does after each response, so a response sent in several segments is read whole. Returns
    ''' the number of bytes read.
    ''' </summary>
    Private Function ReadResponse(ByVal stream As NetworkStream, ByVal byData() As Byte) As Integer
        Dim intRead, intTotal As Integer
        Do
            ' Each read fills from intTotal onward and asks only for the room left below 1048576,
            ' so the reads pack end to end. A Read of 0 means the peer closed and ends the loop.
            ' Once all 1048576 bytes are filled, the next call asks for 0 bytes, which also
            ' returns 0.
            intRead = stream.Read(byData, intTotal, 1048576 - intTotal)
            intTotal = intTotal + intRead
        Loop While intRead > 0
        Return intTotal
    End Function

    ''' <summary>
    ''' Handles Timer1's one-shot Elapsed by setting the same flag as Timer2_Tick.
    ''' </summary>
    Private Sub Timer_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Elapsed
        TimerElapsed = True
    End Sub
    ''' <summary>
    ''' Runs on a thread-pool thread when Timer2 fires, and ends DownloadString's wait loops by
    ''' setting the flag they poll.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer2.Elapsed
        TimerElapsed = True
    End Sub
    ''' <summary>
    ''' Computes the Digest response as the lowercase hex MD5 of HA1:nonce:HA2, with no qop or
    ''' cnonce. HA1 is the hex MD5 of username:realm:password and HA2 the hex MD5 of method:uri. It
    ''' reads the Nonce field, so callers set Nonce first, and uri must match the uri= value they
    ''' send.
    ''' </summary>
    Public Function HTTPDigestResponse(ByVal uri As String, ByVal method As String) As String

        Dim UsernameRealmPasswd As Byte() = New Byte(1) {}
        Dim HA1 As Byte()
        Dim strBuilder As New StringBuilder()
        Dim strHA1 As String
        Dim MethodUri() As Byte
        Dim HA2 As Byte()
        Dim strHA2 As String
        Dim StringHA1HA2 As String
        Dim ResponseHash() As Byte
        Dim Response() As Byte
        Dim StringResponseHash As String
        'Create MD5
        Dim md5Hash As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
        'Hash Username:Realm:Passwd
        UsernameRealmPasswd = New Byte(((System.Text.Encoding.UTF8.GetByteCount(modDeclarations.username) + 10) - 1) + System.Text.Encoding.UTF8.GetByteCount(modDeclarations.password)) {}
        System.Text.Encoding.UTF8.GetBytes((modDeclarations.username & ":MYVIKING:" & modDeclarations.password)).CopyTo(UsernameRealmPasswd, 0)
        HA1 = md5Hash.ComputeHash(UsernameRealmPasswd)

        strBuilder.Clear()

        For intCounter As Integer = 0 To HA1.Length - 1
            ' x2 gives two lowercase hex digits per byte, so each 16-byte MD5 becomes 32
            ' characters, the form in which the hashes are combined.
            strBuilder.Append(HA1(intCounter).ToString("x2"))
        Next

        'Returns the md5 hash of the Username:Realm:Passwd
        strHA1 = strBuilder.ToString

        'Hash Method:URI
        MethodUri = New Byte(((uri.Length + method.Length) + 1) - 1) {}
        System.Text.Encoding.GetEncoding(28591).GetBytes((method & ":" & uri)).CopyTo(MethodUri, 0)
        HA2 = md5Hash.ComputeHash(MethodUri)

        strBuilder.Clear()

        For intCounter As Integer = 0 To HA2.Length - 1
            strBuilder.Append(HA2(intCounter).ToString("x2"))
        Next

        'Returns the md5 hash of the method and the uri
        strHA2 = strBuilder.ToString

        'Hash HA1:Nonce:HA2
        StringHA1HA2 = strHA1 & ":" & Nonce & ":" & strHA2
        ' The combined string is encoded as ASCII; both hashes in it are hex digits, and the nonce
        ' sits between them.
        ResponseHash = md5Hash.ComputeHash(System.Text.Encoding.ASCII.GetBytes(StringHA1HA2))

        strBuilder.Clear()

        For intCounter As Integer = 0 To ResponseHash.Length - 1
            strBuilder.Append(ResponseHash(intCounter).ToString("x2"))
        Next

        'Returns the md5 hash of the response
        StringResponseHash = strBuilder.ToString
        Response = System.Text.Encoding.ASCII.GetBytes(StringResponseHash)
        Return StringResponseHash
    End Function
End Class
