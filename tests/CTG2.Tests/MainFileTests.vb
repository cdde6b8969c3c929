Imports System.Drawing
Imports System.Reflection
Imports CTG2

Public Class MainFileTests
    Private Const Flags = BindingFlags.NonPublic Or BindingFlags.Instance

    ''' <summary>A fresh settings folder in file mode (IsAdmin as the start sets it for root), no file open.</summary>
    Private Shared Function Prepare() As frmMain1
        strSystemPath = StartTests.Settings() : strConnectStatus = "file" : strSaved = "ok" : strFilePath = "" : IsAdmin = True
        UI.Messages.Clear()
        Return UI.Run(Function() Forms.frmMain1)
    End Function

    ''' <summary>Runs a handler while a timer answers dlg (Mono's own dialog) with the file name and Open Readonly box.</summary>
    Private Shared Sub WithFile(dlg As FileDialog, name As String, form As Object, handler As String, Optional ro As Boolean = False)
        Dim field = Function(n As String) GetType(FileDialog).GetField(n, Flags).GetValue(dlg)
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               If Not DirectCast(field("form"), Form).Visible Then Return
                               t.Stop()
                               If TypeOf dlg Is OpenFileDialog Then DirectCast(field("readonlyCheckBox"), CheckBox).Checked = ro
                               DirectCast(field("fileNameComboBox"), ComboBox).Text = name
                               DirectCast(field("openSaveButton"), Button).PerformClick()
                           End Sub
        UI.Run(Sub() t.Start())
        UI.Handler(form, handler)
        UI.Run(Sub() t.Dispose())
    End Sub

    ''' <summary>File > Open of a sample in a fresh settings folder.</summary>
    Private Shared Function Open(Optional ro As Boolean = False) As frmMain1
        Dim m = Prepare()
        WithFile(m.dlgFileOpen, Path.Combine(strSystemPath, "Contoso High School.dat"), m, "mnuFileOpen_Click", ro)
        Return m
    End Function

    ''' <summary>The grid with row r, column c current (call inside UI.Run).</summary>
    Private Shared Function At(m As frmMain1, r As Integer, c As Integer) As Object
        m.fgrData.Row = r : m.fgrData.Col = c
        Return m.fgrData
    End Function

    ''' <summary>Timer2 after a click on rows row..rowEnd (a double click if dbl); returns the editor it opens.</summary>
    Private Shared Function Tick(Of T)(m As frmMain1, dbl As Boolean, row As Short, Optional rowEnd As Short = 0) As T
        strEdit = If(row > intRecCount, "new", "edit") : intLastRowChanged = row : intLastRowChangedEnd = Math.Max(row, rowEnd)
        UI.Run(Sub()
                   m.GetType().GetField("blnDoubleClick", Flags).SetValue(m, dbl)
                   m.fgrData.Row = intLastRowChangedEnd
               End Sub)
        UI.Handler(m, "Timer2_Tick")
        Return UI.Run(Function() DirectCast(If(dbl, CObj(Forms.frmEvent), Forms.frmEditBlock), T))
    End Function

    <Fact>
    Public Sub NewWritesDefaultFileAndRefusesEmptyTitle()
        Dim m = Prepare()
        UI.Handler(m, "mnuFileNewfile_Click")
        Dim f = UI.Run(Function() Forms.frmNew)
        UI.Run(Sub() f.cmdApply.PerformClick())
        Assert.Equal("Must Enter a Title!", UI.LastMessage())
        UI.Run(Sub()
                   f.txtTitle.Text = "Bells"
                   f.cmdApply.PerformClick()
               End Sub)
        Dim lines = File.ReadAllLines(Path.Combine(strSystemPath, "Bells.dat"))
        Assert.Equal(21, lines.Length)
        Assert.Equal({"845464", "disabled" & vbTab & "N.O." & vbTab & "Momen" & vbTab & "1" & vbTab & "15" & vbTab & "Interrupt" & vbTab & "Alt Action", ""}, {SecRead(lines(0)), lines(6), lines(20)})
        Assert.True(f.IsDisposed)
        Assert.DoesNotContain("Error writing file!", UI.Messages)
    End Sub

    <Fact>
    Public Sub NewFromTheUnitGivesEachWaveItsSlots()
        Dim f = UI.Run(Function() Forms.frmNew)
        Dim entry = Function(slot As Integer, name As String, rate As Integer, length As Integer) ChrW(slot) & name.PadRight(16) & String.Concat(BitConverter.GetBytes(rate).Concat(BitConverter.GetBytes(length)).Select(Function(x) ChrW(x)))
        Array.Clear(strUnitDirectories, 0, 14)
        strUnitDirectories(0) = entry(0, "Beep", 11025, 0) : strUnitDirectories(2) = entry(2, "Long", 22050, 2 * 589824) : lngSlotSize = 589824
        Dim done = False, err As Exception = Nothing
        UI.Post(Sub()
                    Try
                        UI.Handler(f, "ConvertUnitAudio")
                    Catch ex As Exception
                        err = ex
                    End Try
                    done = True
                End Sub)
        Dim finished = Threading.SpinWait.SpinUntil(Function() done, 5000) ' not WaitFor: the forms' thread is busy
        If Not finished Then strUnitDirectories(0) = "" ' lets a loop stuck on slot 0 go on
        Assert.True(Threading.SpinWait.SpinUntil(Function() done, 5000) AndAlso finished AndAlso err Is Nothing)
        Dim wave = Function(n As String, slot As Integer, length As Integer, rate As Integer) n & ".wav" & vbTab & slot & vbTab & length & vbTab & "0" & vbTab & rate & vbTab & "15"
        Assert.Equal({wave("Beep", 0, 0, 11025), "", wave("Long", 2, 2 * 589824, 22050), wave("Long", 3, 2 * 589824, 22050), ""}, strWaveFiles.Take(5))
        Array.Clear(strUnitDirectories, 0, 14)
        UI.Run(Sub() f.Dispose())
    End Sub

    <Fact>
    Public Sub OpenShowsEventsAndPathAndMissingWavesAreListedOnce()
        Dim m = Open()
        Assert.Equal(8, intRecCount)
        Assert.EndsWith("Contoso High School.dat", UI.Run(Function() m.lblName.Text))
        Assert.Equal({"System Enable", "7:45 AM", "1-Regular", "School day starts", "2-Early Release"}, UI.Run(Function() {At(m, 1, 1).Text, At(m, 1, 6).Text, At(m, 1, 15).Text, At(m, 1, 16).Text, At(m, 7, 15).Text}))
        strMissingWaves(0) = "C:\w\Bell.wav" & vbTab & "0" : strMissingWaves(1) = "C:\w\Bell.wav" & vbTab & "1"
        Dim f = UI.Run(Function() Forms.frmMissing)
        UI.Run(Sub() f.Show())
        Assert.Equal({"Bell.wav"}, UI.Run(Function() f.lstMissing.Items.Cast(Of String).ToArray()))
        UI.Run(Sub() f.Close())
        Array.Clear(strMissingWaves, 0, strMissingWaves.Length)
    End Sub

    <Fact>
    Public Sub ImportMovesWavePathsIntoSettingsFolderAndTimer1GivesGridBack()
        Dim m = Prepare()
        Dim src = Path.Combine(Path.GetDirectoryName(strSystemPath), "Imp.dat")
        Dim lines = File.ReadAllLines(Path.Combine(strSystemPath, "Contoso High School.dat")).ToList()
        lines(7) = "C:\Old\bell.wav" & vbTab & "0" & vbTab & "88200" & vbTab & "0" & vbTab & "22050" & vbTab & "15"
        lines.Add("1-Day" & vbTab & vbTab & vbTab & vbTab & "62" & vbTab & "8:00 AM" & vbTab & "C:\Old\bell.wav" & vbTab & vbTab & "15" & vbTab & "Bell")
        File.WriteAllLines(src, lines)
        WithFile(m.dlgFileOpen, src, m, "mnuFileImport_Click")
        Dim saved = File.ReadAllLines(Path.Combine(strSystemPath, "Imp.dat"))
        Assert.Equal({strSystemPath & "\wavefiles\bell.wav", strSystemPath & "\wavefiles\bell.wav"}, {GetData(saved(7), 1), GetData(saved.Last(), 7)})
        Assert.Equal("saved", strSaved)
        Assert.False(UI.Run(Function() m.fgrData.Enabled))
        Assert.True(UI.WaitFor(Function() m.fgrData.Enabled, 5000))
    End Sub

    <Fact>
    Public Sub EditorChangesAnEventAndSaveWritesIt()
        Dim m = Open()
        Dim f = Tick(Of frmEvent)(m, True, 2)
        Assert.Equal("First bell", UI.Run(Function() f.txtNotes.Text))
        UI.Run(Sub()
                   f.txtNotes.Text = "Bell one" : f.chkSat.Checked = True
                   f.cmdSave.PerformClick()
               End Sub)
        Assert.Equal({"Bell one", "x"}, UI.Run(Function() {At(m, 2, 16).Text, At(m, 2, 14).Text}))
        UI.Handler(m, "cmdSave_Click")
        Assert.Equal("1-Regular" & vbTab & vbTab & vbTab & vbTab & "126" & vbTab & "8:00 AM" & vbTab & "Timed Aux Relay" & vbTab & "5" & vbTab & vbTab & "Bell one", File.ReadAllLines(strFilePath)(22))
        Assert.Equal("saved", strSaved)
    End Sub

    <Fact>
    Public Sub EditorAddsAnEventAfterTheLastAndRefusesABadSchedule()
        Dim m = Open()
        Dim f = Tick(Of frmEvent)(m, True, 9)
        UI.Run(Sub()
                   f.cmbSchedule.Text = "Night" : f.cmbTask.Text = "Aux Relay On" : f.chkSun.Checked = True
                   f.cmdSave.PerformClick()
               End Sub)
        Assert.StartsWith("Select a task and a schedule", UI.LastMessage())
        UI.Run(Sub()
                   f.cmbSchedule.Text = "2-Night"
                   f.cmdSave.PerformClick()
               End Sub)
        Assert.Equal({"2-Night" & vbTab & vbTab & vbTab & vbTab & "1" & vbTab & "12:00 AM" & vbTab & "Aux Relay On" & vbTab & vbTab & vbTab, ""}, {strRecords(8), strRecords(9)})
        Assert.Equal({"9", "Aux Relay On"}, UI.Run(Function() {CStr(intRecCount), At(m, 9, 1).Text}))
    End Sub

    <Fact>
    Public Sub BlockEditCopiesPastesAfterTheLastAndDeletes()
        Dim m = Open()
        Dim first = strRecords.Take(2).ToArray()
        Dim b = Tick(Of frmEditBlock)(m, False, 1, 2)
        UI.Run(Sub() b.cmdCopy.PerformClick())
        b = Tick(Of frmEditBlock)(m, False, 9)
        UI.Run(Sub() b.cmdPaste.PerformClick())
        Assert.Equal(first, strRecords.Skip(8).Take(2))
        b = Tick(Of frmEditBlock)(m, False, 1, 8)
        UI.Run(Sub() b.cmdDelete.PerformClick())
        Assert.Equal({"2", "", "School day starts"}, {CStr(intRecCount), strRecords(2), UI.Run(Function() At(m, 1, 16).Text)})
        Assert.Equal(SystemColors.Window.ToArgb(), UI.Run(Function() At(m, 3, 1).CellBackColor.ToArgb()))
        b = Tick(Of frmEditBlock)(m, False, 1)
        UI.Run(Sub() b.cmdCopy.PerformClick())
        b = Tick(Of frmEditBlock)(m, False, 1, 2)
        UI.Run(Sub() b.cmdPaste.PerformClick())
        Assert.Equal({"1", ""}, {CStr(intRecCount), strRecords(1)})
    End Sub

    <Fact>
    Public Sub SortOrdersBySchedulesWildCardsFirstThenTime()
        Dim m = Open()
        Array.Reverse(strRecords, 0, 8)
        UI.Handler(m, "mnuToolsSorttasks_Click")
        Assert.Equal({"Back to regular", "School day starts", "First bell", "Lunch", "Dismissal", "Early release day", "First bell", "Dismissal"}, strRecords.Take(8).Select(Function(r) GetData(r, 10)))
        Assert.Equal({"notsaved", "Back to regular", ""}, {strSaved, UI.Run(Function() At(m, 1, 16).Text), strRecords(8)})
    End Sub

    <Fact>
    Public Sub CalendarFollowsWildCardChangesAndRefusesChangesNotAtMidnight()
        Dim m = Open()
        strCalendarYear = "2026"
        UI.Handler(m, "cmdSchedule_Click")
        Dim days = UI.Run(Function() Forms.frmCalendar.lstDays.Items.Cast(Of String).ToArray())
        Assert.Equal(365, days.Length)
        Assert.Equal({"Tue 11/24/2026  1-Regular", "Wed 11/25/2026  2-Early Release", "Thu 11/26/2026  1-Regular"}, days.Skip(327).Take(3))
        UI.Run(Sub() Forms.frmCalendar.Close())
        Dim fields = strRecords(6).Split(CChar(vbTab))
        fields(3) = ""
        strRecords(6) = String.Join(vbTab, fields)
        UI.Handler(m, "cmdSchedule_Click")
        Assert.Equal("Event 7 has no stop date!", UI.LastMessage())
        Assert.Equal("Tue 11/24/2026  1-Regular", UI.Run(Function() Forms.frmCalendar.lstDays.Items.Cast(Of String).Last()))
        UI.Run(Sub() Forms.frmCalendar.Close())
        strRecords(6) = strRecords(6).Replace("12:00 AM", "1:00 AM")
        UI.Handler(m, "cmdSchedule_Click")
        Assert.EndsWith("(see Event 7)", UI.LastMessage())
    End Sub

    <Fact>
    Public Sub ConflictReviewListsAndMarksConflictsAndSaveAsWritesTheList()
        Dim m = Open()
        UI.Handler(m, "cmdConflicts_Click")
        Dim c = UI.Run(Function() Forms.frmConflicts)
        UI.Handler(c, "cmdReview_Click")
        Dim items = UI.Run(Function() c.lstConflicts.Items.Cast(Of String).ToArray())
        Assert.StartsWith("Conflict: system already enabled, Start up and Event 1", items(0))
        Assert.Equal(Color.Yellow.ToArgb(), UI.Run(Function() At(m, 1, 16).CellBackColor.ToArgb()))
        Dim con = Path.Combine(strSystemPath, "c.con")
        WithFile(c.dlgFileSaveSave, con, c, "mnuFileSave_Click")
        Assert.Equal(items, File.ReadAllLines(con))
        Assert.Equal("Done!", UI.Run(Function() c.lblStatus.Text))
        UI.Run(Sub() c.Close())
    End Sub

    <Fact>
    Public Sub PrintDataPagesTheEventLinesAndRefusesNoData()
        Dim m = Open()
        Dim print = Function(h As Integer)
                        Using bmp As New Bitmap(1100, 850), g = Graphics.FromImage(bmp)
                            Dim e As New Printing.PrintPageEventArgs(g, New Rectangle(0, 50, 1100, h), New Rectangle(0, 0, 1100, 850), New Printing.PageSettings())
                            UI.Run(Sub() m.GetType().GetMethod("printDocument2_PrintPage", Flags).Invoke(m, {Nothing, e}))
                            Return e.HasMorePages
                        End Using
                    End Function
        Assert.Equal({True, False, False}, {print(150), print(150), print(750)})
        Assert.Equal("   7  Change Schedule" & Space(20) & "11/25/2026  12:00 AM  11/26/2026  x x x x x x x   2-Early Release" & Space(17) & "Early release day", UI.Run(Function() m.GetType().GetMethod("FormatRecord", Flags).Invoke(m, {CShort(6)})))
        intRecCount = 0
        print(750)
        Assert.Equal("No Data!", UI.LastMessage())
    End Sub

    <Fact>
    Public Sub SaveAsWritesTheFileUnderTheNewNameAndRefusesA33CharacterName()
        Dim m = Open()
        Dim copy = Path.Combine(strSystemPath, "Copy1.dat")
        WithFile(m.dlgFileSave, copy, m, "mnuFileSaveas_Click")
        Assert.Equal(File.ReadAllLines(Path.Combine(strSystemPath, "Contoso High School.dat")), File.ReadAllLines(copy))
        Assert.Equal({copy, copy, "saved"}, {strFilePath, UI.Run(Function() m.lblName.Text), strSaved})
        WithFile(m.dlgFileSave, Path.Combine(strSystemPath, New String("a"c, 33)), m, "mnuFileSaveas_Click")
        Assert.Equal("32 character maximum!", UI.LastMessage())
        Assert.Equal(copy, strFilePath)
    End Sub

    <Fact>
    Public Sub ReadOnlyFilesAreRefusedBySaveAndSaveAs()
        Dim m = Open(ro:=True)
        Dim dat = strFilePath
        Assert.EndsWith("(Read Only)", UI.Run(Function() m.lblName.Text))
        strRecords(0) = "changed"
        UI.Handler(m, "cmdSave_Click")
        Assert.Equal("The dat file is read only.", UI.LastMessage())
        Assert.DoesNotContain("changed", File.ReadAllLines(dat))
        Dim locked = Path.Combine(strSystemPath, "Contoso Business.dat")
        Process.Start("chattr", "+i """ & locked & """").WaitForExit()
        Try
            UI.Answers.Enqueue(DialogResult.Yes)
            WithFile(m.dlgFileSave, locked, m, "mnuFileSaveas_Click")
            Assert.Equal("Error: the file is read only!", UI.LastMessage())
        Finally
            Process.Start("chattr", "-i """ & locked & """").WaitForExit()
        End Try
    End Sub
End Class
