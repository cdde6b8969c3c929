' Helpers for a diagnostics form that talks to a device through frmMain1.SaxComm. AllOff disables
' the form's controls before a device exchange, and AllOn restores them according to the selected
' optSelect option; TimerAllOn is armed by AllOff so the controls come back even if AllOn is never
' reached. The shared flags SkipAllOn and DisableAllOff let other code suppress either step. The
' trigger-status handler follows the order AllOff, send and read, then AllOn; other handlers save
' the timeout setting to a settings file, show an encoding round-trip test, and parse hex text.
Imports System.IO
Imports System.Text

Partial Friend Class frmDiag
    Inherits System.Windows.Forms.Form

#Region "All On"

    ''' <summary>
    ''' Stopping TimerAllOn here keeps a pending tick from running AllOn a second time. Which device
    ''' buttons come back depends on the checked optSelect option: option 0 enables all six, option
    ''' 1 all but cmdWrite, and option 2 only cmdClear. If no option is checked, those six buttons
    ''' keep the state AllOff left them in, which is disabled.
    ''' </summary>
    Public Sub AllOn()
        If SkipAllOn Then Exit Sub
        TimerAllOn.Enabled = False : TimerAllOn.Stop()
        cmbAnalog.Enabled = True
        cmbDigital.Enabled = True
        cmdCalRead.Enabled = True
        cmdClose.Enabled = True
        cmdIntWr.Enabled = True
        cmdReadInt.Enabled = True
        If optSelect.Item(0).Checked Then
            cmdClear.Enabled = True
            cmdRead.Enabled = True
            cmdWrite.Enabled = True
            cmdQuery.Enabled = True
            cmdReadRAM.Enabled = True
            cmdWriteRAM.Enabled = True
        ElseIf optSelect.Item(1).Checked Then
            cmdClear.Enabled = True
            cmdRead.Enabled = True
            cmdWrite.Enabled = False
            cmdQuery.Enabled = True
            cmdReadRAM.Enabled = True
            cmdWriteRAM.Enabled = True
        ElseIf optSelect.Item(2).Checked Then
            cmdClear.Enabled = True
            cmdRead.Enabled = False
            cmdWrite.Enabled = False
            cmdQuery.Enabled = False
            cmdReadRAM.Enabled = False
            cmdWriteRAM.Enabled = False
        End If
        For cnt As Short = 0 To 1
            optRelay.Item(cnt).Enabled = True
        Next cnt
        For cnt As Short = 0 To 2
            optSelect.Item(cnt).Enabled = True
        Next cnt
        NumericUpDownAddedTimeout.Enabled = True
    End Sub

    ''' <summary>
    ''' Does nothing while DisableAllOff is set, which the Keep Buttons Enabled menu item controls.
    ''' Enabling TimerAllOn acts as a fallback: if the caller fails before its own AllOn call, the
    ''' tick re-enables the controls.
    ''' </summary>
    Public Sub AllOff()
        If DisableAllOff Then Exit Sub
        TimerAllOn.Enabled = True
        cmbAnalog.Enabled = False
        cmbDigital.Enabled = False
        cmdCalRead.Enabled = False
        cmdClear.Enabled = False
        cmdClose.Enabled = False
        cmdIntWr.Enabled = False
        cmdQuery.Enabled = False
        cmdRead.Enabled = False
        cmdWriteRAM.Enabled = False
        cmdReadInt.Enabled = False
        cmdReadRAM.Enabled = False
        cmdWrite.Enabled = False
        For cnt As Short = 0 To 1
            optRelay.Item(cnt).Enabled = False
        Next cnt
        For cnt As Short = 0 To 2
            optSelect.Item(cnt).Enabled = False
        Next cnt
        NumericUpDownAddedTimeout.Enabled = False
        ' Lets the form handle pending messages, such as repainting the disabled controls, before
        ' the caller goes on with its device work.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Clears SkipAllOn before calling AllOn, so the fallback re-enable runs even when other code
    ''' had set the flag.
    ''' </summary>
    Private Sub TimerAllOn_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerAllOn.Tick
        TimerAllOn.Enabled = False
        SkipAllOn = False
        AllOn()
    End Sub

    ''' <summary>
    ''' When the item is checked, AllOff becomes a no-op. AllOn is called in either case so that any
    ''' controls that are currently disabled come back at once.
    ''' </summary>
    Private Sub KeepButtonsEnabledToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KeepButtonsEnabledToolStripMenuItem.CheckedChanged
        DisableAllOff = KeepButtonsEnabledToolStripMenuItem.Checked
        SkipAllOn = False
        AllOn()
    End Sub

    ''' <summary>
    ''' Builds the bytes 00 to FF, decodes them to a string and encodes them back for code page
    ''' 28591, code page 437 and ASCII. Each step is shown as a hex dump, so bytes that do not come
    ''' back unchanged can be compared against the input. The dump is 16 rows of 16 bytes with a row
    ''' header; for example, row 1 reads "10: 10 11 12 13 14 15 16 17  18 ... 1F".
    ''' </summary>
    Private Sub ButtonByteTest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ByteTestToolStripMenuItem.Click
        Dim aryInput(255) As Byte
        Dim aryOutput(255) As Byte
        Dim strInput As String
        Dim sb As New System.Text.StringBuilder
        Dim sxb As New System.Text.StringBuilder
        For Int1 As Integer = 0 To 255
            aryInput(Int1) = Int1
        Next
        sb.Clear()
        For Int1 As Integer = 0 To 15
            sxb.Clear()
            ' Hex gives "0" for the first row, so it is padded to "00"; later rows give two
            ' digits, up to "F0", and need no padding.
            Dim strHexHdr As String = Hex(Int1 * 16)
            If Len(strHexHdr) = 1 Then strHexHdr = "0" & strHexHdr
            sxb.Append(strHexHdr & ": ")
            For Int2 As Integer = 0 To 15
                If Int2 = 7 Then
                    sxb.Append(aryInput(Int1 * 16 + Int2).ToString("X2") & "  ") 'Add an extra space between the bytes for readability
                ElseIf Int2 = 15 Then
                    sxb.Append(aryInput(Int1 * 16 + Int2).ToString("X2") & vbCrLf) 'Add newline at the end of the line
                Else
                    sxb.Append(aryInput(Int1 * 16 + Int2).ToString("X2") & " ") 'Normally just separated by a space
                End If
            Next Int2
            sb.Append(sxb) 'Add line to output string
        Next Int1
        txtData.Text = "Encoding 28591:" & vbCrLf & "Input Array:" & vbCrLf & sb.ToString & vbCrLf
        strInput = System.Text.Encoding.GetEncoding(28591).GetString(aryInput)
        txtData.Text &= "Intermediate:" & vbCrLf & strInput & vbCrLf
        aryOutput = System.Text.Encoding.GetEncoding(28591).GetBytes(strInput)
        sb.Clear()
        For Int1 As Integer = 0 To 15
            sxb.Clear()
            Dim strHexHdr As String = Hex(Int1 * 16)
            If Len(strHexHdr) = 1 Then strHexHdr = "0" & strHexHdr
            sxb.Append(strHexHdr & ": ")
            For Int2 As Integer = 0 To 15
                If Int2 = 7 Then
                    sxb.Append(aryOutput(Int1 * 16 + Int2).ToString("X2") & "  ") 'Add an extra space between the bytes for readability
                ElseIf Int2 = 15 Then
                    sxb.Append(aryOutput(Int1 * 16 + Int2).ToString("X2") & vbCrLf) 'Add newline at the end of the line
                Else
                    sxb.Append(aryOutput(Int1 * 16 + Int2).ToString("X2") & " ") 'Normally just separated by a space
                End If
            Next Int2
            sb.Append(sxb) 'Add line to output string
        Next Int1
        txtData.Text &= "Output Array:" & vbCrLf & sb.ToString & vbCrLf
        ' The input dump is rebuilt from aryInput before each encoding, so every section starts
        ' with the same 00 to FF table.
        sb.Clear()
        For Int1 As Integer = 0 To 15
            sxb.Clear()
            Dim strHexHdr As String = Hex(Int1 * 16)
            If Len(strHexHdr) = 1 Then strHexHdr = "0" & strHexHdr
            sxb.Append(strHexHdr & ": ")
            For Int2 As Integer = 0 To 15
                If Int2 = 7 Then
                    sxb.Append(aryInput(Int1 * 16 + Int2).ToString("X2") & "  ") 'Add an extra space between the bytes for readability
                ElseIf Int2 = 15 Then
                    sxb.Append(aryInput(Int1 * 16 + Int2).ToString("X2") & vbCrLf) 'Add newline at the end of the line
                Else
                    sxb.Append(aryInput(Int1 * 16 + Int2).ToString("X2") & " ") 'Normally just separated by a space
                End If
            Next Int2
            sb.Append(sxb) 'Add line to output string
        Next Int1
        txtData.Text &= vbCrLf & vbCrLf & "Encoding 437:" & vbCrLf & "Input Array:" & vbCrLf & sb.ToString & vbCrLf
        strInput = System.Text.Encoding.GetEncoding(437).GetString(aryInput)
        txtData.Text &= "Intermediate:" & vbCrLf & strInput & vbCrLf
        aryOutput = System.Text.Encoding.GetEncoding(437).GetBytes(strInput)
        sb.Clear()
        For Int1 As Integer = 0 To 15
            sxb.Clear()
            Dim strHexHdr As String = Hex(Int1 * 16)
            If Len(strHexHdr) = 1 Then strHexHdr = "0" & strHexHdr
            sxb.Append(strHexHdr & ": ")
            For Int2 As Integer = 0 To 15
                If Int2 = 7 Then
                    sxb.Append(aryOutput(Int1 * 16 + Int2).ToString("X2") & "  ") 'Add an extra space between the bytes for readability
                ElseIf Int2 = 15 Then
                    sxb.Append(aryOutput(Int1 * 16 + Int2).ToString("X2") & vbCrLf) 'Add newline at the end of the line
                Else
                    sxb.Append(aryOutput(Int1 * 16 + Int2).ToString("X2") & " ") 'Normally just separated by a space
                End If
            Next Int2
            sb.Append(sxb) 'Add line to output string
        Next Int1
        txtData.Text &= "Output Array:" & vbCrLf & sb.ToString & vbCrLf
        sb.Clear()
        For Int1 As Integer = 0 To 15
            sxb.Clear()
            Dim strHexHdr As String = Hex(Int1 * 16)
            If Len(strHexHdr) = 1 Then strHexHdr = "0" & strHexHdr
            sxb.Append(strHexHdr & ": ")
            For Int2 As Integer = 0 To 15
                If Int2 = 7 Then
                    sxb.Append(aryInput(Int1 * 16 + Int2).ToString("X2") & "  ") 'Add an extra space between the bytes for readability
                ElseIf Int2 = 15 Then
                    sxb.Append(aryInput(Int1 * 16 + Int2).ToString("X2") & vbCrLf) 'Add newline at the end of the line
                Else
                    sxb.Append(aryInput(Int1 * 16 + Int2).ToString("X2") & " ") 'Normally just separated by a space
                End If
            Next Int2
            sb.Append(sxb) 'Add line to output string
        Next Int1
        txtData.Text &= vbCrLf & vbCrLf & "Encoding ASCII:" & vbCrLf & "Input Array:" & vbCrLf & sb.ToString & vbCrLf
        strInput = System.Text.Encoding.GetEncoding("ASCII").GetString(aryInput)
        txtData.Text &= "Intermediate:" & vbCrLf & strInput & vbCrLf
        aryOutput = System.Text.Encoding.GetEncoding("ASCII").GetBytes(strInput)
        sb.Clear()
        For Int1 As Integer = 0 To 15
            sxb.Clear()
            Dim strHexHdr As String = Hex(Int1 * 16)
            If Len(strHexHdr) = 1 Then strHexHdr = "0" & strHexHdr
            sxb.Append(strHexHdr & ": ")
            For Int2 As Integer = 0 To 15
                If Int2 = 7 Then
                    sxb.Append(aryOutput(Int1 * 16 + Int2).ToString("X2") & "  ") 'Add an extra space between the bytes for readability
                ElseIf Int2 = 15 Then
                    sxb.Append(aryOutput(Int1 * 16 + Int2).ToString("X2") & vbCrLf) 'Add newline at the end of the line
                Else
                    sxb.Append(aryOutput(Int1 * 16 + Int2).ToString("X2") & " ") 'Normally just separated by a space
                End If
            Next Int2
            sb.Append(sxb) 'Add line to output string
        Next Int1
        txtData.Text &= "Output Array:" & vbCrLf & sb.ToString & vbCrLf


        ' Code pages are shown as five-digit numbers, each followed by two spaces; for example,
        ' 437 is shown as "00437".
        txtData.Text &= vbCrLf & vbCrLf & "List of  Encodings:" & vbCrLf
        For Each encInfo As System.Text.EncodingInfo In System.Text.Encoding.GetEncodings()
            txtData.Text &= encInfo.CodePage.ToString("D5") & "  "
        Next encInfo
    End Sub

#End Region

    ''' <summary>
    ''' Handles the change only while the control is enabled, so value changes made while AllOff has
    ''' it disabled are neither applied nor saved. The value is multiplied by 1000, so 1.5 becomes
    ''' 1500.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NumericUpDownAddedTimeout.ValueChanged
        If NumericUpDownAddedTimeout.Enabled Then
            frmMain1.SaxComm.ExtraTimeoutDelay = CInt(NumericUpDownAddedTimeout.Value * 1000)
            TIMEOUTsetting = frmMain1.SaxComm.ExtraTimeoutDelay
            Try
                ' Passing False overwrites the file. Every line must be rewritten in this order,
                ' starting with the TIMEOUT and NICMAC tag lines and followed by the address, HTTP
                ' port, data port and MAC lines. The user database text comes last and is written
                ' without a trailing newline.
                Dim SteOut As New StreamWriter(strSystemPath & "\ctg2a.sys", False)
                SteOut.WriteLine("<TIMEOUT>" & TIMEOUTsetting.ToString)
                SteOut.WriteLine("<NICMAC>" & NICMACsetting)
                SteOut.WriteLine(strCTG2Aaddress)
                SteOut.WriteLine(strCTG2AHTTPPort)
                SteOut.WriteLine(strCTG2ADataPort)
                SteOut.WriteLine(strCTG2AMAC)
                SteOut.Write(strUserPassDatabase)
                SteOut.Close()
            Catch excpt As Exception
                ' The new delay has already been put into SaxComm and TIMEOUTsetting, so it stays
                ' in effect for this session even when the file could not be written.
                MessageBox.Show("Error saving settings!")
            End Try
        End If
    End Sub

#Region "Trigger Status"

    ''' <summary>
    ''' AllOff at the start and AllOn at the end keep the user from starting another exchange while
    ''' this one is in progress.
    ''' </summary>
    Private Sub ButtonTriggerStatus_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonTriggerStatus.Click
        'get trigger status from PortB
        'output to textbox or message box
        AllOff()
        Dim bytComplement As Byte = &HBF
        Dim intPortB As Short
        ' (256 - &HBF) Mod 256 gives 65, which is &H41. This value is sent as the fifth byte of
        ' the request frame.
        bytComplement = (256 - bytComplement) Mod 256
        Dim strDecoded As String
        Dim strOutput As String
        ' The expected reply length and the timeout are set before the request bytes are assigned
        ' and Input is read.
        frmMain1.SaxComm.InputLen = 4
        frmMain1.SaxComm.InTimeOut = 1000 'increased from 250
        frmMain1.SaxComm.OutputArray = New Byte() {&HAB, 1, 0, 6, bytComplement, 13} '0x14411 = &H4411 + 04
        strDecoded = frmMain1.SaxComm.Input
        ' A reply that does not begin with "[" or has no status byte after it is reported and no
        ' trigger states are shown.
        If Strings.Left(strDecoded, 1) <> "[" OrElse Len(strDecoded) < 2 Then
            MsgBox("ERROR on PortB read")
        Else
            ' Code page 28591 maps each character from 0 to 255 to the byte of the same value, so
            ' this recovers the raw status byte from the second character of the reply.
            intPortB = System.Text.Encoding.GetEncoding(28591).GetBytes(Mid(strDecoded, 2, 1))(0)
            ' Bits 0 to 3 stand for triggers 1 to 4, and a set bit means Open. For example, a
            ' status byte of &H05 reports triggers 1 and 3 as Open and triggers 2 and 4 as Closed.
            If (intPortB And 1) Then
                strOutput = "Trigger 1 is Open." & vbCrLf
            Else
                strOutput = "Trigger 1 is Closed." & vbCrLf
            End If
            If (intPortB And 2) Then
                strOutput &= "Trigger 2 is Open." & vbCrLf
            Else
                strOutput &= "Trigger 2 is Closed." & vbCrLf
            End If
            If (intPortB And 4) Then
                strOutput &= "Trigger 3 is Open." & vbCrLf
            Else
                strOutput &= "Trigger 3 is Closed." & vbCrLf
            End If
            If (intPortB And 8) Then
                strOutput &= "Trigger 4 is Open." & vbCrLf
            Else
                strOutput &= "Trigger 4 is Closed." & vbCrLf
            End If
            strOutput &= "States list are not debounced." & vbCrLf
            txtData.Text = strOutput
        End If
        AllOn()
    End Sub

#End Region

#Region "Hex"

    ''' <summary>
    ''' The value of hex text such as "1F" or "0120"; 0 when the text is not hex.
    ''' </summary>
    Private Function Convert(ByVal s As String) As Integer
        ' TryParse writes straight into the function's return value and sets it to 0 when parsing
        ' fails. Surrounding spaces are trimmed, so " 0120 " gives 288. A "0x" prefix is not
        ' accepted. Eight hex digits are read as a signed 32-bit value, so "FFFFFFFF" gives -1,
        ' and nine or more digits overflow and give 0.
        Integer.TryParse(Trim(s), Globalization.NumberStyles.HexNumber, Nothing, Convert)
    End Function

    ''' <summary>
    ''' Passes the text straight to Convert, so it has the same results, including 0 for text that
    ''' is not hex.
    ''' </summary>
    Private Function StringNumber(ByVal hex2 As String) As Integer
        Return Convert(hex2)
    End Function

#End Region

End Class
