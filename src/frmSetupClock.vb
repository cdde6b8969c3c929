' Windows Forms screen that shows and sets a connected unit's real-time clock, time base, time
' zone, daylight saving flag, ring delay, security code and time server, and keeps the same
' settings in the program's data file. Device traffic takes two routes: HTTP requests through FWeb
' read and post the time-server settings, while short checksummed serial frames through
' frmMain1.SaxComm read and write clock registers, each preceded by MuxSet("main") and a Timer1
' pause. The handlers share variables such as strSaved, strACTnumber, strTimeBase, strSecurityCode
' and strConnectStatus, and they call each other: receive ends with a clock read, upload saves
' first and may then set the clock, and sync may upload before it forces the unit's sync. AllOff
' disables controls for each exchange and AllOn restores them by connection mode. GetNetworkTime
' queries an NTP server over UDP, and the Timer6/Timer7 pair refreshes a label with server time
' from a minute boundary on.
Imports System.IO
Imports System.Diagnostics
Imports System.Text.RegularExpressions
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Net
Imports System.ComponentModel
Imports System.Security.Principal
Imports System.Net.Sockets


Friend Class frmSetupClock
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Scratch for the latest serial reply and for substrings being parsed; every exchange
    ''' overwrites it, so it must be read right after the Input call that filled it.
    ''' </summary>
    Dim strData As String
    ''' <summary>
    ''' True only while cmdSend_Click is running its call to cmdSave_Click, so that a read-only data
    ''' file is skipped without a message during an upload.
    ''' </summary>
    Dim bolUploadWasClicked As Boolean
    ''' <summary>
    ''' Screenshot taken by CaptureScreen and drawn by the PrintPage handler; the previous bitmap is
    ''' disposed before each new capture.
    ''' </summary>
    Dim memoryImage As Bitmap
    ''' <summary>
    ''' Raw text of the last NTP.xml download from the unit, which cmdRecv_Click splits into lines.
    ''' </summary>
    Dim strNTPxml As String
    ''' <summary>
    ''' Server name found by CheckPCSettings; it holds the literal "null" until a lookup stores a
    ''' name, and cmdPCsettings_Click copies it into the unit's server field only when
    ''' CheckPCSettings returns True.
    ''' </summary>
    Private PCTimeServer As String = "null"
    ''' <summary>
    ''' GetNetworkTime reports failure as all-0xFF timestamps, the last value of the 32-bit NTP
    ''' seconds count. Callers compare its result against these two fields, which hold that UTC time
    ''' converted to local time, as GetNetworkTime returns it. EndTime2 covers the case where the
    ''' fraction rounds up to a whole second.
    ''' </summary>
    Private EndTime As DateTime = DateTime.ParseExact("2/7/2036 6:28:15.999 AM", "M/d/yyyy h:mm:ss.fff tt", MyCulture).ToLocalTime
    Private EndTime2 As DateTime = DateTime.ParseExact("2/7/2036 6:28:16 AM", "M/d/yyyy h:mm:ss tt", MyCulture).ToLocalTime
    ''' <summary>
    ''' HTTP client created in the Load handler; cmdRecv_Click and cmdSend_Click use it against the
    ''' address and port held in strCTG2Aaddress and strCTG2AHTTPPort.
    ''' </summary>
    Dim FWeb As FauxWeb
    ''' <summary>
    ''' Set by cmdSync_Click around its call to cmdSend_Click, so the upload skips its question
    ''' about sending the clock time.
    ''' </summary>
    Private bolDontSendTime As Boolean
    ''' <summary>
    ''' Settings controls mark the data unsaved when they change; cmdClose_Click and
    ''' mnuFileExit_Click then ask before discarding, and Load and Timer2_Tick reset the flag after
    ''' filling the controls themselves.
    ''' </summary>
    Private Sub chkDSTenable_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles chkDSTenable.CheckStateChanged
        strSaved = "notsaved"
    End Sub
    ''' <summary>
    ''' Recomputes the weekday whenever the year, month or date changes; while any of the three
    ''' still shows its blank first item (" "), txtDay is left as it is.
    ''' </summary>
    Private Sub cmbDate_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmbDate.SelectedIndexChanged
        Dim strDate As String
        Dim DTliteral As DateTime
        Dim dayofweek As String
        On Error GoTo err_Renamed
        If cmbYear.Text = " " Then
            Exit Sub
        End If
        If cmbMonth.Text = " " Then
            Exit Sub
        End If
        If cmbDate.Text = " " Then
            Exit Sub
        End If
        strDate = cmbMonth.Text & "/" & cmbDate.Text & "/" & cmbYear.Text
        ' Parses a string such as "February/29/2024". An impossible date such as
        ' "February/30/2024" throws; the handler below tells the user and clears the date.
        DTliteral = DateTime.ParseExact(strDate, "MMMM/d/yyyy", MyCulture)
        dayofweek = GetDOW(DTliteral)
        txtDay.Text = dayofweek
        ' Error trapping is switched off only on success, and Exit Sub keeps execution out of the
        ' message block below.
        On Error GoTo 0
        Exit Sub
err_Renamed:
        ' Reached for any parse failure, such as February with date 30; if blanking cmbDate raises
        ' this handler again, the blank check stops it at once.
        MsgBox(cmbMonth.Text & " does not have " & cmbDate.Text & " days!")
        cmbDate.Text = " "
    End Sub
    ''' <summary>
    ''' Same weekday check as the date handler: picking February while 31 is selected shows the
    ''' error and blanks the date, not the month.
    ''' </summary>
    Private Sub cmbMonth_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmbMonth.SelectedIndexChanged
        Dim strDate As String
        Dim DTliteral As DateTime
        Dim dayofweek As String
        On Error GoTo err_Renamed
        If cmbYear.Text = " " Then
            Exit Sub
        End If
        If cmbMonth.Text = " " Then
            Exit Sub
        End If
        If cmbDate.Text = " " Then
            Exit Sub
        End If
        strDate = cmbMonth.Text & "/" & cmbDate.Text & "/" & cmbYear.Text
        DTliteral = DateTime.ParseExact(strDate, "MMMM/d/yyyy", MyCulture)
        dayofweek = GetDOW(DTliteral)
        txtDay.Text = dayofweek
        On Error GoTo 0
        Exit Sub
err_Renamed:
        MsgBox(cmbMonth.Text & " does not have " & cmbDate.Text & " days!")
        cmbDate.Text = " "
    End Sub
    Private Sub cmbRingDelay_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmbRingDelay.SelectedIndexChanged
        strSaved = "notsaved"
    End Sub
    Private Sub cmbTimeBase_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmbTimeBase.SelectedIndexChanged
        strSaved = "notsaved"
    End Sub
    Private Sub cmbTimeZone_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmbTimeZone.SelectedIndexChanged
        strSaved = "notsaved"
    End Sub
    ''' <summary>
    ''' Same check for the year, so changing 2024 to 2023 while February 29 is selected blanks the
    ''' date.
    ''' </summary>
    Private Sub cmbYear_SelectedIndexChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmbYear.SelectedIndexChanged
        Dim strDate As String
        Dim DTliteral As DateTime
        Dim dayofweek As String
        On Error GoTo err_Renamed
        If cmbYear.Text = " " Then
            Exit Sub
        End If
        If cmbMonth.Text = " " Then
            Exit Sub
        End If
        If cmbDate.Text = " " Then
            Exit Sub
        End If
        strDate = cmbMonth.Text & "/" & cmbDate.Text & "/" & cmbYear.Text
        DTliteral = DateTime.ParseExact(strDate, "MMMM/d/yyyy", MyCulture)
        dayofweek = GetDOW(DTliteral)
        txtDay.Text = dayofweek
        On Error GoTo 0
        Exit Sub
err_Renamed:
        MsgBox(cmbMonth.Text & " does not have " & cmbDate.Text & " days!")
        cmbDate.Text = " "
    End Sub
    ''' <summary>
    ''' The form closes without a prompt only when nothing has changed since the last load, receive
    ''' or save; answering No keeps it open.
    ''' </summary>
    Private Sub cmdClose_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdClose.Click
        If strSaved = "notsaved" Then
            Select Case MsgBox("Entered data will be lost, continue?", MsgBoxStyle.YesNo)
                Case MsgBoxResult.Yes
                Case MsgBoxResult.No
                    Exit Sub
            End Select
        End If
        Me.Close()
    End Sub
    ''' <summary>
    ''' Copies the PC's date and time into the fields and sends them at once; cmdSet_Click always
    ''' sends seconds as 0, so the unit is set to the start of the current minute.
    ''' </summary>
    Private Sub cmdPCtime_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdPCtime.Click
        Dim DTnow As DateTime = Now()
        cmbYear.Text = Now.Year
        cmbMonth.Text = DTnow.ToString("MMMM", MyCulture)
        cmbDate.Text = Now.Day
        ' The weekday is filled directly so that cmdSet_Click's weekday comparison has a value to
        ' check.
        txtDay.Text = DTnow.ToString("dddd", MyCulture)
        cmbTime.Text = Now().ToString("h:mm tt", MyCulture)
        cmdSet_Click(cmdSet, New System.EventArgs())
    End Sub
    ''' <summary>
    ''' Reads the unit's clock registers over the serial link and fills the date and time fields,
    ''' then compares the stored weekday with the date and rewrites the weekday register if they
    ''' differ. The fields are blanked first so that a failed read leaves no stale values on screen.
    ''' </summary>
    Private Sub cmdRead_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdRead.Click
        Dim I, J As Short
        Dim strESN As String
        Dim mask As Short
        cmbYear.Text = " "
        cmbMonth.Text = " "
        cmbDate.Text = " "
        txtDay.Text = " "
        cmbTime.Text = " "
        AllOff()
        ' Selects the serial path and waits: Timer1_Tick turns Timer1 off, so this loop pumps UI
        ' messages for one Timer1 interval before talking to the unit.
        MuxSet("main")
        Timer1.Enabled = True
        Do While Timer1.Enabled
            System.Windows.Forms.Application.DoEvents()
        Loop
        Try
            StatusBar1.Items(1).Text = "Reading Clock Data - - -"
        Catch
            Exit Sub
        End Try
        ' read the EEPROM locations for Next and Sec setting
        I = 169
        ' Builds the checksum byte so that all six frame bytes sum to 0 modulo 256: 169+1 = 170,
        ' +255 wraps to 169, +255 wraps to 168, +13 is 181, and 256-181 gives 75, making the frame
        ' total 768.
        I = (I + 1) Mod 256
        I = (I + 255) Mod 256
        I = (I + 255) Mod 256
        I = (I + 13) Mod 256
        I = (256 - I) Mod 256
        ' Each exchange sets the expected reply length and the timeout before OutputArray is
        ' written, then reads Input; here an 11-byte register dump is expected.
        frmMain1.SaxComm.InputLen = 11
        frmMain1.SaxComm.InTimeOut = 2000
        frmMain1.SaxComm.OutputArray = New Byte() {169, 1, 255, 255, CByte(I), 13}
        strData = frmMain1.SaxComm.Input
        ' A short or timed-out reply aborts before any byte is decoded, so the Mid calls below
        ' never index past the data.
        If Len(strData) <> 11 Then
            MsgBox("ERROR on Data")
            AllOn()
            Exit Sub
        End If
        strESN = ""
        ' Shows all 11 reply bytes in hex on the status bar; code page 28591 maps each character
        ' back to the single byte value 0 to 255 it came from.
        For J = 1 To 11
            I = System.Text.Encoding.GetEncoding(28591).GetBytes(Mid(strData, J, 1))(0)
            strESN = strESN & Hex(I) & " "
        Next J
        StatusBar1.Items(1).Text = strESN
        ' read the EE for year
        I = System.Text.Encoding.GetEncoding(28591).GetBytes(Mid(strData, 9, 1))(0)
        ' Registers hold BCD, so Hex of the byte prints its decimal digits: 0x24 gives "2024".
        ' Values up to 10 get an extra zero, so 0x09 gives "2009", while 0x10 (16) gives "2010".
        If I > 10 Then
            strESN = "20" & Hex(I)
        Else
            strESN = "200" & Hex(I)
        End If
        cmbYear.Text = strESN
        ' read the EE for month
        I = System.Text.Encoding.GetEncoding(28591).GetBytes(Mid(strData, 8, 1))(0)
        ' The month list has the blank at index 0, so the BCD month read as hex text is also the
        ' list index: 0x09 gives "9" and selects September, 0x12 gives "12" and selects December.
        cmbMonth.SelectedIndex = Hex(I)
        ' read the EE for date
        I = System.Text.Encoding.GetEncoding(28591).GetBytes(Mid(strData, 7, 1))(0)
        ' BCD date shown as text, so 0x25 gives "25".
        cmbDate.Text = Hex(I)
        ' read the EE for day
        I = System.Text.Encoding.GetEncoding(28591).GetBytes(Mid(strData, 6, 1))(0)
        ' The weekday register runs from 1 (Sunday) to 7 (Saturday), the numbering cmdSet_Click
        ' writes; any other value leaves txtDay blank.
        Select Case I
            Case 1
                txtDay.Text = "Sunday"
            Case 2
                txtDay.Text = "Monday"
            Case 3
                txtDay.Text = "Tuesday"
            Case 4
                txtDay.Text = "Wednesday"
            Case 5
                txtDay.Text = "Thursday"
            Case 6
                txtDay.Text = "Friday"
            Case 7
                txtDay.Text = "Saturday"
        End Select
        ' read the EE for minutes
        I = System.Text.Encoding.GetEncoding(28591).GetBytes(Mid(strData, 4, 1))(0)
        ' BCD minutes padded to two digits, so 0x05 gives "05".
        strESN = Hex(I)
        If Len(strESN) = 1 Then
            strESN = "0" & strESN
        End If
        ' read the EE for hour
        mask = System.Text.Encoding.GetEncoding(28591).GetBytes(Mid(strData, 5, 1))(0)
        ' The hour is BCD in 24-hour form; it is turned into a number and then into the 12-hour
        ' text used by cmbTime. 0x17 gives 1*10+7 = 17, shown with minutes 05 as "5:05 PM"; 0x00
        ' gives "12:05 AM" and 0x12 gives "12:05 PM".
        I = (mask \ 16)
        I = 10 * I
        I = I + (mask Mod 16)
        If I = 0 Then
            cmbTime.Text = "12:" & strESN & " AM"
        ElseIf I < 12 Then
            cmbTime.Text = CStr(I) & ":" & strESN & " AM"
        ElseIf I = 12 Then
            cmbTime.Text = "12:" & strESN & " PM"
        Else
            cmbTime.Text = CStr(I - 12) & ":" & strESN & " PM"
        End If
        ' read the EEPROM locations for Phhhh
        I = 169
        ' Same checksum scheme for the second request: 169+1 = 170, +255 wraps to 169, +8 is 177,
        ' +13 is 190, and 256-190 gives 66, so the six bytes total 512.
        I = (I + 1) Mod 256
        I = (I + 255) Mod 256
        I = (I + 8) Mod 256
        I = (I + 13) Mod 256
        I = (256 - I) Mod 256
        frmMain1.SaxComm.InputLen = 4
        frmMain1.SaxComm.InTimeOut = 2000
        frmMain1.SaxComm.OutputArray = New Byte() {169, 1, 255, 8, CByte(I), 13}
        strData = frmMain1.SaxComm.Input
        ' The four-byte reply must begin with a backslash; otherwise the error is reported, but
        ' the weekday check below still runs.
        If Microsoft.VisualBasic.Left(strData, 1) <> "\" Then
            MsgBox("ERROR on Byte Data")
            StatusBar1.Items(1).Text = "Error on receive!"
        Else
            strESN = Mid(strData, 2, 1)
            I = System.Text.Encoding.GetEncoding(28591).GetBytes(strESN)(0)
            ' Derives mask from the trim register. With bit 0x20 set it is 31 minus the low five
            ' bits; otherwise it is the low five bits plus 32. For example, 0x25 gives 26 and 0x05
            ' gives 37. It is only computed when the reply starts with a backslash.
            mask = I And &H20S
            If mask Then
                mask = 31 - (I And &H1FS)
            Else
                mask = (I And &H1FS) + 32
            End If
            StatusBar1.Items(1).Text = "CTG-2A unit clock information displayed"
        End If
        ' Compares the weekday derived from the displayed date with the one the unit reported.
        strESN = GetDOW(DateTime.ParseExact(cmbMonth.Text & "/" & cmbDate.Text & "/" & cmbYear.Text, "MMMM/d/yyyy", MyCulture))
        If strESN <> txtDay.Text Then
            txtDay.Text = strESN
            mask = Array.IndexOf(MyCulture.DateTimeFormat.DayNames, strESN) ' weekday register: mask + 1 = 1 (Sunday) .. 7
            ' read the EEPROM locations for Setting
            I = 168
            ' The weekday value is part of this checksum: for Wednesday mask is 3, so 168+4 = 172,
            ' +255 wraps to 171, +4 is 175, +13 is 188, and 256-188 gives 68.
            I = ((I + mask) + 1) Mod 256
            I = (I + 255) Mod 256
            I = (I + 4) Mod 256
            I = (I + 13) Mod 256
            I = (256 - I) Mod 256
            frmMain1.SaxComm.InputLen = 2
            frmMain1.SaxComm.InTimeOut = 2000
            frmMain1.SaxComm.OutputArray = New Byte() {168, CByte(mask + 1), 255, 4, CByte(I), 13}
            strData = frmMain1.SaxComm.Input
            ' A write is acknowledged with "S" and a carriage return; a wrong reply is reported,
            ' and AllOn still runs below.
            If strData <> "S" & Chr(13) Then
                MsgBox("ERROR on Day of week setting!")
                StatusBar1.Items(1).Text = "Error!"
            End If
        End If
        AllOn()
    End Sub
    ''' <summary>
    ''' Loads the unit's settings in stages: the time-server settings over HTTP, then a query of
    ''' that server that starts the server-time label, then the clock parameters over serial,
    ''' followed by a full clock read.
    ''' </summary>
    Private Sub cmdRecv_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdRecv.Click
        Dim dtNTPservertime As Date
        ' Without administrator rights the PC-settings button is disabled and given an explanatory
        ' tooltip; AllOn applies the same rule when it re-enables the controls.
        If IsAdmin = False Then
            ToolTip1.SetToolTip(cmdPCsettings, "This function requires the program be run as Administrator")
            cmdPCsettings.Enabled = False
        End If
        AllOff()
        StatusBar1.Items(1).Text = "Receiving data from CTG-2A - - -"
        ' The phone number and security code are cleared, so values from an earlier load do not
        ' remain if the steps below fail.
        txtACTPhoneNumber.Text = "" : txtSecurityCode.Text = ""
        Try
            strNTPxml = FWeb.DownloadString(New System.Uri("http://" & strCTG2Aaddress & ":" & strCTG2AHTTPPort & "/protect/NTP.xml"))
            ' A line is matched only when its opening tag is at the very start. The text from the
            ' last "<" on is cut off, then the tag, so "<port>123</port>" yields "123". Indented
            ' lines and other tags are ignored.
            For Each line As String In strNTPxml.Split(New Char() {Chr(10)})
                If line.StartsWith("<server>") Then
                    strNTPServer = line.Remove(line.LastIndexOf("<")).Remove(0, "<server>".Length)
                ElseIf line.StartsWith("<port>") Then
                    strNTPServerPort = line.Remove(line.LastIndexOf("<")).Remove(0, "<port>".Length)
                ElseIf line.StartsWith("<interval>") Then
                    strNTPInteval = line.Remove(line.LastIndexOf("<")).Remove(0, "<interval>".Length)
                End If
            Next
            ' Assigning the port text to the NumericUpDown converts it to a number; a non-numeric
            ' or out-of-range value throws and is reported by the Catch below in the same way as a
            ' failed download.
            TextBoxNTPServer.Text = strNTPServer : NumericUpDownNTPport.Value = strNTPServerPort : TextBoxNTPQueryInterval.Text = strNTPInteval
        Catch ex As Exception
            StatusBar1.Items(1).Text = "Error on loading!"
            Call AllOn()
            Exit Sub
        End Try

        If StatusBar1.Items(1).Text <> "error" Then
            ' Failure is detected by comparing with EndTime and EndTime2, the times GetNetworkTime
            ' produces from its all-0xFF buffer.
            dtNTPservertime = GetNetworkTime(TextBoxNTPServer.Text, Convert.ToInt32(NumericUpDownNTPport.Value))
            If dtNTPservertime.Equals(EndTime) Or dtNTPservertime.Equals(EndTime2) Then
                LabelServerTime.Text = "Unable to connect to time server"
                ' Timer6 is aimed at the next minute boundary of the PC clock: at 20.3 seconds
                ' past the minute the interval is 60000 - 20300 = 39700 ms. From 50 seconds on it
                ' aims at the boundary after that, so at 55.0 seconds it waits 120000 - 55000 =
                ' 65000 ms, and the first tick is never under 10 seconds away.
                If Now().Second < 50 Then
                    Timer6.Interval = ((60 * 1000) - ((1000 * Now().Second) + Now().Millisecond))
                Else
                    Timer6.Interval = ((120 * 1000) - ((1000 * Now().Second) + Now().Millisecond))
                End If
            Else
                LabelServerTime.Text = dtNTPservertime.ToString("f")
                ' With a good reply the same alignment uses the server's seconds instead of the PC
                ' clock, so the label is refreshed on the server's minute.
                If dtNTPservertime.Second < 50 Then
                    Timer6.Interval = ((60 * 1000) - ((1000 * dtNTPservertime.Second) + dtNTPservertime.Millisecond))
                Else
                    Timer6.Interval = ((120 * 1000) - ((1000 * dtNTPservertime.Second) + dtNTPservertime.Millisecond))
                End If
            End If
            ' Timer6 fires once and then hands over to Timer7 for the repeated refreshes.
            Timer6.Enabled = True
        End If

        MuxSet("main")
        Timer1.Enabled = True
        Do While Timer1.Enabled
            System.Windows.Forms.Application.DoEvents()
        Loop

        ' A negative result from the serial dump is reported, and AllOn at the end still
        ' re-enables the controls.
        If EEdumpClockOnly() < 0 Then
            Try
                StatusBar1.Items(1).Text = "Error on loading!"
            Catch
                Exit Sub
            End Try
        Else
            ' ScreenUpdate fills the controls from the shared setting strings, then cmdRead_Click
            ' fills the date and time fields from the unit's clock registers.
            Call ScreenUpdate()
            Call cmdRead_Click(cmdRead, New System.EventArgs()) ' needed to read the timezone controller
            Try
                StatusBar1.Items(1).Text = "CTG-2A unit data displayed"
            Catch
                Exit Sub
            End Try
        End If
        Call AllOn()
    End Sub
    ''' <summary>
    ''' Stores the screen's settings in the shared strings and rewrites the whole data file;
    ''' mnuFileOpen_Click reads back the first three of its lines.
    ''' </summary>
    Private Sub cmdSave_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdSave.Click
        Dim x As Short
        ' The security code must be exactly six characters, each a Latin-1 byte from "0" to "9"; a
        ' character outside Latin-1 encodes as "?", which is above "9" and is rejected.
        If Len(txtSecurityCode.Text) <> 6 Then

            MsgBox("An error occured. Please try again.")
            Exit Sub
        End If
        For x = 1 To 6
            If System.Text.Encoding.GetEncoding(28591).GetBytes(Mid(txtSecurityCode.Text, x, 1))(0) > CByte(Asc("9")) Then
                MsgBox("An error occured. Please try again.")
                Exit Sub
            End If
            If System.Text.Encoding.GetEncoding(28591).GetBytes(Mid(txtSecurityCode.Text, x, 1))(0) < CByte(Asc("0")) Then
                MsgBox("An error occured. Please try again.")
                Exit Sub
            End If
        Next x
        strSecurityCode = txtSecurityCode.Text
        ' Tab-separated fields in the positions ScreenUpdate reads back: 1 phone number, 2 ring
        ' delay, 3 carried over from the current string, 4 server, 5 port.
        strACTnumber = txtACTPhoneNumber.Text & Chr(9) & cmbRingDelay.Text & Chr(9) & GetData(strACTnumber, 3) & Chr(9) & TextBoxNTPServer.Text & Chr(9) & NumericUpDownNTPport.Value
        Dim strDSTenabled As String
        If chkDSTenable.CheckState = System.Windows.Forms.CheckState.Checked Then
            strDSTenabled = "DST enabled"
        Else
            strDSTenabled = "DST disabled"
        End If
        ' Field 2 is left empty and fields 5 to 8 are copied unchanged from the current string;
        ' cmdSend_Click treats a blank field 5 as missing daylight saving dates.
        strTimeBase = cmbTimeBase.Text & Chr(9) & Chr(9) & cmbTimeZone.Text & Chr(9) & strDSTenabled & Chr(9) & GetData(strTimeBase, 5) & Chr(9) & GetData(strTimeBase, 6) & Chr(9) & GetData(strTimeBase, 7) & Chr(9) & GetData(strTimeBase, 8)
        On Error GoTo WriteError
        ' A read-only file is never opened; the message is suppressed when the save runs as part
        ' of an upload.
        If bolReadOnly = True Then
            If bolUploadWasClicked = False Then
                MsgBox("The dat file is read only.")
            End If
        Else
            ' Output mode truncates the file before anything is written; until the status update,
            ' an error anywhere jumps to WriteError, which closes file 2.
            FileOpen(2, strFilePath, OpenMode.Output)
            PrintLine(2, SecWrite(strSecurityCode))

            PrintLine(2, strACTnumber)
            PrintLine(2, strTimeBase)
            ' The lines follow a fixed order: security code, ACT line, time base, four trigger
            ' lines, fourteen wave-file lines, then the records.
            PrintLine(2, strTrigger(0))
            PrintLine(2, strTrigger(1))
            PrintLine(2, strTrigger(2))
            PrintLine(2, strTrigger(3))
            For x = 0 To 13
                PrintLine(2, strWaveFiles(x))
            Next x
            x = 0
            ' Records are written in order up to the first empty string, so entries after an empty
            ' one are not saved.
            Do While strRecords(x) <> ""

                System.Windows.Forms.Application.DoEvents()

                PrintLine(2, strRecords(x))

                x = x + 1
            Loop
            FileClose(2)
            StatusBar1.Items(1).Text = strShortFileName & " is saved"
            strSaved = "saved"
            ' The file is written: where ACLs cannot be set (Mono), the save still counts.
            On Error Resume Next
            If (IsAdmin = True) And (strFilePath <> "") Then
                ' Adds a rule letting the Users group change the file; its own and inherited rules
                ' stay. This only runs when the program is running as administrator.
                Dim DatInfo As New System.IO.FileInfo(strFilePath)
                ' Take the file's current access settings.

                Dim DatSecurity As System.Security.AccessControl.FileSecurity = DatInfo.GetAccessControl()
                ' Add the FileSystemAccessRule to the security settings. 
                DatSecurity.AddAccessRule(New System.Security.AccessControl.FileSystemAccessRule("Users", System.Security.AccessControl.FileSystemRights.Modify, System.Security.AccessControl.AccessControlType.Allow))
                ' keep the inherited rules
                DatSecurity.SetAccessRuleProtection(False, True)
                ' Set the new access settings.
                DatInfo.SetAccessControl(DatSecurity)
            End If
        End If
        Exit Sub
WriteError:
        FileClose(2)
        StatusBar1.Items(1).Text = "File Error!"
    End Sub
    ''' <summary>
    ''' Uploads the settings: saves to the file first, posts the time-server settings over HTTP and
    ''' checks that the unit accepted them, then loads the clock parameters over serial and, if
    ''' asked, sets the clock.
    ''' </summary>
    Private Sub cmdSend_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdSend.Click
        Dim II As Short
        Dim Response As MsgBoxResult
        Dim Values As New System.Collections.Specialized.NameValueCollection

        ' The same six-digit check as cmdSave_Click, so an invalid code stops the upload before
        ' any traffic.
        If Len(txtSecurityCode.Text) <> 6 Then
            MsgBox("An error occured. Please try again.")
            Exit Sub
        End If
        For II = 1 To 6
            If System.Text.Encoding.GetEncoding(28591).GetBytes(Mid(txtSecurityCode.Text, II, 1))(0) > CByte(Asc("9")) Then
                MsgBox("An error occured. Please try again.")
                Exit Sub
            End If
            If System.Text.Encoding.GetEncoding(28591).GetBytes(Mid(txtSecurityCode.Text, II, 1))(0) < CByte(Asc("0")) Then
                MsgBox("An error occured. Please try again.")
                Exit Sub
            End If
        Next II
        ' The flag is true only for the length of this save call.
        bolUploadWasClicked = True
        cmdSave_Click(cmdSave, New System.EventArgs())
        bolUploadWasClicked = False
        ' Daylight saving needs its dates: a blank field 5 in the just-rebuilt strTimeBase stops
        ' the upload before any device traffic.
        If chkDSTenable.CheckState = System.Windows.Forms.CheckState.Checked Then
            If GetData(strTimeBase, 5) = " " Then
                MsgBox("Must enter Daylight Saving Time dates" & Chr(13) & Chr(10) & "Enter data into the Daylight Saving Time screen")
                Exit Sub
            End If
        End If
        Call AllOff()


        ' The posted form holds the server name, the port and an interval fixed at "6000".
        Values.Add("server", TextBoxNTPServer.Text)
        Values.Add("port", NumericUpDownNTPport.Value)
        Values.Add("intrvl", "6000")
        Dim result As Byte()
        Dim outstr As String
        Try
            result = FWeb.UploadValues(New System.Uri("http://" & strCTG2Aaddress & ":" & strCTG2AHTTPPort & "/protect/CTG2A.htm"), "POST", Values)
            ' The POST reply, read as ASCII, must contain a 302 status line, a Connection: close
            ' header and a redirect back to the same page; otherwise the whole reply is shown to
            ' the user.
            If (System.Text.Encoding.ASCII.GetString(result).Contains("HTTP/1.1 302 Found") = False) Or (System.Text.Encoding.ASCII.GetString(result).Contains("Connection: close") = False) Or (System.Text.Encoding.ASCII.GetString(result).Contains("Location: /protect/CTG2A.htm") = False) Then
                MsgBox(System.Text.Encoding.ASCII.GetString(result))
                StatusBar1.Items(1).Text = "Error"
                AllOn()
                Exit Sub
            End If
            ' After the redirect the page is fetched again so its text can be checked for the
            ' unit's verdict.
            outstr = FWeb.DownloadString(New System.Uri("http://" & strCTG2Aaddress & ":" & strCTG2AHTTPPort & "/protect/CTG2A.htm"))
            ' The unit's page reports accepted settings with this success line.
            If outstr.Contains(" Success <br><a href=""/protect/CTG2A.htm"">Main Page</a>") = False Then
                StatusBar1.Items(1).Text = "Error"
                AllOn()
                Exit Sub
            End If
        Catch ex As Exception
            StatusBar1.Items(1).Text = "Error"
            AllOn()
            Exit Sub
        End Try


        StatusBar1.Items(1).Text = "Sending data to CTG-2A - - -"


        ' The serial stage starts only after the HTTP settings were accepted, and it is preceded
        ' by the usual Timer1 pause.
        MuxSet("main")
        Timer1.Enabled = True
        Do While Timer1.Enabled
            System.Windows.Forms.Application.DoEvents()
        Loop

        ' EEloadClockOnly reports failure with the string "error".
        If EEloadClockOnly() = "error" Then
            StatusBar1.Items(1).Text = "Error on sending!"
            Call AllOn()
            Exit Sub
        End If

        StatusBar1.Items(1).Text = "CTG-2A unit updated"
        ' Skipped when called from cmdSync_Click, which sets bolDontSendTime for the length of the
        ' call.
        If bolDontSendTime <> True Then
            Response = MsgBox("Do you want to send clock time?", MsgBoxStyle.YesNo)
            If Response <> MsgBoxResult.Yes Then
                Call AllOn()
                Exit Sub
            End If
            cmdSet_Click(cmdSet, New System.EventArgs()) 'Needed to add this since in this case because the password gets reset, the initial check to connect does not happen

        End If
        Call AllOn()
    End Sub
    ''' <summary>
    ''' Sends the date and time on screen to the unit's clock: first a six-byte frame, then a
    ''' 67-byte frame of BCD time fields closed by a checksum and a carriage return, and last it
    ''' clears bit 0x08 of byte 248.
    ''' </summary>
    Private Sub cmdSet_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdSet.Click
        Dim strDate As String
        Dim DTliteral As DateTime
        Dim dayofweek As String
        Dim mask As Short
        Dim I, J As Short
        ' Any field still at its blank first item stops the send.
        If cmbYear.Text = " " Or cmbMonth.Text = " " Or cmbDate.Text = " " Or txtDay.Text = " " Or cmbTime.Text = " " Then
            MsgBox("All Time and Date information must be present!")
            StatusBar1.Items(1).Text = "Error!"
            Exit Sub
        End If
        strDate = cmbMonth.Text & "/" & cmbDate.Text & "/" & cmbYear.Text
        DTliteral = DateTime.ParseExact(strDate, "MMMM/d/yyyy", MyCulture)
        dayofweek = GetDOW(DTliteral)
        ' The weekday in txtDay must match the one derived from the date, so the unit's weekday
        ' register agrees with its date register.
        If dayofweek <> txtDay.Text Then
            MsgBox("Day of week should be " & dayofweek & "!")
            Exit Sub
        End If
        Call AllOff()
        StatusBar1.Items(1).Text = "Sending clock data - - -"
        MuxSet("main")
        Timer1.Enabled = True
        Do While Timer1.Enabled
            System.Windows.Forms.Application.DoEvents()
        Loop

        ' send the EEPROM locations for Next, Sec setting
        mask = 168
        ' Checksum for the first frame, so its six bytes sum to 0 modulo 256: 168+1 = 169, +255
        ' wraps to 168, +255 wraps to 167, +13 is 180, and 256-180 gives 76.
        mask = (mask + 1) Mod 256
        mask = (mask + 255) Mod 256
        mask = (mask + 255) Mod 256
        mask = (mask + 13) Mod 256
        mask = (256 - mask) Mod 256
        frmMain1.SaxComm.InputLen = 2
        frmMain1.SaxComm.InTimeOut = 2000
        frmMain1.SaxComm.OutputArray = New Byte() {168, 1, 255, 255, CByte(mask), 13}
        strData = frmMain1.SaxComm.Input
        ' This frame is acknowledged with "Q" and a carriage return, not "S".
        If strData <> "Q" & Chr(13) Then
            MsgBox("ERROR on Next")
            Call AllOn()
            Exit Sub
        End If

        Dim abytMessage(66) As Byte
        'set start character
        abytMessage(0) = 172
        I = 172

        'hard-code these because they don't have any real
        'bearing on anything anymore
        abytMessage(1) = 0 'Seconds
        abytMessage(2) = 0 'Zero Stuffing
        ' Minutes are the two digits before " AM" or " PM", packed as BCD: "10:45 AM" gives "45",
        ' so 4*16+5 = 69, byte 0x45.
        strData = Microsoft.VisualBasic.Right(cmbTime.Text, 5)
        strData = Microsoft.VisualBasic.Left(strData, 2)
        J = Val(Microsoft.VisualBasic.Left(strData, 1))
        J = 16 * J
        strData = Mid(strData, 2, 1)
        J = J + Val(strData)
        abytMessage(3) = J
        I = (I + J) Mod 256
        ' The hour has one or two leading digits; "5:07 PM" starts with "5:", so it is padded to
        ' "05".
        strData = Microsoft.VisualBasic.Left(cmbTime.Text, 2)
        If Microsoft.VisualBasic.Right(strData, 1) = ":" Then
            strData = "0" & Microsoft.VisualBasic.Left(cmbTime.Text, 1)
        End If
        J = Val(Microsoft.VisualBasic.Left(strData, 1))
        J = 10 * J
        J = J + Val(Microsoft.VisualBasic.Right(strData, 1))
        ' 12-hour to 24-hour: PM adds 12 except at 12 PM, and 12 AM becomes 0, so 5 PM is 17 and
        ' 12:30 AM is 0.
        If Microsoft.VisualBasic.Right(cmbTime.Text, 2) = "PM" Then
            If J <> 12 Then
                J = J + 12
            End If
        Else
            If J = 12 Then
                J = 0
            End If
        End If
        strData = CStr(J)
        ' Packs the 24-hour value as BCD: 17 becomes 1*16+7 = 23, byte 0x17; single-digit hours go
        ' in unchanged.
        If Len(strData) = 2 Then ' 10 to 23 hours
            J = Val(Microsoft.VisualBasic.Left(strData, 1))
            J = 16 * J
            strData = Microsoft.VisualBasic.Right(strData, 1)
            J = J + Val(strData)
        Else
            J = Val(strData)
        End If
        abytMessage(4) = J
        I = (I + J) Mod 256
        'get day


        Select Case txtDay.Text
            ' Weekday numbering from 1 (Sunday) to 7 (Saturday), matching the decoding in
            ' cmdRead_Click.
            Case "Sunday"
                J = 1
            Case "Monday"
                J = 2
            Case "Tuesday"
                J = 3
            Case "Wednesday"
                J = 4
            Case "Thursday"
                J = 5
            Case "Friday"
                J = 6
            Case "Saturday"
                J = 7
        End Select
        abytMessage(5) = J
        I = (I + J) Mod 256

        ' Date packed as BCD: "9" stays 9, and "25" gives 2*16+5 = 37, byte 0x25.
        If Len(cmbDate.Text) = 1 Then
            J = Val(cmbDate.Text)
        Else
            J = Val(Microsoft.VisualBasic.Left(cmbDate.Text, 1))
            J = 16 * J
            J = J + Val(Microsoft.VisualBasic.Right(cmbDate.Text, 1))
        End If
        abytMessage(6) = J
        I = (I + J) Mod 256
        'get month
        J = GetMonthNumber((cmbMonth.Text))
        abytMessage(7) = J
        I = (I + J) Mod 256
        'get year
        strData = Microsoft.VisualBasic.Right(cmbYear.Text, 2)
        ' Only the year's last two digits are kept, as BCD: "2024" gives 2*16+4 = 36, byte 0x24,
        ' which cmdRead_Click shows again as "2024".
        J = Val(Microsoft.VisualBasic.Left(strData, 1))
        J = J * 16
        J = J + Val(Microsoft.VisualBasic.Right(strData, 1))
        abytMessage(8) = J
        I = (I + J) Mod 256
        'set the ESNs
        For J = 1 To 56
            ' Bytes 9 to 64 are zero, so they add nothing to the checksum.
            abytMessage(J + 8) = 0
        Next J
        'set sync
        I = (I + 13) Mod 256
        I = (256 - I) Mod 256
        abytMessage(65) = CByte(I)
        frmMain1.SaxComm.InputLen = 2
        frmMain1.SaxComm.InTimeOut = 2000
        abytMessage(66) = CByte(13)
        frmMain1.SaxComm.OutputArray = abytMessage
        strData = frmMain1.SaxComm.Input
        If strData <> "S" & Chr(13) Then
            MsgBox("ERROR on Data")
            Call AllOn()
            Exit Sub
        End If
        ' Clears bit 0x08 of byte 248 and writes it back; mnuFileExit_Click refuses to start
        ' running while that bit is set, reporting a clock/calendar error, so a successful time
        ' set lifts that block.
        J = EEread(248)
        J = (J And &HF7S)
        If EEwrite(J, 248) < 0 Then
            MsgBox("Error on writing flag byte")
            StatusBar1.Items(1).Text = "Error!"
            Call AllOn()
            Exit Sub
        End If
        StatusBar1.Items(1).Text = "CTG-2A unit updated"

        Call AllOn()
    End Sub
    ''' <summary>
    ''' Optionally uploads the clock parameters, then sends the two-byte sync command and reads the
    ''' clock back to show what the unit now holds.
    ''' </summary>
    Private Sub cmdSync_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles cmdSync.Click

        '1. give the user the option of sending the current data to the unit
        Select Case MsgBox("Do you want to upload the Clock Parameters to the CTG-2A?", MsgBoxStyle.YesNo)
            Case MsgBoxResult.Yes
                ' cmdSend_Click runs with bolDontSendTime set so it skips its clock-time question;
                ' the sync below follows whatever the upload outcome.
                bolDontSendTime = True : cmdSend_Click(cmdSet, New System.EventArgs()) : bolDontSendTime = False
            Case MsgBoxResult.No
        End Select

        '2. Now force the sync
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        AllOff()
        cmbYear.Text = " "
        cmbMonth.Text = " "
        cmbDate.Text = " "
        txtDay.Text = " "
        cmbTime.Text = " "
        StatusBar1.Items(1).Text = "Starting forced sync - - -"
        MuxSet("main")
        Timer1.Enabled = True
        Do While Timer1.Enabled
            System.Windows.Forms.Application.DoEvents()
        Loop


        ' The sync command is 167 and 13 with no checksum, and its timeout of 60000 is thirty
        ' times the 2000 used for register access.
        frmMain1.SaxComm.InputLen = 2
        frmMain1.SaxComm.InTimeOut = 60000
        frmMain1.SaxComm.OutputArray = New Byte() {167, 13}
        strData = frmMain1.SaxComm.Input
        If strData <> "S" & Chr(13) Then
            MsgBox("ERROR on NTP sync." & Chr(13) & Chr(10) & "Check NTP server address!")
            Me.Cursor = System.Windows.Forms.Cursors.Default
            StatusBar1.Items(1).Text = "Error!"
            Call AllOn()
            Exit Sub

        End If

        ' A second Timer1 pause before the registers are read back.
        Timer1.Enabled = True
        Do While Timer1.Enabled
            System.Windows.Forms.Application.DoEvents()
        Loop

        Call cmdRead_Click(cmdRead, New System.EventArgs()) ' needed to read the timezone controller
        Me.Cursor = System.Windows.Forms.Cursors.Default
        StatusBar1.Items(1).Text = "Data Received"
        MsgBox("The NTP Sync has been completed!")

        Call AllOn()
    End Sub
    ''' <summary>
    ''' Fills the fixed lists, copies the name and status text from frmMain1, and picks the start-up
    ''' path from strConnectStatus.
    ''' </summary>
    Private Sub frmSetupClock_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load
        bolUploadWasClicked = False
        bolDontSendTime = False
        ' FWeb has to exist before Timer2 triggers cmdRecv_Click, which downloads through it.
        FWeb = New FauxWeb
        Dim I, J As Short

        lblName.Text = frmMain1.lblName.Text
        StatusBar1.Items(0).Text = frmMain1.StatusBar1.Items(0).Text


        StatusBar1.Items(2).Text = frmMain1.StatusBar1.Items(2).Text

        cmbTimeBase.Items.Add("Internal Clock")
        cmbTimeBase.Items.Add("AC Line 60Hz")
        cmbTimeBase.Items.Add("AC Line 50Hz")

        ' Time zone positions: indices 0 to 3 are manual offsets 0 to 3, indices 4 to 10 are the
        ' seven named zones, and indices 11 to 23 are manual offsets 11 to 23, so a manual entry's
        ' index equals its hour count.
        For I = 0 To 3
            cmbTimeZone.Items.Add("Manual Offset " & CStr(I) & " hrs")
        Next I
        cmbTimeZone.Items.Add("Atlantic")
        cmbTimeZone.Items.Add("Eastern")
        cmbTimeZone.Items.Add("Central")
        cmbTimeZone.Items.Add("Mountain")
        cmbTimeZone.Items.Add("Pacific")
        cmbTimeZone.Items.Add("Alaskan")
        cmbTimeZone.Items.Add("Hawaii-Aleutian")
        For I = 11 To 23
            cmbTimeZone.Items.Add("Manual Offset " & CStr(I) & " hrs")
        Next I

        ' Index 0 of each date list is the blank " " that the handlers treat as no value.
        cmbYear.Items.Add(" ")
        For I = 2001 To 2099
            cmbYear.Items.Add(CStr(I))
        Next I

        ' With the blank first, each month's index equals its number, which cmdRead_Click relies
        ' on when it sets SelectedIndex.
        cmbMonth.Items.Add(" ")
        cmbMonth.Items.Add("January")
        cmbMonth.Items.Add("February")
        cmbMonth.Items.Add("March")
        cmbMonth.Items.Add("April")
        cmbMonth.Items.Add("May")
        cmbMonth.Items.Add("June")
        cmbMonth.Items.Add("July")
        cmbMonth.Items.Add("August")
        cmbMonth.Items.Add("September")
        cmbMonth.Items.Add("October")
        cmbMonth.Items.Add("November")
        cmbMonth.Items.Add("December")

        cmbDate.Items.Add(" ")
        For I = 1 To 31
            cmbDate.Items.Add(CStr(I))
        Next I

        ' 1440 time entries follow the blank in clock order from 12:00 AM, so an entry's index is
        ' its minutes since midnight plus one: 1:05 AM is index 66.
        cmbTime.Items.Add(" ")
        'minutes of the 12 AM hour
        For J = 0 To 59
            If J < 10 Then
                cmbTime.Items.Add("12:0" & CStr(J) & " AM")
            Else
                cmbTime.Items.Add("12:" & CStr(J) & " AM")
            End If
        Next J
        'hours 1 to 11 AM
        For I = 1 To 11
            'minutes of the hour
            For J = 0 To 59
                If J < 10 Then
                    cmbTime.Items.Add(CStr(I) & ":0" & CStr(J) & " AM")
                Else
                    cmbTime.Items.Add(CStr(I) & ":" & CStr(J) & " AM")
                End If
            Next J
        Next I
        'minutes of the 12 PM hour
        For J = 0 To 59
            If J < 10 Then
                cmbTime.Items.Add("12:0" & CStr(J) & " PM")
            Else
                cmbTime.Items.Add("12:" & CStr(J) & " PM")
            End If
        Next J
        'hours 1 to 11 PM
        For I = 1 To 11
            'minutes of the hour
            For J = 0 To 59
                If J < 10 Then
                    cmbTime.Items.Add(CStr(I) & ":0" & CStr(J) & " PM")
                Else
                    cmbTime.Items.Add(CStr(I) & ":" & CStr(J) & " PM")
                End If
            Next J
        Next I

        ' Ring delay list: blank, then 1 to 99; ScreenUpdate shows a stored "0" as the blank.
        cmbRingDelay.Items.Add(" ")
        For I = 1 To 99
            cmbRingDelay.Items.Add(CStr(I))
        Next I


        ' Connected: the controls stay off and Timer2 starts the receive once the form is running.
        ' File mode: the device controls are disabled and only file data is shown. Any other
        ' status shows file data with the device controls left enabled.
        If strConnectStatus = "connected" Then
            AllOff()
            Timer2.Enabled = True
        ElseIf strConnectStatus = "file" Then
            cmdSend.Enabled = False : cmdRecv.Enabled = False : cmdSet.Enabled = False
            cmdRead.Enabled = False : cmdSync.Enabled = False : cmdPCtime.Enabled = False
            TextBoxNTPServer.Enabled = False : NumericUpDownNTPport.Enabled = False : TextBoxPCNTPServer.Enabled = False : NumericUpDown1.Enabled = False
            cmdPCsettings.Enabled = False
            Call ScreenUpdate()
            StatusBar1.Items(1).Text = "File data displayed"
        Else
            Call ScreenUpdate()
            StatusBar1.Items(1).Text = "File data displayed"
        End If
        ' Reset last, because filling the controls above fires their change handlers, which mark
        ' the data unsaved.
        strSaved = "saved"
    End Sub
    Sub mnuFileClose_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuFileClose.Click
        cmdClose_Click(cmdClose, New System.EventArgs())
    End Sub
    ''' <summary>
    ''' Ends the whole application, not just this form. After the unsaved-data prompt, a connected
    ''' unit with records is offered a start run, and a connected unit is sent the 166, 13 frame
    ''' before End.
    ''' </summary>
    Sub mnuFileExit_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuFileExit.Click
        Dim I As Short
        Dim Response As MsgBoxResult
        If strSaved = "notsaved" Then
            Response = MsgBox("Entered data will be lost, continue?", MsgBoxStyle.YesNo)
            Select Case Response
                Case MsgBoxResult.Yes
                Case MsgBoxResult.No
                    Exit Sub
            End Select
        End If
        If strConnectStatus = "connected" Then
            If intRecCount <> 0 Then
                Response = MsgBox("Do you want to start running?", MsgBoxStyle.YesNoCancel)
                Select Case Response
                    Case MsgBoxResult.Yes
                        ' blnWait is set before frmRun opens; the loop below pumps messages until
                        ' it is cleared.
                        blnWait = True
                        If strSaved = "notsaved" Or strUploaded = "notuploaded" Then
                            Response = MsgBox("Unit has not been uploaded, continue?", MsgBoxStyle.YesNo)
                            Select Case Response
                                Case MsgBoxResult.Yes
                                Case MsgBoxResult.No
                                    Exit Sub
                            End Select
                        End If
                        MuxSet("main")
                        Timer1.Enabled = True
                        Do While Timer1.Enabled
                            System.Windows.Forms.Application.DoEvents()
                        Loop
                        ' Bit 0x08 of byte 248 is treated as a clock/calendar error; cmdSet_Click
                        ' clears it after a successful time set.
                        I = EEread(248)
                        I = (I And &H8S)
                        If I = &H8S Then
                            MsgBox("Unit has a clock/calendar error, go to " & Chr(13) & Chr(10) & "the Set up Clock screen to set the time!")
                            Exit Sub
                        End If
                        frmRun.Show()
                        ' Turning TopMost on and off brings frmRun to the front without keeping it
                        ' above other windows.
                        frmRun.TopMost = True : frmRun.TopMost = False
                        Do While blnWait = True
                            System.Windows.Forms.Application.DoEvents()
                        Loop
                    Case MsgBoxResult.No
                    Case MsgBoxResult.Cancel
                        Exit Sub
                End Select
            End If
            ' The reply is read with a 1000 timeout but is not checked before End.
            frmMain1.SaxComm.InputLen = 2
            frmMain1.SaxComm.InTimeOut = 1000
            frmMain1.SaxComm.OutputArray = New Byte() {166, 13}
            strData = frmMain1.SaxComm.Input
        End If
        End
    End Sub
    ''' <summary>
    ''' Reads the first three lines of the data file into the shared strings and brings the ACT line
    ''' up to its five tab-separated fields before showing the data.
    ''' </summary>
    Sub mnuFileOpen_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuFileOpen.Click
        Dim objFS As Scripting.FileSystemObject
        Dim tstrmDAT As Scripting.TextStream
        ' Open the file
        On Error GoTo err_general
        objFS = CreateObject("Scripting.FileSystemObject")
        tstrmDAT = objFS.OpenTextFile(strFilePath, Scripting.IOMode.ForReading, False)
        strSecurityCode = SecRead(tstrmDAT.ReadLine())
        strACTnumber = tstrmDAT.ReadLine()
        strTimeBase = tstrmDAT.ReadLine()
        tstrmDAT.Close()
        objFS = Nothing ' Release object efficiently
        Dim count As Integer = 0

