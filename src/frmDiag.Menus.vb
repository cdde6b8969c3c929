' Runs the diagnostic form's menu and button handlers, each of which sends short byte frames over
' frmMain1.SaxComm and checks the short reply. Most operations first call DiagMuxSet to switch the
' link to the main or audio side chosen by optSelect, then wait in a DoEvents loop until
' Timer1_Tick turns Timer1 off, then stop if the shared blnSwitchError flag was set. Most
' main-side and clock frames end with a checksum byte followed by CR 13, chosen so that all frame
' bytes add to 0 mod 256. AllOff and AllOn bracket each operation, and SkipAllOn can suppress the
' final AllOn. Printing pages through txtData, using the LastLinePrinted field to remember its
' place between PrintPage calls.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class frmDiag
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Writes one byte from txtEEdata to the address in txtAddr, in main, audio or clock memory
	''' depending on which optSelect button is checked.
	''' </summary>
	Private Sub cmdIntWr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdIntWr.Click
        AllOff()
        If txtAddr.Text = "" Then
            MsgBox("Must enter an address!")
            AllOn()
            Exit Sub
        End If
        If txtEEdata.Text = "" Then
            MsgBox("Must enter data!")
            AllOn()
            Exit Sub
        End If
        Dim intAddress As Byte
        Dim intChecksum As Byte
        txtData.Text = ""
        ' DiagMuxSet sets blnSwitchError on failure, and the timer loop that follows gives a pause
        ' before the write frame is sent.
        DiagMuxSet()
        Timer1.Enabled = True
        While Timer1.Enabled
            System.Windows.Forms.Application.DoEvents()
        End While
        ' DiagMuxSet never clears this flag on the main path, so each caller must reset it after
        ' reading it, or the next operation would stop too.
        If blnSwitchError Then
            blnSwitchError = False
            AllOn()
            Exit Sub
        End If
        If optSelect(0).Checked Then
            lblStatus.Text = "Writing Main memory"
            ' Only the last two characters of the address are used on the main path. The zero
            ' second byte adds nothing to the sum. Example: data 16 and address 32 give
            ' 170+16+32+13 = 231, and the complement 25 makes 170+0+16+32+25+13 = 256, which is 0
            ' mod 256.
            intChecksum = (170 + Convert(txtEEdata.Text) + Convert(VB.Right(txtAddr.Text, 2)) + 13) Mod 256
            intChecksum = (256 - intChecksum) Mod 256
            frmMain1.SaxComm.InputLen = 2
            frmMain1.SaxComm.InTimeOut = 2000
            frmMain1.SaxComm.OutputArray = New Byte() {170, 0, Convert(txtEEdata.Text), Convert(VB.Right(txtAddr.Text, 2)), intChecksum, 13}
            ' InputLen 2 makes Input return a two-character reply, which must be exactly "S" and
            ' CR.
            strData = frmMain1.SaxComm.Input
            If strData <> "S" & vbCr Then
                AllOn()
                MsgBox("ERROR on Main Response")
                Exit Sub
            End If
        ElseIf optSelect(1).Checked Then
            lblStatus.Text = "Writing Audio memory"
            intAddress = Convert((txtAddr.Text))
            intAddress = Convert((txtEEdata.Text))
            frmMain1.SaxComm.InputLen = 2
            frmMain1.SaxComm.InTimeOut = 2000
            ' The audio frame carries no checksum, and its reply is accepted whenever the last
            ' character is CR.
            frmMain1.SaxComm.OutputArray = New Byte() {Asc("W"), Convert(txtAddr.Text), Convert(txtEEdata.Text), 13}
            strData = frmMain1.SaxComm.Input
            If VB.Right(strData, 1) <> vbCr Then
                AllOn()
                MsgBox("ERROR on Audio Response")
                Exit Sub
            End If
        Else
            lblStatus.Text = "Writing Clock memory"
            ' Same complement rule as the main frame, with the fixed &HFF byte included in the
            ' sum.
            intChecksum = (168 + Convert((txtEEdata.Text)) + &HFF + Convert((txtAddr.Text)) + 13) Mod 256
            intChecksum = (256 - intChecksum) Mod 256
            frmMain1.SaxComm.InputLen = 2
            frmMain1.SaxComm.InTimeOut = 2000
            frmMain1.SaxComm.OutputArray = New Byte() {168, Convert(txtEEdata.Text), &HFF, Convert(txtAddr.Text), intChecksum, 13}
            strData = frmMain1.SaxComm.Input
            If strData <> "S" & vbCr Then
                AllOn()
                MsgBox("ERROR on Clock Response")
                Exit Sub
            End If
        End If
        ' When SkipAllOn is set, neither the Done text nor AllOn runs.
        If Not SkipAllOn Then
            txtData.Text = "Done!"
            AllOn()
        End If
	End Sub
	
	''' <summary>
	''' Print raises PrintPage once per page until the handler reports no more pages. The margins
	''' are set only after the dialog returns OK.
	''' </summary>
	Public Sub mnuFilePrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuFilePrint.Click
        Dim prnDialog As New PrintDialog()
        prnDialog.Document = PrintDocument1
        Dim printDialogResult As DialogResult = prnDialog.ShowDialog()
        Try
            If printDialogResult = DialogResult.OK Then
                PrintDocument1.DefaultPageSettings.Margins = New System.Drawing.Printing.Margins(25, 25, 50, 50)
                PrintDocument1.Print()
            End If
        Catch
            lblStatus.Text = "Error!"
        End Try
	End Sub

    ''' <summary>
    ''' Prints one page of txtData per call. LastLinePrinted is a field that survives between calls:
    ''' -1 means start at piece 0, and it is reset to -1 after the last page.
    ''' </summary>
    Private Sub printDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim CloseString As String = String.Empty
        On Error GoTo ErrHandler
        If txtData.Text = "" Then
            MsgBox("No Data!")
            Exit Sub
        End If
        Dim PrintFont As Font
        Dim LeftMargin As Single
        Dim TopMargin As Single
        Dim UpperMargin As Single
        Dim LineToPrint As Integer
        Dim DataArray() As String
        Dim i As Short
        Dim TotalLines As Integer
        Dim LastLineToPrint As Integer

        CloseString = String.Empty
        LeftMargin = e.MarginBounds.Left
        TopMargin = e.MarginBounds.Top
        UpperMargin = TopMargin
        PrintFont = New Font("Courier New", 10)

        CloseString = String.Empty
        ' Splitting on CR alone leaves the LF of a CR LF line end at the start of the next piece,
        ' so joining the pieces without separators still gives DrawString its line breaks.
        DataArray = txtData.Text.Split(New [Char]() {vbCr})

        ' This counts lines per page. Example: a margin height of 1000, a top of 50 and a font
        ' height of 16 give 950 \ 16 - 1 = 58.
        TotalLines = (e.MarginBounds.Height - UpperMargin) \ PrintFont.GetHeight - 1
        ' With 130 pieces and 58 lines per page, the pages cover pieces 0-57, then 58-115, then
        ' 116-129, after which HasMorePages is False and LastLinePrinted goes back to -1.
        If TotalLines < DataArray.Length - 1 - LastLinePrinted Then
            LastLineToPrint = TotalLines + LastLinePrinted
            e.HasMorePages = True
        Else
            LastLineToPrint = DataArray.Length - 1
            e.HasMorePages = False
        End If


        For i = LastLinePrinted + 1 To LastLineToPrint
            CloseString &= DataArray(i)
        Next i
        If e.HasMorePages Then
            LastLinePrinted = LastLineToPrint
        Else
            LastLinePrinted = -1
        End If

        e.Graphics.DrawString(CloseString, PrintFont, System.Drawing.Brushes.Black, LeftMargin, TopMargin)
        PrintFont.Dispose()
        Exit Sub
