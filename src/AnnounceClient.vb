' Finds devices on the local network by sending a fixed UDP discovery text to port 30303 and
' recording the replies. The constructor picks the local address to bind, starts a receive loop
' that re-arms itself, sends the first query and starts a one-shot timer. Each time the timer
' fires, SendAnnounce clears the address table, sends the query again and re-arms the timer.
' Replies pass through ReceiveCallback into AddDiscoveryEntry, which stores an IP address and a
' state for each device key; callers read them with GetIPAddress and GetBooting. The receive
' thread and callers share the two tables under a SyncLock on MAC_IP_Collection, plus a Lock flag
' that readers spin on. Dispose stops the timer and closes the socket, and that ends both loops.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text

Public Class AnnounceClient
    Implements IDisposable

    ''' <summary>
    ''' Holds the UDP client bound in the constructor. A copy of it travels as async state through
    ''' every receive, and Dispose closes its client.
    ''' </summary>
    Private GlobalUDP As UdpState
    Private srSYSFile As System.IO.StreamWriter
    ''' <summary>
    ''' Maps each device key (field 3 of a parsed reply) to the sender's IP address. It is cleared
    ''' before every periodic query, so it holds only devices that answered since the last send.
    ''' </summary>
    Private MAC_IP_Collection As New Collections.Specialized.NameValueCollection
    ''' <summary>
    ''' Maps the same key to field 5 of the reply. This table is never cleared, so it keeps the last
    ''' state heard from each device.
    ''' </summary>
    Private MAC_State_Collection As New Collections.Specialized.NameValueCollection
    Private AnnounceTimer As New Timers.Timer
    ''' <summary>
    ''' Set while AddDiscoveryEntry rewrites an entry. Both getters spin on it before taking the
    ''' SyncLock.
    ''' </summary>
    Private Lock As Boolean = False
    ''' <summary>
    ''' Must be an IPv4 address and a port separated by one colon. Element 0 is parsed as the
    ''' address and element 1 as the port, as in the default.
    ''' </summary>
    Private DiscoveryTarget As String() = If(Environment.GetEnvironmentVariable("CTG2_DISCOVERY"), "255.255.255.255:30303").Split(":"c)

    Sub New()
        ' The timer is one-shot, and SendAnnounce re-enables it after each successful send.
        ' Queries therefore never overlap, and they stop once a send fails.
        AnnounceTimer.AutoReset = False
        AnnounceTimer.Interval = 1000
        AddHandler AnnounceTimer.Elapsed, AddressOf SendAnnounce
        Try
            NICIPaddress = System.Net.IPAddress.Any
            ' When a MAC is configured, the client binds to an IPv4 address of an up, non-loopback
            ' interface whose physical-address text equals it. If several addresses match, the
            ' last one wins; with no match it stays on Any.
            If NICMACsetting <> "NOTSET" Then
                Dim computerProperties = NetworkInformation.IPGlobalProperties.GetIPGlobalProperties()
                Dim nics = NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
                If nics Is Nothing Or nics.Length < 1 Then
                    MessageBox.Show("No network cards found.")
                    Exit Sub
                End If
                For Each networkInterface In nics
                    Dim properties = networkInterface.GetIPProperties()
                    If networkInterface.OperationalStatus = NetworkInformation.OperationalStatus.Up And Not networkInterface.NetworkInterfaceType = NetworkInformation.NetworkInterfaceType.Loopback And networkInterface.Supports(NetworkInformation.NetworkInterfaceComponent.IPv4) Then
                        Dim unicastIPAddressInformationCollection = properties.UnicastAddresses
                        If unicastIPAddressInformationCollection IsNot Nothing Then
                            For Each address In unicastIPAddressInformationCollection
                                If address.Address.AddressFamily = AddressFamily.InterNetwork Then
                                    If networkInterface.GetPhysicalAddress.ToString.Equals(NICMACsetting) Then
                                        NICIPaddress = address.Address
                                    End If
                                End If
                            Next
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
            MessageBox.Show("Unable to locate network card.  Check network connectivity, ensure that this program is not firewalled." & vbCrLf & ex.Message, "Error", MessageBoxButtons.OK)
            AnnounceTimer.Enabled = False
            Exit Sub
        End Try
        Try
            Dim localEndPoint As New System.Net.IPEndPoint(NICIPaddress, 30303)
            ' A bind failure, for example when another socket already owns port 30303, is caught
            ' below and leaves the timer off.
            GlobalUDP.UDPClient = New UdpClient(localEndPoint)
            Dim buf As Byte() = Encoding.ASCII.GetBytes("Discovery: Who is out there?")
            GlobalUDP.UDPClient.EnableBroadcast = True
            GlobalUDP.UDPClient.MulticastLoopback = False
            'Start with an async receiver - this should not stop!
            GlobalUDP.UDPClient.BeginReceive(AddressOf ReceiveCallback, GlobalUDP)

            GlobalUDP.UDPClient.Send(buf, buf.Length, New System.Net.IPEndPoint(System.Net.IPAddress.Parse(DiscoveryTarget(0)), CInt(DiscoveryTarget(1))))
            AnnounceTimer.Enabled = True
        Catch ex As Exception
            MessageBox.Show("Unable to transmit discovery message.  Check network connectivity, ensure that no other instances of this program are running and that port 30303 is not firewalled." & vbCrLf & ex.Message & vbCrLf & ex.StackTrace, "Error", MessageBoxButtons.OK)
            AnnounceTimer.Enabled = False
            Exit Sub
        End Try
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not IsNothing(AnnounceTimer) Then
            AnnounceTimer.Enabled = False
        End If
        If Not IsNothing(GlobalUDP) Then
            If Not IsNothing(GlobalUDP.UDPClient) Then
                GlobalUDP.UDPClient.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs on each timer tick to rebuild the address table from fresh replies. Until a device
    ''' answers the new round, GetIPAddress returns Nothing for it.
    ''' </summary>
    Private Sub SendAnnounce(ByVal sender As Object, ByVal e As EventArgs)
        Try
            AnnounceTimer.Enabled = False
            SyncLock MAC_IP_Collection
                MAC_IP_Collection.Clear()
            End SyncLock
            Dim buf As Byte() = Encoding.ASCII.GetBytes("Discovery: Who is out there?")
            ' After Dispose closes the client, this send throws ObjectDisposedException. That
            ' exception is swallowed and the timer stays off, which ends the cycle.
            GlobalUDP.UDPClient.Send(buf, buf.Length, New System.Net.IPEndPoint(System.Net.IPAddress.Parse(DiscoveryTarget(0)), CInt(DiscoveryTarget(1))))
            AnnounceTimer.Enabled = True
        Catch ex As ObjectDisposedException
            'Do nothing
        Catch ex As Exception
            MessageBox.Show("Unable to transmit discovery message.  Check network connectivity, ensure that no other instances of this program are running and that port 30303 is not firewalled." & vbCrLf & vbCrLf & ex.Message & vbCrLf & vbCrLf & ex.StackTrace, "Error", MessageBoxButtons.OK)
        End Try
    End Sub

    Delegate Sub AddTolstDiscoveredDevices(ByVal o As Object)
    Public Sub AddDiscoveryEntry(ByVal ReceiveString As String)
        Dim ReceiveSplit As String() = ReceiveString.Split(Chr(10))
        ' At least six fields are needed because index 5 is read. The marker checks drop every
        ' other reply, including this program's own query text.
        If ReceiveSplit.Length > 5 AndAlso ReceiveString.Contains("18-E8-0F") AndAlso ReceiveString.Contains("CTG-2A") Then
            Lock = True
            SyncLock MAC_IP_Collection
                ' Remove comes before Add because NameValueCollection.Add appends to an existing
                ' key, and Get would then return the values joined by commas.
                MAC_IP_Collection.Remove(ReceiveSplit(3))
                MAC_State_Collection.Remove(ReceiveSplit(3))
                MAC_IP_Collection.Add(ReceiveSplit(3), ReceiveSplit(0))
                MAC_State_Collection.Add(ReceiveSplit(3), ReceiveSplit(5))
            End SyncLock
            Lock = False
        End If
    End Sub

    Delegate Sub AsyncCallback(ByVal ar As IAsyncResult)
    ''' <summary>
    ''' Completes one receive, starts the next one, then parses the datagram.
    ''' </summary>
    Public Sub ReceiveCallback(ByVal ar As IAsyncResult)
        Try
            Dim e As UdpState = ar.AsyncState
            Dim receiveBytes As Byte() = Nothing
            Try
                ' EndReceive fills e.EP with the sender's endpoint, which becomes field 0 below. A
                ' SocketException leaves receiveBytes as Nothing.
                receiveBytes = e.UDPClient.EndReceive(ar, e.EP)
            Catch ex As SocketException
                ' A socket error (such as a reset after an unreachable reply) ends only this
                ' receive: listening goes on below.
            End Try
            ' The receive is re-armed before parsing, so a bad packet cannot stop the loop. After
            ' Dispose this call throws, and the outer Catch ends the loop quietly.
            e.UDPClient.BeginReceive(AddressOf ReceiveCallback, e)
            If receiveBytes Is Nothing Then Exit Sub
            Dim receiveString As String = System.Text.Encoding.ASCII.GetString(receiveBytes)
            ' CRLF is turned into LF so that both line endings split the same way in
            ' AddDiscoveryEntry.
            receiveString = e.EP.Address.ToString & Chr(10) & receiveString.Replace(vbCrLf, Chr(10))
            AddDiscoveryEntry(receiveString)
        Catch
            'Do nothing
        End Try
    End Sub

    ''' <summary>
    ''' This is a Structure, so each callback unboxes its own copy from AsyncState and hands that
    ''' copy to the next receive.
    ''' </summary>
    Public Structure UdpState
        Public EP As IPEndPoint
        Public UDPClient As UdpClient
    End Structure

    Public Function GetIPAddress(ByVal MAC_Address As String) As String
        ' Spins with DoEvents while an update is in progress. It returns Nothing for a key not
        ' heard from since the last periodic clear.
        Do While Lock
            Application.DoEvents()
        Loop
        SyncLock MAC_IP_Collection
            Return MAC_IP_Collection.Get(MAC_Address)
        End SyncLock
    End Function
    ''' <summary>
    ''' Returns True only when the stored state is exactly "BOOTING", compared case-sensitively.
    ''' Unknown keys give False.
    ''' </summary>
    Public Function GetBooting(ByVal MAC_Address As String) As Boolean
        Do While Lock
            Application.DoEvents()
        Loop
        Dim WorkString As String
        SyncLock MAC_IP_Collection
            WorkString = MAC_State_Collection.Get(MAC_Address)
        End SyncLock
        If IsNothing(WorkString) Then
            Return False
        Else
            If WorkString <> "BOOTING" Then
                Return False
            Else
                Return True
            End If
        End If
    End Function
End Class
