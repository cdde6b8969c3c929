Option Strict Off
Option Explicit On
Imports System.IO
''' <summary>
''' Finds the unit whose MAC address is entered (the saved one to begin with) through UDP
''' discovery, then connects to it or lets the user work off line. Either way the main form's load
''' goes on (Timer6 starts LoadStage2).
''' </summary>
Friend Class frmDiscover
	Inherits System.Windows.Forms.Form

	Private Announce As AnnounceClient
	Private strFoundAddress As String

	Private Sub frmDiscover_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		txtMAC.Text = strCTG2AMAC
		txtHTTPPort.Text = strCTG2AHTTPPort
		txtDataPort.Text = strCTG2ADataPort
		Announce = New AnnounceClient()
		Timer1.Enabled = True
	End Sub

	''' <summary>
	''' The client holds UDP port 30303, so it must go with the form.
	''' </summary>
	Private Sub frmDiscover_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
		Timer1.Enabled = False
		Announce.Dispose()
	End Sub

	Private Sub txtMAC_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles txtMAC.TextChanged
		strFoundAddress = Nothing
		cmdConnect.Enabled = False
		lblStatus.Text = "Searching for CTG-2A - - -"
	End Sub

	''' <summary>
	''' The client forgets every answer each second before it asks again, so a found address is kept
	''' until the MAC address is changed.
	''' </summary>
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
		Dim strAddress As String = Announce.GetIPAddress(txtMAC.Text.Trim)
		If strAddress IsNot Nothing Then strFoundAddress = strAddress
		If strFoundAddress Is Nothing Then Exit Sub
		If Announce.GetBooting(txtMAC.Text.Trim) Then
			lblStatus.Text = "CTG-2A at " & strFoundAddress & " is booting - - -"
			cmdConnect.Enabled = False
		Else
			lblStatus.Text = "CTG-2A found at " & strFoundAddress
			cmdConnect.Enabled = True
		End If
	End Sub

	Private Sub cmdConnect_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdConnect.Click
		' A different unit: take its saved username and password
		If txtMAC.Text.Trim <> strCTG2AMAC Then FindUsernamePassword(txtMAC.Text.Trim)
		strCTG2AMAC = txtMAC.Text.Trim
		strCTG2Aaddress = strFoundAddress
		strCTG2AHTTPPort = txtHTTPPort.Text.Trim
		strCTG2ADataPort = txtDataPort.Text.Trim
		strConnectStatus = "connected"

		Dim w As New StreamWriter(strSystemPath & "\ctg2a.sys", False)
		w.WriteLine("<TIMEOUT>" & TIMEOUTsetting.ToString)
		w.WriteLine("<NICMAC>" & NICMACsetting)
		w.WriteLine(strCTG2Aaddress)
		w.WriteLine(strCTG2AHTTPPort)
		w.WriteLine(strCTG2ADataPort)
		w.WriteLine(strCTG2AMAC)
		w.Write(strUserPassDatabase)
		w.Close()

		StartMain()
	End Sub

	Private Sub cmdOffline_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOffline.Click
		strConnectStatus = "file"
		StartMain()
	End Sub

	''' <summary>
	''' FrmNetworkCard shows this form again when it closes; the new one listens on the chosen card.
	''' </summary>
	Private Sub cmdNetworkCard_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdNetworkCard.Click
		FrmNetworkCard.Show()
		Me.Close()
	End Sub

	''' <summary>
	''' LoadStage2 opens a new data connection, so an open one (Tools > Connect) is closed first.
	''' </summary>
	Private Sub StartMain()
		If frmMain1.SaxComm.PortOpen Then frmMain1.SaxComm.PortOpen = False
		frmMain1.Show()
		frmMain1.Timer6.Enabled = True
		Me.Close()
	End Sub
End Class