ReadNTPaddress: 'If the saved settings don't include the time server settings, add the default time server settings.
        For Each letter As Char In strACTnumber
            If letter = Chr(9) Then
                count += 1
            End If
        Next

        ' With fewer than four tabs, the default server and port 123 are appended and the count is
        ' repeated; each pass adds two tabs, so a line with two tabs needs one pass and a line
        ' with none needs two.
        If count < 4 Then

            strACTnumber = strACTnumber & Chr(9) & "0.viking.pool.ntp.org" & Chr(9) & "123"
            GoTo ReadNTPaddress

        Else


            ' Field 3 becomes "0" when it is not numeric or holds more than one dot; when the line
            ' is rebuilt, only its first five fields are kept.
            Dim acts As String() = strACTnumber.Split(CType(Chr(9), String))
            Dim count2 As Integer = 0

            If IsNumeric(acts(2)) Then
                For Each letter As Char In acts(2)
                    If letter = CChar(".") Then
                        count2 += 1
                        If count2 > 1 Then
                            strACTnumber = acts(0) & Chr(9) & acts(1) & Chr(9) & "0" & Chr(9) & acts(3) & Chr(9) & acts(4)
                        End If
                    End If
                Next
            Else
                strACTnumber = acts(0) & Chr(9) & acts(1) & Chr(9) & "0" & Chr(9) & acts(3) & Chr(9) & acts(4)
            End If
        End If

        ScreenUpdate()
        StatusBar1.Items(1).Text = "File data displayed"
        Exit Sub
