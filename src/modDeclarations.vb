Option Strict Off
Option Explicit On
Imports System.Globalization
Imports System.Security.Cryptography
Imports System.Security.Principal

''' <summary>
''' Program-wide state, the record/field helpers, the grid routines on frmMain1.fgrData and the
''' account checks. The routines that talk to the unit are in modDeclarations.UnitCommands.vb.
''' </summary>
Partial Module modDeclarations

    Public Enum DOW As Short
        Sun = 1
        Mon = 2
        Tue = 4
        Wed = 8
        Thu = 16
        Fri = 32
        Sat = 64
    End Enum

    ' Strings start as "" as in VB6, since some callers use String members on them.
    Public strConnectStatus As String = "", strSaved As String = "", strUploaded As String = "", strWait As String = "", strEdit As String = ""
    Public strSystemPath As String = "", strRootDirectory As String = "", strFilePath As String = "", strShortFileName As String = "", strWavFilePath As String = ""
    Public strCTG2Aaddress As String = "", strCTG2AHTTPPort As String = "", strCTG2ADataPort As String = "", strCTG2AMAC As String = "", strUserPassDatabase As String = ""
    Public NICMACsetting As String = "NotSet", NICIPaddress As System.Net.IPAddress
    Public username As String = "", password As String = "", Encyptedusername As String = "", Encyptedpassword As String = ""
    Public MACaddress As String = "", strNAME As String = "", byt64MACaddress(5) As Byte
    Public strUnitName As String = "", strSecurityCode As String = "", strACTnumber As String = "", strTimeBase As String = ""
    Public strNTPServer As String = "", strNTPServerPort As String = "", strNTPInteval As String = ""
    Public strUnitVersion As String = "", strResponse As String = "", strBaudRate As String = "", strCalendarYear As String = "", DebugOutput As String = ""

    ' 1000 events and the "" after the last; the clipboard may take one row past the events; the
    ' stack holds a whole .dat file (21 header lines, 1000 events, "").
    Public strRecords(1000) As String, strRecordCopy(1001) As String, strStack(1021) As String
    Public strSchedules(14) As String, strWaveFiles(14) As String
    Public strTrigger(3) As String, bolTriggerError(3) As Boolean
    Public strUnitDirectories(13) As String, strSkipSlot(13) As String, strErased(13) As String, strMissingWaves(13) As String
    Public strBadWaves(99) As String

    Public intRecCount, intRecPointer, intLastRowChanged, intLastRowChangedEnd, intMessageSelection, intResize, intModemPort As Short
    Public lngSlotSize, lngRecLength, lngSampleRate, TIMEOUTsetting As Integer
    Public bytConvertValue, bytSlots, bytRate0, bytRate1, bytRate2, bytRate3, bytTotalLSB, bytTotalMIDL, bytTotalMIDH, bytTotalMSB As Byte
    Public blnWait, blnSkip, blnSkipUnload, blnPortCheck, blnSwitchError, bolReadOnly, bolLoginScreen, bolLoginCancelled, BolSavePassword As Boolean
    Public BolDiscoverAfterRun, bolAutoClosePICUpdateWindows, bolShowUpdateProgress, boolAboutScreenIsOpen, IsAdmin, DebugEnabled, Timer500mSElapsed As Boolean
    Public MyCulture As New CultureInfo("en-US")
    Public Timer500mS As System.Timers.Timer

    ''' <summary>TAB-separated field n of strIn, counting from 1; "" if there is none.</summary>
    Public Function GetData(ByVal strIn As String, ByVal intField As Short) As String
        Dim strFields() As String = If(strIn, "").Split(ControlChars.Tab)
        If intField < 1 Or intField > strFields.Length Then Return ""
        Return strFields(intField - 1)
    End Function

    Private Function SetField(ByVal strIn As String, ByVal intField As Short, ByVal strValue As String) As String
        Dim strFields As New List(Of String)(If(strIn, "").Split(ControlChars.Tab))
        Do While strFields.Count < intField
            strFields.Add("")
        Loop
        strFields(intField - 1) = strValue
        Return String.Join(vbTab, strFields)
    End Function

    Public Sub UpdateTriggerField(ByVal intIndex As Short, ByVal intField As Short, ByVal strValue As String)
        strTrigger(intIndex) = SetField(strTrigger(intIndex), intField, strValue)
    End Sub

    Public Sub UpdateWaveField(ByVal intIndex As Short, ByVal intField As Short, ByVal strValue As String)
        strWaveFiles(intIndex) = SetField(strWaveFiles(intIndex), intField, strValue)
    End Sub

    Public Sub UpdateRecordField(ByVal intIndex As Short, ByVal intField As Short, ByVal strValue As String)
        strRecords(intIndex) = SetField(strRecords(intIndex), intField, strValue)
    End Sub

    ''' <summary>The part after the last "\" (or "/", as paths from dialogs under Mono have).</summary>
    Public Function GetFileName(ByVal strPath As String) As String
        Return Mid(strPath, Math.Max(InStrRev(strPath, "\"), InStrRev(strPath, "/")) + 1)
    End Function

    Public Function GetName(ByVal strFile As String) As String
        If LCase(Right(strFile, 4)) = ".wav" Then Return Left(strFile, Len(strFile) - 4)
        Return strFile
    End Function

    ''' <summary>Drops the spaces, NULs and other control characters padding a name at either end.</summary>
    Public Function Trim_Renamed(ByVal strIn As String) As String
        Return If(strIn, "").Trim(Enumerable.Range(0, 33).Select(Function(i) ChrW(i)).ToArray())
    End Function

    Public Function CheckForAlphaNumericCharacters(ByVal strIn As String) As Boolean
        Return Not strIn Like "*[!A-Za-z0-9 _]*"
    End Function

    ''' <summary>First wave slot whose file name is strName (0 if none).</summary>
    Public Function FindMessagePosition(ByVal strName As String) As Short
        Dim intSlot As Short
        For intSlot = 0 To 13
            If GetFileName(GetData(strWaveFiles(intSlot), 1)) = strName Then Return intSlot
        Next
        Return 0
    End Function

    ''' <summary>Slots needed beyond the first by a wave of lngLength bytes; the unit adds a 32-byte header.</summary>
    Public Function SlotCalc(ByVal lngLength As Integer) As Short
        Return (lngLength + 32 + lngSlotSize - 1) \ lngSlotSize - 1
    End Function

    ''' <summary>One halving of the sample rate, as frmAudio's ReduceLength does per pass.</summary>
    Public Sub ReduceLengthBy2()
        lngSampleRate = lngSampleRate \ 2
        lngRecLength = lngRecLength \ 2
    End Sub

    Public Function GetDOW(ByVal datDay As Date) As String
        Return datDay.ToString("dddd", MyCulture)
    End Function

    Public Function GetSunday(ByVal intWeek As Short) As String
        Return New String() {"First", "Second", "Third", "Fourth", "Fifth"}(intWeek - 1)
    End Function

    ''' <summary>The month as the unit's BCD byte: October is &amp;H10. 0 for an unknown name.</summary>
    Public Function GetMonthNumber(ByVal strMonth As String) As Short
        Dim intMonth As Integer = Array.IndexOf(MyCulture.DateTimeFormat.MonthNames, strMonth, 0, 12) + 1
        Return (intMonth \ 10) * 16 + intMonth Mod 10
    End Function

    ' .dat line 1 holds the security code with each character's code XOR &H5A as two hex digits.
    Public Function SecWrite(ByVal strCode As String) As String
        Return String.Concat(If(strCode, "").Select(Function(c) Hex(Asc(c) Xor &H5A).PadLeft(2, "0"c)))
    End Function

    Public Function SecRead(ByVal strLine As String) As String
        Dim strCode As String = ""
        Dim i As Integer
        For i = 1 To Len(strLine) - 1 Step 2
            strCode = strCode & Chr(CInt("&H" & Mid(strLine, i, 2)) Xor &H5A)
        Next
        Return strCode
    End Function

    ''' <summary>strSchedules(k) = the "N-name" of schedule N = k + 1 used by any event, else "".</summary>
    Public Sub LoadSchedules()
        Dim i, intSchedule As Integer
        Dim strSchedule As String
        For i = 0 To 14
            strSchedules(i) = ""
        Next
        For i = 0 To intRecCount - 1
            strSchedule = GetData(strRecords(i), 1)
            intSchedule = Val(strSchedule)
            If intSchedule >= 1 And intSchedule <= 15 Then strSchedules(intSchedule - 1) = strSchedule
        Next
    End Sub

    Private Sub SetCell(ByVal intRow As Integer, ByVal intCol As Integer, ByVal strText As String)
        frmMain1.fgrData.Row = intRow
        frmMain1.fgrData.Col = intCol
        frmMain1.fgrData.Text = strText
    End Sub

    ''' <summary>
    ''' Header row, event numbers in column 0 and empty white cells. 1001 rows: the header and 1000
    ''' events (frmEditBlock clears rows below 1001); 17 columns, 0 to 16.
    ''' </summary>
    Public Sub ClearDisplay()
        Dim strHeads() As String = {"Event", "Task", "", "RlyTm", "Vol", "Start", "Time", "Stop", "S", "M", "T", "W", "T", "F", "S", "Schedule", "Notes"}
        Dim r, c As Integer
        With frmMain1.fgrData
            .Redraw = False
            .Rows = 1001
            .Cols = 17
            For r = 0 To .Rows - 1
                For c = 0 To 16
                    SetCell(r, c, If(r = 0, strHeads(c), If(c = 0, CStr(r), "")))
                    If r > 0 And c > 0 Then .CellBackColor = SystemColors.Window
                Next
            Next
            .Row = 1
            .Col = 1
            .Redraw = True
            .Refresh()
        End With
    End Sub

    ''' <summary>
    ''' Row n shows strRecords(n - 1) in the print layout of FormatRecord: task (wave name), the .wav
    ''' path hidden in column 2, relay time, volume, start, time, stop, the days, schedule (the
    ''' target for a wild card) and notes. Rows after the last event are left to the callers.
    ''' </summary>
    Public Sub DisplayRecords()
        Dim intFields() As Short = {7, 8, 9, 3, 6, 4}
        Dim r, c, intDays As Integer
        Dim strRec, strText As String
        For r = 1 To intRecCount
            strRec = strRecords(r - 1)
            strText = GetData(strRec, 7)
            If InStr(1, strText, ".wav") Then strText = GetName(GetFileName(strText))
            SetCell(r, 1, strText)
            For c = 2 To 7
                SetCell(r, c, GetData(strRec, intFields(c - 2)))
            Next
            intDays = Val(GetData(strRec, 5))
            For c = 0 To 6
                SetCell(r, c + 8, If((intDays And (1 << c)) <> 0, "x", ""))
            Next
            strText = GetData(strRec, 1)
            If strText = "255-wild card" Then strText = GetData(strRec, 2)
            SetCell(r, 15, strText)
            SetCell(r, 16, GetData(strRec, 10))
        Next
    End Sub

    Private lngBaseWidths() As Integer

    ''' <summary>
    ''' Scales the column widths set at load (taken on the first call) to the grid's inner width, in
    ''' twips at 15 per pixel.
    ''' </summary>
    Public Sub AutoFitFlexGrid()
        Dim c, lngAvail As Integer
        With frmMain1.fgrData
            If lngBaseWidths Is Nothing Then
                ReDim lngBaseWidths(.Cols - 1)
                For c = 0 To .Cols - 1
                    lngBaseWidths(c) = .ColWidth(c)
                Next
            End If
            lngAvail = Math.Max(0, .ClientSize.Width - SystemInformation.VerticalScrollBarWidth) * 15
            For c = 0 To lngBaseWidths.Length - 1
                .ColWidth(c) = lngBaseWidths(c) * lngAvail \ Math.Max(1, lngBaseWidths.Sum())
            Next
        End With
    End Sub

    ''' <summary>
    ''' Turns cells of colour colOld in rows 1 to intLastRow back to the window colour (the code's
    ''' &amp;H80000005; Mono's FromOle would read that as RGB 5, 0, 0).
    ''' </summary>
    Private Sub ReplaceColor(ByVal colOld As Color, ByVal intLastRow As Integer)
        Dim r, c As Integer
        With frmMain1.fgrData
            .Redraw = False
            For r = 1 To Math.Min(intLastRow, .Rows - 1)
                .Row = r
                For c = 1 To 16
                    .Col = c
                    If .CellBackColor.ToArgb = colOld.ToArgb Then .CellBackColor = SystemColors.Window
                Next
            Next
            .Redraw = True
            .Refresh()
        End With
    End Sub

    ''' <summary>Clears the green selection (a new event's row is intRecCount + 1).</summary>
    Public Sub ResetColor()
        ReplaceColor(ColorTranslator.FromOle(&H80FF80), intRecCount + 1)
    End Sub

    ''' <summary>Clears frmConflicts' yellow conflict marks.</summary>
    Public Sub ClearYellow()
        ReplaceColor(Color.Yellow, intRecCount)
    End Sub

    Public Function IsRunAsAdministrator() As Boolean
        Return New WindowsPrincipal(WindowsIdentity.GetCurrent()).IsInRole(WindowsBuiltInRole.Administrator)
    End Function

    Private Function Unprotect(ByVal strHex As String) As String
        Dim bytData(strHex.Length \ 2 - 1) As Byte
        Dim i As Integer
        For i = 0 To bytData.Length - 1
            bytData(i) = Convert.ToByte(strHex.Substring(2 * i, 2), 16)
        Next
        Return System.Text.Encoding.UTF8.GetString(ProtectedData.Unprotect(bytData, Nothing, DataProtectionScope.CurrentUser))
    End Function

    ''' <summary>
    ''' Loads username/password (and their stored hex) from the user database line of strMAC. False if
    ''' there is none or it was saved by another Windows user, whose DPAPI data this user cannot read.
    ''' </summary>
    Public Function FindUsernamePassword(ByVal strMAC As String) As Boolean
        Dim strFields() As String
        For Each strLine As String In strUserPassDatabase.Replace(vbCrLf, vbCr).Split(ControlChars.Cr)
            strFields = strLine.Split(ControlChars.Tab)
            If strFields.Length > 2 AndAlso strFields(0) = strMAC Then
                Try
                    username = Unprotect(strFields(1))
                    password = Unprotect(strFields(2))
                Catch ex As CryptographicException
                    Return False
                End Try
                Encyptedusername = strFields(1)
                Encyptedpassword = strFields(2)
                Return True
            End If
        Next
        Return False
    End Function

    Public Function IsMACinUserPassDatabase(ByVal strMAC As String) As Boolean
        Return strUserPassDatabase.Replace(vbCrLf, vbCr).Split(ControlChars.Cr).Any(Function(strLine) strLine.Split(ControlChars.Tab)(0) = strMAC)
    End Function

End Module
