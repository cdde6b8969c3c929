Option Strict Off
Option Explicit On
''' <summary>
''' Shows, for each day of strCalendarYear, the schedule that runs when the unit switches
''' schedules automatically: it starts on the first schedule (as the conflict check does) and a
''' "255-wild card" Change Schedule event switches to its field 2 at 12:00 AM of each day it
''' fires on (from its start date up to the day before its stop date, on its weekdays).
''' </summary>
Friend Class frmCalendar
	Inherits System.Windows.Forms.Form

	Private Sub frmCalendar_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		ShowYear()
	End Sub

	Private Sub ShowYear()
		Dim intCtr As Short
		Dim datDay As Date
		Dim strPhrase As String
		Dim strCurrent As String

		lblYear.Text = strCalendarYear
		lstDays.Items.Clear()
		LoadSchedules()
		' The walk starts a week before the year, or at the earliest dated change, so changes made
		' before 1 January already hold on it.
		datDay = New Date(CInt(strCalendarYear), 1, 1).AddDays(-7)
		For intCtr = 0 To intRecCount - 1
			strPhrase = GetData(strRecords(intCtr), 3)
			If GetData(strRecords(intCtr), 1) = "255-wild card" And strPhrase <> "" Then
				If Date.ParseExact(strPhrase, "M/d/yyyy", MyCulture) < datDay Then datDay = Date.ParseExact(strPhrase, "M/d/yyyy", MyCulture)
			End If
		Next intCtr

		strCurrent = strSchedules(0)
		Do While datDay.Year <= CInt(strCalendarYear)
			' The first change firing on the day wins, as in the conflict check's restart.
			For intCtr = 0 To intRecCount - 1
				If GetData(strRecords(intCtr), 1) = "255-wild card" And GetData(strRecords(intCtr), 7) = "Change Schedule" And (CInt(Val(GetData(strRecords(intCtr), 5))) And (1 << datDay.DayOfWeek)) <> 0 Then
					strPhrase = GetData(strRecords(intCtr), 3)
					If strPhrase <> "" AndAlso GetData(strRecords(intCtr), 4) = "" AndAlso datDay >= Date.ParseExact(strPhrase, "M/d/yyyy", MyCulture) Then
						' From its start date on, a missing stop date ends the listing, as it ends the
						' conflict check's review.
						MsgBox("Event " & intCtr + 1 & " has no stop date!")
						Exit Sub
					End If
					If strPhrase = "" OrElse (datDay >= Date.ParseExact(strPhrase, "M/d/yyyy", MyCulture) AndAlso datDay < Date.ParseExact(GetData(strRecords(intCtr), 4), "M/d/yyyy", MyCulture)) Then
						strCurrent = GetData(strRecords(intCtr), 2)
						Exit For
					End If
				End If
			Next intCtr
			If datDay.Year = CInt(strCalendarYear) Then lstDays.Items.Add(datDay.ToString("ddd MM/dd/yyyy", MyCulture) & "  " & strCurrent)
			datDay = datDay.AddDays(1)
		Loop
	End Sub

	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		Me.Close()
	End Sub
End Class