err_general:
        ' Any read error closes the stream if it was opened and skips ScreenUpdate.
        If IsNothing(tstrmDAT) = False Then tstrmDAT.Close()
        MsgBox("Error reading data file!")
    End Sub
    ''' <summary>
    ''' The form is captured before the print dialog opens, so the image shows only the form; the
    ''' TimerScreenCapture loop pumps messages for one interval before the dialog appears.
    ''' </summary>
    Sub mnuFilePrint_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuFilePrint.Click
        CaptureScreen()
        TimerScreenCapture.Enabled = True
        Do While TimerScreenCapture.Enabled
            Application.DoEvents()
        Loop

        Dim dlgPrint As New PrintDialog
        dlgPrint.Document = PrintDocument1

        Dim result As System.Windows.Forms.DialogResult = dlgPrint.ShowDialog()
        ' A printing error ends the handler at the label without a message.
        On Error GoTo err_Renamed
        If result = System.Windows.Forms.DialogResult.OK Then
            ' print only if DialogResult is OK
            PrintDocument1.Print()
        End If
err_Renamed:
    End Sub
    ''' <summary>
    ''' Draws the captured bitmap at the top-left of the page.
    ''' </summary>
    Private Sub printDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        e.Graphics.DrawImage(memoryImage, 0, 0)
    End Sub
    ''' <summary>
    ''' Copies the screen area at the form's location and size, so anything lying over the form is
    ''' captured too.
    ''' </summary>
    Private Sub CaptureScreen()
        Dim myGraphics As Graphics = Me.CreateGraphics()
        Dim s As Size = Me.Size
        If IsNothing(memoryImage) = False Then memoryImage.Dispose()
        memoryImage = New Bitmap(s.Width, s.Height, myGraphics)
        Dim memoryGraphics As Graphics = Graphics.FromImage(memoryImage)
        memoryGraphics.CopyFromScreen(Me.Location.X, Me.Location.Y, 0, 0, s)
        memoryGraphics.Dispose() : myGraphics.Dispose()
    End Sub
    ''' <summary>
    ''' Clears the upload flag so that a read-only file is reported.
    ''' </summary>
    Sub mnuFileSave_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuFileSave.Click
        bolUploadWasClicked = False
        cmdSave_Click(cmdSave, New System.EventArgs())
    End Sub
    Sub mnuHelpAbout_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuHelpAbout.Click
        frmAbout.Show()
        frmAbout.TopMost = True : frmAbout.TopMost = False
    End Sub
    ''' <summary>
    ''' The shell opens the help file from the program folder; any failure, such as no file or no
    ''' viewer, shows the message.
    ''' </summary>
    Sub mnuHelpHelp_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuHelpHelp.Click
        On Error GoTo err_Renamed
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath + "\help.pdf")
        Exit Sub
