''' <summary>
''' Presents one TCP connection to a device through a serial-port style set of properties. The call
''' order is: set CommPort and NetworkPort, open with PortOpen, set InputLen and InTimeOut, write a
''' request through OutputArray, then read the reply with Input, or with
''' InputArray_GetBytesAvailable followed by InputArray_GetArray. Each request frame carries a
''' two-byte length and a 32-byte SHA-256 value that Response computes from the login values, a MAC
''' value and the current Nonce. Each reply starts with a status byte: 0 carries data, while 1
''' carries a challenge that makes the reader rehash, resend LastTransmit and wait again, sometimes
''' after showing frmLogin. Reads poll with Application.DoEvents until enough bytes arrive or Timer1
''' elapses.
''' </summary>
Friend Class FauxComm
    ''' <summary>
    ''' By default a read waits for just the status byte.
    ''' </summary>
    Private IInputLen As Integer = Nothing
    ''' <summary>
    ''' A one-shot timer bounds each wait loop in the read properties. Its Elapsed handler only sets
    ''' TimerElapsed.
    ''' </summary>
    Private WithEvents Timer1 As New Timers.Timer
    Private PortNA As Boolean = False
    Private TimerElapsed As Boolean
    Private MyTcpClient As System.Net.Sockets.TcpClient            '  Only one of these
    Private MyNetworkStream As System.Net.Sockets.NetworkStream    '  per Faux instance
    Private CTG2Aaddress As String = ""
    Private CTG2APort As Integer = 9761
    ''' <summary>
    ''' Holds the challenge last received from the device and is hashed into every Response. It
    ''' starts as sixteen "0" characters.
    ''' </summary>
    Public Nonce As String = "0000000000000000"
    ''' <summary>
    ''' Keeps the last full frame so that a challenge can resend it with a fresh 32-byte hash
    ''' written over bytes 2 to 33.
    ''' </summary>
    Private LastTransmit As Byte()
    ''' <summary>
    ''' Holds the payload of the last data reply, with the status byte removed. InputArray_GetArray
    ''' hands it out.
    ''' </summary>
    Private InputArrayByteBuffer As Byte()

    ''' <summary>
    ''' Added to every value given to InTimeOut.
    ''' </summary>
    Private ExtraTimeoutDelayValue As Integer


    Sub New()
        ' The 2000 ms default applies until InTimeOut is set. AutoReset is off so that each Start
        ' fires at most once.
        Timer1.Interval = 2000
        TimerElapsed = False
        Timer1.AutoReset = False
    End Sub

    ''' <summary>
    ''' Builds and sends one frame: bytes 0 and 1 hold the big-endian frame length, bytes 2 to 33
    ''' hold Response, and the payload follows. A 10-byte payload gives a 44-byte array with length
    ''' bytes 0x00 and 0x2C. Payloads of 65502 bytes or more make the high length byte exceed 255,
    ''' and CByte then throws.
    ''' </summary>
    Public WriteOnly Property OutputArray As Byte()
        Set(ByVal value As Byte())
            Dim TempByte(value.Length + 1 + 32) As Byte
            TempByte(0) = CByte((value.Length + 2 + 32) \ 256)  'high order byte
            TempByte(1) = CByte((value.Length + 2 + 32) Mod 256)   'low order byte
            Response.CopyTo(TempByte, 2)
            value.CopyTo(TempByte, 34)
            LastTransmit = TempByte

            Try
                ' Bytes already waiting are read and dropped so that the next read sees only the
                ' reply to this frame.
                If MyTcpClient.Available > 0 Then
                    Dim Dummy(MyTcpClient.Available + 2) As Byte
                    MyNetworkStream.Read(Dummy, 0, MyTcpClient.Available)
                End If
                ' Write errors are swallowed, so a failed send shows up to the caller only as an
                ' empty or zero result from the next read.
                MyNetworkStream.Write(TempByte, 0, TempByte.Length)   'Send it
            Catch ex As Exception
            End Try
        End Set
    End Property

    ''' <summary>
    ''' Writes one raw byte with no length header or hash.
    ''' </summary>
    Public WriteOnly Property Output As Byte
        Set(ByVal value As Byte)
            Try
                MyNetworkStream.WriteByte(value)
            Catch ex As Exception
            End Try
        End Set
    End Property

    Public Property InputLen() As Integer
        Get
            Return IInputLen
        End Get
        Set(ByVal value As Integer)
            IInputLen = value
        End Set
    End Property

    Public Property ExtraTimeoutDelay As Integer
        Get
            Return ExtraTimeoutDelayValue
        End Get
        Set(value As Integer)
            ExtraTimeoutDelayValue = value
        End Set
    End Property

    ''' <summary>
    ''' The value and ExtraTimeoutDelay are added together, with a floor of 100 ms. For example, 50
    ''' plus 20 gives 100, and 500 plus 250 gives 750.
    ''' </summary>
    Public WriteOnly Property InTimeOut() As Integer
        Set(ByVal value As Integer)
            If IsNothing(ExtraTimeoutDelayValue) Then
                Timer1.Interval = value
            Else
                If (value + ExtraTimeoutDelayValue) < 100 Then
                    Timer1.Interval = 100
                Else
                    Timer1.Interval = value + ExtraTimeoutDelayValue
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Get returns False until a client exists. Setting True makes a new client and connects
    ''' synchronously, so a connect failure throws to the caller. Setting False closes the stream
    ''' and the client and needs a prior open.
    ''' </summary>
    Public Property PortOpen() As Boolean
        Get
            If IsNothing(MyTcpClient) Then Return False
            Return (MyTcpClient.Connected)
        End Get
        Set(ByVal value As Boolean)
            If value.Equals(True) Then
                MyTcpClient = New System.Net.Sockets.TcpClient()
                MyTcpClient.Connect(CTG2Aaddress, CTG2APort)
                MyNetworkStream = MyTcpClient.GetStream
            Else
                MyNetworkStream.Close()
                MyTcpClient.Close()
            End If
        End Set
    End Property

    Public WriteOnly Property CommPort As String
        Set(ByVal value As String)
            ' Used as the host by the next PortOpen = True; changing it does not affect an open
            ' connection.
            CTG2Aaddress = value
        End Set
    End Property

    Public WriteOnly Property NetworkPort As Integer
        Set(ByVal value As Integer)
            CTG2APort = value
        End Set
    End Property

    ''' <summary>
    ''' Returns the data bytes of the reply after the status byte, or "" on timeout, cancel or
    ''' failure. Code page 28591 maps each byte to one character, so binary values survive in the
    ''' string. This property may resend the request while it handles challenges.
    ''' </summary>
    Public ReadOnly Property Input() As String
        Get
            'TimerElapsed changes from inside Timer_Tick sub when the timer elapses.

            Dim retString As String
            Dim CountAuthenticationAttempts As Integer = 0
            Dim AuthenticationFail As Integer = 0
            Dim SizeOfBuffer As Integer
            Dim BufferArray() As Byte
            If IInputLen < 16 Then
                ' The buffer has at least 17 elements and grows below if more bytes arrive.
                ReDim BufferArray(16)
            Else
                ReDim BufferArray(IInputLen)
            End If

            Do
                TimerElapsed = False            'initialize the flag
                Timer1.Start()       'restart the timer each pass
                ' DoEvents keeps the UI running while waiting. Timer_Tick sets TimerElapsed from
                ' another thread and ends the wait.
                Do While (MyTcpClient.Available < IInputLen + 1) And (TimerElapsed = False)
                    Application.DoEvents()
                Loop
                Timer1.Stop()       'Stop Timer

                'Determine how many bytes were actually read
                If MyTcpClient.Available = IInputLen + 1 Then
                    SizeOfBuffer = IInputLen + 1
                Else
                    SizeOfBuffer = MyTcpClient.Available
                End If

                ' Zero is possible only after the timer ran out with nothing received.
                If SizeOfBuffer = 0 Then            'This will occur if timer elapses
                    Return ""                       'Timer fired-probably communication error
                End If

                If SizeOfBuffer > BufferArray.Length Then
                    ReDim BufferArray(SizeOfBuffer - 1)
                End If

                'Read into the buffer
                MyNetworkStream.Read(BufferArray, 0, SizeOfBuffer)

                ' Status 0 means data. The optional debug dump shows the whole reply in hex,
                ' status byte included, for example "00 41 42 ".
                If BufferArray(0) = 0 Then
                    retString = System.Text.Encoding.GetEncoding(28591).GetString(BufferArray, 1, SizeOfBuffer - 1)
                    If DebugEnabled Then
                        Dim mystring As New Text.StringBuilder
                        Dim Counter As Integer
                        mystring.Clear()
                        For Counter = 0 To SizeOfBuffer - 1
                            mystring.Append(BufferArray(Counter).ToString("X2") & " ")
                        Next Counter
                        DebugOutput = DebugOutput & mystring.ToString & vbCrLf
                        Return retString
                    Else
                        Return retString
                    End If
                ElseIf BufferArray(0) = 1 Then   'Received Nonce as response
                    ' A challenge equal to the one the last hash used means the device rejected
                    ' it, so new credentials are requested. The code waits until bolLoginScreen
                    ' turns False.
                    If System.Text.Encoding.GetEncoding(28591).GetString(BufferArray, 1, SizeOfBuffer - 1) = Nonce Then
                        'Received same Nonce response as the last transmission
                        Dim previousUserName As String = username
                        Dim previousPassword As String = password

                        frmLogin.Show()
                        ' Setting TopMost on and then off brings the form to the front without
                        ' keeping it above other windows.
                        frmLogin.TopMost = True
                        frmLogin.TopMost = False

                        Do While bolLoginScreen = True
                            Application.DoEvents()
                        Loop
                        ' On cancel the challenge is kept for the next request and "" is returned.
                        If bolLoginCancelled = True Then
                            Nonce = System.Text.Encoding.GetEncoding(28591).GetString(BufferArray, 1, SizeOfBuffer - 1)
                            Return ""
                        ElseIf previousUserName <> username Or previousPassword <> password Then 'New login character added? 
                            CountAuthenticationAttempts = 0
                            Nonce = System.Text.Encoding.GetEncoding(28591).GetString(BufferArray, 1, SizeOfBuffer - 1)
                            Response.CopyTo(LastTransmit, 2)
                            MyNetworkStream.Write(LastTransmit, 0, LastTransmit.Length)   'Send it
                            CountAuthenticationAttempts = CountAuthenticationAttempts + 1
                            Continue Do
                        ElseIf AuthenticationFail < 3 Then
                            CountAuthenticationAttempts = 0
                            AuthenticationFail = AuthenticationFail + 1
                            Nonce = System.Text.Encoding.GetEncoding(28591).GetString(BufferArray, 1, SizeOfBuffer - 1)
                            Response.CopyTo(LastTransmit, 2)
                            MyNetworkStream.Write(LastTransmit, 0, LastTransmit.Length)   'Send it
                            Continue Do
                        Else        'failed to authenticate
                            MsgBox("Authentication failed! Check your username and password.")
                            Return ""
                        End If
                    Else        'We have a new Nonce, try again
                        ' A fresh challenge triggers a resend hashed over it. Four such challenges
                        ' in a row push the counter past 3 and end the loop.
                        Nonce = System.Text.Encoding.GetEncoding(28591).GetString(BufferArray, 1, SizeOfBuffer - 1)
                        Response.CopyTo(LastTransmit, 2)
                        MyNetworkStream.Write(LastTransmit, 0, LastTransmit.Length)   'Send it
                        CountAuthenticationAttempts = CountAuthenticationAttempts + 1
                        Continue Do
                    End If
                Else
                    ' Any other status byte returns "".
                    Return ""
                End If
            Loop Until (CountAuthenticationAttempts > 3)        'Abort if too many attempts
            MsgBox("Authentication failed!")
            ' The latest challenge is stored so that the next request hashes over it.
            Nonce = System.Text.Encoding.GetEncoding(28591).GetString(BufferArray, 1, SizeOfBuffer - 1)
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Runs on a timer thread and only raises the flag that the read loops poll.
    ''' </summary>
    Private Sub Timer_Tick(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Elapsed

        TimerElapsed = True                                         'Set flag

    End Sub

    ''' <summary>
    ''' Computes the 32-byte value placed in every frame. Step 1 hashes username, ":", six zeros,
    ''' ":" and password, after byt64MACaddress has been copied in starting just after the first
    ''' colon. For username "ab" and password "cd", the buffer is 12 bytes, and a six-byte MAC value
    ''' would exactly replace the six zeros.
    ''' </summary>
    Private Function Response() As Byte()

        Dim response2(1) As Byte

        Dim hasher As System.Security.Cryptography.SHA256 = System.Security.Cryptography.SHA256.Create()

        'Step 1 SHA256hash(<username>:000000:<password> ++ byt64MACaddress)

        ReDim response2(System.Text.Encoding.UTF8.GetByteCount(username) + 8 - 1 + System.Text.Encoding.UTF8.GetByteCount(password))

        System.Text.Encoding.UTF8.GetBytes(username & ":" & "000000" & ":" & password).CopyTo(response2, 0)
        byt64MACaddress.CopyTo(response2, username.Length + 1)

        Dim Hash1 As Byte() = hasher.ComputeHash(response2)

        'Step 2 SHA256hash(<Step 1 hash>:<challenge>)

        ReDim Preserve Hash1(Nonce.Length + 32)

        System.Text.Encoding.ASCII.GetBytes(":" & Nonce).CopyTo(Hash1, 32)

        Dim Hash2 As Byte() = hasher.ComputeHash(Hash1)

        Return Hash2
    End Function

    ''' <summary>
    ''' Runs the same wait and challenge handling as Input, but on data it stores the payload in
    ''' InputArrayByteBuffer and returns its length. It returns 0 on timeout, cancel or failure.
    ''' </summary>
    ReadOnly Property InputArray_GetBytesAvailable() As Integer
        Get
            'TimerElapsed changes from inside Timer_Tick sub when the timer elapses.

            Dim CountAuthenticationAttempts As Integer = 0
            Dim AuthenticationFail As Integer = 0
            Dim SizeOfBuffer As Integer
            Dim BufferArray() As Byte

            If IInputLen < 16 Then
                ReDim BufferArray(16)
            Else
                ReDim BufferArray(IInputLen)
            End If

            Do
                TimerElapsed = False            'initialize the flag
                Timer1.Start()       'restart the timer each pass

                Do While (MyTcpClient.Available < IInputLen + 1) And (TimerElapsed = False)
                    Application.DoEvents()
                Loop
                Timer1.Stop()       'Stop Timer

                'Determine how many bytes were actually read
                If MyTcpClient.Available = IInputLen + 1 Then
                    SizeOfBuffer = IInputLen + 1
                Else
                    SizeOfBuffer = MyTcpClient.Available
                End If

                If SizeOfBuffer = 0 Then                'Timer elapsed, communication error
                    Return 0
                End If

                If SizeOfBuffer > BufferArray.Length Then
                    ReDim BufferArray(SizeOfBuffer - 1)
                End If

                'Read into the buffer
                MyNetworkStream.Read(BufferArray, 0, SizeOfBuffer)

                If BufferArray(0) = 0 Then  'Received Data response 
                    If IsNothing(InputArrayByteBuffer) Then
                        ' ReDim with SizeOfBuffer - 2 gives SizeOfBuffer - 1 elements. A reply of
                        ' status plus five bytes yields 5 elements and returns 5, while a
                        ' status-only reply yields an empty array and returns 0.
                        ReDim InputArrayByteBuffer(SizeOfBuffer - 2)
                    Else
                        ' The existing array is reused when its length already matches, so it is
                        ' overwritten in place.
                        If InputArrayByteBuffer.Length <> SizeOfBuffer - 1 Then
                            ReDim InputArrayByteBuffer(SizeOfBuffer - 2)
                        End If
                    End If
                    Array.Copy(BufferArray, 1, InputArrayByteBuffer, 0, SizeOfBuffer - 1)
                    Return SizeOfBuffer - 1
                Else
                    If BufferArray(0) = 1 Then  'Received Nonce as response
                        If System.Text.Encoding.GetEncoding(28591).GetString(BufferArray, 1, SizeOfBuffer - 1) = Nonce Then
                            'Received same Nonce response as the last transmission
                            Dim previousUserName As String = username
                            Dim previousPassword As String = password

                            frmLogin.Show()
                            frmLogin.TopMost = True
                            frmLogin.TopMost = False

                            Do While bolLoginScreen = True
                                Application.DoEvents()
                            Loop
                            If bolLoginCancelled = True Then
                                Nonce = System.Text.Encoding.GetEncoding(28591).GetString(BufferArray, 1, SizeOfBuffer - 1)
                                Return 0
                            ElseIf previousUserName <> username Or previousPassword <> password Then 'New login character added? 
                                CountAuthenticationAttempts = 0
                                Nonce = System.Text.Encoding.GetEncoding(28591).GetString(BufferArray, 1, SizeOfBuffer - 1)
                                Response.CopyTo(LastTransmit, 2)
                                MyNetworkStream.Write(LastTransmit, 0, LastTransmit.Length)   'Send it
                                CountAuthenticationAttempts = CountAuthenticationAttempts + 1
                                Continue Do
                            ElseIf AuthenticationFail < 3 Then
                                CountAuthenticationAttempts = 0
                                AuthenticationFail = AuthenticationFail + 1
                                Nonce = System.Text.Encoding.GetEncoding(28591).GetString(BufferArray, 1, SizeOfBuffer - 1)
                                Response.CopyTo(LastTransmit, 2)
                                MyNetworkStream.Write(LastTransmit, 0, LastTransmit.Length)   'Send it
                                Continue Do
                            Else        'failed to authenticate
                                MsgBox("Authentication failed! Check your username and password.")
                                Return 0
                            End If
                        Else        'We have a new Nonce, try again
                            Nonce = System.Text.Encoding.GetEncoding(28591).GetString(BufferArray, 1, SizeOfBuffer - 1)
                            Response.CopyTo(LastTransmit, 2)
                            MyNetworkStream.Write(LastTransmit, 0, LastTransmit.Length)   'Send it
                            CountAuthenticationAttempts = CountAuthenticationAttempts + 1
                            Continue Do
                        End If
                    Else
                        Return 0
                    End If
                End If
            Loop Until CountAuthenticationAttempts > 3        'Abort if too many attempts
            MsgBox("Authentication failed!")
            Nonce = System.Text.Encoding.GetEncoding(28591).GetString(BufferArray, 1, SizeOfBuffer - 1)
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Returns the same array instance that InputArray_GetBytesAvailable fills. A later read of the
    ''' same length overwrites its contents, and before the first data reply it is Nothing.
    ''' </summary>
    ReadOnly Property InputArray_GetArray() As Byte()
        Get
            Return InputArrayByteBuffer
        End Get
    End Property

End Class
