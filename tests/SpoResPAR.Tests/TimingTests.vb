Imports System.IO
Imports SpoResPAR

''' <summary>
''' Checks the time conversions in clsConvertTime and the timing screen. Typed times, Timy lines and
''' serial bytes are fed into frmTiming, mostly by invoking its private handlers. The stored times,
''' ranks and statuses are then read back after CloseScreen. TypeTime, Line and RunTime wrap the
''' grid edit, the serial handler and the run-time timer.
''' </summary>
Public Class TimingTests
    <Fact>
    Public Sub TimeTextsReadAsSeconds()
        ' 10:00:01.23 reads as 10 × 3600 + 1.23 = 36001.23 seconds, while empty text or a name
        ' reads as 0.
        Assert.Equal(36001.23, clsConvertTime.TTN("10:00:01.23", 100), 6)
        Assert.Equal(62.34, clsConvertTime.TTN("00:01:02.34", 100), 6)
        Assert.Equal(0.0, clsConvertTime.TTN("", 100))
        Assert.Equal(0.0, clsConvertTime.TTN("BLANC Marie", 100))
    End Sub

    <Fact>
    Public Sub TypedTimesTakeTheFormTheReadingTakes()
        For Each typed As String In {"62.34", "1:02.34", "1.02.34", "1:02,34"}
            ' NTS turns each typed form into text TTN reads, so dots, colons and a decimal comma
            ' all come back as 62.34 seconds.
            Assert.Equal(62.34, clsConvertTime.TTN(clsConvertTime.NTS(typed, 100), 100), 6)
        Next
        Assert.Equal("", clsConvertTime.NTS("", 100))
    End Sub

    <Fact>
    Public Sub SecondsShowAsTheGridsShowThem()
        ' Under a minute the seconds keep two digits (01.20). From 60 s minutes appear (1:02.50),
        ' and from 3600 s hours appear (1:00:01.23).
        Assert.Equal("00.00", clsConvertTime.TTS(0, 100, False))
        Assert.Equal("01.20", clsConvertTime.TTS(1.2, 100, False))
        Assert.Equal("1:02.50", clsConvertTime.TTS(62.5, 100, False))
        Assert.Equal("1:00:01.23", clsConvertTime.TTS(3601.23, 100, False))
    End Sub

    <Fact>
    Public Sub FactoredTimeIsCutNotRounded()
        ' 62.34 × 0.8123 = 50.638…, which rounding would make 50.64, so the expected 50.63 shows
        ' the extra digits are cut.
        Assert.Equal(50.63, clsConvertTime.TmF(62.34, 0.8123, 100, 2), 6)
        Assert.Equal(54.0, clsConvertTime.TmF(60, 0.9, 100, 2), 6)
    End Sub

    <Fact>
    Public Sub TypedRunTimesRankWithinGenderAndCategory()
        CreateRace()
        AddCompetitor(1, "A", "W", "LW2", "2ST", 1.0)
        AddCompetitor(2, "B", "W", "LW4", "2ST", 0.9)
        AddCompetitor(3, "C", "W", "B2", "1VI", 0.8)
        Settings().intIntermediate = 1
        Dim timing As frmTiming = Open(Of frmTiming)(frmMain.enumWindows.Timing)
        For Each row As DataGridViewRow In timing.dgvStartlist.Rows.Cast(Of DataGridViewRow).ToList()
            ' Each row is started as a user would: a double-click on its status cell opens the
            ' timing menu, START is chosen and the menu is closed. Pump lets posted work finish
            ' before the next row.
            Raise(timing, "dgvStartlist_CellDoubleClick", timing.dgvStartlist, New DataGridViewCellEventArgs(row.Cells("txtStatus1").ColumnIndex, row.Index))
            timing.tsmiSTART.PerformClick()
            timing.cmsTiming.Close()
            Pump()
        Next
        Assert.Equal(3, CType(timing.dgvCurrent.DataSource, DataView).Count)

        ' Bib 3 has a factor of 0.8, so its typed intermediate of 30.00 is stored as 24.0 and
        ' marked MAN. Its finish of 62.34 × 0.8 = 49.872 is cut to 49.87.
        TypeTime(timing, 3, "txtR1I1T", "30.00")
        TypeTime(timing, 1, "txtR1FT", "1:02.34")
        ' Bib 2 types 60 s with a decimal comma: the raw 60 is kept in numR1FTr and the factored
        ' 54.0 in numR1FT.
        TypeTime(timing, 2, "txtR1FT", "1:00,00")
        TypeTime(timing, 3, "txtR1FT", "62.34")
        Assert.Equal(0, CType(timing.dgvCurrent.DataSource, DataView).Count)
        CloseScreen()

        Dim a As DataRow = Competitor(1), b As DataRow = Competitor(2), c As DataRow = Competitor(3)
        Assert.Equal({"OK1", "OK1", "OK1"}, {a("txtStatus1"), b("txtStatus1"), c("txtStatus1")})
        Assert.Equal(62.34, a("numR1FT"))
        Assert.Equal(54.0, b("numR1FT"))
        Assert.Equal(60.0, b("numR1FTr"))
        Assert.Equal(49.87, c("numR1FT"))
        ' A and B share gender W and category 2ST, so B's 54.0 ranks 1 and A's 62.34 ranks 2,
        ' while C is alone in 1VI and ranks 1. A's gap to the leader is 62.34 − 54.00 = 08.34.
        Assert.Equal({2, 1, 1}, {a("numR1R"), b("numR1R"), c("numR1R")})
        Assert.Equal("08.34", a("txtR1D"))
        Assert.Equal("1:02.34", a("txtT1T"))
        Assert.Equal(24.0, c("numR1I1T"))
        Assert.Equal("MAN", c("txtR1I1ToD"))
    End Sub

    Private Sub TypeTime(timing As frmTiming, bib As Integer, column As String, time As String)
        Dim row As DataGridViewRow = timing.dgvCurrent.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells("numBIB").Value) = bib)
        Dim data As DataRow = CType(timing.dgvCurrent.DataSource, DataView).Table.Select("numBIB = " & bib)(0)
        timing.dgvCurrent.CurrentCell = row.Cells(column)
        timing.dgvCurrent.BeginEdit(True)
        timing.dgvCurrent.EditingControl.Text = time
        ' Moving the current cell away ends the edit, which commits the typed text.
        timing.dgvCurrent.CurrentCell = row.Cells("Name")
        ' The stored column drops the 'txt' prefix, so txtR1FT waits on numR1FT. Pump waits up to
        ' ten seconds for that value to stop being DBNull.
        Pump(Function() Not IsDBNull(data("num" & column.Substring(3))))
    End Sub

    <Fact>
    Public Sub RunMenusPassOverCompetitorsWithoutBib()
        CreateRace()
        AddCompetitor(1, "A", "W", "LW2", "2ST", 0.9)
        AddCompetitor(2, "NOBIB", "W", "LW2", "2ST", 0.9)
        ' Bib 2 loses its bib, start number and status, and the run menus are expected to leave
        ' its NULL status as it is.
        Execute("UPDATE tabCom SET numBIB = NULL, numR1N = NULL, txtStatus1 = NULL WHERE numBIB = 2")
        Dim timing As frmTiming = Open(Of frmTiming)(frmMain.enumWindows.Timing)
        Dim table As DataTable = CType(timing.dgvStartlist.DataSource, DataView).Table

        timing.mnuPreStart.PerformClick()
        timing.mnuStartDnf.PerformClick()
        Assert.Equal("DNF1", table.Select("numBIB = 1")(0)("txtStatus1"))
        ' Deleting the run is expected to put bib 1 back to PRE1 after the DNF1 that the start-DNF
        ' menu set.
        timing.mnuDelRun.PerformClick()
        CloseScreen()

        Assert.Equal("PRE1", Competitor(1)("txtStatus1"))
        Assert.Equal(DBNull.Value, Sql("SELECT txtStatus1 FROM tabCom WHERE txtLstName = 'NOBIB'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub StatusTypedOrChosenInTheFinishedGridIsSavedAndLeavesIt()
        CreateRace()
        For bib As Integer = 1 To 3
            AddCompetitor(bib, "C" & bib, "W", "B2", "1VI", 1.0)
        Next
        Execute("UPDATE tabCom SET txtStatus1 = 'OK1', numR1FT = 60 + numBIB, numT1T = 60 + numBIB")
        Dim timing As frmTiming = Open(Of frmTiming)(frmMain.enumWindows.Timing)
        Dim grid As DataGridView = timing.dgvFinished
        ' The bibs edited are read from the grid rows themselves, since the test does not fix the
        ' finished grid's order.
        Dim typed As Integer = grid.Rows(0).Cells("numBIB").Value

        grid.CurrentCell = grid.Rows(0).Cells("txtStatus1")
        grid.BeginEdit(True)
        grid.EditingControl.Text = "DNF1"
        ' Leaving the cell commits DNF1, and the row then leaves the finished grid, so two rows
        ' remain.
        grid.CurrentCell = grid.Rows(0).Cells("txtStatusR")
        Pump(Function() grid.Rows.Count = 2)
        Dim chosen As Integer = grid.Rows(0).Cells("numBIB").Value
        ' A double-click on the status opens no edit box, only the status menu.
        grid.EditMode = DataGridViewEditMode.EditProgrammatically
        grid.CurrentCell = grid.Rows(0).Cells("txtStatus1")
        grid.EditMode = DataGridViewEditMode.EditOnEnter
        Raise(timing, "dgvFinished_CellDoubleClick", grid, New DataGridViewCellEventArgs(grid.CurrentCell.ColumnIndex, 0))
        timing.tsmiDSQ.PerformClick()
        timing.cmsTiming.Close()
        Assert.Equal(1, grid.Rows.Count)
        CloseScreen()

        Assert.Equal("DNF1", Competitor(typed)("txtStatus1"))
        Assert.Equal("DSQ1", Competitor(chosen)("txtStatus1"))
        Assert.Equal(1, Sql("SELECT COUNT(*) FROM tabCom WHERE txtStatus1 = 'OK1'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub StatusTypedIntoTheLastFinishedRowAndEndedWithEnterIsSaved()
        CreateRace()
        AddCompetitor(1, "C1", "W", "B2", "1VI", 1.0)
        Execute("UPDATE tabCom SET txtStatus1 = 'OK1', numR1FT = 61, numT1T = 61")
        Dim timing As frmTiming = Open(Of frmTiming)(frmMain.enumWindows.Timing)
        Dim grid As DataGridView = timing.dgvFinished

        grid.CurrentCell = grid.Rows(0).Cells("txtStatus1")
        grid.BeginEdit(True)
        grid.EditingControl.Text = "DNF1"
        ' ProcessDialogKey is protected, so Enter is sent through reflection to end the edit on
        ' the last row.
        Raise(grid, "ProcessDialogKey", Keys.Enter)
        Pump(Function() grid.Rows.Count = 0)
        CloseScreen()

        Assert.Equal("DNF1", Competitor(1)("txtStatus1"))
    End Sub

    <Fact>
    Public Sub RankedFinishersAreOrderedByRankAgainAfterTheNotRankedOnes()
        CreateRace()
        AddCompetitor(1, "C1", "W", "B2", "1VI", 1.0)
        AddCompetitor(2, "C2", "W", "B2", "1VI", 1.0)
        ' Times of 63 − bib and ranks of 3 − bib give bib 2 61 s and rank 1, and bib 1 62 s and
        ' rank 2.
        Execute("UPDATE tabCom SET txtStatus1 = 'OK1', numT1T = 63 - numBIB, numT1R = 3 - numBIB")
        Dim timing As frmTiming = Open(Of frmTiming)(frmMain.enumWindows.Timing)

        timing.cboFinCompFilter.SelectedIndex = 1
        ' Switching the filter away and back rebuilds the grid, which is expected to list bib 2,
        ' the rank-1 finisher, first again.
        timing.cboFinCompFilter.SelectedIndex = 0

        Assert.Equal(2, timing.dgvFinished.Rows(0).Cells("numBIB").Value)
        CloseScreen()
    End Sub

    <Fact>
    Public Sub TimyLinesStartAndFinishTheCompetitor()
        CreateRace()
        AddCompetitor(1, "A", "W", "LW2", "2ST", 0.9)
        AddCompetitor(2, "B", "W", "LW4", "2ST", 0.9)
        Settings().strTuC0 = "START"
        Settings().strTuC1 = "FIN"
        Dim device As String = Path.GetTempFileName()
        ' The Timy connection reads from the file named in TIMY_USB, so lines appended to this
        ' temporary file act as device output.
        Environment.SetEnvironmentVariable("TIMY_USB", device)
        Dim timing As frmTiming = Open(Of frmTiming)(frmMain.enumWindows.Timing)
        ' This double-click connects, and the one below disconnects before the variable is
        ' cleared.
        Raise(timing, "lblUSB_DoubleClick", timing.lblUSB, EventArgs.Empty)

        ' An 'n' line picks bib 2 as the next competitor, shown in lblBIB.
        File.AppendAllText(device, "n0002" & vbCrLf)
        Pump(Function() timing.lblBIB.Text = "2")
        ' Bib 1 starts at 10:00:00 with a run time of 62.34, stored as 62.34 × 0.9 = 56.106, cut
        ' to 56.1. Bib 9 has no start entry and only yields a status message.
        File.AppendAllText(device, " 0001 C0  10:00:00.0000 00" & vbCrLf & " 0001 RT  00:01:02.3400 00" & vbCrLf & " 0009 RT  00:01:00.0000 00" & vbCrLf)
        Pump(Function() MainForm().lblStatusInfo.Text.Contains("BIB 9"))

        Raise(timing, "lblUSB_DoubleClick", timing.lblUSB, EventArgs.Empty)
        Environment.SetEnvironmentVariable("TIMY_USB", Nothing)
        Assert.Equal("B Test", timing.lblName.Text)
        Assert.Equal("[RT]: BIB 9 not on start 1 run", MainForm().lblStatusInfo.Text)
        CloseScreen()
        Assert.Equal("OK1", Competitor(1)("txtStatus1"))
        Assert.Equal("10:00:00.00", Competitor(1)("txtR1SToD"))
        Assert.Equal(56.1, Competitor(1)("numR1FT"))
    End Sub

    <Fact>
    Public Sub SerialLinesReachTheirDeviceOnceWhole()
        CreateRace()
        AddCompetitor(1, "A", "W", "LW2", "2ST", 0.9)
        AddCompetitor(3, "C", "W", "B2", "1VI", 1.0)
        Settings().strT1C0 = "START"
        Settings().strT1C1 = "FIN"
        Dim timing As frmTiming = Open(Of frmTiming)(frmMain.enumWindows.Timing)

        Settings().strDeviceTiming1 = "ALGE TDC 800x"
        Dim alge As Byte() = Text.Encoding.ASCII.GetBytes(" 0001 C0  10:00:00.0000 00" & vbCr)
        ' The first 12 bytes hold no line end, so nothing is handled until the rest arrives,
        ' ending in the carriage return.
        Raise(timing, "BytesReceived1", CObj(alge.Take(12).ToArray()))
        Assert.Equal("PRE1", CType(timing.dgvStartlist.DataSource, DataView).Table.Select("numBIB = 1")(0)("txtStatus1"))
        Raise(timing, "BytesReceived1", CObj(alge.Skip(12).ToArray()))

        Settings().strDeviceTiming1 = "Microgate REI2"
        ' With the device set to Microgate REI2, the same handler reads that device's line format.
        ' These two lines are expected to start and finish bib 3 with 62.34.
        Raise(timing, "BytesReceived1", CObj(Text.Encoding.ASCII.GetBytes("xAAAAAAAAAAAA00003BBBBBBBBB000010000000" & vbCr)))
        Raise(timing, "BytesReceived1", CObj(Text.Encoding.ASCII.GetBytes("xAAAAAAAAAAAA00003BBBBBBBBB255100010234" & vbCr)))
        CloseScreen()

        Assert.Equal("START1", Competitor(1)("txtStatus1"))
        Assert.Equal("OK1", Competitor(3)("txtStatus1"))
        Assert.Equal(62.34, Competitor(3)("numR1FT"))
    End Sub

    <Fact>
    Public Sub SecondRunTimingGoesOnFromTheFirstRunTimes()
        CreateRace()
        For bib As Integer = 1 To 3
            AddCompetitor(bib, "C" & bib, "W", "LW2", "2ST", 1.0)
        Next
        ' First-run times of 60 + 10 × bib give 70, 80 and 90 s, and numR2N makes each second-run
        ' start number equal to its bib.
        Execute("UPDATE tabCom SET txtStatus1 = 'OK1', numR1FT = 60 + 10 * numBIB, numT1T = 60 + 10 * numBIB, numR2N = numBIB")
        Settings().intRun = 2
        Settings().strT1C0 = "START"
        Settings().strT1C1 = "FIN"
        Settings().strDeviceTiming1 = "ALGE TDC 800x"
        Dim timing As frmTiming = Open(Of frmTiming)(frmMain.enumWindows.Timing)
        Dim table As DataTable = CType(timing.dgvStartlist.DataSource, DataView).Table
        timing.mnuRuntimeBreak.Text = ""
        ' An empty break entry is expected to become a break of 1 when the box is left.
        Raise(timing, "mnuRuntimeBreak_Leave", timing.mnuRuntimeBreak, EventArgs.Empty)
        Assert.Equal(1, Settings().intRuntimeBreak)

        ' A double-click on the row header picks the competitor too.
        Raise(timing, "dgvStartlist_CellDoubleClick", timing.dgvStartlist, New DataGridViewCellEventArgs(-1, 0))
        Assert.Equal("1", timing.lblBIB.Text)

        ' Three lines in one read all start their competitor. With no scoreboard port open, the
        ' run time goes on from the first run's time (m.ss).
        Line(timing, " 0001 C0  10:00:00.0000 00" & vbCr & " 0002 C0  10:00:01.0000 00" & vbCr & " 0003 C0  10:00:02.0000 00" & vbCr)
        Assert.Equal({"START2", "START2", "START2"}, table.Select("", "numBIB").Select(Function(r) r("txtStatus2")))
        ' 1.10 is bib 1's 70 s from the first run, written as m.ss.
        Assert.Equal("1.10", RunTime(timing))
        Line(timing, " 0001 RT  00:01:02.3400 00" & vbCr)
        ' After bib 1 finishes, a tick of the break timer moves on to bib 2, whose 80 s shows as
        ' 1.20.
        Raise(timing, "timBreak_Tick", timing.timBreak, EventArgs.Empty)
        Assert.Equal({"2", "1.20"}, {timing.lblBIB.Text, RunTime(timing)})
        ' The 'n0003' line in the same read picks bib 3, so its 90 s shows as 1.30.
        Line(timing, " 0002 RT  00:01:03.0000 00" & vbCr & "n0003" & vbCr)
        Assert.Equal("1.30", RunTime(timing))

        ' An MT line is expected to finish bib 3 with 65 s in the second run, while its first-run
        ' 90 s stays.
        Line(timing, " 0003 MT  00:01:05.0000 00" & vbCr)
        CloseScreen()
        Assert.Equal({90.0, 65.0}, {Competitor(3)("numR1FT"), Competitor(3)("numR2FT")})
        Assert.Equal("OK2", Competitor(1)("txtStatus2"))
    End Sub

    Private Sub Line(timing As frmTiming, lines As String)
        Raise(timing, "BytesReceived1", CObj(Text.Encoding.ASCII.GetBytes(lines)))
    End Sub

    Private Function RunTime(timing As frmTiming) As String
        ' One tick of timTiming refreshes lblRunTime, so the label is read right after it.
        Raise(timing, "timTiming_Tick", timing.timTiming, EventArgs.Empty)
        Return timing.lblRunTime.Text
    End Function
End Class