err_Renamed:
        MsgBox("No Instructions Available!")
    End Sub
    Sub mnuToolsACTSsync_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuToolsACTSsync.Click
        cmdSync_Click(cmdSync, New System.EventArgs())
    End Sub
    ''' <summary>
    ''' Opens the daylight saving screen and brings it to the front with the same TopMost toggle.
    ''' </summary>
    Sub mnuToolsDaylighsavingtime_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles mnuToolsDaylighsavingtime.Click
        frmDST.Show()
        frmDST.TopMost = True : frmDST.TopMost = False
    End Sub
    ''' <summary>
    ''' Fills the controls from strTimeBase, strACTnumber and strSecurityCode by field position.
    ''' strError names the step in progress, so a bad value, such as a port that does not fit the
    ''' NumericUpDown, is reported by field name and the remaining fields are not filled.
    ''' </summary>
    Private Sub ScreenUpdate()
        Dim strError As String
        Dim X As String
        On Error GoTo screenerror : strError = "Time Base" : cmbTimeBase.Text = GetData(strTimeBase, 1) : strError = "Time Zone" : cmbTimeZone.Text = GetData(strTimeBase, 3)
        strError = "DST Enable"
        X = GetData(strTimeBase, 4)
        If X = "DST enabled" Then
            chkDSTenable.CheckState = System.Windows.Forms.CheckState.Checked
        Else
            chkDSTenable.CheckState = System.Windows.Forms.CheckState.Unchecked
        End If
        strError = "Security Code" : txtSecurityCode.Text = strSecurityCode
        strError = "Ring Delay"
        X = GetData(strACTnumber, 2)
        If X = "0" Then X = " "
        cmbRingDelay.Text = X
        strError = "ACT Number" : txtACTPhoneNumber.Text = GetData(strACTnumber, 1)
        strError = "NTP Server address" : TextBoxNTPServer.Text = GetData(strACTnumber, 4)
        strError = "NTP Port" : NumericUpDownNTPport.Value = GetData(strACTnumber, 5)
        Exit Sub
