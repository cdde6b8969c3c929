Option Strict Off
Option Explicit On
''' <summary>
''' Event editor, opened by a double click on the grid (frmMain1.Timer2). It edits the ten fields
''' of record intLastRowChanged - 1, or, for strEdit = "new", adds a record at intRecCount and keeps
''' the "" after the last record. A Change Schedule event belongs to "255-wild card" and names the
''' schedule it changes to in field 2.
''' </summary>
Friend Class frmEvent
	Inherits System.Windows.Forms.Form

	Private blnNew As Boolean
	Private intRec As Short
	Private chkDay() As System.Windows.Forms.CheckBox

	Private Sub frmEvent_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		Dim intCtr As Short
		Dim strRecord As String

		frmMain1.Cursor = System.Windows.Forms.Cursors.Default
		chkDay = New System.Windows.Forms.CheckBox() {chkSun, chkMon, chkTue, chkWed, chkThu, chkFri, chkSat}
		blnNew = (strEdit = "new")
		intRec = intLastRowChanged - 1
		strRecord = ""
		If blnNew Then intRec = intRecCount Else strRecord = strRecords(intRec)
		Me.Text = "Event " & intRec + 1

		LoadSchedules()
		For intCtr = 0 To 14
			If strSchedules(intCtr) <> "" Then
				cmbSchedule.Items.Add(strSchedules(intCtr))
				cmbTarget.Items.Add(strSchedules(intCtr))
			End If
		Next intCtr
		cmbTask.Items.AddRange(TaskNames)
		For intCtr = 0 To 13
			If strWaveFiles(intCtr) <> "" AndAlso Not cmbTask.Items.Contains(GetData(strWaveFiles(intCtr), 1)) Then cmbTask.Items.Add(GetData(strWaveFiles(intCtr), 1))
		Next intCtr
		If GetData(strRecord, 7) <> "" AndAlso Not cmbTask.Items.Contains(GetData(strRecord, 7)) Then cmbTask.Items.Add(GetData(strRecord, 7))

		cmbSchedule.Text = GetData(strRecord, 1)
		cmbTarget.Text = GetData(strRecord, 2)
		chkDates.Checked = GetData(strRecord, 3) <> ""
		If chkDates.Checked Then
			dtpStart.Value = Date.ParseExact(GetData(strRecord, 3), "M/d/yyyy", MyCulture)
			dtpStop.Value = Date.ParseExact(GetData(strRecord, 4), "M/d/yyyy", MyCulture)
		End If
		chkDates_CheckedChanged(chkDates, New System.EventArgs())
		For intCtr = 0 To 6
			chkDay(intCtr).Checked = (CInt(Val(GetData(strRecord, 5))) And (1 << intCtr)) <> 0
		Next intCtr
		If GetData(strRecord, 6) <> "" Then dtpTime.Value = Date.ParseExact(GetData(strRecord, 6), "h:mm tt", MyCulture) Else dtpTime.Value = Today
		cmbTask.SelectedItem = GetData(strRecord, 7)
		cmbTask_SelectedIndexChanged(cmbTask, New System.EventArgs())
		txtRelay.Text = GetData(strRecord, 8)
		txtVolume.Text = GetData(strRecord, 9)
		txtNotes.Text = GetData(strRecord, 10)
	End Sub

	Private Sub chkDates_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDates.CheckedChanged
		dtpStart.Enabled = chkDates.Checked
		dtpStop.Enabled = chkDates.Checked
	End Sub

	Private Sub cmbTask_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTask.SelectedIndexChanged
		cmbTarget.Enabled = (cmbTask.Text = "Change Schedule")
		cmbSchedule.Enabled = Not cmbTarget.Enabled
		If cmbTarget.Enabled Then cmbSchedule.Text = "255-wild card"
	End Sub

	''' <summary>
	''' A schedule is "N-name" with N from 1 to 15 (the unit's 15 schedule slots).
	''' </summary>
	Private Function IsSchedule(ByVal strSchedule As String) As Boolean
		Return InStr(strSchedule, "-") > 1 And Val(strSchedule) >= 1 And Val(strSchedule) <= 15
	End Function

	Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdSave.Click
		Dim intCtr As Short
		Dim intDays As Short
		Dim strDates As String

		If cmbTask.Text = "" Or Not IsSchedule(IIf(cmbTarget.Enabled, cmbTarget.Text, cmbSchedule.Text)) Then
			MsgBox("Select a task and a schedule (number 1 to 15, ""-"", name)!")
			Exit Sub
		End If

		intDays = 0
		For intCtr = 0 To 6
			If chkDay(intCtr).Checked Then intDays = intDays + (1 << intCtr)
		Next intCtr
		strDates = vbTab
		If chkDates.Checked Then strDates = dtpStart.Value.ToString("M/d/yyyy", MyCulture) & vbTab & dtpStop.Value.ToString("M/d/yyyy", MyCulture)

		If blnNew Then intRec = intRecCount
		strRecords(intRec) = cmbSchedule.Text & vbTab & IIf(cmbTarget.Enabled, cmbTarget.Text, "") & vbTab & strDates & vbTab & intDays & vbTab & dtpTime.Value.ToString("h:mm tt", MyCulture) & vbTab & cmbTask.Text & vbTab & txtRelay.Text & vbTab & txtVolume.Text & vbTab & txtNotes.Text
		If blnNew Then
			intRecCount = intRecCount + 1
			strRecords(intRecCount) = ""
		End If

		strSaved = "notsaved"
		frmMain1.fgrData.Redraw = False
		DisplayRecords()
		frmMain1.fgrData.Redraw = True
		frmMain1.fgrData.Refresh()
		ResetColor()
		frmMain1.StatusBar1.Items(1).Text = "Event " & intRec + 1 & " is updated"
		Me.Close()
	End Sub

	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		ResetColor()
		frmMain1.StatusBar1.Items(1).Text = "Ready"
		Me.Close()
	End Sub
End Class