ErrHandler:
        lblStatus.Text = "Error!"
    End Sub
	
	''' <summary>
	''' Runs the cmdClear handler between AllOff and AllOn.
	''' </summary>
	Public Sub mnuToolsClearcom_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsClearcom.Click
        AllOff()
        Call cmdClear_Click(cmdClear, New System.EventArgs())
        AllOn()
	End Sub
	
	''' <summary>
	''' Fills memory from the txtAddr address with the txtEEdata byte over the number of 64-byte
	''' blocks in txtBlocks. The same handler serves the menu item and the cmdWrite button.
	''' </summary>
	Public Sub mnuToolsClearmemory_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsClearmemory.Click, cmdWrite.Click
        Dim i, intMD, intTemp As Integer
        Dim intChecksum, intFill As Short
        Dim bytCount As Byte

        AllOff()
        If txtAddr.Text = "" Then
            AllOn()
            MsgBox("Must enter an address!")
            Exit Sub
        End If
        If Val(txtBlocks.Text) > 255 Then
            AllOn()
            MsgBox("255 blocks max!")
            Exit Sub
        End If
        If txtEEdata.Text = "" Then
            AllOn()
            MsgBox("Must enter data!")
            Exit Sub
        End If
        ' The block count is sent as a single byte, hence the 255 limit checked above.
        intBlockCount = Val(txtBlocks.Text)
        ' The fill value is sent as one byte of each block, so it cannot exceed 255 (FF).
        If Convert((txtEEdata.Text)) > 255 Then
            AllOn()
            MsgBox("FF data max!")
            Exit Sub
        End If
        intFill = Convert((txtEEdata.Text))
        DiagMuxSet()
        Timer1.Enabled = True
        While Timer1.Enabled
            System.Windows.Forms.Application.DoEvents()
        End While
        If blnSwitchError Then
            blnSwitchError = False
            AllOn()
            Exit Sub
        End If

        lblStatus.Text = "Writing to Main External EE - - -"
        intChecksum = &HA8 'Start at first checksum constant
        intChecksum = (intChecksum + intBlockCount) Mod 256 'Add constant and block count
        ' The address text is treated as four characters: the right two give the low byte and the
        ' left two give the high byte. Both go into the header frame in low-then-high order.
        intMD = StringNumber(VB.Right(txtAddr.Text, 2))
        intChecksum = (intChecksum + intMD) Mod 256 'Add low address
        intTemp = intMD
        intMD = StringNumber(VB.Left(txtAddr.Text, 2))
        intChecksum = (intChecksum + intMD) Mod 256 'Add high address
        intTemp = intTemp + (256 * intMD)
        intChecksum = (intChecksum + 13) Mod 256 'Add CR
        ' The header frame 168, count, low, high, checksum, 13 sums to 0 mod 256. The device
        ' replies "Q" when it is ready for block data.
        intChecksum = (256 - intChecksum) Mod 256 'Complement
        frmMain1.SaxComm.InputLen = 2
        frmMain1.SaxComm.InTimeOut = 2000
        frmMain1.SaxComm.OutputArray = New Byte() {168, intBlockCount, StringNumber(VB.Right(txtAddr.Text, 2)), StringNumber(VB.Left(txtAddr.Text, 2)), intChecksum, 13}
        strData = frmMain1.SaxComm.Input
        If strData <> "Q" & vbCr Then
            AllOn()
            MsgBox("ERROR on Next")
            Exit Sub
        End If
        ' Every block except the last is sent here, byte by byte: 172, then 64 fill bytes, a
        ' checksum and CR. Each block must be answered with "Q". A count of 0 or 1 skips this
        ' loop.
        If intBlockCount > 1 Then
            For bytCount = 0 To intBlockCount - 2
                frmMain1.SaxComm.Output = 172
                intChecksum = 172
                For i = 1 To 64
                    frmMain1.SaxComm.Output = CByte(intFill)
                    intChecksum = (intChecksum + intFill) Mod 256
                Next i
                intChecksum = (intChecksum + 13) Mod 256 'Add CR
                intChecksum = (256 - intChecksum) Mod 256
                frmMain1.SaxComm.Output = CByte(intChecksum)
                frmMain1.SaxComm.InputLen = 2
                frmMain1.SaxComm.InTimeOut = 2000
                frmMain1.SaxComm.Output = 13
                strData = frmMain1.SaxComm.Input
                If strData <> "Q" & vbCr Then
                    AllOn()
                    MsgBox("ERROR on Next DATA")
                    lblStatus.Text = "Next error!"
                    Exit Sub
                End If
            Next bytCount
        End If
        frmMain1.SaxComm.Output = 172
        intChecksum = 172
        ' The last block also holds 64 bytes (66 to 129), whatever the count. It must be answered
        ' with "S" instead of "Q", which marks the end of the fill.
        For i = 66 To 129
            frmMain1.SaxComm.Output = CByte(intFill)
            intChecksum = (intChecksum + intFill) Mod 256
        Next i
        intChecksum = (intChecksum + 13) Mod 256 'Add CR
        intChecksum = (256 - intChecksum) Mod 256
        frmMain1.SaxComm.Output = CByte(intChecksum)
        frmMain1.SaxComm.InputLen = 2
        frmMain1.SaxComm.InTimeOut = 2000
        frmMain1.SaxComm.Output = 13
        strData = frmMain1.SaxComm.Input
        If strData <> "S" & vbCr Then
            AllOn()
            MsgBox("ERROR on Done")
            lblStatus.Text = "Done error!"
            Exit Sub
        End If
        lblStatus.Text = "Done!"
        AllOn()
	End Sub
	
	''' <summary>
	''' Switches to main and sends the two-byte frame 166, 13 with a 1-second timeout. The reply is
	''' read but not checked, and this handler does not call AllOff or AllOn.
	''' </summary>
	Public Sub mnuToolsExitprog_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsExitprog.Click
        Dim i As Integer

        optSelect(0).Checked = True
        DiagMuxSet()
        Timer1.Enabled = True
        While Timer1.Enabled
            System.Windows.Forms.Application.DoEvents()
        End While
        If blnSwitchError Then
            blnSwitchError = False
            Exit Sub
        End If
        frmMain1.SaxComm.InputLen = 2
        frmMain1.SaxComm.InTimeOut = 1000
        frmMain1.SaxComm.OutputArray = New Byte() {166, 13}
        strData = frmMain1.SaxComm.Input
        i = 1
	End Sub
	
	''' <summary>
	''' Runs the firmware download handler on frmMain1 while this form's controls are bracketed by
	''' AllOff and AllOn.
	''' </summary>
	Public Sub mnuToolsFirmwareupdate_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsFirmwareupdate.Click
        AllOff()
        frmMain1.mnuToolsFirmwaredownload_Click(eventSender, eventArgs)
        AllOn()
	End Sub
	
	''' <summary>
	''' Switches to audio, sends the E/M frame and expects exactly six characters back. The first
	''' three are shown as hex bytes.
	''' </summary>
	Public Sub mnuToolsPartid_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsPartid.Click
        Dim strByte As String

        AllOff()
        optSelect(1).Checked = True
        txtData.Text = ""
        lblStatus.Text = "Reading manufacturer - - -"
        DiagMuxSet()
        Timer1.Enabled = True
        While Timer1.Enabled
            System.Windows.Forms.Application.DoEvents()
        End While
        If blnSwitchError Then
            blnSwitchError = False
            AllOn()
            Exit Sub
        End If
        frmMain1.SaxComm.InputLen = 6
        frmMain1.SaxComm.InTimeOut = 2000
        frmMain1.SaxComm.OutputArray = New Byte() {Asc("E"), 48, 0, Asc("M"), 13}
        strData = frmMain1.SaxComm.Input
        If Len(strData) <> 6 Then
            lblStatus.Text = "Error!"
        Else
            ' Code page 28591 (ISO-8859-1) maps each character to a single byte equal to its code,
            ' so characters 0-255 come back as their byte values. Hex does not pad, so 5 shows as
            ' "5".
            strByte = Hex(System.Text.Encoding.GetEncoding(28591).GetBytes(Mid(strData, 1, 1))(0))
            strByte = strByte & " " & Hex(System.Text.Encoding.GetEncoding(28591).GetBytes(Mid(strData, 2, 1))(0))
            strByte = strByte & " " & Hex(System.Text.Encoding.GetEncoding(28591).GetBytes(Mid(strData, 3, 1))(0))
            txtData.Text = "Audio Memory Manufacturer Code is: " & strByte
            lblStatus.Text = "Done!"
        End If
        ' Switches the link back to main whatever the outcome, so later operations do not start on
        ' the audio side.
        Call MuxSet("main")
        AllOn()
	End Sub
	
	Public Sub mnuToolsUnitversion_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mnuToolsUnitversion.Click
        Dim intAddress As Short
        Dim intChecksum As Byte
        Dim strVer As String

        AllOff()
        optSelect(0).Checked = True
        strVer = ""
        ' Reads four bytes from main-side addresses 141 to 144 and uses the second character of
        ' each reply as one character of the version string.
        For intAddress = 0 To 3
            ' 312 is 171 + 141, the constant part of the frame. For address 0, 312 + 13 = 325,
            ' which is 69 mod 256, so the checksum is 187, and 171+0+0+141+187+13 = 512, which is
            ' 0 mod 256.
            intChecksum = (312 + intAddress + 13) Mod 256
            intChecksum = (256 - intChecksum) Mod 256
            frmMain1.SaxComm.InputLen = 4
            frmMain1.SaxComm.InTimeOut = 2000
            frmMain1.SaxComm.OutputArray = New Byte() {171, 0, 0, 141 + intAddress, intChecksum, 13}
            strData = frmMain1.SaxComm.Input
            If VB.Left(strData, 1) <> "[" Then
                AllOn()
                MsgBox("ERROR on EE data")
                Exit Sub
            End If
            ' A True result from CheckSum is handled as a failure and stops the read.
            If CheckSum(strData) Then
                AllOn()
                MsgBox("Check Sum Error!")
                Exit Sub
            End If
            strVer = strVer & Mid(strData, 2, 1)
        Next intAddress
        ' The result is kept in the shared strUnitVersion as well as being shown.
        strUnitVersion = strVer
        txtData.Text = "CTG-2A firmware version is: " & strUnitVersion
        AllOn()
	End Sub
	
    Private Sub optRelay_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optRelay.CheckedChanged
        ' CheckedChanged fires for the button losing the check as well as the one gaining it, so
        ' only the checked one sends frames. Disabled buttons are ignored.
        If eventSender.Checked Then
            Dim index As Short = optRelay.GetIndex(eventSender)
            If Not optRelay(index).Enabled Then Exit Sub
            AllOff()
            Dim strTemp As String
            Dim bytTemp As Byte
            Select Case index
                Case 0
                    strTemp = ""
                    ' Each precomputed checksum is the complement of the other frame bytes plus
                    ' 13. Here 170+1+2+110+13 = 296, which is 40 mod 256, so 256-40 is sent. The
                    ' other three frames work the same way: 51, 38 and 48 come from their own
                    ' bytes.
                    bytTemp = (256 - 40) Mod 256
                    frmMain1.SaxComm.InputLen = 2
                    frmMain1.SaxComm.InTimeOut = 2000
                    frmMain1.SaxComm.OutputArray = New Byte() {170, 1, 2, 110, bytTemp, 13}
                    strData = frmMain1.SaxComm.Input
                    If strData <> "S" & vbCr Then
                        AllOn()
                        MsgBox("ERROR on RLTIME write")
                        Exit Sub
                    End If

                    strTemp = ""
                    bytTemp = (256 - 51) Mod 256
                    frmMain1.SaxComm.InputLen = 2
                    frmMain1.SaxComm.InTimeOut = 2000
                    frmMain1.SaxComm.OutputArray = New Byte() {170, 1, &H43, 56, bytTemp, 13}
                    strData = frmMain1.SaxComm.Input
                    If strData <> "S" & vbCr Then
                        AllOn()
                        MsgBox("ERROR on FLAGS4 write")
                        Exit Sub
                    End If
                Case 1
                    strTemp = ""
                    bytTemp = (256 - 38) Mod 256
                    frmMain1.SaxComm.InputLen = 2
                    frmMain1.SaxComm.InTimeOut = 2000
                    frmMain1.SaxComm.OutputArray = New Byte() {170, 1, 0, 110, bytTemp, 13}
                    strData = frmMain1.SaxComm.Input
                    If strData <> "S" & vbCr Then
                        AllOn()
                        MsgBox("ERROR on RLTIME write")
                        Exit Sub
                    End If

                    strTemp = ""
                    bytTemp = (256 - 48) Mod 256
                    frmMain1.SaxComm.InputLen = 2
                    frmMain1.SaxComm.InTimeOut = 2000
                    frmMain1.SaxComm.OutputArray = New Byte() {170, 1, &H40, 56, bytTemp, 13}
                    strData = frmMain1.SaxComm.Input
                    If strData <> "S" & vbCr Then
                        AllOn()
                        MsgBox("ERROR on FLAGS4 write")
                        Exit Sub
                    End If

            End Select
            AllOn()
        End If
    End Sub
	
    ''' <summary>
    ''' Clears txtData and enables the command buttons that suit the chosen target. Index 1 turns
    ''' off cmdWrite, and index 2 leaves only cmdClear on.
    ''' </summary>
    Private Sub optSelect_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optSelect.CheckedChanged
        AllOff()
        txtData.Text = ""
        If Not SkipAllOn Then
            If eventSender.Checked Then
                Select Case optSelect.GetIndex(eventSender)
                    Case 0
                        cmdClear.Enabled = True
                        cmdRead.Enabled = True
                        cmdWrite.Enabled = True
                        cmdQuery.Enabled = True
                        cmdReadRAM.Enabled = True
                        cmdWriteRAM.Enabled = True
                    Case 1
                        cmdClear.Enabled = True
                        cmdRead.Enabled = True
                        cmdWrite.Enabled = False
                        cmdQuery.Enabled = True
                        cmdReadRAM.Enabled = True
                        cmdWriteRAM.Enabled = True
                    Case 2
                        cmdClear.Enabled = True
                        cmdRead.Enabled = False
                        cmdWrite.Enabled = False
                        cmdQuery.Enabled = False
                        cmdReadRAM.Enabled = False
                        cmdWriteRAM.Enabled = False
                End Select
            End If
            AllOn()
        End If
    End Sub
	
	
	''' <summary>
	''' Turning itself off ends the DoEvents wait loops that poll Timer1.Enabled, so the timer's
	''' interval sets how long each wait lasts.
	''' </summary>
	Private Sub Timer1_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
    End Sub
	
	''' <summary>
	''' Switches the link to audio when optSelect(1) is checked, and to main otherwise. It sets
	''' blnSwitchError only on failure and leaves the caller to clear it.
	''' </summary>
	Private Sub DiagMuxSet()
        AllOff()
        If optSelect(1).Checked Then
            frmMain1.SaxComm.InputLen = 2
            frmMain1.SaxComm.InTimeOut = 2000
            frmMain1.SaxComm.OutputArray = New Byte() {165, 13}
            strData = frmMain1.SaxComm.Input
            blnSwitchError = False
            ' An empty reply, "S" or "K" is accepted with no error, and only "U" means busy.
            Select Case strData
                Case ""
                Case "S" & vbCr
                Case "K" & vbCr
                Case "U" & vbCr
                    MsgBox("Audio Processor is busy!")
                    blnSwitchError = True
                Case Else
                    MsgBox("ERROR on switch Audio micro")
                    blnSwitchError = True
            End Select
        Else
            frmMain1.SaxComm.InputLen = 2
            frmMain1.SaxComm.InTimeOut = 2000
            frmMain1.SaxComm.OutputArray = New Byte() {90, 13}
            strData = frmMain1.SaxComm.Input
            If strData <> "S" & vbCr Then
                MsgBox("ERROR on switch Main micro")
                blnSwitchError = True
            End If
        End If
        AllOn()
	End Sub
	
	Private Sub Timer2_Tick(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False
    End Sub
	
	Private Sub DisplayAnalog()
        AllOff()
        On Error GoTo ReportError
        Dim intT As Byte
        Dim strTemp As String

        ' Bit 7 is the sign (set means positive) and the low seven bits are the size. Example: 133
        ' gives 133 And 127 = 5 and shows "+5", while 5 shows "-5".
        intT = bytAnalog And (255 - 128)
        strTemp = CStr(intT)
        If bytAnalog > 127 Then 'Positive
            strTemp = "+" & strTemp
        Else
            strTemp = "-" & strTemp
        End If
        cmbAnalog.Text = strTemp
        AllOn()
        Exit Sub
ReportError:
        AllOn()
        MsgBox("Illegal value in Analog Calibration!")
    End Sub
	
	Private Sub DisplayDigital()
        Dim intT As Byte
        Dim strTemp As String

        AllOff()

        ' Only the low five bits (mask 31) are the size, and bit 5 (value 32) is the sign.
        ' Example: 35 gives 3 with bit 5 set, so it shows "+3". Bits 6 and 7 are ignored.
        intT = bytDigital And (255 - 224)
        strTemp = CStr(intT)
        If (bytDigital And 32) Then
            strTemp = "+" & strTemp
        Else
            strTemp = "-" & strTemp
        End If
        cmbDigital.Text = strTemp

        AllOn()
	End Sub
	
    Public Sub mnuHelpAbout_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles AboutToolStripMenuItem.Click
        frmAbout.Show()
        ' Setting TopMost to True and then back to False brings the About form to the front
        ' without keeping it above other windows.
        frmAbout.TopMost = True
        frmAbout.TopMost = False
	End Sub
	
    Public Sub mnuHelpHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles InstructionsToolStripMenuItem.Click
        On Error GoTo ReportError
        ' Any error from opening the PDF next to the program, such as a missing file or no program
        ' to open it, leads to the message below.
        Process.Start(My.Application.Info.DirectoryPath & "\help.pdf")
        Exit Sub
ReportError:
        MsgBox("No Instructions Available!")
	End Sub
	
    Public Sub mnuHelpTP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ProductManualToolStripMenuItem.Click
        On Error GoTo ReportError
        ' Same approach as the help file: the manual PDF is opened from the program folder, and
        ' any error shows the message instead.
        Process.Start(My.Application.Info.DirectoryPath & "\CTG-2A.pdf")
        Exit Sub
ReportError:
        MsgBox("Product Manual Not Available!")
	End Sub
End Class