screenerror:
        MsgBox("Unit has invalid data in " & strError & "!")
    End Sub
    ''' <summary>
    ''' Single-shot delay: turning itself off ends whichever DoEvents wait loop enabled it.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Timer1.Tick

        Timer1.Enabled = False
    End Sub
    ''' <summary>
    ''' Runs the first receive after Load; the loop waits until AllOn re-enables cmdRecv, then marks
    ''' the data saved, because the receive filled the controls.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False

        AllOff()
        cmdRecv_Click(cmdRecv, New System.EventArgs())
        Do While cmdRecv.Enabled = False
            System.Windows.Forms.Application.DoEvents()
        Loop
        strSaved = "saved"
    End Sub
    ''' <summary>
    ''' Disables every button and time-server input for the length of a device exchange.
    ''' </summary>
    Private Sub AllOff()
        cmdClose.Enabled = False
        cmdRecv.Enabled = False
        cmdSend.Enabled = False
        cmdRead.Enabled = False
        cmdSet.Enabled = False
        cmdSave.Enabled = False
        cmdSync.Enabled = False
        cmdPCtime.Enabled = False
        TextBoxNTPServer.Enabled = False : NumericUpDownNTPport.Enabled = False : TextBoxPCNTPServer.Enabled = False : NumericUpDown1.Enabled = False
        cmdPCsettings.Enabled = False
        ButtonDefaultTimeServer.Enabled = False
    End Sub
    ''' <summary>
    ''' In file mode only Close and Save come back; otherwise all device controls return, with the
    ''' PC-settings button still tied to IsAdmin.
    ''' </summary>
    Private Sub AllOn()
        If strConnectStatus = "file" Then
            cmdClose.Enabled = True
            cmdSave.Enabled = True
        Else
            cmdClose.Enabled = True
            cmdRecv.Enabled = True
            cmdSend.Enabled = True
            cmdRead.Enabled = True
            cmdSet.Enabled = True
            cmdSave.Enabled = True
            cmdSync.Enabled = True
            cmdPCtime.Enabled = True
            TextBoxNTPServer.Enabled = True : TextBoxPCNTPServer.Enabled = True : ButtonDefaultTimeServer.Enabled = True : NumericUpDownNTPport.Enabled = True : NumericUpDown1.Enabled = True
            If IsAdmin = False Then
                cmdPCsettings.Enabled = False
            Else
                cmdPCsettings.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Marks the data unsaved on a click, not on a text change.
    ''' </summary>
    Private Sub txtACTPhoneNumber_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtACTPhoneNumber.Click
        strSaved = "notsaved"
    End Sub
    Private Sub txtSecurityCode_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles txtSecurityCode.Click
        strSaved = "notsaved"
    End Sub
    ''' <summary>
    ''' Finds the time server this PC uses and queries it, returning True only when a name was found
    ''' and the server answered. On Windows NT 5.x it goes straight to the net time scan; on later
    ''' versions it asks w32tm for the source and falls back to net time only when the user accepts
    ''' after an error.
    ''' </summary>
    Public Function CheckPCSettings() As Boolean
        Dim BadSetting As Boolean : BadSetting = False
        StatusBar1.Items(1).Text = "Reading PC's Time Server settings"
        System.Windows.Forms.Application.DoEvents()
        Dim OSver As String = Environment.OSVersion.ToString
        Dim checkWMI As Boolean
        ' Environment.OSVersion text for version 5.x starts with this prefix.
        If OSver.StartsWith("Microsoft Windows NT 5") Then
            checkWMI = True
        Else
            checkWMI = False
            Dim w32tm_output As String
            Dim w32tm_p As Process
            Dim w32tm_psi As New ProcessStartInfo("w32tm", " /query /source")
            w32tm_psi.UseShellExecute = False
            w32tm_psi.Verb = "runas"
            w32tm_psi.RedirectStandardOutput = True
            w32tm_psi.CreateNoWindow = True

            'Call the process 
            w32tm_p = Process.Start(w32tm_psi)

            'When the command is executed and it returns a result
            'We capture this result by reading the StandardOutput
            w32tm_output = w32tm_p.StandardOutput.ReadToEnd
            w32tm_p.Dispose()

            ' Known failure texts are checked first; answering Yes to any of them switches to the
            ' net time scan and marks the setting bad until that scan finds a server, while No
            ' skips the scan.
            If w32tm_output.Contains("0x80070426") = True Then 'Windows Time Service not started
                Dim timeserviceoff As DialogResult = MessageBox.Show("The Windows Time service has not been started.  Unable to read local settings.  Would you like to attempt to scan for a network time server?", "ERROR", MessageBoxButtons.YesNo)
                If timeserviceoff = Windows.Forms.DialogResult.Yes Then
                    checkWMI = True
                    BadSetting = True
                End If
            ElseIf w32tm_output.Contains("0x80070005") = True Then 'Access Denied
                Dim accessdenied As DialogResult = MessageBox.Show("Access is denied.  Please run this program as administrator.  Unable to read local settings.  Would you like to attempt to scan for a network time server?", "ERROR", MessageBoxButtons.YesNo)
                If accessdenied = Windows.Forms.DialogResult.Yes Then
                    checkWMI = True
                    BadSetting = True
                End If
            ElseIf w32tm_output.Contains("Local CMOS Clock") = True Then 'Not a Time Server
                Dim usingCMOSclock As DialogResult = MessageBox.Show("This computer does not get it's time from the network.  Would you like to attempt to scan for a network time server?", "ERROR", MessageBoxButtons.YesNo)
                If usingCMOSclock = Windows.Forms.DialogResult.Yes Then
                    checkWMI = True
                    BadSetting = True
                End If
            ElseIf w32tm_output.Contains(" error ") = True Or w32tm_output.Contains(" Error ") = True Or w32tm_output.Contains("L'erreur ") = True Then
                Dim error1 As DialogResult = MessageBox.Show("An unknown error occurred.  Unable to read local settings.  Would you like to attempt to scan for a network time server?", "ERROR", MessageBoxButtons.YesNo)
                If error1 = Windows.Forms.DialogResult.Yes Then
                    checkWMI = True
                    BadSetting = True
                End If
            Else
                ' The source is the first space-separated token, with any comma suffix and line
                ' break removed; "time.example,0x9" gives "time.example".
                PCTimeServer = w32tm_output.Split(New Char() {" "c})(0).Trim()
                If PCTimeServer.Contains(",") = True Then
                    PCTimeServer = PCTimeServer.Split(New Char() {","c})(0)
                End If
            End If
        End If

        If checkWMI = True Then 'Windows XP, and these users want to scan for a network time server
            Dim w32tm_output As String
            Dim w32tm_p As Process
            ' Standard error is captured as well, because the failure text is looked for in the
            ' combined output.
            Dim w32tm_psi As New ProcessStartInfo("net", " time")
            w32tm_psi.UseShellExecute = False
            w32tm_psi.Verb = "runas"
            w32tm_psi.RedirectStandardOutput = True
            w32tm_psi.RedirectStandardError = True
            w32tm_psi.CreateNoWindow = True

            'Call the process 
            w32tm_p = Process.Start(w32tm_psi)

            'When the command is executed and it returns a result
            'We capture this result by reading the StandardOutput
            w32tm_output = w32tm_p.StandardOutput.ReadToEnd
            w32tm_output &= w32tm_p.StandardError.ReadToEnd
            w32tm_p.Dispose()

            ' Output with no "\\" holds no server name.
            If w32tm_output.Contains("NET HELPMSG 3912") = True Or w32tm_output.Contains("\\") = False Then
                MessageBox.Show("Could not locate a time server. Please use the default: 0.viking.pool.ntp.org", "ERROR")
                BadSetting = True
            Else
                ' Each token that starts with "\\" gives a server name without the backslashes; if
                ' several appear, the last one wins.
                For Each pair As String In w32tm_output.Split(New Char() {" "c})
                    If pair.StartsWith("\\") = True Then
                        PCTimeServer = pair.Substring(2)
                        BadSetting = False
                    End If
                Next
            End If


            If BadSetting = False Then
                ' A bare host name gets the PC's domain appended: "dc1" with domain "corp.example"
                ' becomes "dc1.corp.example".
                If PCTimeServer.Contains(".") = False Then
                    Try
                        If IsNothing(System.Net.NetworkInformation.IPGlobalProperties.GetIPGlobalProperties().DomainName) = False Then
                            Dim Domain As String = System.Net.NetworkInformation.IPGlobalProperties.GetIPGlobalProperties().DomainName
                            PCTimeServer = PCTimeServer & "." & System.Net.NetworkInformation.IPGlobalProperties.GetIPGlobalProperties().DomainName
                        Else
                            BadSetting = True
                            MessageBox.Show("Could not locate a time server. Please use the default: 0.viking.pool.ntp.org", "ERROR")
                        End If
                    Catch ex As Exception
                        BadSetting = True
                        MessageBox.Show("Could not locate a time server. Please use the default: 0.viking.pool.ntp.org", "ERROR")
                    End Try
                End If
            End If

        End If


        If BadSetting = False Then
            TextBoxPCNTPServer.Text = PCTimeServer
            ' The PC's server is always queried on port 123 here, whatever the port box holds.
            Dim dtNTPservertime As Date : dtNTPservertime = GetNetworkTime(PCTimeServer, 123)
            If dtNTPservertime.Equals(EndTime) Or dtNTPservertime.Equals(EndTime2) Then
                MessageBox.Show("Unable to connect to time server: " & (Chr(13) & Chr(10)) & PCTimeServer, "ERROR")
                LabelServerTime.Text = "Unable to connect to time server"
                BadSetting = True
            Else
                LabelServerTime.Text = dtNTPservertime.ToString("f")
            End If
            StatusBar1.Items(1).Text = "PC's Time Server displayed"
        Else
            StatusBar1.Items(1).Text = "Error reading PC's Time Server"
        End If

        ' True means TextBoxPCNTPServer and the label now show a server that answered.
        Return Not BadSetting
    End Function
    ''' <summary>
    ''' Sends one 48-byte NTP client request over UDP and converts the reply's transmit timestamp to
    ''' local time. Failure is not raised: any exception fills the buffer with 0xFF, which yields
    ''' the time held in EndTime and EndTime2.
    ''' </summary>
    Public Function GetNetworkTime(ByVal server As String, ByVal Port As Int32) As DateTime
        ' The time server we will contact
        Dim TimeServer As String = server

        ' NTP port
        Dim NTPport As Int32 = Port

        ' NTP packet buffer, used for both the request and the reply
        Dim rcvbuf() As Byte = New Byte(47) {}

        ' NTP client request: leap indicator 0, version 3, mode 3
        rcvbuf(0) = 27
        ' Declared outside the Try so it can be closed after a failure; if resolution fails it
        ' stays Nothing, and the Close below throws into its own empty Catch.
        Dim sock As Socket = Nothing
        Try
            ' Resolve the time server
            Dim addr() As System.Net.IPAddress

            ' Only the first resolved address is tried.
            addr = System.Net.Dns.GetHostEntry(TimeServer).AddressList

            ' Send the request to the first address of the time server.
            Dim ipEndPoint As System.Net.IPEndPoint = New System.Net.IPEndPoint(addr(0), NTPport)

            ' Create a new UDP socket.
            sock = New System.Net.Sockets.Socket(System.Net.Sockets.AddressFamily.InterNetwork, System.Net.Sockets.SocketType.Dgram, System.Net.Sockets.ProtocolType.Udp)

            ' Let the socket connect to the IPEndPoint.
            sock.Connect(ipEndPoint)
            ' Set after Connect and before Receive, so a silent server raises a timeout after 3000
            ' ms and lands in the Catch.
            sock.ReceiveTimeout = 3000
            ' Transmit the request.
            sock.Send(rcvbuf)

            ' Receive the reply.
            sock.Receive(rcvbuf)
        Catch
            ' fill the array with empties to show a failed server connect 
            For i As Integer = 0 To 47
                rcvbuf(i) = CByte(255)
            Next
        End Try
        Try
            sock.Close()
        Catch
            ' catch all 
        End Try
        ' Get 64-Bit Timestamps. 
        Dim ntime1 As ULong = BitConverter.ToUInt32(rcvbuf, 40)
        ' Bytes 40 to 43 hold whole seconds since 1900 and bytes 44 to 47 the fraction, both
        ' big-endian in the packet; BitConverter reads them in the host's order, hence the swaps
        ' below.
        Dim ntime2 As ULong = BitConverter.ToUInt32(rcvbuf, 44)

        'Convert Big-Endian to Little-Endian 
        ntime1 = SwapEndianness(ntime1)
        ntime2 = SwapEndianness(ntime2)

        'Convert To Milliseconds and get Date from 1/1/1900.
        Dim Mill As ULong = (ntime1 * 1000L) + (ntime2 * 1000L / &H100000000L)
        ' Mill is seconds times 1000 plus the fraction scaled to milliseconds: a fraction of
        ' 0x80000000 gives 2147483648*1000/4294967296 = 500, so 3 seconds with that fraction gives
        ' 3500 ms.
        Dim time1900 As Date = New Date(1900, 1, 1, 0, 0, 0, DateTimeKind.Utc).AddMilliseconds(CLng(Mill))

        ' Returned as local time, so callers compare it with EndTime values that were also
        ' converted with ToLocalTime.
        Return time1900.ToLocalTime
    End Function
    ''' <summary>
    ''' Reverses the low four bytes of x, so 0x11223344 becomes 0x44332211; bits above 32 are
    ''' dropped.
    ''' </summary>
    Public Function SwapEndianness(ByVal x As ULong) As UInteger
        Return CUInt(((x And &HFF) << 24) + ((x And &HFF00) << 8) + ((x And &HFF0000) >> 8) + ((x And &HFF000000) >> 24))
    End Function
    ''' <summary>
    ''' The first tick lands on a minute boundary; it refreshes the label once and then starts
    ''' Timer7 for the repeats.
    ''' </summary>
    Private Sub Timer6_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer6.Tick
        Timer6.Enabled = False
        Dim dtTime As Date : dtTime = GetNetworkTime(TextBoxNTPServer.Text, Convert.ToInt32(NumericUpDownNTPport.Value))
        If dtTime.Equals(EndTime) Or dtTime.Equals(EndTime2) Then
            LabelServerTime.Text = "Unable to connect to time server"
        Else
            LabelServerTime.Text = dtTime.ToString("f")
        End If

        Timer7.Enabled = True
    End Sub

    ''' <summary>
    ''' Refreshes the server time on every Timer7 tick from the current server and port fields; each
    ''' tick blocks the UI for as long as the query takes, up to the 3000 ms receive timeout.
    ''' </summary>
    Private Sub Timer7_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer7.Tick
        Dim dtTime As Date : dtTime = GetNetworkTime(TextBoxNTPServer.Text, Convert.ToInt32(NumericUpDownNTPport.Value))
        If dtTime.Equals(EndTime) Or dtTime.Equals(EndTime2) Then
            LabelServerTime.Text = "Unable to connect to time server"
        Else
            LabelServerTime.Text = dtTime.ToString("f")
        End If

    End Sub
    ''' <summary>
    ''' Only a successful lookup replaces the unit's server field; the port box is left as it is.
    ''' </summary>
    Private Sub cmdPCsettings_Click(sender As Object, e As EventArgs) Handles cmdPCsettings.Click
        If CheckPCSettings() = True Then
            TextBoxNTPServer.Text = PCTimeServer

        End If

    End Sub
    Sub mnuHelpTP_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles ProductManualToolStripMenuItem.Click
        On Error GoTo err_Renamed
        System.Diagnostics.Process.Start(My.Application.Info.DirectoryPath + "\CTG-2A.pdf")
        Exit Sub
err_Renamed:
        MsgBox("Product Manual Not Available!")
    End Sub

    ''' <summary>
    ''' Restores the default time server with the standard NTP port 123.
    ''' </summary>
    Private Sub ButtonDefaultTimeServer_Click(sender As Object, e As EventArgs) Handles ButtonDefaultTimeServer.Click
        TextBoxNTPServer.Text = "0.viking.pool.ntp.org" : NumericUpDownNTPport.Value = 123
    End Sub
    ''' <summary>
    ''' One-shot: turning itself off ends the wait loop in mnuFilePrint_Click.
    ''' </summary>
    Private Sub TimerScreenCapture_Tick(sender As Object, e As EventArgs) Handles TimerScreenCapture.Tick
        TimerScreenCapture.Enabled = False
    End Sub
End Class
