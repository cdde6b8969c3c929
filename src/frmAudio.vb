Imports Scripting
Imports System.Runtime.InteropServices
Imports System.Threading.Thread
Imports System.IO
Imports VB = Microsoft.VisualBasic

Partial Friend Class frmAudio
    Inherits System.Windows.Forms.Form

    '********************************************************************************************************
    'Name: frmAudio
    'Date: 12/15-17/09
    'Func: To alter and create new PHON files and syncronously update the MDB database accordingly,
    '********************************************************************************************************

    Public dlgDBselectOpen As System.Windows.Forms.OpenFileDialog

    ''' <summary>
    ''' This holds the wave length plus 32 for the wave whose slots are being filled.
    ''' </summary>
    Private lngUnitLength As Integer

    Private strData As String

    Private blnSkipVol As Boolean
    Private blnSkipDelay As Boolean

    Private Sub cmdDirectory_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDirectory.Click

        Dim strTrash As String
        Dim fs As FileSystemObject
        Dim ts As Scripting.TextStream
        Dim I As Short
        Dim J As Integer
        Dim K As Integer
        Dim L As Integer
        Dim strTmp1 As String
        Dim tmpRateChk As String
        Dim sngDelay As Single
        Dim intRate As Integer

        AllOff()
        cmdAbort.Enabled = False

        On Error GoTo ErrSection
        'Read in the data records from Data.AT file, frmAudio is the only one that can do it since it is
        'the only one that can reload the MDB file from a .AT file.
        fs = New Scripting.FileSystemObject

        ' Any error from here on, including reading past the end of a file with fewer than 21
        ' lines, goes to ErrSection.
        ts = fs.OpenTextFile(strFilePath, Scripting.IOMode.ForReading, False, Scripting.Tristate.TristateFalse)

        'Skip first 7 header records to speed up this process:
        For I = 1 To 7
            ' The first 7 lines are header lines. The next 14 lines are one data line for each
            ' slot, 0 to 13.
            strTrash = ts.ReadLine
        Next I

        For I = 0 To 13
            strStack(I) = ts.ReadLine
        Next I

        ts.Close()
        fs = Nothing

        StatusBar1.Items.Item(1).Text = "Loading Directory - - -"

        For I = 0 To 13
            txtMsg(I).Text = ""
            txtRate(I).Text = ""
            strUnitDirectories(I) = ""
            strWaveFiles(I) = ""
            txtVol(I).Text = ""
            txtVol(I).BackColor = SystemColors.Window
            shpFill2(I).Value = 0
            shpFill2(I).ForeColor = SetColor(I)
        Next I

        For I = 0 To 13
            strSkipSlot(I) = ""
        Next I

        'Clear the comm port buffer:
        strTmp1 = "1234567890"
        ' This reads and throws away 10-character blocks until a read returns a different length,
        ' so old bytes are not taken as directory records.
        Do Until Len(strTmp1) <> 10
            frmMain1.SaxComm.InputLen = 10
            frmMain1.SaxComm.InTimeOut = 200
            strTmp1 = frmMain1.SaxComm.Input
        Loop

        StatusBar1.Items.Item(1).Text = "Unit information is displayed"

        Call Muxset("audio")

        Timer1.Enabled = True
        ' This waits, while still handling window events, until Timer1 is turned off. If nothing
        ' turns Timer1 off, this loop does not end.
        Do While Timer1.Enabled
            System.Windows.Forms.Application.DoEvents()
        Loop

        If blnSwitchError Then
            blnSwitchError = False
            Call AllOn()
            Timer5.Enabled = True
            Exit Sub
        End If

        'Read in the unit 'istat' information. Uses an extended input of 29 characters for handling
        'special unit information like problem tasks:

        frmMain1.SaxComm.InputLen = 29
        frmMain1.SaxComm.InTimeOut = 1000
        frmMain1.SaxComm.OutputArray = New Byte() {68, 13}
        strData = frmMain1.SaxComm.Input

        'Wait here for the last record transmission (just one in this case).
        Do While VB.Left(strData, 10) <> "KKKKKKKKKK" And Len(strData) > 2

            ' The first character of each record is read as the slot number by its character code.
            ' Only codes 0 to 13 fit the slots this form handles.
            I = Asc(VB.Left(strData, 1))
            strUnitDirectories(I) = strData

            'Wait for the next record by sending the "next" command:
            frmMain1.SaxComm.InputLen = 29
            frmMain1.SaxComm.InTimeOut = 1000
            frmMain1.SaxComm.OutputArray = New Byte() {78, 13}
            strData = frmMain1.SaxComm.Input

        Loop

        'Now update the stored file information from the unit's "directory" information in the stored array:

        If VB.Left(strData, 10) = "KKKKKKKKKK" Then

            For I = 0 To 13
                If strUnitDirectories(I) <> "" And strSkipSlot(I) <> "skip" Then

                    'First, compare the unit names to the lines in the Data.AT file:
                    If strStack(I) <> "" Then

                        ' The path in field 1 is cut down to the bare name so it can be found
                        ' inside the unit's directory text.
                        strTmp1 = GetData(strStack(I), 1)
                        strTmp1 = GetFileName(strTmp1)
                        strTmp1 = GetName(strTmp1)

                        J = GetRate(I)
                        tmpRateChk = GetData(strStack(I), 5)

                        ' If the unit's directory text does not contain the file name from the
                        ' data line, the slot is handled as a lost link.
                        If InStr(1, strUnitDirectories(I), strTmp1, CompareMethod.Binary) = 0 Then
                            'This loop restores the lost file links after a lost Data.AT file link from an Data file overload crash:
                            'And to repair the link after tast editing and reloading the new Data.AT file.
                            strSaved = "notsaved"
                            ' Characters 2 to 17 of a unit record hold the tone's name. The first
                            ' character is the slot number.
                            strTmp1 = Trim_Renamed(Mid(strUnitDirectories(I), 2, 16))

                            Select Case MsgBox("File """ & strTmp1 & """ is in the unit position " & I + 1 & ", but" & Chr(13) & Chr(10) & "not in the Data file, do you want to use it?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Lost file link")

                                Case MsgBoxResult.Yes
                                    MsgBox("From the next screen, locate and open" & Chr(13) & Chr(10) & """" & strTmp1 & """" & Chr(13) & Chr(10) & "to re-establish the lost tone's link.")
                                    'Use a "common dialogue" control:
                                    dlgDBselectOpen.InitialDirectory = strSystemPath & "\wavefiles"
                                    dlgDBselectOpen.FileName = strTmp1 & ".wav"
                                    StatusBar1.Items.Item(1).Text = "Looking for """ & strTmp1 & ".wav"""
                                    dlgDBselectOpen.Filter = "Wave Files (*.wav)|*.wav"   'Choose file type..."
                                    If dlgDBselectOpen.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then dlgDBselectOpen.FileName = ""

                                    If dlgDBselectOpen.FileName <> "" Then

                                        'The dlgDBselectOpen is included in the system resource files of this program...
                                        'Cancels are rejected.  Specific calls for DrvListBox, DirListBox,
                                        'FileListBox.
                                        'First, check the wave file length to make sure that it matches the slot size
                                        'in the Data record:
                                        If InStr(1, dlgDBselectOpen.FileName, strTmp1, CompareMethod.Binary) = 0 Then
                                            MsgBox("File name does not match wave file in unit, you must erase the wave file first!")
                                            strUnitDirectories(I) = ""
                                        Else
                                            K = GetLength(I)
                                            J = GetRate(I)
                                            ' This drops the last four characters of the chosen
                                            ' name and adds ".wav", so the extension is stored in
                                            ' lower case.
                                            strTmp1 = VB.Left(dlgDBselectOpen.FileName, Len(dlgDBselectOpen.FileName) - 4)
                                            strTmp1 = strTmp1 & ".wav"
                                            ' A data line has six tab fields: path, slot, length,
                                            ' "0", rate and "15". The sixth field is read back
                                            ' later as the volume, so 15 is the volume a relinked
                                            ' tone starts with.
                                            strStack(I) = strTmp1 & vbTab & I & vbTab & K & vbTab & "0" & vbTab & J & vbTab & "15"

                                            UpdateTasks((dlgDBselectOpen.FileName))

                                        End If
                                    Else
                                        K = GetLength(I)
                                        J = GetRate(I)
                                        strStack(I) = strTmp1 & ".wav" & vbTab & I & vbTab & K & vbTab & "0" & vbTab & J & vbTab & "15"
                                    End If
                                Case MsgBoxResult.No
                                    strUnitDirectories(I) = ""
                                    ' A slot marked "skip" is left out of both the link check and
                                    ' the display loop.
                                    strSkipSlot(I) = "skip"
                            End Select

                        Else
                            'Data.at file link found alright, but the wave files may have changed:
                            'First check the rates:
                            If Val(tmpRateChk) <> J Then

                                'Set the "save changes on exit" flag so the user will be reminded to save changes:
                                strSaved = "notsaved"

                                strTmp1 = Trim_Renamed(strTmp1)

                                Select Case MsgBox("File """ & strTmp1 & """ is in the unit position " & I + 1 _
                                & ", but has a" & Chr(13) & Chr(10) & "different rate then in the Data file, do you want to use it?", _
                                MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Rate mismatch")

                                    Case MsgBoxResult.Yes
                                        'Pick up the unit's rate and update the Data.AT line with it up until a new set of wave file is created:
                                        strWaveFiles(I) = strStack(I)
                                        Call UpdateWaveField(I, 5, CStr(J))
                                        strStack(I) = strWaveFiles(I)

                                    Case MsgBoxResult.No
                                        ' Answering No hides the slot for this load but does not
                                        ' mark it "skip", unlike the lost-link case.
                                        strUnitDirectories(I) = ""
                                End Select
                            End If
                        End If

                    Else
                        strTmp1 = Trim_Renamed(Mid(strUnitDirectories(I), 2, 16))

                        'Set the "save changes on exit" flag:
                        strSaved = "notsaved"

                        Select Case MsgBox("File """ & strTmp1 & """ is in the unit position " & I + 1 _
                        & ", but" & Chr(13) & Chr(10) & "not in the Data file, do you want to use it?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Lost file link")
                            Case MsgBoxResult.Yes
                                MsgBox("From the next screen, locate and open" & Chr(13) & Chr(10) & """" & strTmp1 & """" & Chr(13) & Chr(10) & "to re-establish the lost tone's link.")
                                'Use a "common dialogue" control:
                                dlgDBselectOpen.InitialDirectory = strSystemPath & "\wavefiles"
                                dlgDBselectOpen.FileName = strTmp1 & ".wav"
                                StatusBar1.Items.Item(1).Text = "Looking for """ & strTmp1 & ".wav"""
                                dlgDBselectOpen.Filter = "Wave Files (*.wav)|*.wav"   'Choose file type..."
                                If dlgDBselectOpen.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then dlgDBselectOpen.FileName = ""

                                If dlgDBselectOpen.FileName <> "" Then
                                    'The dlgDBselectOpen is included in the system resource files of this program...
                                    'Cancels are rejected.  Specific calls for DrvListBox, DirListBox,
                                    'FileListBox. 
                                    'First, check the wave file length to make sure that it matches the slot size
                                    'in the Data record:
                                    If InStr(1, strWaveFiles(I), "\", CompareMethod.Binary) <> 0 Then
                                        If InStr(1, dlgDBselectOpen.FileName, strTmp1, CompareMethod.Binary) = 0 Then
                                            MsgBox("File name does not match wave file in unit, you must erase the wave file first!")
                                            strUnitDirectories(I) = ""
                                        Else
                                            K = GetLength(I)
                                            J = GetRate(I)
                                            strTmp1 = VB.Left(dlgDBselectOpen.FileName, Len(dlgDBselectOpen.FileName) - 4)
                                            strTmp1 = strTmp1 & ".wav"
                                            strStack(I) = strTmp1 & vbTab & I & vbTab & K & vbTab & "0" & vbTab & J & vbTab & "15"

                                            UpdateTasks((dlgDBselectOpen.FileName))
                                        End If
                                    Else
                                        K = GetLength(I)
                                        J = GetRate(I)
                                        strTmp1 = VB.Left(dlgDBselectOpen.FileName, Len(dlgDBselectOpen.FileName) - 4)
                                        strTmp1 = strTmp1 & ".wav"
                                        strStack(I) = strTmp1 & vbTab & I & vbTab & K & vbTab & "0" & vbTab & J & vbTab & "15"

                                        UpdateTasks((dlgDBselectOpen.FileName))
                                    End If
                                Else
                                    K = GetLength(I)
                                    J = GetRate(I)
                                    strStack(I) = strTmp1 & ".wav" & vbTab & I & vbTab & K & vbTab & "0" & vbTab & J & vbTab & "15"
                                End If

                            Case MsgBoxResult.No
                                strUnitDirectories(I) = ""
                                strSkipSlot(I) = "skip"
                        End Select
                    End If
                End If
            Next I

            'Read the unit records in slot order and enable the appropriate controls:
            For I = 0 To 13

                'Only enable this audio ONE time here, at the location on the skipped slot array:

                If strUnitDirectories(I) <> "" And strSkipSlot(I) <> "skip" Then

                    'Always read the wave file record first:

                    strData = strUnitDirectories(I)

                    'Must first expand any files in slots that skip slots prior to loading records.
                    'And record the start of each line for cursor scrolling records positioning.
                    K = GetLength(I)

                    ' The record length used to fill slots is the wave length plus 32. The
                    ' continuation records built below subtract the 32 again, so their length
                    ' field holds the plain wave length.
                    L = K + 32

                    intRate = GetRate(I)

                    'This redundant variable is needed for the J loop below:
                    J = I
                    lngUnitLength = L
                    ' This spreads one wave across as many slots as its length needs, and stops at
                    ' the last slot, 13. For example, with a slot size of 1000 and a length of
                    ' 2500, L starts at 2532 and uses three slots, and it leaves the loop at -468.
                    Do While L > 0 And J < 14

                        'Moved from after the check on rates...
                        System.Windows.Forms.Application.DoEvents()

                        'Load the map location description from strUnitDirectories(I), position 2 (offset from
                        'the zone in position 1) to the end of position 17.
                        txtMsg(J).Text = Mid(strData, 2, 16)
                        shpFill2(J).ForeColor = shpFill2(I).ForeColor
                        'This sets the default view to the total length of the slots
                        'needed for this wave file:
                        shpFill2(J).Value = 800

                        'Pick up the unit's rate so as to adjust it if there is a discrepancy with the data file:

                        'First, compare the unit file info with the data record info if it is the first slot as a check:
                        If J = I Then
                            strWaveFiles(J) = strStack(I)
                        Else
                            ' Continuation slots get a record of their own with the same six tab
                            ' fields: file name, their own slot number, the wave length, "0", the
                            ' unit rate, and the volume field of the first slot.
                            strWaveFiles(J) = GetData(strStack(I), 1)
                            strWaveFiles(J) = strWaveFiles(J) & vbTab & J
                            strWaveFiles(J) = strWaveFiles(J) & vbTab & (lngUnitLength - 32)
                            strWaveFiles(J) = strWaveFiles(J) & vbTab & "0"
                            strWaveFiles(J) = strWaveFiles(J) & vbTab & intRate & vbTab & GetData(strStack(I), 6)

                        End If

                        J = J + 1
                        L = L - lngSlotSize

                    Loop

                    ' J went one past the last slot in the loop, so this steps it back onto that
                    ' slot.
                    J = J - 1

                    'Figure out the percentage of free space in the last slot (unit slot percentage):
                    If L < 0 Then
                        ' This sets the fill of the last slot to the share of it that is used, on
                        ' the 0 to 800 scale, with 40 as the least. For example, with L = -468 and
                        ' a slot size of 1000, K = 532, and 532 * 800 / 1000 gives about 426.
                        K = lngSlotSize + L
                        K = K * 800
                        K = K / lngSlotSize
                        If K < 40 Then K = 40
                        shpFill2(J).Value = K
                    End If

                    ' This moves the For counter to the last slot the wave used, so Next starts at
                    ' the slot after it. Without it, the continuation slots would be read again as
                    ' waves of their own.
                    I = J
                Else
                    strWaveFiles(I) = ""
                End If
            Next I

            'Just clear the screen one time at the end:
            Call mnuToolsClear_Click(mnuToolsClear, New System.EventArgs())

            StatusBar1.Items.Item(1).Text = "Done, unit information displayed"
            Call Muxset("main")

            If blnSwitchError Then
                blnSwitchError = False
                MsgBox("USB switching error!")
                Call AllOn()
                Exit Sub
            End If

            Timer1.Enabled = True
            Do While Timer1.Enabled
                System.Windows.Forms.Application.DoEvents()
            Loop
            Timer1.Enabled = True
            Do While Timer1.Enabled
                System.Windows.Forms.Application.DoEvents()
            Loop
            Timer1.Enabled = True
            Do While Timer1.Enabled
                System.Windows.Forms.Application.DoEvents()
            Loop
            Timer1.Enabled = True
            Do While Timer1.Enabled
                System.Windows.Forms.Application.DoEvents()
            Loop

            ' This builds the last byte of the delay-read command so that all six bytes add up to
            ' a multiple of 256: 256 - 85 = 171, (171 + 246) Mod 256 = 161, (161 + 13) Mod 256 =
            ' 174, and (256 - 174) Mod 256 = 82. Then 171 + 0 + 0 + 246 + 82 + 13 = 512. If any
            ' other byte of the command changes, this sum must be redone with it.
            I = 256 - 85
            'Define the original offset:
            I = (I + 246) Mod 256

            I = (I + 13) Mod 256
            I = (256 - I) Mod 256
            frmMain1.SaxComm.InputLen = 4
            frmMain1.SaxComm.InTimeOut = 2000

            frmMain1.SaxComm.OutputArray = New Byte() {171, 0, 0, 246, I, 13}

            strData = frmMain1.SaxComm.Input

            'If string back, then the tone directory is loaded into the unit's memory.

            If VB.Left(strData, 1) = "[" And Len(strData) = 4 Then

                'The delay is contained in the first position of the input string:
                I = Asc(Mid(strData, 2, 1))
                ' The unit sends the delay in half steps. For example, a byte value of 7 is shown
                ' as 3.5.
                sngDelay = I / 2
                ' blnSkipDelay is True only while cmbDelay is set from the unit's reply.
                blnSkipDelay = True
                cmbDelay(0).Text = sngDelay
                blnSkipDelay = False

            Else

                'Clear out the serial port buffer before more commd are sent to the unit:
                If strData <> "" Then
                    L = Len(strData)
                    For I = 1 To L
                        J = Asc(Mid(strData, I, 1))
                    Next I
                End If

                StatusBar1.Items.Item(1).Text = "Error on Delay Read!"
            End If

            K = 0
            ' This counts the tab characters in strACTnumber. Fewer than 4 tabs means fewer than
            ' five fields, so it is rebuilt with the delay as field 3 and the default time server
            ' and port filled in as fields 4 and 5.
            For Each c1 As Char In strACTnumber
                If "" & c1 = vbTab Then K = K + 1
            Next c1

            If K < 4 Then 'Version 4.0 threshold.
                strACTnumber = GetData(strACTnumber, 1) & vbTab & GetData(strACTnumber, 2) & vbTab & _
                cmbDelay(0).Text & vbTab & "0.viking.pool.ntp.org" & vbTab & "123"
            Else
                strACTnumber = GetData(strACTnumber, 1) & vbTab & GetData(strACTnumber, 2) & vbTab & _
                cmbDelay(0).Text & vbTab & GetData(strACTnumber, 4) & vbTab & GetData(strACTnumber, 5)
            End If

        Else

            'Otherwise, there was no download directory read in:
            StatusBar1.Items.Item(1).Text = "Data receive error!"
            Call AllOn()
            Exit Sub

        End If

        Call ShowRates()

        Call ShowVolumes()

        Call AllOn()

        'Enable volume property from here now (that's why it was moved a few lines down).

        blnSkipVol = True
        ' The volume box and Do All are turned on only when the selected location holds a message.
        ' The volume shown is field 6 of that location's wave line.
        If txtMsg(intMessageSelection).Text <> "" Then
            cmbVolume.Enabled = True
            'Temporarily activate the "Do All" option control:
            cmdDoAll.Enabled = True
            'Check for an existing volume value and set it:
            strTrash = GetData(strWaveFiles(intMessageSelection), 6)
            If strTrash <> "" Then
                cmbVolume.Text = strTrash
            End If
        End If
        blnSkipVol = False

        For I = 0 To 13

            ' Setting J to 13 ends the inner loop once the matching strMissingWaves entry is
            ' cleared, wherever it is in the list.
            For J = 0 To 13

                If strMissingWaves(J) = strWaveFiles(I) Then
                    strMissingWaves(J) = ""
                    J = 13
                End If

            Next J

        Next I

        'Open the missing wave file screen here:

        MissingReDo()
        Call LoadcmbMissing()

        intMessageSelection = 0

        optLoc(0).Checked = True

        Exit Sub

ErrSection:

        MsgBox("File error!")
        If Not ts Is Nothing Then ts.Close()
        Call AllOn()

    End Sub

    Private Sub cmdDoAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdDoAll.Click

        Dim I As Integer
        Dim J As Short
        Dim foundwave As String

        'Trim the possible entry by removing control characters before and after:
        foundwave = Trim_Renamed(txtMsg(intMessageSelection).Text)

        Select Case MsgBox("WARNING: this action will change the volume of all " & Chr(13) & Chr(10) & _
        "events using the highlighted wave files, continue?", MsgBoxStyle.Question + MsgBoxStyle.YesNo + MsgBoxStyle.Critical, "Update all events")

            Case MsgBoxResult.Yes

                For J = 0 To 13
                    ' Only locations whose volume box is red are applied. The box is set back to
                    ' the default colour used when the directory loads.
                    If txtVol(J).BackColor = Color.Red Then
                        txtVol(J).BackColor = SystemColors.Window
                        If txtMsg(J).Text <> "" Then
                            'First, find all wave files with the same name:
                            If J = 0 Then
                                'Only do this if there is some text in the wave file description
                                'Get the filename part only ahead of the tab characters:
                                foundwave = GetData(strWaveFiles(J), 1)

                                'Check to see if any other files match "foundwave" to change the volume of:

                                For I = 0 To (intRecCount - 1)
                                    ' Field 7 of a record holds its wave file name, and field 9
                                    ' gets the new volume.
                                    If foundwave = GetData(strRecords(I), 7) Then
                                        Call UpdateRecordField(I, 9, txtVol(J).Text)
                                    End If
                                Next I
                            Else
                                'Make sure that the message description is different from the description
                                'above it, as this function should not duplicate any of the "GetVolume" results
                                'in the unit memory:

                                If txtMsg(J).Text <> txtMsg(J - 1).Text Then
                                    'First, find all wave files with the same name:
                                    'Only do this if there is some text in the wave file description
                                    'Get the filename part only ahead of the tab characters:
                                    foundwave = GetData(strWaveFiles(J), 1)

                                    'Check to see if any other files match "foundwave" to change the volume of:

                                    For I = 0 To (intRecCount - 1)
                                        If foundwave = GetData(strRecords(I), 7) Then
                                            Call UpdateRecordField(I, 9, txtVol(J).Text)
                                        End If
                                    Next I
                                End If
                            End If
                        End If
                    End If
                Next J

                'Refresh main screen grid here in case Update All went through:
                frmMain1.fgrData.Redraw = False
                Call DisplayRecords()
                frmMain1.fgrData.Redraw = True
                frmMain1.fgrData.Refresh()
            Case MsgBoxResult.No
                Exit Sub
        End Select

    End Sub

    Private Sub cmdErase_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdErase.Click

        Dim J As Short
        Dim strData As String
        Dim strTmp As String

        AllOff()
        cmdAbort.Enabled = False

        'Erase unit location I:
        strTmp = GetData(strWaveFiles(intMessageSelection), 1)

        ' An empty location is cleared straight away without asking.
        If strTmp <> "" Then

            If cmdErase.Text = "Erase" Then
                strData = "Are you sure you want to erase Location "
            Else
                strData = "Are you sure you want to delete Location "
            End If

            Select Case MsgBox(strData & intMessageSelection + 1 & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Erase Location")

                Case MsgBoxResult.Yes
                    If cmdErase.Text = "Erase" Then
                        strData = " Erased!"
                    Else
                        strData = " Deleted! "
                    End If
                    'Clear the one file per given location:
                    For J = 0 To 13
                        ' Every slot whose wave line has the same file name is cleared, so all the
                        ' slots of a spanning wave go together. Only the selected location's
                        ' directory entry is blanked afterwards.
                        If GetData(strWaveFiles(J), 1) = strTmp Then
                            strErased(J) = ""
                            strWavFilePath = strTmp
                            Call ClearLocation(J)
                            StatusBar1.Items.Item(1).Text = cmdErase.Text & " Location " & J + 1
                        End If
                    Next J

                    strUnitDirectories(intMessageSelection) = ""
                    StatusBar1.Items.Item(1).Text = "Location " & intMessageSelection + 1 & strData

                ' AllOff ran at the start of this routine, so the controls are turned back on
                ' before leaving.
                Case MsgBoxResult.No
                    Call AllOn()
                    Exit Sub
            End Select
        Else
            strErased(intMessageSelection) = ""
            Call ClearLocation(intMessageSelection)

            If cmdErase.Text = "Erase" Then
                strData = " Erased!"
            Else
                strData = " Deleted! "
            End If

            strUnitDirectories(intMessageSelection) = ""
            StatusBar1.Items.Item(1).Text = "Location " & intMessageSelection + 1 & strData

        End If

        'Set the "save changes on exit" flag:
        strSaved = "notsaved"

        ' The missing-wave list is rebuilt only while the unit is connected.
        If strConnectStatus = "connected" Then
            MissingReDo()
            frmMissing.Close()
            Call LoadcmbMissing()
        End If

        Call AllOn()

    End Sub

    Private Sub cmdMain_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdMain.Click
        Me.Close()
    End Sub

End Class
