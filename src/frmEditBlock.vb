Option Strict Off
Option Explicit On
''' <summary>
''' Block edit dialog over frmMain1.fgrData. Grid row n (row 0 is the header) shows strRecords(n -
''' 1). strRecordCopy is the clipboard and ends at its first "" entry, so every writer must leave a
''' "" after the last row.
''' </summary>
Friend Class frmEditBlock
    Inherits System.Windows.Forms.Form
	
	Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
		' Turn off editing
		Call ResetColor()
		
		frmMain1.StatusBar1.Items(1).Text = "Ready"
		
		Me.Close()
	End Sub
	
	Private Sub cmdCopy_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCopy.Click
		Dim i, j As Short
		
		' Copy only changes the Copy string variables, the events are not changed
		j = 0
		' The selection holds grid row numbers, hence the - 1 on the array index.
		For i = intLastRowChanged To intLastRowChangedEnd
			strRecordCopy(j) = strRecords(i - 1)
			j = j + 1
		Next 
		' Terminator for the counting loops in Insert, Paste and Load.
		strRecordCopy(j) = ""
		
		' Turn off editing
		Call ResetColor()
		
		frmMain1.StatusBar1.Items(1).Text = "Events " & CStr(intLastRowChanged) & " thru " & CStr(intLastRowChangedEnd) & " copied"
		Me.Close()
	End Sub
	
	Private Sub cmdCut_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCut.Click
		Dim ActualRows As Short
		Dim i, j As Short
		
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		
		' Save the selection
		j = 0
		
		For i = intLastRowChanged To intLastRowChangedEnd
			strRecordCopy(j) = strRecords(i - 1)
			j = j + 1
		Next 
		strRecordCopy(j) = ""
		
		' Turn off editing
		Call ResetColor()
		
		' Remove the selection from the display
		' Turn off the refresh screen to prevent flashing whilst the grid is updated
		frmMain1.fgrData.Redraw = False
		
		' Clear the rows between
		For i = intLastRowChanged To intLastRowChangedEnd
			frmMain1.fgrData.Row = i
			For j = 1 To 16
				frmMain1.fgrData.Col = j
				frmMain1.fgrData.Text = ""
				' The system window colour removes the selection highlight.
				frmMain1.fgrData.CellBackColor = System.Drawing.SystemColors.Window
			Next 
		Next 
		
		' Keep the cellcolour the same
		frmMain1.fgrData.Row = i + 1
		frmMain1.fgrData.Col = 1
		frmMain1.fgrData.CellBackColor = System.Drawing.SystemColors.Window
		
		ActualRows = (intLastRowChangedEnd - intLastRowChanged) + 1
		
		' remove cut rows
		For i = intLastRowChanged To intRecCount - ActualRows
			' Shifts the tail up over the cut block. Example: with 10 records and rows 3 to 5 cut,
			' strRecords(5..9) move to (2..6) and strRecords(7) is cleared below.
			strRecords(i - 1) = strRecords(i + ActualRows - 1)
		Next 
		
		strRecords(i - 1) = ""
		intRecCount = intRecCount - ActualRows
		
		Call DisplayRecords()
		
		' remove uncut rows at the end
		For i = intRecCount + 1 To (intRecCount + ActualRows) + 1
			If i < 1001 Then
				frmMain1.fgrData.Row = i
				For j = 1 To 16
					frmMain1.fgrData.Col = j
					frmMain1.fgrData.Text = ""
					frmMain1.fgrData.CellBackColor = System.Drawing.SystemColors.Window
				Next 
			End If
		Next 
		
		' Show the result then turn on the refresh screen
		frmMain1.fgrData.Redraw = True
		frmMain1.fgrData.Refresh()
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
		
		' With no events left, Run is disabled.
		If intRecCount = 0 Then
			frmMain1.cmdRun.Enabled = False
		End If
		
		frmMain1.StatusBar1.Items(1).Text = "Clipboard is updated"
		
		Me.Close()
	End Sub
	
	Private Sub cmdDelete_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDelete.Click
		Dim i, j As Short
		Dim ActualRows As Short
		
		
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		
		
		'' Delete
		' Turn off editing
		Call ResetColor()
		
		frmMain1.fgrData.Redraw = False
		
		' Clear the rows between
		For i = intLastRowChanged To intLastRowChangedEnd
			frmMain1.fgrData.Row = i
			For j = 1 To 16
				frmMain1.fgrData.Col = j
				frmMain1.fgrData.Text = ""
				frmMain1.fgrData.CellBackColor = System.Drawing.SystemColors.Window
			Next 
		Next 
		
		ActualRows = (intLastRowChangedEnd - intLastRowChanged) + 1
		
		' remove cut rows
		For i = intLastRowChanged To intRecCount - ActualRows
			strRecords(i - 1) = strRecords(i + ActualRows - 1)
		Next 
		
		strRecords(i - 1) = ""
		intRecCount = intRecCount - ActualRows
		
		Call DisplayRecords()
		
		' remove uncut rows at the end
		For i = intRecCount + 1 To (intRecCount + ActualRows) + 1
			If i < 1001 Then
				frmMain1.fgrData.Row = i
				For j = 1 To 16
					frmMain1.fgrData.Col = j
					frmMain1.fgrData.Text = ""
					frmMain1.fgrData.CellBackColor = System.Drawing.SystemColors.Window
				Next 
			End If
		Next 
		
		' Show the result then turn on the refresh screen
		frmMain1.fgrData.Redraw = True
		frmMain1.fgrData.Refresh()
		
		Me.Cursor = System.Windows.Forms.Cursors.Default
		If intRecCount = 0 Then
			frmMain1.cmdRun.Enabled = False
		End If
		
		frmMain1.StatusBar1.Items(1).Text = "Events " & CStr(intLastRowChanged) & " thru " & CStr(intLastRowChangedEnd) & " are deleted"
		
		Me.Close()
	End Sub
	
	Private Sub cmdInsert_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdInsert.Click
		Dim StackedRowsWithData As Short
		Dim i, j As Short
		
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		
		'' Insert
		StackedRowsWithData = 0
		
		' Count strRecordCopy
		i = 0
		Do While strRecordCopy(i) <> ""
			System.Windows.Forms.Application.DoEvents()
			
			StackedRowsWithData = StackedRowsWithData + 1
			i = i + 1
		Loop 
		
		' Are we overflowing the array?
		If (intRecCount + StackedRowsWithData) > 1000 Then
			MsgBox("Too many Events!")
			frmMain1.StatusBar1.Items(1).Text = "Error!"
		Else
			' Save rows from last row changed to stack
			For i = 0 To (intRecCount - intLastRowChanged)
				strStack(i) = strRecords(intLastRowChanged + i - 1)
			Next 
			strStack(i) = ""
			
			' Clear the stack
			frmMain1.fgrData.Redraw = False
			frmMain1.fgrData.Col = 1
			For i = intLastRowChanged To intRecCount - 1
				frmMain1.fgrData.Row = i
				frmMain1.fgrData.CellBackColor = System.Drawing.SystemColors.Window
			Next 
			
			' Add strRecordCopy rows
			j = 0
			Do While strRecordCopy(j) <> ""
				strRecords(intLastRowChanged + j - 1) = strRecordCopy(j)
				j = j + 1
			Loop 
			
			i = 0
			Do While strStack(i) <> ""
				strRecords(intLastRowChanged + j - 1) = strStack(i)
				j = j + 1
				i = i + 1
			Loop 
			
			' Example: with 10 records and 3 rows inserted at row 4, records 4 to 10 move to rows
			' 7 to 13 and the count becomes 13.
			intRecCount = intRecCount + StackedRowsWithData
			Call DisplayRecords()
			Call ResetColor()
			
			Me.Cursor = System.Windows.Forms.Cursors.Default
			frmMain1.StatusBar1.Items(1).Text = "Events " & CStr(intLastRowChanged) & " thru " & CStr(intLastRowChanged + StackedRowsWithData) & " are inserted"
		End If
		
		Me.Close()
	End Sub
	
	Private Sub cmdPaste_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdPaste.Click
		Dim j As Integer
		Dim i As Short
		Dim c As Short
		Dim StackedRowsWithData As Short
		Dim ActualRows As Short
		
		
		' paste copy
		StackedRowsWithData = 0
		
		' Count strRecordCopy
		i = 0
		Do While strRecordCopy(i) <> ""
			System.Windows.Forms.Application.DoEvents()
			
			StackedRowsWithData = StackedRowsWithData + 1
			i = i + 1
		Loop 
		
		' A selection running past the last record is clamped so ActualRows counts only real
		' records.
		If intLastRowChangedEnd > intRecCount Then
			intLastRowChangedEnd = intRecCount
		End If
		ActualRows = (intLastRowChangedEnd - intLastRowChanged) + 1
		
		' The clipboard rows replace the selected rows, so only the net growth is checked.
		If (intRecCount + StackedRowsWithData - ActualRows) > 1000 Then
			MsgBox("Too many Events!")
			Me.Close()
			Exit Sub
		End If
		
		frmMain1.fgrData.Redraw = False
		frmMain1.fgrData.Col = 1
		For i = intLastRowChanged To intRecCount
			frmMain1.fgrData.Row = i
			frmMain1.fgrData.CellBackColor = System.Drawing.SystemColors.Window
		Next 
		' A selection below the last record appends the clipboard at the end.
		If intLastRowChanged > intRecCount Then
			intLastRowChanged = intRecCount + 1
			intLastRowChangedEnd = intLastRowChanged
			c = StackedRowsWithData
		ElseIf StackedRowsWithData > ActualRows Then 
			c = StackedRowsWithData - ActualRows
			i = intRecCount + c - 1
			' Walks down from the end so each source is read before it is overwritten. Example:
			' with 10 records, rows 3 to 4 selected and 5 rows on the clipboard, c = 3 and
			' strRecords(4..9) move to (7..12).
			Do Until i = intLastRowChangedEnd + c - 1
				System.Windows.Forms.Application.DoEvents()
				strRecords(i) = strRecords(i - c)
				i = i - 1
			Loop 
		ElseIf StackedRowsWithData < ActualRows Then 
			c = ActualRows - StackedRowsWithData
			' Walks forward so each source, c slots ahead, is read before it is overwritten.
			For i = intLastRowChangedEnd - c - 1 To intRecCount - 1
				strRecords(i) = strRecords(i + c)
			Next 
			For i = intRecCount - c To (intRecCount + c) - 1
				strRecords(i) = ""
				frmMain1.fgrData.Row = i + 1 ' remember that row 0 is the header
				For j = 1 To 16
					frmMain1.fgrData.Col = j
					frmMain1.fgrData.Text = ""
				Next 
			Next 
			intRecCount = intRecCount - c
			' The count is already reduced, so the growth added after the paste is none.
			c = 0
		End If
		
		' now paste copy
		i = 0
		' When the clipboard and the selection are the same size, c stays 0 and nothing is
		' shifted, so the rows are overwritten in place.
		Do While strRecordCopy(i) <> ""
			strRecords(intLastRowChanged + i - 1) = strRecordCopy(i)
			i = i + 1
		Loop 
		intRecCount = intRecCount + c
		Call DisplayRecords()
		frmMain1.fgrData.Redraw = True
		frmMain1.fgrData.Refresh()
		Call ResetColor()
		
		frmMain1.StatusBar1.Items(1).Text = "Events " & CStr(intLastRowChanged) & " thru " & CStr(intRecCount) & " are updated"
		
		Me.Close()
	End Sub
	
	Private Sub frmEditBlock_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		'This shows the window to the lower right of the main form, edit boxes
		'will show at the top
		Me.Left = 267
		Me.Top = 600
		
		'Set the mouse cursor to default state
		frmMain1.Cursor = System.Windows.Forms.Cursors.Default
		frmMain1.fgrData.Col = 1
		If intRecCount = 1000 Then
			cmdInsert.Enabled = False
		ElseIf intRecCount = 0 Then 
			cmdCopy.Enabled = False
			cmdCut.Enabled = False
			cmdDelete.Enabled = False
		ElseIf frmMain1.fgrData.Text = "" Then 
			cmdCopy.Enabled = False
			cmdCut.Enabled = False
			cmdDelete.Enabled = False
		End If
		
		' Paste and Insert are enabled only when the clipboard holds a row and the list is below
		' the 1000 limit.
		If strRecordCopy(0) <> "" And intRecCount <> 1000 Then cmdPaste.Enabled = True : cmdInsert.Enabled = True
	End Sub
End Class
