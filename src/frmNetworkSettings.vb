Option Strict Off
Option Explicit On
''' <summary>
''' Shows the unit's network settings from /protect/Network.xml and posts changes to
''' /protect/network.cgi (fields host, ip, mask, gw, dns1, dns2, dhcp).
''' </summary>
Friend Class frmNetworkSettings
	Inherits System.Windows.Forms.Form

	Private FWeb As FauxWeb

	''' <summary>
	''' The value of a "&lt;tag&gt;value&lt;/tag&gt;" line, read as frmSetupClock reads NTP.xml.
	''' </summary>
	Private Function XmlValue(ByVal strXml As String, ByVal strTag As String) As String
		For Each line As String In strXml.Split(Chr(10))
			If line.StartsWith("<" & strTag & ">") Then Return line.Remove(line.LastIndexOf("<")).Remove(0, strTag.Length + 2)
		Next
		Return ""
	End Function

	Private Sub frmNetworkSettings_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		FWeb = New FauxWeb()
		Try
			Dim strXml As String = FWeb.DownloadString(New Uri("http://" & strCTG2Aaddress & ":" & strCTG2AHTTPPort & "/protect/Network.xml"))
			txtHost.Text = XmlValue(strXml, "host")
			txtIP.Text = XmlValue(strXml, "ip")
			txtMask.Text = XmlValue(strXml, "mask")
			txtGateway.Text = XmlValue(strXml, "gw")
			txtDNS1.Text = XmlValue(strXml, "dns1")
			txtDNS2.Text = XmlValue(strXml, "dns2")
			chkDHCP.Checked = (XmlValue(strXml, "dhcp") = "1")
			lblStatus.Text = "Network settings read from CTG-2A"
			cmdApply.Enabled = True
		Catch ex As Exception
			lblStatus.Text = "Error on loading!"
		End Try
	End Sub

	Private Sub cmdApply_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdApply.Click
		Dim Values As New System.Collections.Specialized.NameValueCollection
		Values.Add("host", txtHost.Text)
		Values.Add("ip", txtIP.Text)
		Values.Add("mask", txtMask.Text)
		Values.Add("gw", txtGateway.Text)
		Values.Add("dns1", txtDNS1.Text)
		Values.Add("dns2", txtDNS2.Text)
		Values.Add("dhcp", If(chkDHCP.Checked, "1", "0"))
		Try
			Dim result As Byte() = FWeb.UploadValues(New Uri("http://" & strCTG2Aaddress & ":" & strCTG2AHTTPPort & "/protect/network.cgi"), "POST", Values)
			If System.Text.Encoding.ASCII.GetString(result).Contains("Success") Then
				lblStatus.Text = "Network settings sent to CTG-2A"
			Else
				lblStatus.Text = "Error sending network settings!"
			End If
		Catch ex As Exception
			lblStatus.Text = "Error sending network settings!"
		End Try
	End Sub

	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		Me.Close()
	End Sub
End Class
