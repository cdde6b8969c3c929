Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Friend Class frmDST
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds the two-character reply read from the serial link just before the program ends in
    ''' mnuFileExit_Click; the local strData in mnuFileOpen_Click hides it there.
    ''' </summary>
    Private strData As String
    ''' <summary>
    ''' cmdUpload_Click sets this to True before it calls cmdApply_Click, which then hides the
    ''' read-only message; Apply sets it back to False when the user refuses to go on past an
    ''' unlisted audio file, and Upload reads that as the signal to stop.
    ''' </summary>
    Private bolUploadWasClicked As Boolean

    ''' <summary>
    ''' Each of the four combo handlers marks the shared strSaved flag as "notsaved", so Close and
    ''' Exit ask before unsaved entries are lost.
    ''' </summary>
    Private Sub cmbMonthStart_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMonthStart.SelectedIndexChanged
        strSaved = "notsaved"
    End Sub

    Private Sub cmbMonthStop_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbMonthStop.SelectedIndexChanged
        strSaved = "notsaved"
    End Sub

    Private Sub cmbSundayStart_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSundayStart.SelectedIndexChanged
        strSaved = "notsaved"
    End Sub

    Private Sub cmbSundayStop_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbSundayStop.SelectedIndexChanged
        strSaved = "notsaved"
    End Sub

    ''' <summary>
    ''' Checks the audio references, rebuilds the timebase line from the four combos, then rewrites
    ''' the whole data file from the shared strings that the other screens also fill.
    ''' </summary>
    Private Sub cmdApply_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdApply.Click
        Dim intCount, intVal As Short
        Dim strTemp As String
        Dim intCt As Integer

        ' FormClosing cancels any close while this button is disabled, so every exit path below
        ' enables it again.
        cmdClose.Enabled = False

        ' check audio files are valid
        For intCount = 0 To intRecCount - 1
            ' Field 7 of each record is treated as an audio file name, and only values that
            ' contain ".wav" are checked.
            strTemp = GetData(strRecords(intCount), 7)
            If InStr(1, strTemp, ".wav") Then
                ' Searches the 14 audio slots; on a match, intVal is set to 20, and Next then
                ' raises it to 21, which ends the loop. A full search with no match ends at 14, so
                ' "intVal < 20" means the file is not listed.
                For intVal = 0 To 13
                    If GetData(strWaveFiles(intVal), 1) = strTemp Then
                        intVal = 20
                    End If
                Next intVal
                If intVal < 20 Then
                    Select Case MsgBox("This action will corrupt the .dat file!" & vbCrLf & """" & strTemp & """" & vbCrLf & "is used in a task but not listed in the Audio screen, continue?", vbYesNo)
                        Case vbYes
                            ' Yes ends the outer loop, so the records after the first unlisted
                            ' file are not checked.
                            intCount = intRecCount
                        Case vbNo
                            cmdClose.Enabled = True
                            bolUploadWasClicked = False ' stops an upload too
                            Exit Sub
                    End Select
                End If
            End If
        Next intCount

        ' Keeps fields 1 to 4 of strTimeBase and replaces fields 5 to 8 with month start, Sunday
        ' start, month stop and Sunday stop; Load, Open and Upload read the same positions.
        strTimeBase = GetData(strTimeBase, 1) & vbTab & GetData(strTimeBase, 2) & vbTab & GetData(strTimeBase, 3) & vbTab & GetData(strTimeBase, 4) & vbTab & Me.cmbMonthStart.Text & vbTab & Me.cmbSundayStart.Text & vbTab & Me.cmbMonthStop.Text & vbTab & Me.cmbSundayStop.Text
        ' From here on, a runtime error jumps to WriteError; the ACL block further down switches
        ' this to Resume Next.
        On Error GoTo WriteError
        ' Counts tabs to find how many fields there are; for example "a<tab>b<tab>c<tab>d" has
        ' three tabs, which is fewer than four, so two default fields are appended and the line
        ' has six fields.
        intCt = 0
        For Each c As Char In strACTnumber
            If c = vbTab Then
                intCt = intCt + 1
            End If
        Next
        If intCt < 4 Then
            strACTnumber = strACTnumber & vbTab & "0.viking.pool.ntp.org" & vbTab & "123"
        End If
        ' In read-only mode nothing is written and strSaved keeps its old value; the message
        ' appears only on a direct Apply, not during an upload.
        If bolReadOnly Then
            If (Not bolUploadWasClicked) Then MsgBox("The dat file is read only.")
        Else
            ' The file order is fixed: the security line through SecWrite, the ACT line, the
            ' timebase as the third line (which mnuFileOpen_Click depends on), four trigger lines,
            ' 14 audio lines, then intRecCount records.
            FileOpen(2, strFilePath, OpenMode.Output)
            PrintLine(2, SecWrite(strSecurityCode))
            PrintLine(2, strACTnumber)
            PrintLine(2, strTimeBase)
            PrintLine(2, strTrigger(0))
            PrintLine(2, strTrigger(1))
            PrintLine(2, strTrigger(2))
            PrintLine(2, strTrigger(3))
            For intCount = 0 To 13
                PrintLine(2, strWaveFiles(intCount))
            Next intCount
            For intCount = 0 To intRecCount - 1
                PrintLine(2, strRecords(intCount))
            Next intCount
            FileClose(2)
            StatusBar1.Items(1).Text = "Data file is saved"
            ' Only a completed write marks the data as saved, and this happens before the
            ' permission change, so an error there does not undo it.
            strSaved = "saved"

            'let the Users group change the file too; where ACLs cannot be set (Mono), the save still counts
            On Error Resume Next
            ' Adds a Modify rule for the built-in Users group; SetAccessRuleProtection(False,
            ' True) leaves inheritance from the parent folder turned on.
            If IsAdmin And strFilePath <> "" Then
                Dim fi As IO.FileInfo = New IO.FileInfo(strFilePath)
                Dim fileAcl As System.Security.AccessControl.FileSecurity = fi.GetAccessControl()
                Dim usersSID As New System.Security.Principal.SecurityIdentifier(System.Security.Principal.WellKnownSidType.BuiltinUsersSid, Nothing)
                Dim fsar As System.Security.AccessControl.FileSystemAccessRule = New System.Security.AccessControl.FileSystemAccessRule(usersSID, System.Security.AccessControl.FileSystemRights.Modify, System.Security.AccessControl.AccessControlType.Allow)
                fileAcl.AddAccessRule(fsar)
                fileAcl.SetAccessRuleProtection(False, True)
                fi.SetAccessControl(fileAcl)
            End If
        End If
        cmdClose.Enabled = True
        Exit Sub
' Closes channel 2, reports the error and enables Close again; strSaved is left as it was.
WriteError:
        FileClose(2)
        StatusBar1.Items(1).Text = "File Error!"
        cmdClose.Enabled = True

    End Sub

    ''' <summary>
    ''' Asks only when strSaved is "notsaved"; No keeps the form open, and Yes goes on to Me.Close,
    ''' which FormClosing still cancels if cmdClose is disabled.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click
        If strSaved = "notsaved" Then
            Select Case MsgBox("Entered data will be lost, continue?", vbYesNo)
                Case vbYes
                Case vbNo
                    Exit Sub
            End Select
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves first through Apply, then writes the four DST settings to the unit.
    ''' </summary>
    Private Sub cmdUpload_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdUpload.Click
        Dim intVal As Short
        Dim intCount As Short
        Dim strTemp As String

        cmdClose.Enabled = False

        bolUploadWasClicked = True
        ' If Apply cleared the flag because the user declined, the upload stops here. A read-only
        ' file or a write error leaves the flag set, so the upload still goes ahead.
        cmdApply_Click(cmdApply, New System.EventArgs())
        If Not bolUploadWasClicked Then Exit Sub
        ' Apply enabled Close again on its way out, so it is disabled again for the transfer.
        cmdClose.Enabled = False
        bolUploadWasClicked = False

        MuxSet("main")
        ' Busy-waits while pumping messages until Timer1 fires once; its Tick handler turns the
        ' timer off, so this gives a delay of one interval after MuxSet.
        Timer1.Enabled = True
        Do While Timer1.Enabled
            System.Windows.Forms.Application.DoEvents()
        Loop

        ' intCount 0 to 3 reads timebase fields 5 to 8: the even indices are months and the odd
        ' ones are Sunday choices. Each value goes to address 225 + intCount, that is 225 to 228.
        For intCount = 0 To 3
            strTemp = GetData(strTimeBase, intCount + 5)
            Select Case intCount
                Case 0, 2
                    ' January to September give 1 to 9, October to December give 16 to 18, and
                    ' unknown text gives 3; for example, a stop month of "November" writes 17 to
                    ' address 227.
                    Select Case strTemp
                        Case "January"
                            intVal = 1
                        Case "February"
                            intVal = 2
                        Case "March"
                            intVal = 3
                        Case "April"
                            intVal = 4
                        Case "May"
                            intVal = 5
                        Case "June"
                            intVal = 6
                        Case "July"
                            intVal = 7
                        Case "August"
                            intVal = 8
                        Case "September"
                            intVal = 9
                        Case "October"
                            intVal = 16
                        Case "November"
                            intVal = 17
                        Case "December"
                            intVal = 18
                        Case Else
                            intVal = 3
                    End Select
                Case 1, 3
                    ' "First" to "Fifth" give 1 to 5, and any other text gives 1.
                    Select Case strTemp
                        Case "First"
                            intVal = 1
                        Case "Second"
                            intVal = 2
                        Case "Third"
                            intVal = 3
                        Case "Fourth"
                            intVal = 4
                        Case "Fifth"
                            intVal = 5
                        Case Else
                            intVal = 1
                    End Select
            End Select
            ' A negative result from EEwrite stops the loop; values already sent to lower
            ' addresses stay written.
            If EEwrite(intVal, 225 + intCount) < 0 Then
                lblStatus.Text = "Error on sending!"
                cmdClose.Enabled = True
                Exit Sub
            End If
        Next intCount
        StatusBar1.Items(1).Text = "CTG-2A is updated"
        cmdClose.Enabled = True
    End Sub

    Private Sub frmDST_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim intVal As Short
        On Error GoTo LoadErr

        Me.cmbMonthStart.Items.Add("January")
        Me.cmbMonthStart.Items.Add("February")
        Me.cmbMonthStart.Items.Add("March")
        Me.cmbMonthStart.Items.Add("April")
        Me.cmbMonthStart.Items.Add("May")
        Me.cmbMonthStart.Items.Add("June")
        Me.cmbMonthStart.Items.Add("July")
        Me.cmbMonthStart.Items.Add("August")
        Me.cmbMonthStart.Items.Add("September")
        Me.cmbMonthStart.Items.Add("October")
        Me.cmbMonthStart.Items.Add("November")
        Me.cmbMonthStart.Items.Add("December")
        Me.cmbMonthStop.Items.Add("January")
        Me.cmbMonthStop.Items.Add("February")
        Me.cmbMonthStop.Items.Add("March")
        Me.cmbMonthStop.Items.Add("April")
        Me.cmbMonthStop.Items.Add("May")
        Me.cmbMonthStop.Items.Add("June")
        Me.cmbMonthStop.Items.Add("July")
        Me.cmbMonthStop.Items.Add("August")
        Me.cmbMonthStop.Items.Add("September")
        Me.cmbMonthStop.Items.Add("October")
        Me.cmbMonthStop.Items.Add("November")
        Me.cmbMonthStop.Items.Add("December")
        bolUploadWasClicked = False

        ' Both Sunday combos get the same five labels, from GetSunday(1) to GetSunday(5).
        For intVal = 1 To 5
            Dim strDate As String = GetSunday(intVal)
            Me.cmbSundayStart.Items.Add(strDate)
            Me.cmbSundayStop.Items.Add(strDate)
        Next intVal

        If strConnectStatus = "connected" Then
            StatusBar1.Items(0).Text = "CTG-2A connected"
            cmdUpload.Enabled = True
            ' A negative result from EEdump returns at once, so the combos are not filled and
            ' strSaved is not reset.
            If EEdump() < 0 Then
                StatusBar1.Items(1).Text = "Receive error!"
                Exit Sub
            End If
            StatusBar1.Items(1).Text = "CTG-2A unit data displayed"
        Else
            StatusBar1.Items(0).Text = "CTG-2A is not connected"
            StatusBar1.Items(1).Text = "File data displayed"
            cmdUpload.Enabled = False
        End If

        ' Setting Text can raise SelectedIndexChanged, which marks the data "notsaved"; that is
        ' why strSaved is set to "saved" after these four lines.
        Me.cmbMonthStart.Text = GetData(strTimeBase, 5)
        Me.cmbMonthStop.Text = GetData(strTimeBase, 7)
        Me.cmbSundayStart.Text = GetData(strTimeBase, 6)
        Me.cmbSundayStop.Text = GetData(strTimeBase, 8)
        strSaved = "saved"
        Exit Sub

' Any runtime error during loading ends up here, and strSaved is left unchanged.
LoadErr:
        MsgBox("Corrupted data!")

    End Sub

    ''' <summary>
    ''' The menu item goes through the same unsaved-data prompt as the button.
    ''' </summary>
    Public Sub mnuFileClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileClose.Click
        cmdClose_Click(cmdClose, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' After the unsaved-data prompt, a connected unit with records can be started running; the
    ''' program then ends with End.
    ''' </summary>
    Public Sub mnuFileExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileExit.Click
        Dim intVal As Short
        If strSaved = "notsaved" Then
            Select Case MsgBox("Entered data will be lost, continue?", vbYesNo)
                Case vbYes

                Case vbNo
                    Exit Sub
            End Select
        End If

        If strConnectStatus = "connected" Then
            If intRecCount <> 0 Then
                Select Case MsgBox("                 Do you want to start running?", vbYesNoCancel)
                    Case vbYes
                        ' blnWait is set before frmRun is shown; the loop below pumps messages
                        ' until blnWait becomes False somewhere else.
                        blnWait = True
                        ' Also warns when strUploaded is "notuploaded", even if the file was
                        ' saved.
                        If strSaved = "notsaved" Or strUploaded = "notuploaded" Then
                            Select Case MsgBox("Unit has not been uploaded, continue?", vbYesNo)
                                Case vbYes
                                Case vbNo
                                    Exit Sub
                            End Select
                        End If

                        ' check RTC config error flag
                        MuxSet("main")
                        Timer1.Enabled = True
                        Do While Timer1.Enabled
                            System.Windows.Forms.Application.DoEvents()
                        Loop
                        ' Only bit &H8 of the value read is tested; for example, a read of &HC
                        ' masked with &H8 gives 8, which shows the clock message and cancels the
                        ' exit.
                        intVal = EEread(&HF8S)
                        intVal = intVal And &H8S
                        If intVal = 8 Then
                            MsgBox("Unit has a clock/calendar error, go to " & vbCrLf & "the Set up Clock screen to set the time!")
                            Exit Sub
                        End If

                        ' start timer
                        frmRun.Show()
                        ' Switching TopMost on and then off brings frmRun to the front without
                        ' keeping it on top.
                        frmRun.TopMost = True
                        frmRun.TopMost = False
                        Do While blnWait = True
                            System.Windows.Forms.Application.DoEvents()
                        Loop

                    ' No skips running but still sends the closing bytes below and ends the
                    ' program.
                    Case vbNo

                    Case vbCancel
                        Exit Sub
                End Select
            End If

            ' Runs whenever the unit is connected, even with no records: it sends the two bytes
            ' &HA6 and 13 and reads a two-byte reply, waiting up to 1000 for it, before End.
            frmMain1.SaxComm.InputLen = 2
            frmMain1.SaxComm.InTimeOut = 1000
            frmMain1.SaxComm.OutputArray = New Byte() {&HA6, 13}
            strData = frmMain1.SaxComm.Input
        End If
        End
    End Sub

    ''' <summary>
    ''' Reads only the first three lines of the data file and keeps the third as strTimeBase; the
    ''' first two lines are discarded.
    ''' </summary>
    Public Sub mnuFileOpen_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileOpen.Click
        On Error GoTo OpenErr

        Dim fsT As Scripting.FileSystemObject = CreateObject("Scripting.FileSystemObject")
        Dim ts As Scripting.TextStream
        Dim strData As String

        ts = fsT.OpenTextFile(strFilePath, Scripting.IOMode.ForReading, False)
        strData = ts.ReadLine
        strData = ts.ReadLine
        strTimeBase = ts.ReadLine
        ts.Close()
        fsT = Nothing

        ' strSaved is not reset here, so combo events raised by the new text can leave the data
        ' marked "notsaved".
        Me.cmbMonthStart.Text = GetData(strTimeBase, 5)
        Me.cmbMonthStop.Text = GetData(strTimeBase, 7)
        Me.cmbSundayStart.Text = GetData(strTimeBase, 6)
        Me.cmbSundayStop.Text = GetData(strTimeBase, 8)
        Me.StatusBar1.Items(1).Text = "File data displayed"
        Exit Sub
OpenErr:
        ' ts is checked because the error can happen before OpenTextFile assigns it.
        If IsNothing(ts) = False Then ts.Close()
        MsgBox("File Error!")
        Me.StatusBar1.Items(1).Text = "File error!"
    End Sub

    Public Sub mnuFileSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFileSave.Click
        ' Called here the upload flag is normally False, so a read-only file shows its message.
        cmdApply_Click(cmdApply, New System.EventArgs())
    End Sub

    Public Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpAbout.Click
        frmAbout.Show()
        ' The same TopMost toggle as for frmRun brings the About form to the front.
        frmAbout.TopMost = True
        frmAbout.TopMost = False
    End Sub

    Public Sub mnuHelpHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuHelpHelp.Click
        On Error GoTo NoHelp
        ' Any failure to start the help file in the application folder shows the message.
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\help.pdf")
        Exit Sub
NoHelp:
        MsgBox("No Instructions Available!")
    End Sub

    Public Sub mnuHelpTP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ProductManualToolStripMenuItem.Click
        On Error GoTo NoTP
        ' Opens the product manual PDF from the application folder; any failure shows the message.
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath & "\CTG-2A.pdf")
        Exit Sub

NoTP:
        MsgBox("Product Manual Not Available!")
    End Sub

    Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        ' Switching the timer off on its first tick ends the wait loops in Upload and Exit.
        Timer1.Enabled = False
    End Sub

    Private Sub frmDST_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'look at enabled state of close button, do not close if disabled
        If cmdClose.Enabled = False Then e.Cancel = True
    End Sub
End Class
