' Creates or resets a named data file from a dialog: the entered title becomes both the unit name
' and the path of a .dat file under strSystemPath. Depending on the clear checkbox and whether a
' unit is connected, the shared module-level settings are reset to defaults, sent to the unit, or
' refilled by pressing the main form's receive button. The settings are then written to the file
' in a fixed line order, and the main form's buttons are enabled. When running as administrator,
' the Users group is also granted modify rights on the file. ConvertUnitAudio turns the unit's
' directory entries into strWaveFiles lines, spreading long files over successive slots.
Option Strict Off
Option Explicit On


Imports System.IO

Friend Class frmNew
	Inherits System.Windows.Forms.Form
	
	
	Dim strApply As String
	
    ''' <summary>
    ''' Validates the title, then takes one of several branches that each leave the shared settings
    ''' ready to save, and writes them to the file. The title must be non-empty, at most 32
    ''' characters (33 is rejected), and accepted by CheckForAlphaNumericCharacters. Any failure
    ''' shows a message and leaves the form open.
    ''' </summary>
    Private Sub cmdApply_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdApply.Click
		Dim x As Short
		
		' Set only when the user declines clearing the unit. It later suppresses the hint about
		' clearing wave files, because that branch refills them from the unit.
		Dim bolNew As Boolean = False
		
		If Not txtTitle.Text = "" Then 'Must not be blank
			
			If Len(txtTitle.Text) > 32 Then
				MsgBox("Name cannot be longer than 32 characters!")
				Exit Sub
			End If
			
			If CheckForAlphaNumericCharacters(txtTitle.Text) = False Then 'Special characters are not allowed
				MsgBox("Only letters, numbers, space and underscore are allowed.")
				Exit Sub
			End If
			
			' The title becomes the file name, so a title of "Lobby" gives strSystemPath &
			' "\Lobby.dat".
			strFilePath = strSystemPath & "\" & txtTitle.Text & ".dat"
			strShortFileName = txtTitle.Text
			
			' With the box checked, the display and the shared data are wiped before the unit is
			' contacted.
			If chkClear.CheckState = CheckState.Checked Then
				ClearDisplay()
                frmMain1.fgrData.Col = 0
				'Initialise the display window
                frmMain1.fgrData.Row = 1
				'clear old data
				intRecPointer = 0

                frmMain1.StatusBar1.Items(1).Text = txtTitle.Text & ".dat is cleared"
				
                frmMain1.lblName.Text = strFilePath
                frmMain1.fgrData.Enabled = True

                ' Resets the shared data to the contents of a new file: 14 schedule and wave
                ' slots, 1001 record slots and four identical disabled trigger lines. The same
                ' block is repeated in both branches below that end with default data.
                strRecords(0) = ""
                intRecCount = 0
                intRecPointer = 0
                For x = 0 To 13
                    strSchedules(x) = ""
                Next
                For x = 0 To 1000
                    strRecords(x) = ""
                Next
                For x = 0 To 13
                    strWaveFiles(x) = ""
                Next

                strSecurityCode = "845464"
                strACTnumber = "9,1-(303)-494-4774" & vbTab & "1" & vbTab & "0" & vbTab & "0.viking.pool.ntp.org" & vbTab & "123"
                strTimeBase = "Internal Clock" & vbTab & "0" & vbTab & "Central" & vbTab & "DST enabled" & vbTab & "March" & vbTab & "Second" & vbTab & "November" & vbTab & "First"

                strTrigger(0) = "disabled" & vbTab & "N.O." & vbTab & "Momen" & vbTab & "1" & vbTab & "15" & vbTab & "Interrupt" & vbTab & "Alt Action"
                strTrigger(1) = "disabled" & vbTab & "N.O." & vbTab & "Momen" & vbTab & "1" & vbTab & "15" & vbTab & "Interrupt" & vbTab & "Alt Action"
                strTrigger(2) = "disabled" & vbTab & "N.O." & vbTab & "Momen" & vbTab & "1" & vbTab & "15" & vbTab & "Interrupt" & vbTab & "Alt Action"
                strTrigger(3) = "disabled" & vbTab & "N.O." & vbTab & "Momen" & vbTab & "1" & vbTab & "15" & vbTab & "Interrupt" & vbTab & "Alt Action"
				
                ' When a unit is connected, the name is written to it first. A failed write stops
                ' here, before the file is created.
                If strConnectStatus = "connected" Then
                    If WriteName((txtTitle.Text)) = "error" Then
                        MsgBox("Writing name error!")
                        Exit Sub
                    Else
                        strUnitName = txtTitle.Text
                        frmMain1.StatusBar1.Items(2).Text = "Unit name is """ & strUnitName & """"
                    End If
                    ' Yes pushes the cleared data to the unit through the main form's send button.
                    ' No saves the current data, rewrites the name, then reloads the unit's own
                    ' programming through the receive button.
                    Select Case MsgBox("Are you sure you want to clear the CTG-2A's programming?", MsgBoxStyle.YesNo)
                        Case MsgBoxResult.Yes
                            frmMain1.cmdSend.Enabled = True
                            frmMain1.cmdSend.PerformClick()
                        Case MsgBoxResult.No
                            frmMain1.cmdSave.Enabled = True
                            frmMain1.cmdSave.PerformClick()
                            bolNew = True
                            ' This check runs after the save click has finished. If the status is
                            ' no longer "connected", the branch falls back to default data instead
                            ' of receiving.
                            If strConnectStatus = "connected" Then
                                If WriteName((txtTitle.Text)) = "error" Then
                                    MsgBox("Writing name error!")
                                    Exit Sub
                                Else
                                    strUnitName = txtTitle.Text
                                    frmMain1.StatusBar1.Items(2).Text = "Unit name is """ & strUnitName & """"
                                End If
                                ' strWaveFiles is rebuilt from the unit's directory before the
                                ' receive button is clicked.
                                ConvertUnitAudio()
                                frmMain1.cmdRecv.Enabled = True
                                frmMain1.cmdRecv.PerformClick()
                            Else
                                frmMain1.StatusBar1.Items(1).Text = txtTitle.Text & ".dat is displayed"
                                frmMain1.lblName.Text = strFilePath

                                strRecords(0) = ""
                                intRecCount = 0
                                intRecPointer = 0
                                For x = 0 To 13
                                    strSchedules(x) = ""
                                Next
                                For x = 0 To 1000
                                    strRecords(x) = ""
                                Next
                                For x = 0 To 13
                                    strWaveFiles(x) = ""
                                Next

                                strSecurityCode = "845464"
                                strACTnumber = "9,1-(303)-494-4774" & vbTab & "1" & vbTab & "0" & vbTab & "0.viking.pool.ntp.org" & vbTab & "123"
                                strTimeBase = "Internal Clock" & vbTab & "0" & vbTab & "Central" & vbTab & "DST enabled" & vbTab & "March" & vbTab & "Second" & vbTab & "November" & vbTab & "First"

                                strTrigger(0) = "disabled" & vbTab & "N.O." & vbTab & "Momen" & vbTab & "1" & vbTab & "15" & vbTab & "Interrupt" & vbTab & "Alt Action"
                                strTrigger(1) = "disabled" & vbTab & "N.O." & vbTab & "Momen" & vbTab & "1" & vbTab & "15" & vbTab & "Interrupt" & vbTab & "Alt Action"
                                strTrigger(2) = "disabled" & vbTab & "N.O." & vbTab & "Momen" & vbTab & "1" & vbTab & "15" & vbTab & "Interrupt" & vbTab & "Alt Action"
                                strTrigger(3) = "disabled" & vbTab & "N.O." & vbTab & "Momen" & vbTab & "1" & vbTab & "15" & vbTab & "Interrupt" & vbTab & "Alt Action"
                            End If
                    End Select
                End If
            Else
                ' Without the clear box, a connected unit supplies the data through receive;
                ' otherwise the new file starts from defaults.
                If strConnectStatus = "connected" Then
                    If WriteName((txtTitle.Text)) = "error" Then
                        MsgBox("Writing name error!")
                        Exit Sub
                    Else
                        strUnitName = txtTitle.Text
                        frmMain1.StatusBar1.Items(2).Text = "Unit name is """ & strUnitName & """"
                    End If
                    ConvertUnitAudio()
                    frmMain1.cmdRecv.Enabled = True
                    frmMain1.cmdRecv.PerformClick()
                Else
                    frmMain1.StatusBar1.Items(1).Text = txtTitle.Text & ".dat is displayed"
                    frmMain1.lblName.Text = strFilePath

                    strRecords(0) = ""
                    intRecCount = 0
                    intRecPointer = 0
                    For x = 0 To 13
                        strSchedules(x) = ""
                    Next
                    For x = 0 To 1000
                        strRecords(x) = ""
                    Next
                    For x = 0 To 13
                        strWaveFiles(x) = ""
                    Next

                    strSecurityCode = "845464"
                    strACTnumber = "9,1-(303)-494-4774" & vbTab & "1" & vbTab & "0" & vbTab & "0.viking.pool.ntp.org" & vbTab & "123"
                    strTimeBase = "Internal Clock" & vbTab & "0" & vbTab & "Central" & vbTab & "DST enabled" & vbTab & "March" & vbTab & "Second" & vbTab & "November" & vbTab & "First"

                    strTrigger(0) = "disabled" & vbTab & "N.O." & vbTab & "Momen" & vbTab & "1" & vbTab & "15" & vbTab & "Interrupt" & vbTab & "Alt Action"
                    strTrigger(1) = "disabled" & vbTab & "N.O." & vbTab & "Momen" & vbTab & "1" & vbTab & "15" & vbTab & "Interrupt" & vbTab & "Alt Action"
                    strTrigger(2) = "disabled" & vbTab & "N.O." & vbTab & "Momen" & vbTab & "1" & vbTab & "15" & vbTab & "Interrupt" & vbTab & "Alt Action"
                    strTrigger(3) = "disabled" & vbTab & "N.O." & vbTab & "Momen" & vbTab & "1" & vbTab & "15" & vbTab & "Interrupt" & vbTab & "Alt Action"
                End If
            End If

            ' Runs on every path, so the name and label are set even where nothing was written to
            ' a unit.
            strUnitName = txtTitle.Text
            frmMain1.lblName.Text = strFilePath
            frmMain1.StatusBar1.Items(2).Text = "Unit name is """ & strUnitName & """"


            frmMain1.cmdClock.Enabled = True
            frmMain1.cmdTriggers.Enabled = True
            frmMain1.cmdAudio.Enabled = True

            ' Errors from here until the file is closed jump to errorhandler. The validation and
            ' branching above have no handler.
            On Error GoTo errorhandler
            ' File number 1 is fixed, and the handler closes it so a failed write does not leave
            ' it open.
            FileOpen(1, strFilePath, OpenMode.Output)
			' Line order: encoded security code, the ACT line, time base, four triggers, 14
			' wave-file lines, then records. The records have no count line, so the end of the
			' file marks their end.
			PrintLine(1, SecWrite(strSecurityCode))
            PrintLine(1, strACTnumber)
            PrintLine(1, strTimeBase)
            PrintLine(1, strTrigger(0))
            PrintLine(1, strTrigger(1))
            PrintLine(1, strTrigger(2))
            PrintLine(1, strTrigger(3))

            For x = 0 To 13
                PrintLine(1, strWaveFiles(x))
            Next

            x = 0 'Write records
            ' Records are written up to the first empty entry; any entries after a gap are not
            ' saved.
            Do While Not strRecords(x) = ""
                ' Keeps the window responsive on long record lists, but it also lets other events
                ' run while file 1 is open.
                Application.DoEvents()
                PrintLine(1, strRecords(x))
                x = x + 1
            Loop

            FileClose(1)

            ' And is applied to Boolean operands here, so it acts as a logical test. The hint
            ' shows only when clearing without having received from the unit.
            If chkClear.CheckState = CheckState.Checked And Not bolNew Then
                MsgBox("Click on the Audio button to clear any wave files")
            End If

            ' Cancel clears blnWait too, so the flag is reset however the dialog is left.
            blnWait = False
			frmMain1.cmdSchedule.Enabled = True
			frmMain1.cmdSave.Enabled = True
			frmMain1.cmdRecv.Enabled = True
			
			bolReadOnly = False

			' The file is written: where ACLs cannot be set (Mono), the form still closes.
			On Error Resume Next
			If IsAdmin Then
				Dim FileInfo As New FileInfo(strFilePath)
				Dim FileSecurity As System.Security.AccessControl.FileSecurity = FileInfo.GetAccessControl()
				
                ' BuiltinUsersSid names the local Users group by its well-known identifier, so no
                ' account-name lookup is involved.
                Dim usersSID As New System.Security.Principal.SecurityIdentifier(Security.Principal.WellKnownSidType.BuiltinUsersSid, Nothing)
                ' When running as admin, the Users group may also change the new file.
                FileSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule(usersSID, System.Security.AccessControl.FileSystemRights.Modify, System.Security.AccessControl.AccessControlType.Allow))
                ' The inherited rules stay.
                FileSecurity.SetAccessRuleProtection(False, True)
				
                ' The added rule reaches the file only through this call; the steps above change
                ' only the in-memory FileSecurity object.
                FileInfo.SetAccessControl(FileSecurity)
                
			End If

			Me.Close()
        Else
            MsgBox("Must Enter a Title!")
        End If

        Exit Sub

' Reached only from errors raised while writing the file. The form stays open so the user can try
' again.
errorhandler: 
        MsgBox("Error writing file!")
        FileClose(1)
    End Sub
	
	''' <summary>
	''' Cancel leaves the shared data and the main form unchanged.
	''' </summary>
	Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        blnWait = False
		Me.Close()
	End Sub
	
    Private Sub txtTitle_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles txtTitle.KeyPress
        ' The typed character is converted to a single byte through the Latin-1 code page (28591).
        ' Characters outside that code page come back as "?" under the encoder's default fallback.
        Dim KeyAscii As Short = System.Text.Encoding.GetEncoding(28591).GetBytes(CStr(eventArgs.KeyChar))(0)
        ' Enter runs the Apply handler directly, just as clicking the button would.
        If KeyAscii = 13 Then cmdApply_Click(cmdApply, New System.EventArgs())
        eventArgs.KeyChar = Chr(KeyAscii)
        ' A zero byte marks the key as handled so that it is not inserted into the text box.
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    ''' <summary>
    ''' Builds strStack with one tab-separated line per unit directory entry, then copies it into
    ''' strWaveFiles, adding continuation lines for files larger than one slot. Entries with an
    ''' empty directory string give empty lines in both arrays.
    ''' </summary>
    Private Sub ConvertUnitAudio()
        Dim x As Short
        Dim q As Short
        Dim A As String
        Dim y As Integer
        Dim rate As Integer
        Dim intLength As Integer, intLength2 As Integer
        Dim N As String
        Dim strTrim As String

        For x = 0 To 13
            If Not strUnitDirectories(x) = "" Then
                ' Characters 2 to 17 of the directory entry hold the file name. Trim_Renamed
                ' strips it before ".wav" is appended.
                strTrim = Mid(strUnitDirectories(x), 2, 16)
                N = Trim_Renamed(strTrim)
                strStack(x) = N & ".wav"
                strStack(x) = strStack(x) & vbTab & x & vbTab
                intLength = GetLength(x)
                ' The resulting fields are name, slot index, length, "0", rate and "15".
                strStack(x) = strStack(x) & intLength & vbTab & "0" & vbTab
                rate = GetRate(x)
                strStack(x) = strStack(x) & rate & vbTab
                strStack(x) = strStack(x) & "15"
            Else
                strStack(x) = ""
            End If
        Next
        For x = 0 To 13
            If Not strUnitDirectories(x) = "" Then
                A = strUnitDirectories(x)
                intLength = GetLength(x)
                intLength2 = intLength
                rate = GetRate(x)
                q = x
                ' y keeps the full length for the continuation lines while intLength2 counts down.
                y = intLength2
                ' A file longer than lngSlotSize spills into the following slots. Each pass takes
                ' one slot off the remaining length, and the run stops at slot 13. The file's own
                ' slot is always filled, even when its length is 0.
                Do While (intLength2 > 0 Or q = x) And q < 14
                    Application.DoEvents()
                    If q = x Then
                        strWaveFiles(q) = strStack(x) 'first file correct
                    Else
                        ' Continuation slots copy the file's name, total length y, rate and field
                        ' 6 from the file's strStack entry, and take their own index.
                        strWaveFiles(q) = GetData(strStack(x), 1)
                        strWaveFiles(q) = strWaveFiles(q) & vbTab & q
                        strWaveFiles(q) = strWaveFiles(q) & vbTab & y
                        strWaveFiles(q) = strWaveFiles(q) & vbTab & 0
                        strWaveFiles(q) = strWaveFiles(q) & vbTab & rate & vbTab & GetData(strStack(x), 6)
                    End If
                    q = q + 1
                    intLength2 = intLength2 - lngSlotSize
                Loop
                ' After the run, q points at the last slot filled. Setting the loop variable to it
                ' makes Next resume at the following slot, so continuation slots are not
                ' reprocessed. For example, with a slot size of 100 and a length of 250 at slot 3,
                ' the passes fill slot 3 (250 to 150), slot 4 (150 to 50) and slot 5 (50 to -50).
                ' q then ends at 6, is set back to 5, and the loop continues with slot 6. A length
                ' of 0 fills only slot 3.
                q = q - 1
                x = q
            Else
                ' An empty directory entry clears its slot. Slots filled as continuations are
                ' never visited here, because the outer loop jumps past them.
                strWaveFiles(x) = ""
            End If
        Next
    End Sub
End Class
