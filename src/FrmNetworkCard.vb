' Lists each active, non-loopback IPv4 network adapter in a combo box, preselects the one whose
' MAC matches the stored setting, and on Apply saves the chosen MAC and IP into shared settings.
' NetworkCardsFill builds each entry as "MAC | IP | name". The load-time selection and the Apply
' handler both parse that layout back, so all three must change together. Apply rewrites the
' settings file and returns to the discovery form, which is also shown whenever this form closes.
Imports System.Threading

Public Class FrmNetworkCard

Dim SettingsFilePath As String

    Private Sub FrmNetworkCard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Gives a list of the network cards
        NetworkCardsFill()

        'Settings file path
        SettingsFilePath = System.Environment.GetEnvironmentVariable("ALLUSERSPROFILE") + "\\Contoso"

        'Settings file creator
        If System.IO.Directory.Exists(SettingsFilePath) = False Then
            System.IO.Directory.CreateDirectory(SettingsFilePath)
        End If

        'Selects from the combo box if the selected network adaptor has been set
        For Each p As String In comboBoxNetworkCards.Items
            ' The first space-separated token of an entry is the bare MAC, so "001122334455 | ..."
            ' compares as "001122334455". If nothing matches, the first sorted entry picked by
            ' NetworkCardsFill stays selected.
            If p.Split(" ")(0).Equals(NICMACsetting) Then
                comboBoxNetworkCards.SelectedItem = p
            End If
        Next 'p

    End Sub

    Private Sub NetworkCardsFill()

        'Retrieves network card info
        Dim properties As System.Net.NetworkInformation.IPGlobalProperties = _
                    System.Net.NetworkInformation.IPGlobalProperties.GetIPGlobalProperties()
        Dim nics As System.Net.NetworkInformation.NetworkInterface() = _
                    System.Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
        If (nics Is Nothing Or nics.Length < 1) Then
            MessageBox.Show("No network cards found.")
        Else

            'Network Interfaces loop
            For Each adapter As System.Net.NetworkInformation.NetworkInterface In nics

                Dim properties2 As System.Net.NetworkInformation.IPInterfaceProperties = adapter.GetIPProperties()

                If (adapter.OperationalStatus = Net.NetworkInformation.OperationalStatus.Up And _
                adapter.NetworkInterfaceType <> Net.NetworkInformation.NetworkInterfaceType.Loopback And _
                    adapter.Supports(System.Net.NetworkInformation.NetworkInterfaceComponent.IPv4)) Then

                    'Adds the network cards with an ip address into the combo box   
                    If Not properties2.UnicastAddresses Is Nothing Then
                        ' An adapter with several IPv4 addresses yields one entry per address,
                        ' each carrying the same MAC.
                        For Each ip As System.Net.NetworkInformation.UnicastIPAddressInformation In properties2.UnicastAddresses
                            'Only adds ipv4 adaptors to the combo box
                            If ip.Address.AddressFamily = System.Net.Sockets.AddressFamily.InterNetwork Then
                                ' The IP is padded to 15 characters, the longest dotted IPv4
                                ' length, so the name column lines up. Apply strips these spaces
                                ' again before parsing the address.
                                comboBoxNetworkCards.Items.Add(adapter.GetPhysicalAddress.ToString & " | " & ip.Address.ToString.PadRight(15) & " | " & adapter.Name)

                            End If
                        Next 'ip
                    End If 'ip
                End If 'adapter
            Next
            ' Sorting uses the whole entry text, so entries are ordered by MAC string and index 0
            ' holds the lowest MAC.
            comboBoxNetworkCards.Sorted = True
            If comboBoxNetworkCards.Items.Count > 0 Then
                comboBoxNetworkCards.SelectedIndex = 0
            End If
        End If 'nics

    End Sub

    Private Sub buttonApplyNetworkCard_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles buttonApplyNetworkCard.Click

        If comboBoxNetworkCards.SelectedItem Is Nothing Then
            Exit Sub
        End If

        'Network Card Mac Address
        NICMACsetting = comboBoxNetworkCards.SelectedItem.ToString().Split("|")(0).Replace(" ", "")

        'Network Card IP Address
        NICIPaddress = System.Net.IPAddress.Parse(comboBoxNetworkCards.SelectedItem.ToString().Split("|")(1).Replace(" ", ""))

        'Writes <NICMAC> to settings file and saves setting
        Dim w As New System.IO.StreamWriter(strSystemPath & "\ctg2a.sys", False)
        ' The file is overwritten, not appended, so every stored value, not only the new MAC, is
        ' written back from the current shared variables in this fixed order.
        w.WriteLine("<TIMEOUT>" & TIMEOUTsetting.ToString)
        w.WriteLine("<NICMAC>" & NICMACsetting)
        w.WriteLine(strCTG2Aaddress)
        w.WriteLine(strCTG2AHTTPPort)
        w.WriteLine(strCTG2ADataPort)
        w.WriteLine(strCTG2AMAC)
        w.Write(strUserPassDatabase)
        w.Close()

        frmDiscover.Show()
        Me.Close()

    End Sub

    Private Sub FrmNetworkCard_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        frmDiscover.Show()
    End Sub
End Class
