Option Strict Off
Option Explicit On

Imports System.Globalization

''' <summary>
''' The routines that talk to the unit through frmMain1.SaxComm. The command set, the EEPROM map and
''' the 16-byte event record are written down at the top of stubs/Unit/StandInUnit.vb.
''' </summary>
Partial Module modDeclarations
    Public ReadOnly TaskNames As String() = {"System Enable", "System Disable", "Aux Relay On", "Aux Relay Off", "Timed Aux Relay", "Time Sync", "Change Schedule"}
    Private ReadOnly TimeBases As String() = {"Internal Clock", "AC Line 60Hz", "AC Line 50Hz"}
    Private ReadOnly ZoneNames As String() = {"Atlantic", "Eastern", "Central", "Mountain", "Pacific", "Alaskan", "Hawaii-Aleutian"}

    Public Function UnitAsk(ByVal request As Byte(), ByVal replyLength As Integer, Optional ByVal timeout As Integer = 2000) As String
        frmMain1.SaxComm.InputLen = replyLength
        frmMain1.SaxComm.InTimeOut = timeout
        frmMain1.SaxComm.OutputArray = request
        Return frmMain1.SaxComm.Input
    End Function

    ''' <summary>The body, then k and 13, with k making all the frame's bytes sum to 0 mod 256.</summary>
    Public Function Frame(ByVal ParamArray body() As Byte) As Byte()
        Return body.Concat({CByte((256 - (body.Sum(Function(b) CInt(b)) + 13) Mod 256) Mod 256), CByte(13)}).ToArray()
    End Function

    ''' <summary>True when the reply is bad: its bytes, the final CR included, do not sum to 0 mod 256.</summary>
    Public Function CheckSum(ByVal reply As String) As Boolean
        Return reply.Sum(Function(ch) AscW(ch)) Mod 256 <> 0
    End Function

    Public Sub MuxSet(ByVal target As String)
        If target = "audio" Then
            blnSwitchError = False
            Select Case UnitAsk(New Byte() {165, 13}, 2)
                Case "", "S" & vbCr, "K" & vbCr
                Case "U" & vbCr
                    MsgBox("Audio Processor is busy!")
                    blnSwitchError = True
                Case Else
                    MsgBox("ERROR on switch Audio micro")
                    blnSwitchError = True
            End Select
        ElseIf UnitAsk(New Byte() {90, 13}, 2) <> "S" & vbCr Then
            MsgBox("ERROR on switch Main micro")
            blnSwitchError = True
        End If
    End Sub

    ''' <summary>The byte at addr, or -1 (bit 3 set) when the reply is missing or garbled.</summary>
    Public Function EEread(ByVal addr As Short) As Short
        Dim reply As String = UnitAsk(Frame(171, 0, 0, addr), 4)
        If Len(reply) <> 4 OrElse Left(reply, 1) <> "[" OrElse CheckSum(reply) Then Return -1
        Return AscW(reply(1))
    End Function

    Public Function EEwrite(ByVal data As Short, ByVal addr As Short) As Short
        If data < 0 OrElse data > 255 OrElse UnitAsk(Frame(170, 0, data, addr), 2) <> "S" & vbCr Then Return -1
        Return 0
    End Function

    Private Function EEreadRange(ByVal first As Short, ByVal count As Short) As Short()
        Dim b(count - 1) As Short
        For i As Short = 0 To count - 1
            b(i) = EEread(first + i)
            If b(i) < 0 Then Return Nothing
        Next
        Return b
    End Function

    Private Function EEwriteRange(ByVal first As Short, ByVal data As IEnumerable(Of Integer)) As Boolean
        Dim i As Short = first
        For Each d In data
            If EEwrite(d, i) < 0 Then Return False
            i += 1
        Next
        Return True
    End Function

    Private Function EEtext(ByVal b As Short(), ByVal first As Integer, ByVal count As Integer) As String
        Return String.Concat(b.Skip(first).Take(count).TakeWhile(Function(x) x <> 0).Select(Function(x) ChrW(x)))
    End Function

    Private Function TextCodes(ByVal s As String, ByVal count As Integer) As IEnumerable(Of Integer)
        Return Left(s, count).PadRight(count, ChrW(0)).Select(Function(ch) AscW(ch))
    End Function

    Public Function ReadName() As String
        Dim b As Short() = EEreadRange(0, 32)
        If b Is Nothing Then Return "error"
        strUnitName = EEtext(b, 0, 32)
        Return strUnitName
    End Function

    Public Function WriteName(ByVal name As String) As String
        Return If(EEwriteRange(0, TextCodes(name, 32)), name, "error")
    End Function

    ''' <summary>Time base, zone and DST (225-228), phone, ring and message delay, security code.</summary>
    Public Function EEdumpClockOnly() As Short
        Dim b As Short() = EEreadRange(32, 30), dst As Short() = EEreadRange(225, 4), delay As Short = EEread(246)
        If b Is Nothing OrElse dst Is Nothing OrElse delay < 0 OrElse b(27) > 2 Then Return -1
        Dim month = Function(bcd As Short) If(bcd = 0, " ", MyCulture.DateTimeFormat.GetMonthName((bcd \ 16) * 10 + bcd Mod 16))
        Dim week = Function(n As Short) If(n >= 1 And n <= 5, GetSunday(n), " ")
        strTimeBase = TimeBases(b(27)) & vbTab & vbTab & If(b(28) >= 4 And b(28) <= 10, ZoneNames(b(28) - 4), "Manual Offset " & b(28) & " hrs") & vbTab & If(b(29) = 1, "DST enabled", "DST disabled") & vbTab & month(dst(0)) & vbTab & week(dst(1)) & vbTab & month(dst(2)) & vbTab & week(dst(3))
        strSecurityCode = EEtext(b, 21, 6)
        strACTnumber = EEtext(b, 0, 20) & vbTab & b(20) & vbTab & delay / 2 & vbTab & If(strNTPServer <> "", strNTPServer, GetData(strACTnumber, 4)) & vbTab & If(strNTPServerPort <> "", strNTPServerPort, GetData(strACTnumber, 5))
        Return 0
    End Function

    Public Function EEloadClockOnly() As String
        Dim zone As Integer = Array.IndexOf(ZoneNames, GetData(strTimeBase, 3)) + 4
        If zone = 3 Then zone = Val(Mid(GetData(strTimeBase, 3), 15))
        Dim b As New List(Of Integer)(TextCodes(GetData(strACTnumber, 1), 20))
        b.Add(Val(GetData(strACTnumber, 2)))
        b.AddRange(TextCodes(strSecurityCode, 6))
        b.AddRange({Math.Max(0, Array.IndexOf(TimeBases, GetData(strTimeBase, 1))), zone, If(GetData(strTimeBase, 4) = "DST enabled", 1, 0)})
        Dim week = Function(s As String) Enumerable.Range(1, 5).FirstOrDefault(Function(n) GetSunday(n) = s)
        Dim dst = {GetMonthNumber(GetData(strTimeBase, 5)), week(GetData(strTimeBase, 6)), GetMonthNumber(GetData(strTimeBase, 7)), week(GetData(strTimeBase, 8))}
        If Not EEwriteRange(32, b) OrElse EEwrite(Val(GetData(strACTnumber, 3)) * 2, 246) < 0 Then Return "error"
        If GetData(strTimeBase, 5) <> " " AndAlso Not EEwriteRange(225, dst) Then Return "error"
        Return "ok"
    End Function

    ''' <summary>Clock settings and triggers; -3 when a trigger's wave slot has no wave in strWaveFiles.</summary>
    Public Function EEdump() As Short
        Dim result As Short = EEdumpClockOnly(), t As Short() = EEreadRange(160, 16)
        If result < 0 OrElse t Is Nothing Then Return -1
        For i = 0 To 3
            Dim flags As Short = t(4 * i + 1), wave As String = If(t(4 * i) < 14, GetData(strWaveFiles(t(4 * i)), 1), "disabled")
            bolTriggerError(i) = wave = ""
            If wave = "" Then wave = "disabled" : result = -3
            strTrigger(i) = wave & vbTab & If(flags And 1, "N.C.", "N.O.") & vbTab & If(flags And 2, "Contin", "Momen") & vbTab & If(t(4 * i + 2) = 0, "CN", CStr(t(4 * i + 2))) & vbTab & t(4 * i + 3) & vbTab & If(flags And 4, "Stack", "Interrupt") & vbTab & If(flags And 8, "Activate Only", "Alt Action")
        Next
        Return result
    End Function

    Public Function EEloadTriggersOnly() As String
        Dim b As New List(Of Integer)
        For Each t In strTrigger.Take(4)
            b.AddRange({WaveSlot(GetData(t, 1)), If(GetData(t, 2) = "N.C.", 1, 0) Or If(GetData(t, 3) = "Contin", 2, 0) Or If(GetData(t, 6) = "Stack", 4, 0) Or If(GetData(t, 7) = "Activate Only", 8, 0), CInt(Val(GetData(t, 4))), CInt(Val(GetData(t, 5)))})
        Next
        Return If(EEwriteRange(160, b), "ok", "error")
    End Function

    ''' <summary>The first slot whose wave line holds this path, or 255.</summary>
    Private Function WaveSlot(ByVal path As String) As Integer
        For s = 0 To 13
            If path <> "" AndAlso GetData(strWaveFiles(s), 1) = path Then Return s
        Next
        Return 255
    End Function

    ''' <summary>
    ''' Reads the unit's wave directory into strUnitDirectories. False: "bad" when a wave of the .dat
    ''' is not at its slot on the unit (listed in strMissingWaves). True: "bad" when the unit has a
    ''' wave the .dat lacks.
    ''' </summary>
    Public Function WaveFileCheck(ByVal unitSide As Boolean) As String
        Dim entry As String, result As String = "ok"
        For i = 0 To 13
            strUnitDirectories(i) = ""
        Next
        MuxSet("audio")
        entry = UnitAsk(New Byte() {68, 13}, 29, 1000)
        Do While Left(entry, 10) <> "KKKKKKKKKK" And Len(entry) > 2
            strUnitDirectories(AscW(entry(0))) = entry
            entry = UnitAsk(New Byte() {78, 13}, 29, 1000)
        Loop
        MuxSet("main")
        For i = 0 To 13
            Dim path As String = GetData(strWaveFiles(i), 1)
            Dim first As Boolean = path <> "" AndAlso (i = 0 OrElse GetData(strWaveFiles(i - 1), 1) <> path)
            Dim same As Boolean = Trim_Renamed(Mid(strUnitDirectories(i), 2, 16)) = Left(GetName(GetFileName(path)), 16)
            If Not unitSide Then strMissingWaves(i) = If(first And Not same, strWaveFiles(i), "")
            If Not same AndAlso If(unitSide, strUnitDirectories(i) <> "", first) Then result = "bad"
        Next
        Return result
    End Function

    Public Function GetRate(ByVal slot As Short) As Integer
        Return BitConverter.ToInt32(Text.Encoding.GetEncoding(28591).GetBytes(Mid(strUnitDirectories(slot), 18, 4)), 0)
    End Function

    Public Function GetLength(ByVal slot As Short) As Integer
        Return BitConverter.ToInt32(Text.Encoding.GetEncoding(28591).GetBytes(Mid(strUnitDirectories(slot), 22, 4)), 0)
    End Function

    ''' <summary>One event line from the 16 bytes at block offset (0-based) of a "Y" reply.</summary>
    Public Function RawToRecord(ByVal block As String, ByVal offset As Short) As String
        Dim b = Function(i As Integer) AscW(block(offset + i))
        Dim word = Function(i As Integer) b(i) + 256 * b(i + 1)
        Dim schedule = Function(n As Integer) If(n = 255, "255-wild card", If(n >= 1 AndAlso n <= 15 AndAlso Left(strSchedules(n - 1), Len(CStr(n)) + 1) = n & "-", strSchedules(n - 1), n & "-Schedule " & n))
        Dim day = Function(v As Integer) If(v = 0, "", New Date(2000 + v \ 512, (v \ 32) Mod 16, v Mod 32).ToString("M/d/yyyy", CultureInfo.InvariantCulture))
        Dim task As String = ""
        If b(9) < 14 Then
            task = GetData(strWaveFiles(b(9)), 1)
            If task = "" Then task = "Slot " & b(9) + 1 & ".wav"
        ElseIf b(9) >= 16 And b(9) <= 22 Then
            task = TaskNames(b(9) - 16)
        End If
        Return schedule(b(0)) & vbTab & If(b(1) = 0, "", schedule(b(1))) & vbTab & day(word(2)) & vbTab & day(word(4)) & vbTab & b(6) & vbTab &
            If(word(7) = 65535, "", Date.MinValue.AddMinutes(word(7)).ToString("h:mm tt", CultureInfo.InvariantCulture)) & vbTab & task & vbTab &
            If(word(10) = 65535, "", CStr(word(10))) & vbTab & If(b(12) = 255, "", CStr(b(12))) & vbTab
    End Function

    ''' <summary>The 16 bytes of an event line, as RawToRecord reads them.</summary>
    Public Function RecordToRaw(ByVal record As String) As Byte()
        Dim f = Function(n As Short) GetData(record, n)
        Dim minutes As Integer = If(f(6) = "", 65535, Date.ParseExact(f(6), "h:mm tt", CultureInfo.InvariantCulture).TimeOfDay.TotalMinutes)
        Dim task As Integer = If(InStr(f(7), ".wav") > 0, WaveSlot(f(7)), If(Array.IndexOf(TaskNames, f(7)) < 0, 255, Array.IndexOf(TaskNames, f(7)) + 16))
        Dim relay As Integer = If(f(8) = "", 65535, Val(f(8)))
        Dim starts As Integer = DateNumber(f(3)), ends As Integer = DateNumber(f(4))
        Return New Byte() {Val(f(1)), Val(f(2)), starts And 255, starts \ 256, ends And 255, ends \ 256, Val(f(5)), minutes And 255, minutes \ 256, task, relay And 255, relay \ 256, If(f(9) = "", 255, Val(f(9))), 0, 0, 0}
    End Function

    Private Function DateNumber(ByVal s As String) As Integer
        If s = "" Then Return 0
        Dim d As Date = Date.ParseExact(s, "M/d/yyyy", CultureInfo.InvariantCulture)
        Return (d.Year - 2000) * 512 + d.Month * 32 + d.Day
    End Function
End Module
