' Offers choices when a recording does not fit the slots left after the selected one: store it as
' it is across several slots, shrink it once, or shrink it further. Each choice warns before
' overwriting later slots that hold messages. The Load handler sizes each choice against the space
' up to slot 14 and records in intNumberOfSlots how many extra slots each would take. The button
' handlers reuse those counts for the overwrite check. Each button reports its choice through the
' shared strWait value and closes the form, and a form closed while strWait is still "Wait"
' reports "Cancel".
Option Strict Off
Option Explicit On
Friend Class frmOverflow
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Three entries, indexed 0 to 2: the extra slots used by Proceed, by Convert and by Convert2.
	''' Zero means the option is hidden or needs no extra slot.
	''' </summary>
	Dim intNumberOfSlots(2) As Integer

	Private Sub cmdCancel_Click( eventSender As System.Object,  eventArgs As System.EventArgs) Handles cmdCancel.Click
		strWait = "Cancel"
		Me.Close()
	End Sub

	Private Sub cmdConvert_Click( eventSender As System.Object,  eventArgs As System.EventArgs) Handles cmdConvert.Click
		' The overwrite check runs first, so a refused prompt leaves bytConvertValue and the
		' length untouched.
		If Not IsOKtoOverwrite(intNumberOfSlots(1)) Then Exit Sub 

		bytConvertValue = bytConvertValue + 1
		ReduceLengthBy2()
		' If the shortened recording still needs extra slots, the result is "Proceed". Otherwise
		' it is "Convert".
		bytSlots = SlotCalc(lngRecLength)
		If bytSlots Then
			strWait = "Proceed"
		Else
			strWait = "Convert"
		End If
		Me.Close()
	End Sub

	Private Sub cmdConvert2_Click( eventSender As System.Object,  eventArgs As System.EventArgs) Handles cmdConvert2.Click
		If Not IsOKtoOverwrite(intNumberOfSlots(2)) Then Exit Sub 

		bytConvertValue = bytConvertValue + 1
		ReduceLengthBy2()
		strWait = "Convert" 
		' The second halving happens only above 17000 Hz. At lower rates one halving is done, even
		' though the label for this option was sized from a smaller length.
		If lngSampleRate > 17000 Then
			bytConvertValue = bytConvertValue + 1
			ReduceLengthBy2()
		End If
		bytSlots = SlotCalc(lngRecLength)
		If bytSlots Then
			strWait = "Proceed"
		Else
			strWait = "Convert"
		End If
		Me.Close()
	End Sub

	Private Sub cmdProceed_Click( eventSender As System.Object,  eventArgs As System.EventArgs) Handles cmdProceed.Click
		If Not IsOKtoOverwrite(intNumberOfSlots(0)) Then Exit Sub

		bytSlots = SlotCalc(lngRecLength)
		strWait = "Proceed" 
		Me.Close()
	End Sub

	''' <summary>
	''' NumberOfSlots counts the slots after intMessageSelection that the recording would spill
	''' into. Zero skips the check and returns True. Example: selection 10 with 6 slots checks slots
	''' 11 to 14 and stops at 15.
	''' </summary>
	Private Function IsOKtoOverwrite(ByVal NumberOfSlots As Integer) As Boolean
		If NumberOfSlots > 0 Then
			Dim blnSlotsInUse As Boolean = False

			For i As Integer = intMessageSelection + 1 To intMessageSelection + NumberOfSlots

				'Don't go past the last slot
				If i > 14 Or i > (intMessageSelection + NumberOfSlots) Then Exit For

				'Check for existing messages
				If strWaveFiles(i) <> "" Then
					blnSlotsInUse = True
				End If
			Next i

			' The prompt appears only once, no matter how many of the checked slots are occupied.
			If blnSlotsInUse Then
				If MsgBox("This will overwrite additional existing messages." & vbNewLine & "Do you wish to continue?", vbYesNo + vbQuestion, "Overwrite Messages") <> MsgBoxResult.Yes Then
					Return False
				Else
					Return True
				End If
			End If
		End If
		Return True
	End Function

	''' <summary>
	''' Each option is sized by comparing the length plus 32 with the room left, lngSlotSize times
	''' (14 - intMessageSelection). Example: slot size 1000 at selection 12 gives 2000, so a 2000
	''' length (2032) hides Proceed.
	''' </summary>
	Private Sub frmOverflow_Load( eventSender As System.Object,  eventArgs As System.EventArgs) Handles MyBase.Load
		Dim i As Short
		''''PROCEED'''''
		If lngRecLength + 32 > lngSlotSize * (14 - intMessageSelection) Then
			'message is longer than the space left
			cmdProceed.Visible = False
			lblDescription.Visible = False
			intNumberOfSlots(0) = 0
		Else
			' The label shows SlotCalc + 1 because intNumberOfSlots counts only slots beyond the
			' selected one.
			lblDescription.Text = "This wave file is sampled at " & lngSampleRate & " and will fill " & SlotCalc(lngRecLength) + 1 & " memory locations"
			intNumberOfSlots(0) = SlotCalc(lngRecLength)
		End If

		''''CONVERT'''''
		If lngSampleRate > 33000 Then
			' Above 33000 Hz, Convert is offered only if half the length fits. If it does not fit,
			' Convert2 alone is offered, sized from a quarter of the length.
			If ((lngRecLength + 32) \ 2) > lngSlotSize * (14 - intMessageSelection) Then
				'message is still longer than the space left so option of 22k hidden
				cmdConvert.Visible = False
				lblConvert.Visible = False
				i = SlotCalc(lngRecLength \ 4)
				intNumberOfSlots(2) = i
				intNumberOfSlots(1) = 0
				If i Then
					lblConvert2.Text = "This file can be converted to fit into " & i + 1 & " memory locations. WARNING: Lower fidelity"
				Else
					lblConvert2.Text = "This file can be converted to fit into 1 memory location. WARNING: Lower fidelity"
				End If
			Else
				'Message is now SHORTER so display Convert button again!
				i = SlotCalc(lngRecLength \ 2)
				intNumberOfSlots(1) = i
				If i Then
					lblConvert.Text = "This file can be converted to fit into " & i + 1 & " memory locations. WARNING: Lower fidelity"
				Else
					lblConvert.Text = "This file can be converted to fit into 1 memory location. WARNING: Lower fidelity"
				End If
				i = SlotCalc(lngRecLength \ 4)
				intNumberOfSlots(2) = i
				If i Then
					lblConvert2.Text = "This file can be converted to fit into " & i + 1 & " memory locations. WARNING: Lower fidelity"
				Else
					lblConvert2.Text = "This file can be converted to fit into 1 memory location. WARNING: Lower fidelity"
				End If
			End If
		Else
			cmdConvert.Visible = False
			lblConvert.Visible = False
			intNumberOfSlots(1) = 0
			' Both branches give Convert2 the same half-length sizing. At these rates it is the
			' only shrinking option shown.
			If ((lngRecLength + 32) \ 2) > lngSlotSize * (14 - intMessageSelection) Then
				i = SlotCalc(lngRecLength \ 2)
				intNumberOfSlots(2) = i
				If i Then
					lblConvert2.Text = "This file can be converted to fit into " & i + 1 & " memory locations. WARNING: Lower fidelity"
				Else
					lblConvert2.Text = "This file can be converted to fit into 1 memory location. WARNING: Lower fidelity"
				End If
			Else
				i = SlotCalc(lngRecLength \ 2)
				intNumberOfSlots(2) = i
				If i Then
					lblConvert2.Text = "This file can be converted to fit into " & i + 1 & " memory locations. WARNING: Lower fidelity"
				Else
					lblConvert2.Text = "This file can be converted to fit into 1 memory location. WARNING: Lower fidelity"
				End If
			End If
		End If
	End Sub
	Sub mnuFileClose_Click( eventSender As System.Object,  eventArgs As System.EventArgs) Handles mnuFileClose.Click
		' Reuses the Cancel path so strWait is set the same way.
		cmdCancel_Click(cmdCancel, New System.EventArgs())
	End Sub
	
	Public Sub mnuFileExit_Click( eventSender As System.Object,  eventArgs As System.EventArgs) Handles mnuFileExit.Click
		Dim strData As String
		
		If strSaved = "notsaved" Then
			Select Case MsgBox("Entered data will be lost, continue?", MsgBoxStyle.YesNo)
				Case MsgBoxResult.Yes
					'Leave
				Case MsgBoxResult.No
					Exit Sub
			End Select
		End If
		
		If strConnectStatus = "connected" Then
			'Return to in-comm
			frmMain1.SaxComm.InputLen = 2
			frmMain1.SaxComm.InTimeOut = 1000
			' Sends a fixed two-byte command and reads up to a two-byte reply within 1000 ms. The
			' reply is discarded before End ends the program.
			frmMain1.SaxComm.OutputArray = New Byte() {166, 13}
			strData = frmMain1.SaxComm.Input
		End If
		
		End
	End Sub

	Private Sub frmOverflow_FormClosed(eventSender As System.Object, eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
		' Covers closing by the window frame, where no button set a result.
		If strWait = "Wait" Then strWait = "Cancel"
	End Sub

	Public Sub mnuHelpAbout_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles AboutToolStripMenuItem.Click
		frmAbout.Show()
		' Setting TopMost and then clearing it brings the About form to the front without keeping
		' it above other windows.
		frmAbout.TopMost = True
		frmAbout.TopMost = False
	End Sub

	Public Sub mnuHelpHelp_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles InstructionsToolStripMenuItem.Click
		' If Process.Start fails, for example when the PDF is missing, control jumps to the
		' message below.
		On Error GoTo NoHelp
		Process.Start(My.Application.Info.DirectoryPath & "\help.pdf")
		Exit Sub
NoHelp:
		MsgBox("No Instructions Available!", MsgBoxStyle.OkOnly)
	End Sub

	Public Sub mnuHelpTP_Click(eventSender As System.Object, eventArgs As System.EventArgs) Handles ProductManualToolStripMenuItem.Click
		On Error GoTo NoManual
		Process.Start(My.Application.Info.DirectoryPath & "\CTG-2A.pdf")
		Exit Sub
NoManual:
		MsgBox("Product Manual Not Available!", MsgBoxStyle.OkOnly)
	End Sub
End Class
