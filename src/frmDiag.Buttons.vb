' Handles the diagnostic form's buttons and calibration lists, which talk to the connected unit
' through frmMain1.SaxComm. Most handlers follow the same order: AllOff, an optional mux switch
' followed by a DoEvents loop until Timer1 turns itself off, then requests sent by setting
' InputLen and InTimeOut, assigning OutputArray and reading Input, and finally AllOn. Checksummed
' frames end in 13, and their checksum byte makes all the frame bytes sum to 0 mod 256. Replies
' are checked by their first character and by CheckSum, which returns True for a bad reply. The
' calibration lists and the calibration read write their bytes through cmdIntWr_Click, using
' optSelect, txtAddr and txtEEdata as its inputs and the form-level flag SkipAllOn.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Friend Class frmDiag
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Turns the selected "-n" or "+n" text into an analog calibration byte and writes it to main
    ''' memory address F2 and clock chip address 12. The Enabled check means selections made while
    ''' the list is disabled write nothing.
    ''' </summary>
    Private Sub cmbAnalog_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbAnalog.SelectedIndexChanged
        Dim intValue As Short
        Dim strHex As String
        If cmbAnalog.Enabled Then
            'Called when the user selects an item
            SkipAllOn = True
            AllOff()

            'Computer the analog value byte
            intValue = Val(VB.Right(cmbAnalog.Text, Len(cmbAnalog.Text) - 1))
            ' The sign goes in the top bit and the magnitude in the low seven: "-5" gives 5, hex
            ' "05", while "+5" gives 5 + 128 = 133, hex "85".
            If VB.Left(cmbAnalog.Text, 1) = "+" Then intValue = intValue + 128
            strHex = Hex(intValue)
            ' Hex drops leading zeros, so one-digit results are padded to the two digits txtEEdata
            ' holds.
            If Len(strHex) = 1 Then strHex = "0" & strHex
            txtEEdata.Text = strHex

            'Program it into the EEPROM
            optSelect(0).Checked = True
            ' Main memory (option 0) at F2 is written first, with SkipAllOn still True from above.
            txtAddr.Text = "F2"
            Call cmdIntWr_Click(cmdIntWr, New System.EventArgs())

            ' The same data byte then goes to the clock chip (option 2) at 12, with SkipAllOn
            ' cleared just before this last write only.
            optSelect(2).Checked = True
            txtAddr.Text = "12"
            SkipAllOn = False
            Call cmdIntWr_Click(cmdIntWr, New System.EventArgs())

            AllOn()
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the analog list, but for the digital calibration byte, which is written to
    ''' main memory F4 and clock chip 08.
    ''' </summary>
    Private Sub cmbDigital_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbDigital.SelectedIndexChanged
        Dim intValue As Short
        Dim strHex As String
        If cmbDigital.Enabled Then
            'Called when the user selects an item
            AllOff()
            SkipAllOn = True

            'Compute the digital value byte
            intValue = Val(VB.Right(cmbDigital.Text, Len(cmbDigital.Text) - 1))
            'The digital value is 6 bits from 0-64.
            'Values from 0-31 are negative, and 32-64 are positive.
            intValue = intValue + 64
            ' Bit 6 (64) is always set and bit 5 (32) carries the sign: "-5" gives 5 + 64 = 69,
            ' hex "45", and "+5" gives 5 + 64 + 32 = 101, hex "65". The list's 0-31 magnitudes fit
            ' in the low five bits.
            If VB.Left(cmbDigital.Text, 1) = "+" Then intValue = intValue + 32

            strHex = Hex(intValue)
            If Len(strHex) = 1 Then strHex = "0" & strHex
            txtEEdata.Text = strHex

            optSelect(0).Checked = True
            txtAddr.Text = "F4"
            Call cmdIntWr_Click(cmdIntWr, New System.EventArgs())

            optSelect(2).Checked = True
            txtAddr.Text = "08"
            SkipAllOn = False
            Call cmdIntWr_Click(cmdIntWr, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Reads the digital and analog calibration bytes back from the clock chip and shows them, then
    ''' rewrites the digital value. Any bad reply re-enables the controls and stops before the later
    ''' steps.
    ''' </summary>
    Private Sub cmdCalRead_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCalRead.Click
        Dim bytAddr As Short
        Dim ByteChksum As Byte
        Dim StrTemp As String

        AllOff()
        txtData.Text = ""

        'Set the Mux
        Call MuxSet("main")

        'Read the Digital value
        Timer1.Enabled = True
        ' Busy-waits with DoEvents until Timer1.Enabled goes False, so the mux has time to settle
        ' while the form keeps responding.
        Do While Timer1.Enabled = True
            System.Windows.Forms.Application.DoEvents()
        Loop

        'Read clock data
        ByteChksum = 190
        ' 169 + 1 + 255 + 8 + 13 = 446, which is 190 mod 256. The checksum 256 - 190 = 66 brings
        ' the frame total to 512.
        ByteChksum = (256 - ByteChksum) Mod 256
        frmMain1.SaxComm.InputLen = 4
        frmMain1.SaxComm.InTimeOut = 2000
        ' Reads clock chip address 8, the same location cmbDigital writes as "08".
        frmMain1.SaxComm.OutputArray = {169, 1, 255, 8, ByteChksum, 13}
        strData = frmMain1.SaxComm.Input
        ' A valid reply starts with "\". A failure here aborts before the analog read is
        ' attempted.
        If VB.Left(strData, 1) <> "\" Then   'Chip info message
            AllOn()
            MsgBox("ERROR on clock data")
            Exit Sub
        Else
            If CheckSum(strData) Then
                AllOn()
                MsgBox("Check Sum Error!")
                Exit Sub
            End If

            'Display
            StrTemp = Mid(strData, 2, 1)
            ' Code page 28591 maps each character to the byte of the same value, which recovers
            ' the raw data byte. Only its low 6 bits are kept in bytDigital.
            bytAddr = System.Text.Encoding.GetEncoding(28591).GetBytes(StrTemp)(0)
            bytDigital = System.Text.Encoding.GetEncoding(28591).GetBytes(StrTemp)(0) And 63S
            Call DisplayDigital()
        End If

        'Read the Analog value
        AllOff()
        ' 169 + 1 + 255 + 18 + 13 = 456, which is 200 mod 256, so the checksum is 56. Address 18
        ' is hex 12, the clock location cmbAnalog writes.
        ByteChksum = 200
        ByteChksum = (256 - ByteChksum) Mod 256
        frmMain1.SaxComm.InputLen = 4
        frmMain1.SaxComm.InTimeOut = 2000
        frmMain1.SaxComm.OutputArray = {169, 1, 255, 18, ByteChksum, 13}
        strData = frmMain1.SaxComm.Input
        If VB.Left(strData, 1) <> "\" Then   'Chip info message
            AllOn()
            MsgBox("ERROR on clock data")
            Exit Sub
        Else
            If CheckSum(strData) Then
                AllOn()
                MsgBox("Check Sum Error!")
                Exit Sub
            End If

            'Display
            StrTemp = Mid(strData, 2, 1)
            bytAddr = System.Text.Encoding.GetEncoding(28591).GetBytes(StrTemp)(0)
            ' The full byte is kept, because the analog sign lives in bit 7.
            bytAnalog = System.Text.Encoding.GetEncoding(28591).GetBytes(StrTemp)(0)
            Call DisplayAnalog()
        End If

        'Re-write the old digital value to enable the input
        AllOff()
        ' Bit 6 is forced on, as cmbDigital always does. For example, bytDigital 5 gives 69, hex
        ' "45", which is written to F4 in main memory and to 08 in the clock chip.
        bytAddr = bytDigital And 63S
        bytAddr = bytAddr Or 64S
        StrTemp = Hex(bytAddr)
        If Len(StrTemp) = 1 Then StrTemp = "0" & StrTemp
        txtEEdata.Text = StrTemp
        optSelect(0).Checked = True
        txtAddr.Text = "F4"
        Call cmdIntWr_Click(cmdIntWr, New System.EventArgs())
        optSelect(2).Checked = True
        txtAddr.Text = "08"
        Call cmdIntWr_Click(cmdIntWr, New System.EventArgs())

        txtData.Text = "Done!"
        lblStatus.Text = ""
        AllOn()
    End Sub

    ''' <summary>
    ''' Reopens the link to clear it. The close happens before the error handler is set. Any error
    ''' while setting the ports or opening jumps to ErrorOpen, and so does a port that is still
    ''' closed after opening.
    ''' </summary>
    Private Sub cmdClear_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClear.Click
        AllOff()

        'Clear any communications errors
        If frmMain1.SaxComm.PortOpen = True Then
            frmMain1.SaxComm.PortOpen = False
        End If
        On Error GoTo ErrorOpen

        frmMain1.SaxComm.CommPort = strCTG2Aaddress
        frmMain1.SaxComm.NetworkPort = strCTG2ADataPort
        frmMain1.SaxComm.PortOpen = True
        If frmMain1.SaxComm.PortOpen = False Then GoTo ErrorOpen

        lblStatus.Text = "Comm port cleared"
        AllOn()
        Exit Sub

ErrorOpen:
        AllOn()
        MsgBox("Error on port open!")
        lblStatus.Text = "Comm error!"
    End Sub

    ''' <summary>
    ''' Setting TopMost True and then False brings frmMain1 to the front without leaving it pinned
    ''' above other windows.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdClose.Click, mnuFileClose.Click
        frmMain1.Show()
        frmMain1.TopMost = True
        frmMain1.TopMost = False
        Me.Close()
    End Sub

    ''' <summary>
    ''' End stops the whole application, not just this form.
    ''' </summary>
    Private Sub cmdExit_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdExit.Click, mnuFileExit.Click
        'Exit the application
        End
    End Sub

    ''' <summary>
    ''' Finds out which unit answers. The interval is raised to 2000 for the mux wait and set back
    ''' to 500 on both the switch-error exit and the normal end.
    ''' </summary>
    Private Sub cmdQuery_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdQuery.Click
        AllOff()
        Timer1.Interval = 2000

        'Set Mux for diagnostic mode
        Call DiagMuxSet()
        Timer1.Enabled = True
        Do While Timer1.Enabled = True
            System.Windows.Forms.Application.DoEvents()
        Loop

        ' The flag is cleared here, so the next attempt starts without a stale error.
        If blnSwitchError Then
            blnSwitchError = False
            lblStatus.Text = "USB switching error!"
            Timer1.Interval = 500
            AllOn()
            Exit Sub
        End If

        lblStatus.Text = ""
        frmMain1.SaxComm.InputLen = 10
        frmMain1.SaxComm.InTimeOut = 2000
        frmMain1.SaxComm.OutputArray = {113, 13}
        strResponse = frmMain1.SaxComm.Input
        ' InStr compares case-sensitively under the default binary compare, so the capitalization
        ' of the name alone tells the main, audio and loader units apart. Under Option Strict Off,
        ' a nonzero position counts as True.
        If InStr(strResponse, "CTG-2") Then
            lblStatus.Text = "CTG-2A Main Found!"
        ElseIf InStr(strResponse, "ctg-2") Then
            lblStatus.Text = "ctg-2A Audio Found!"
        ElseIf InStr(strResponse, "Ctg-2") Then
            lblStatus.Text = "Ctg-2A Loader found!"
        Else
            MsgBox("CTG-2A not connected!")
            lblStatus.Text = "Communication Error!"
        End If
        Timer1.Interval = 500
        AllOn()
    End Sub

    ''' <summary>
    ''' Reads txtBlocks blocks of 64 bytes of external memory from the hex address in txtAddr and
    ''' shows them as a hex dump of 16 bytes per line.
    ''' </summary>
    Private Sub cmdRead_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdRead.Click
        Dim intAddr As Integer, intCount As Integer, intByte As Integer, strBytes As String = "", TxtLine As String

        AllOff()
        txtData.Text = ""
        DiagMuxSet()
        Timer1.Enabled = True
        Do While Timer1.Enabled = True
            System.Windows.Forms.Application.DoEvents()
        Loop
        ' On a switch error, only the controls are re-enabled; nothing is read.
        If blnSwitchError Then
            blnSwitchError = False
            AllOn()
            Exit Sub
        End If
        lblStatus.Text = "Reading Main External EE - - -"
        ' Val returns 0 for empty or non-numeric text, so no block is read, the dump stays empty
        ' and the status still ends as "Done!".
        For intCount = 0 To Val(txtBlocks.Text) - 1
            ' Each block starts 64 bytes after the previous one, and And &HFFFF wraps past FFFF.
            ' For example, start FFE0 with two blocks reads FFE0 and then 0020.
            intAddr = (Convert(txtAddr.Text) + 64 * intCount) And &HFFFF
            ' The address is sent low byte first. UnitAsk is given 67, which leaves room for the
            ' leading "Y" and the 64 data characters taken below.
            strData = UnitAsk(Frame(169, 1, intAddr Mod 256, intAddr \ 256), 67)
            ' OrElse skips CheckSum when the first character is already wrong.
            If VB.Left(strData, 1) <> "Y" OrElse CheckSum(strData) Then
                AllOn()
                MsgBox("ERROR on External EE data")
                lblStatus.Text = "Error!"
                Exit Sub
            End If
            strBytes = strBytes & Mid(strData, 2, 64)
        Next intCount
        For intCount = 0 To Len(strBytes) \ 16 - 1
            ' Labels are recomputed from txtAddr with the same 16-bit wrap and padded to four
            ' digits. Each 64-byte block gives four lines, and three spaces after the eighth byte
            ' split each line into halves.
            TxtLine = Hex((Convert(txtAddr.Text) + 16 * intCount) And &HFFFF).PadLeft(4, "0"c) & ": "
            For intByte = 0 To 15
                TxtLine = TxtLine & Hex(AscW(strBytes(16 * intCount + intByte))).PadLeft(2, "0"c) & If(intByte = 7, "   ", " ")
            Next intByte
            txtData.Text = txtData.Text & TxtLine & vbNewLine
        Next intCount
        lblStatus.Text = "Done!"
        AllOn()
    End Sub

    ''' <summary>
    ''' Dumps the memory chosen by optSelect, one byte per request: option 0 reads 256 main bytes,
    ''' option 1 reads 256 audio bytes, and otherwise 32 clock chip bytes are read.
    ''' </summary>
    Private Sub cmdReadint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReadInt.Click
        Dim bytAddr As Integer, ByteChksum As Byte, strBytes As String, TxtLine As String, strByte As String
        Dim strMsg As New System.Text.StringBuilder 'Declaring the StringBuilder
        Dim strMsg2 As New System.Text.StringBuilder

        AllOff()
        'Setting the font of txtData to 'Courier New'
        txtData.Font = New System.Drawing.Font("Courier New", 8, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        'Set the Mux
        Call DiagMuxSet()
        Timer1.Enabled = True
        Do While Timer1.Enabled = True
            System.Windows.Forms.Application.DoEvents()
        Loop

        If blnSwitchError = True Then
            blnSwitchError = False
            AllOn()
            Exit Sub
        End If

        If optSelect(0).Checked = True Then
            lblStatus.Text = "Reading Main memory - - - "
            strBytes = ""
            txtData.Text = ""
            For bytAddr = 0 To 255
                ' 171 + 0 + 0 + address + 13. For address 0 the sum is 184, so the checksum is 72.
                ByteChksum = (171 + bytAddr + 13) Mod 256
                ByteChksum = (256 - ByteChksum) Mod 256
                frmMain1.SaxComm.InputLen = 4
                frmMain1.SaxComm.InTimeOut = 2000
                frmMain1.SaxComm.OutputArray = {171, 0, 0, bytAddr, ByteChksum, 13}
                strData = frmMain1.SaxComm.Input
                ' A reply must start with "[". A checksum failure only shows a message and reading
                ' continues, so that byte still goes into the dump.
                If VB.Left(strData, 1) <> "[" Then   'Chip info message
                    MsgBox("ERROR on EE data")
                    AllOn()
                    Exit Sub
                Else
                    If CheckSum(strData) Then
                        MsgBox("Check Sum Error!" & strData)
                    End If
                End If

                strBytes = strBytes & Mid(strData, 2, 1)
            Next bytAddr
            For bytAddr = 0 To 15
                ' The row label is padded to two digits, so row 15 shows "F0". ByteChksum is
                ' reused below as the column counter.
                TxtLine = Hex(bytAddr * 16)
                If Len(TxtLine) = 1 Then TxtLine = "0" & TxtLine
                TxtLine = TxtLine & ": "
                For ByteChksum = 0 To 15
                    strByte = Mid(strBytes, bytAddr * 16 + ByteChksum + 1, 1)
                    strByte = Hex(System.Text.Encoding.GetEncoding(28591).GetBytes(strByte)(0))
                    If Len(strByte) = 1 Then strByte = "0" & strByte
                    TxtLine = TxtLine & strByte & " "
                    If ByteChksum = 7 Then TxtLine = TxtLine & "  "
                Next ByteChksum
                TxtLine = TxtLine & vbNewLine
                txtData.Text = txtData.Text & TxtLine
            Next bytAddr
        ElseIf optSelect(1).Checked = True Then
            lblStatus.Text = "Reading Audio memory - - - "
            strBytes = ""
            txtData.Text = ""
            ' Dim (256) gives indices 0 through 256, which is 257 bytes. Only 0-255 are filled, so
            ' the last byte stays 0 and shows at the end of the error dump.
            Dim bytArrayAudioConfigBytes(256) As Byte
            ReDim bytArrayAudioConfigBytes(256)
            For bytAddr = 0 To 255
                frmMain1.SaxComm.InputLen = 2
                frmMain1.SaxComm.InTimeOut = 1000
                ' The audio request has no checksum. The reply must be exactly two bytes: the data
                ' byte, then 13.
                frmMain1.SaxComm.OutputArray = {82, bytAddr, 13}
                '--------BEGIN NEW CODE-------------
                Dim SingleByteIn As Integer
                Dim msgFromSerialPort() As Byte
                ' The byte count and the raw array are read instead of Input, so the error message
                ' can show exactly what arrived.
                SingleByteIn = frmMain1.SaxComm.InputArray_GetBytesAvailable
                msgFromSerialPort = frmMain1.SaxComm.InputArray_GetArray
                ' OrElse keeps index 1 from being read when the count is not 2.
                If SingleByteIn <> 2 OrElse msgFromSerialPort(1) <> 13 Then
                    'Looking for a single message that is  [CHAR][13]
                    AllOn()
                    'Build a string showing all the bytes recieved for the single message
                    Dim strExByteThisMsg As String
                    'Return either the bytes, or the error message of No 
                    If SingleByteIn = 0 Then
                        strExByteThisMsg = "No Bytes Recieved"
                    Else
                        Dim n As Integer
                        strMsg2.Clear()
                        For n = 0 To SingleByteIn - 1
                            strMsg2.Append(msgFromSerialPort(n).ToString("X2") & " ")
                        Next
                        strExByteThisMsg = strMsg2.ToString
                    End If
                    'Build a string showing all the bytes collected (multiple messages to build).
                    Dim x As Integer
                    strMsg2.Clear()
                    For x = 0 To bytArrayAudioConfigBytes.Length - 1
                        strMsg2.Append(bytArrayAudioConfigBytes(x).ToString("X2") & " ")
                    Next

                    ' The message shows the failing index, this reply's bytes in hex and every
                    ' byte collected so far.
                    MsgBox("ERROR on Audio EE data" & vbCrLf & "Byte Number:" & bytAddr.ToString & "This Byte message:" & strExByteThisMsg & vbCrLf & "All Bytes:" & strMsg2.ToString)
                    Exit Sub
                End If
                'Capture all the bytes from each message, then disply at the end
                bytArrayAudioConfigBytes(bytAddr) = msgFromSerialPort(0)

                '--------END NEW CODE-------------
            Next bytAddr
            ' Rows are built in a StringBuilder and assigned to txtData once. Column 7 gets two
            ' spaces and column 15 ends the row with a newline.
            strMsg.Clear()
            For bytAddr = 0 To 15
                strMsg2.Clear()
                TxtLine = Hex(bytAddr * 16)
                If Len(TxtLine) = 1 Then TxtLine = "0" & TxtLine
                strMsg2.Append(TxtLine & ": ")
                For ByteChksum = 0 To 15
                    If ByteChksum = 7 Then
                        strMsg2.Append(bytArrayAudioConfigBytes((bytAddr * 16) + ByteChksum).ToString("X2") & "  ")
                    ElseIf ByteChksum = 15 Then
                        strMsg2.Append(bytArrayAudioConfigBytes((bytAddr * 16) + ByteChksum).ToString("X2") & vbNewLine)
                    Else
                        strMsg2.Append(bytArrayAudioConfigBytes((bytAddr * 16) + ByteChksum).ToString("X2") & " ")
                    End If
                Next ByteChksum
                strMsg.Append(strMsg2)
            Next bytAddr
            txtData.Text = strMsg.ToString
        Else
            lblStatus.Text = "Reading Clock chip - - - "
            'The first 32 bytes of the clock chip is the configuration EEPROM for the clock chip.
            strBytes = ""
            txtData.Text = ""
            For bytAddr = 0 To 31
                ' 425 is 169 + 1 + 255. For address 0 the sum is 438, which is 182 mod 256, so the
                ' checksum is 74.
                ByteChksum = (425 + bytAddr + 13) Mod 256
                ByteChksum = (256 - ByteChksum) Mod 256
                frmMain1.SaxComm.InputLen = 4
                frmMain1.SaxComm.InTimeOut = 2000
                frmMain1.SaxComm.OutputArray = {169, 1, 255, bytAddr, ByteChksum, 13}
                strData = frmMain1.SaxComm.Input
                ' Unlike the main memory branch, a checksum failure here aborts the read.
                If VB.Left(strData, 1) <> "\" Then   'Chip info message
                    AllOn()
                    MsgBox("ERROR on clock data")
                    Exit Sub
                Else
                    If CheckSum(strData) Then
                        AllOn()
                        MsgBox("Check Sum Error!")
                        Exit Sub
                    End If
                End If

                strBytes = strBytes & Mid(strData, 2, 1)
            Next bytAddr
            ' Two rows of 16 cover the 32 bytes read.
            For bytAddr = 0 To 1
                TxtLine = Hex(bytAddr * 16)
                If Len(TxtLine) = 1 Then TxtLine = "0" & TxtLine
                TxtLine = TxtLine & ": "
                For ByteChksum = 0 To 15
                    strByte = Mid(strBytes, bytAddr * 16 + ByteChksum + 1, 1)
                    strByte = Hex(System.Text.Encoding.GetEncoding(28591).GetBytes(strByte)(0))
                    If Len(strByte) = 1 Then strByte = "0" & strByte
                    TxtLine = TxtLine & strByte & " "
                    If ByteChksum = 7 Then TxtLine = TxtLine & "  "
                Next ByteChksum
                TxtLine = TxtLine & vbNewLine
                txtData.Text = txtData.Text & TxtLine
            Next bytAddr
        End If
        lblStatus.Text = "Done!"
        AllOn()
    End Sub

    ''' <summary>
    ''' Reads one RAM byte at the address given by the last two characters of txtAddr and shows it
    ''' in txtEEdata as two hex digits. The local strData hides the form-level strData the other
    ''' handlers use.
    ''' </summary>
    Private Sub cmdReadRam_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReadRAM.Click
        Dim bytAddr As Short, ByteChksum As Byte, strTemp As String, strData As String

        AllOff()
        lblStatus.Text = ""

        ' 172 is 171 + 1, the first two frame bytes.
        ByteChksum = 172
        bytAddr = Convert(VB.Right(txtAddr.Text, 2))
        ByteChksum = (ByteChksum + bytAddr + 13) Mod 256
        ByteChksum = (256 - ByteChksum) Mod 256
        frmMain1.SaxComm.InputLen = 4
        frmMain1.SaxComm.InTimeOut = 2000
        frmMain1.SaxComm.OutputArray = {171, 1, 0, Convert(VB.Right(txtAddr.Text, 2)), ByteChksum, 13}
        strData = frmMain1.SaxComm.Input
        ' Only the reply length is checked here; neither the leading character nor CheckSum is
        ' tested.
        If Len(strData) <> 4 Then
            AllOn()
            MsgBox("ERROR on RAM read")
            lblStatus.Text = "Error!"
            Exit Sub
        End If

        bytAddr = System.Text.Encoding.GetEncoding(28591).GetBytes(Mid(strData, 2, 1))(0)
        strTemp = Hex(bytAddr)
        If Len(strTemp) = 1 Then
            txtEEdata.Text = "0" & strTemp
        Else
            txtEEdata.Text = strTemp
        End If
        lblStatus.Text = "Done!"
        AllOn()
    End Sub

    ''' <summary>
    ''' Writes the txtEEdata byte to the RAM address in txtAddr. bytAddr holds the running byte sum
    ''' used for the checksum.
    ''' </summary>
    Private Sub cmdWriteRam_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdWriteRAM.Click
        Dim bytAddr As Integer, ByteChksum As Byte, strData As String

        AllOff()
        lblStatus.Text = ""

        bytAddr = 171
        bytAddr = bytAddr + Convert(txtEEdata.Text)
        bytAddr = bytAddr + Convert(txtAddr.Text)
        ' Data 5 and address 242 give 171 + 5 + 242 + 13 = 431, which is 175 mod 256, so the
        ' checksum is 81 and the frame total is 512.
        ByteChksum = (bytAddr + 13) Mod 256
        ByteChksum = (256 - ByteChksum) Mod 256
        frmMain1.SaxComm.InputLen = 2
        frmMain1.SaxComm.InTimeOut = 2000
        frmMain1.SaxComm.OutputArray = {170, 1, Convert(txtEEdata.Text), Convert(txtAddr.Text), ByteChksum, 13}
        strData = frmMain1.SaxComm.Input
        ' Success is exactly "S" followed by a carriage return; any other reply is shown as an
        ' error.
        If strData <> "S" & Chr(13) Then
            AllOn()
            MsgBox("ERROR on RAM write")
            lblStatus.Text = "Error!"
        Else
            lblStatus.Text = "Done!"
        End If

        AllOn()
    End Sub

    ''' <summary>
    ''' Fills the calibration lists with the texts DisplayAnalog/DisplayDigital select ("-n" and
    ''' "+n", analog 0-127, digital 0-31), shows the added timeout while its box is still disabled so
    ''' ctg2a.sys is not rewritten, then enables the screen.
    ''' </summary>
    Private Sub frmDiag_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' Signed(n) yields "-n" down to "-0", then "+0" up to "+n", which is 2 × (n + 1) items.
        ' Signed(2) gives -2, -1, -0, +0, +1, +2, so the analog list has 256 entries and the
        ' digital list 64. The analog handler encodes "-0" as 00 and "+0" as 80.
        Dim Signed = Function(intMax As Integer) Enumerable.Range(0, intMax + 1).Reverse().Select(Function(n) "-" & n).Concat(Enumerable.Range(0, intMax + 1).Select(Function(n) "+" & n)).ToArray()
        cmbAnalog.Items.AddRange(Signed(127))
        cmbDigital.Items.AddRange(Signed(31))
        ' ExtraTimeoutDelay is divided by 1000 before it is shown.
        NumericUpDownAddedTimeout.Value = frmMain1.SaxComm.ExtraTimeoutDelay / 1000
        AllOn()
    End Sub

End Class
