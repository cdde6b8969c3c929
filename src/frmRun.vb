' Lets the user pick a schedule and start it on a device reached through frmMain1.SaxComm;
' afterwards the program either returns for discovery or exits. On load, the form fills the
' schedule list from strSchedules, adds an automatic-switch entry when any record in strRecords is
' a wild card, and reads PortB to preset the relay checkbox. Start checks the choice and any
' conflict highlights in frmMain1.fgrData, wakes main through MuxSet and waits on Timer1. It then
' reads FLAGS4 and FLAGS6, writes them back with bits changed per the checkboxes, and sends the
' start frame. Every frame is six bytes ending in 13, and its fifth byte makes the sum 0 mod 256.
Option Strict Off
Option Explicit On

Friend Class frmRun
	Inherits System.Windows.Forms.Form
	
	Private Sub cmbSchedules_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSchedules.SelectedIndexChanged 
		Dim RecCnt As Short
		
		' The disable checkbox is offered only for a named schedule, and only when at least one
		' record's first field is the wild card.
		If cmbSchedules.Text = "Automatically Switch Schedules" Then
			'Visible if wild card is in the list
			chkDisable.Visible = False
		Else
			' Hidden by default, so it stays hidden when intRecCount is zero or no record matches.
			chkDisable.Visible = False
			For RecCnt = 0 To intRecCount - 1
				If GetData(strRecords(RecCnt), 1) = "255-wild card" Then
					chkDisable.Visible = True
					' Setting the counter to intRecCount ends the loop after the first match.
					RecCnt = intRecCount
				End If
			Next RecCnt
		End If
	End Sub

    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        ' Clears the shared blnWait flag before closing, as the conflict-cancel and discover paths
        ' also do.
        blnWait = False
        Me.Close()
    End Sub

	'****************************************************************************
	' PURPOSE: START - THIS SUBROUTINE WAKES UP MAIN, CHECKS REGISTER -1 AND RUNS
	'          OR STOPS THE SCHEDULE DEPENDING ON THE SETTINGS.
	' INPUTS : NONE
	' RETURNS: NOTHING
	'
	' EFFECTS: CLOSES THE FORM ON CANCEL
    Private Sub cmdStart_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdStart.Click
        Dim intChecksum  As Short
        Dim RecCnt	As Short
        Dim outs1	As String
        Dim ins1	As String
        Dim outs2	As String
        Dim sCheck	As Short

		'First check it is alright to run in the Auto Switch mode
		If cmbSchedules.Text = "Automatically Switch Schedules" Then
			For RecCnt = 0 To intRecCount - 1
				If GetData(strRecords(RecCnt), 1) = "255-wild card" Then
					' Sentinel: Next raises it to 1101, so the test below is false only when a
					' wild card was found; without a match the loop leaves RecCnt at intRecCount.
					RecCnt = 1100
				End If
			Next RecCnt
			If RecCnt < 1100 Then
                MsgBox("Cannot run in Automatically Switch Schedules mode if there are no schedule changes!")
                Exit Sub
            End If
        End If

		'Check Schedule Conflict
		For RecCnt = 0 To intRecCount - 1
            ' A conflict is read from the highlight colour of the grid row for each record, offset
            ' by one, presumably past a header row.
            frmMain1.fgrData.Row = RecCnt + 1
            If frmMain1.fgrData.CellBackColor = System.Drawing.Color.Yellow Then
                Select Case MsgBox("There are unresolved conflicts, continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Start Up")
                    Case MsgBoxResult.Yes
                        ' Answering Yes ends the scan, so the user is asked at most once.
                        RecCnt = intRecCount
                    Case MsgBoxResult.No
                        blnWait = False
                        Me.Close()
                        Exit Sub
                End Select
            End If
        Next RecCnt

        'Wake up Main and wait to finish
        Call MuxSet("main")
        ' Timer1_Tick disables the timer, so this loop lets main run for one timer interval while
        ' DoEvents keeps the form responsive.
        Timer1.Enabled = True
        'DE3333
        While Timer1.Enabled = True
            System.Windows.Forms.Application.DoEvents()
        End While

		'Check FLAGS4 for Software Lockout
        intChecksum = 171
        ' The checksum byte makes all six frame bytes sum to 0 mod 256. For this FLAGS4 read:
        ' 171+1+0+56+13 = 241, so intChecksum = 256-241 = 15.
        intChecksum = (intChecksum + 1) Mod 256
        intChecksum = (intChecksum + 56) Mod 256
        intChecksum = (intChecksum + 13) Mod 256
        intChecksum = (256 - intChecksum) Mod 256

        frmMain1.SaxComm.InputLen = 4
        frmMain1.SaxComm.InTimeOut = 2000
        ' The reply must be exactly 4 characters; its second character holds the register value.
        frmMain1.SaxComm.OutputArray = New Byte() {171, 1, 0, 56, intChecksum, 13}
        ins1 = frmMain1.SaxComm.Input
        If Len(ins1) <> 4 Then
            MsgBox("ERROR on FLAGS4 read")
            Exit Sub
        End If
        ' FLAGS4 value, kept for the relay bit writes below.
        outs1 = Mid(ins1, 2, 1)

		'Check FLAGS6 for Running Indication
		intChecksum = 171
        intChecksum = (intChecksum + 1) Mod 256
        ' 171+1+58+13 = 243, so the checksum is 13.
        intChecksum = (intChecksum + 58) Mod 256
        intChecksum = (intChecksum + 13) Mod 256
        intChecksum = (256 - intChecksum) Mod 256

        frmMain1.SaxComm.InputLen = 4
        frmMain1.SaxComm.InTimeOut = 2000
        frmMain1.SaxComm.OutputArray = New Byte() {171, 1, 0, 58, intChecksum, 13}
        ins1 = frmMain1.SaxComm.Input
        If Len(ins1) <> 4 Then
            MsgBox("ERROR on FLAGS6 read")
            Exit Sub
        End If
        ' FLAGS6 value, kept for the lockout bit writes below.
        outs2 = Mid(ins1, 2, 1)
		
		'Leave System_Disable bit alone in the Auto Switch Mode
		'Set the Software Lockout unless auto switch is selected
		If cmbSchedules.Text <> "Automatically Switch Schedules" Then
			If chkDisable.CheckState = System.Windows.Forms.CheckState.Checked Then
                ' Code page 28591 (Latin-1) maps each character 0 to 255 to the byte of the same
                ' value, which recovers the raw register byte.
                sCheck = System.Text.Encoding.GetEncoding(28591).GetBytes(outs2)(0)
                ' Sets the lockout bit (16) and keeps the other bits, e.g. 5 Or 16 = 21, giving
                ' 170+1+21+58+13 = 263, mod 256 = 7, checksum 249.
                sCheck = sCheck Or 16
                intChecksum = 170
                intChecksum = (intChecksum + 1) Mod 256
                intChecksum = (intChecksum + sCheck) Mod 256
                intChecksum = (intChecksum + 58) Mod 256
                intChecksum = (intChecksum + 13) Mod 256
                intChecksum = (256 - intChecksum) Mod 256
                frmMain1.SaxComm.InputLen = 2
                frmMain1.SaxComm.InTimeOut = 2000
                ' A write is accepted only when the reply is "S" followed by a carriage return.
                frmMain1.SaxComm.OutputArray = New Byte() {170, 1, sCheck, 58, intChecksum, 13}
                ins1 = frmMain1.SaxComm.Input
                If ins1 <> "S" & Chr(13) Then
                    MsgBox("ERROR on FLAGS6 write")
                    Exit Sub
                End If
            Else

                'Clear the Software Lockout bit
                sCheck = System.Text.Encoding.GetEncoding(28591).GetBytes(outs2)(0)
                ' 239 is 255-16, so this clears just the bit that the checked branch sets.
                sCheck = sCheck And 239
                intChecksum = 170
                intChecksum = (intChecksum + 1) Mod 256
                intChecksum = (intChecksum + sCheck) Mod 256
                intChecksum = (intChecksum + 58) Mod 256
                intChecksum = (intChecksum + 13) Mod 256
                intChecksum = (256 - intChecksum) Mod 256
                frmMain1.SaxComm.InputLen = 2
                frmMain1.SaxComm.InTimeOut = 2000
                frmMain1.SaxComm.OutputArray = New Byte() {170, 1, sCheck, 58, intChecksum, 13}
                ins1 = frmMain1.SaxComm.Input
                If ins1 <> "S" & Chr(13) Then
                    MsgBox("ERROR on FLAGS6 write")
                    Exit Sub
                End If
            End If
        End If

        'Set Relay On
        If chkRelayOn.CheckState = System.Windows.Forms.CheckState.Checked Then

            'Set the Run Time bit
            intChecksum = 170
            intChecksum = (intChecksum + 1) Mod 256
            intChecksum = (intChecksum + 2) Mod 256
            intChecksum = (intChecksum + 110) Mod 256
            intChecksum = (intChecksum + 13) Mod 256
            ' 170+1+2+110+13 = 296, mod 256 = 40, checksum 216.
            intChecksum = (256 - intChecksum) Mod 256
            frmMain1.SaxComm.InputLen = 2
            frmMain1.SaxComm.InTimeOut = 2000
            frmMain1.SaxComm.OutputArray = New Byte() {170, 1, 2, 110, intChecksum, 13}
            ins1 = frmMain1.SaxComm.Input
            If ins1 <> "S" & Chr(13) Then
                MsgBox("ERROR on RLTIME write")
                Exit Sub
            End If

            'Set the Relay On bit
            intChecksum = 170
            intChecksum = (intChecksum + 1) Mod 256
            sCheck = System.Text.Encoding.GetEncoding(28591).GetBytes(outs1)(0)
            ' Sets the two low bits of the FLAGS4 value read earlier and leaves the rest
            ' unchanged.
            sCheck = sCheck Or 3
            intChecksum = (intChecksum + sCheck) Mod 256
            intChecksum = (intChecksum + 56) Mod 256
            intChecksum = (intChecksum + 13) Mod 256
            intChecksum = (256 - intChecksum) Mod 256
            frmMain1.SaxComm.InputLen = 2
            frmMain1.SaxComm.InTimeOut = 2000
            frmMain1.SaxComm.OutputArray = New Byte() {170, 1, sCheck, 56, intChecksum, 13}
            ins1 = frmMain1.SaxComm.Input
            If ins1 <> "S" & Chr(13) Then
                MsgBox("ERROR on FLAGS4 write")
                Exit Sub
            End If
        Else

            'Clear the Runtime bit and the Relay On bit
			intChecksum = 170
            intChecksum = (intChecksum + 1) Mod 256
            ' The data byte is 0, so adding it is left out: 170+1+110+13 = 294, mod 256 = 38,
            ' checksum 218.
            intChecksum = (intChecksum + 110) Mod 256
            intChecksum = (intChecksum + 13) Mod 256
            intChecksum = (256 - intChecksum) Mod 256
            frmMain1.SaxComm.InputLen = 2
            frmMain1.SaxComm.InTimeOut = 2000
            frmMain1.SaxComm.OutputArray = New Byte() {170, 1, 0, 110, intChecksum, 13}
            ins1 = frmMain1.SaxComm.Input
            If ins1 <> "S" & Chr(13) Then
                MsgBox("ERROR on FLAGS4 write")
                Exit Sub
            End If

            intChecksum = 170
            intChecksum = (intChecksum + 1) Mod 256
            sCheck = System.Text.Encoding.GetEncoding(28591).GetBytes(outs1)(0)
            ' 252 clears the same two low bits that the relay-on branch sets.
            sCheck = sCheck And 252
            intChecksum = (intChecksum + sCheck) Mod 256
            intChecksum = (intChecksum + 56) Mod 256
            intChecksum = (intChecksum + 13) Mod 256
            intChecksum = (256 - intChecksum) Mod 256
            frmMain1.SaxComm.InputLen = 2
            frmMain1.SaxComm.InTimeOut = 2000
            frmMain1.SaxComm.OutputArray = New Byte() {170, 1, sCheck, 56, intChecksum, 13}
            ins1 = frmMain1.SaxComm.Input
            If ins1 <> "S" & Chr(13) Then
                MsgBox("ERROR on FLAGS4 write")
                Exit Sub
            End If

        End If

		'Begin Running!
		intChecksum = 173
		' A schedule number starting with 1 may have two digits. For example, "12…" gives "12" and
		' a checksum of 58; "1-…" gives "1-", which Val reads as 1; the auto-switch entry gives
		' "A", which Val reads as 0.
		If Strings.Left(cmbSchedules.Text, 1) = "1" Then
			outs1 = Strings.Left(cmbSchedules.Text, 2)
		Else
			outs1 = Strings.Left(cmbSchedules.Text, 1)
		End If
		intChecksum = (intChecksum + Val(outs1)) Mod 256
		intChecksum = (intChecksum + 13) Mod 256
		intChecksum = (256 - intChecksum) Mod 256
        frmMain1.SaxComm.InputLen = 2
        frmMain1.SaxComm.InTimeOut = 1000
        frmMain1.SaxComm.OutputArray = New Byte() {173, 0, 0, Val(outs1), intChecksum, 13}
        ins1 = frmMain1.SaxComm.Input
        ' Only the first reply character is checked, and a failure only shows a message; the form
        ' still closes or ends below.
        If Strings.Left(ins1, 1) <> "S" Then
            MsgBox("ERROR on Start")
        End If

        ' With discovery pending, the form just closes; otherwise the port is closed and End stops
        ' the whole application.
        If BolDiscoverAfterRun = True Then
			'Close & run discover
            blnWait = False
            Me.Close()
        Else
			
			'Close port & CTG-2A completely
            If frmMain1.SaxComm.PortOpen Then
                frmMain1.SaxComm.PortOpen = False
            End If
            End
        End If

    End Sub
	
	'UPGRADE_WARNING: Event frmRun.Load may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
    Private Sub frmRun_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim intChecksum As Short
        Dim ins1 As String
        Dim RecCnt As Short

        Dim I As Short
        'Check records for wildcard
        For RecCnt = 0 To intRecCount - 1
            If GetData(strRecords(RecCnt), 1) = "255-wild card" Then
                ' Added before the schedules, so when present it becomes item 0 and the default
                ' selection.
                cmbSchedules.Items.Add("Automatically Switch Schedules")
                RecCnt = intRecCount
            End If
        Next RecCnt

        'Preload schedule list with the discovered schedules
		For I = 0 To 13
			' The 14 slots may be sparse; empty ones are skipped.
			If strSchedules(I) <> "" Then cmbSchedules.Items.Add(strSchedules(I))
		Next 
        ' A nonzero count counts as True, so the first item is preselected only when the list is
        ' not empty.
        If cmbSchedules.Items.Count Then cmbSchedules.Text = cmbSchedules.Items.Item(0).ToString

        'Read PortB, set Relay On and disable checkboxes if the bit is set
        intChecksum = 171
        intChecksum = (intChecksum + 1) Mod 256
        intChecksum = (intChecksum + 6) Mod 256
        intChecksum = (intChecksum + 13) Mod 256
        ' 171+1+6+13 = 191, so the checksum is 65.
        intChecksum = (256 - intChecksum) Mod 256

        frmMain1.SaxComm.InputLen = 4
        frmMain1.SaxComm.InTimeOut = 1000
        frmMain1.SaxComm.OutputArray = New Byte() {171, 1, 0, 6, intChecksum, 13}
        ins1 = frmMain1.SaxComm.Input
        ' A valid PortB reply starts with "["; otherwise the checkbox keeps its designer state.
        If Strings.Left(ins1, 1) <> "[" Then
            MsgBox("ERROR on PortB read")
        Else
            ' RecCnt is reused to hold the PortB byte taken from the second reply character.
            RecCnt = System.Text.Encoding.GetEncoding(28591).GetBytes(Mid(ins1, 2, 1))(0)
			
			'Look at the Relay on bit
            If (RecCnt And 32) Then chkRelayOn.CheckState = System.Windows.Forms.CheckState.Checked
        End If

    End Sub


    Public Sub mnuFileClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' End stops the application at once, without the port close done in cmdStart_Click.
    ''' </summary>
    Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        End
    End Sub

    Public Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
        frmAbout.Show()
        ' Setting TopMost on and then off brings the About form to the front without keeping it
        ' above other windows.
        frmAbout.TopMost = True
        frmAbout.TopMost = False

    End Sub

    Public Sub mnuHelpHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpHelp.Click
        ' Any failure to open the file, such as a missing help.pdf, falls to the message below.
        On Error GoTo ErrHandler

        Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\help.pdf")
        Exit Sub

ErrHandler:
        MsgBox("No Instructions Available!")
    End Sub

    Public Sub mnuHelpTP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ProductManualToolStripMenuItem.Click
        ' Same pattern as the help menu, for the product manual file.
        On Error GoTo ErrHandler

        Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\CTG-2A.pdf")
        Exit Sub

ErrHandler:
        MsgBox("Product Manual Not Available!")

    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        ' Turning the timer off ends the wait loop in cmdStart_Click, so each wait lasts a single
        ' tick.
        Timer1.Enabled = False
    End Sub
End Class
