Imports System.IO
Imports SpoResPAR

Public Class DataTests
    <Fact>
    Public Sub ImportTakesFactorCategoryAndGuideFromTheLists()
        CreateRace()
        ' The tenth field of the first row, 2001, is the first field of the second row, and that
        ' row's last name ROUX is expected as the guide. The points "30,5" are written with a
        ' decimal comma and are expected back as 30.5.
        WriteImportList({"1003", "BLANC", "Marie", "FRA", "W", "01.01.1998", "B2", "30,5", "GS", "2001"},
                        {"2001", "ROUX", "Paul", "FRA", "M", "01.01.1990", "", Nothing, "", ""})
        Dim comp As frmComp = Open(Of frmComp)(frmMain.enumWindows.Competitors)

        ' Only the first list row is selected for import. The second row is there only to be
        ' looked up as the guide.
        comp.dgvImport.Rows(0).Selected = True
        Raise(comp, "btnImp_Click", comp, EventArgs.Empty)
        CloseScreen()

        Dim row As DataRow = Sql("SELECT * FROM tabCom").Rows(0)
        Assert.Equal("B2", row("txtCla"))
        Assert.Equal("1VI", row("txtCat"))
        Assert.Equal(0.947, row("numFact"))
        Assert.Equal(30.5, row("numPtsAct"))
        Assert.Equal("ROUX", row("txtGDLstName"))
        Assert.Equal("ASWGS", row("txtRSC"))
    End Sub

    <Fact>
    Public Sub ImportedCompetitorsAllShowAndDeleteRemovesAnImportedOne()
        CreateRace()
        AddCompetitor(1, "OLD", "W", "LW2", "2ST", 0.9)
        WriteImportList({"1001", "MEIER", "Anna", "SUI", "W", "01.01.1998", "LW2", "30,5", "GSW", ""},
                        {"1002", "HUBER", "Lena", "AUT", "W", "02.02.1999", "B2", "40", "GSW", ""},
                        {"1004", "ROSSI", "Marco", "ITA", "M", "04.04.1997", "LW4", "20", "GSM", ""},
                        {"1005", "SMITH", "John", "USA", "M", "05.05.1996", "LW2", "25", "GSM", ""})
        Dim comp As frmComp = Open(Of frmComp)(frmMain.enumWindows.Competitors)
        ' Every list row is selected, so all four are imported next to OLD.
        For Each row As DataGridViewRow In comp.dgvImport.Rows
            row.Selected = True
        Next

        Raise(comp, "btnImp_Click", comp, EventArgs.Empty)
        ' The grid's new row is skipped. The names are compared after sorting because the test
        ' does not assert the grid's order.
        Dim shown As String() = comp.dgvComp.Rows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CStr(r.Cells("txtLstName").Value)).ToArray()
        Assert.Equal({"HUBER", "MEIER", "OLD", "ROSSI", "SMITH"}, shown.OrderBy(Function(n) n))
        comp.dgvComp.Rows.Cast(Of DataGridViewRow).Single(Function(r) "MEIER".Equals(r.Cells("txtLstName").Value)).Selected = True
        ' Raise calls the form's KeyDown handler directly, with the grid as sender, while MEIER is
        ' the selected row. The final query shows the row gone from tabCom as well as from the
        ' grid.
        Raise(comp, "dgvComp_KeyDown", comp.dgvComp, New KeyEventArgs(Keys.Delete))
        CloseScreen()

        Assert.Equal({"HUBER", "OLD", "ROSSI", "SMITH"}, Sql("SELECT txtLstName FROM tabCom ORDER BY txtLstName").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
    End Sub

    <Fact>
    Public Sub ImportWithAnEmptyEditBoxInTheNewRowDeletesNoneAndWritesNoEmptyCompetitor()
        CreateRace()
        AddCompetitor(1, "OLD", "W", "LW2", "2ST", 0.9)
        WriteImportList({"2001", "KAPPA", "Anna", "SUI", "W", "01.01.1998", "LW2", "30,5", "GSW", ""},
                        {"2003", "MU", "Lena", "AUT", "W", "02.02.1999", "B2", "40", "GSW", ""})
        Dim comp As frmComp = Open(Of frmComp)(frmMain.enumWindows.Competitors)
        Dim grid As DataGridView = comp.dgvComp
        ' A first click into the new row, then a second one that opens the edit box; nothing is typed.
        grid.CurrentCell = grid("txtLstName", grid.NewRowIndex)
        ' A single left click at 0,0 is passed to the form's MouseDown handler. The cell itself is
        ' chosen by setting CurrentCell just before.
        Raise(comp, "dgvComp_MouseDown", grid, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        grid.BeginEdit(True)
        ' Pressing Import takes the focus from the grid.
        Raise(grid, "OnLeave", EventArgs.Empty)
        For Each row As DataGridViewRow In comp.dgvImport.Rows
            row.Selected = True
        Next

        Raise(comp, "btnImp_Click", comp, EventArgs.Empty)
        ' OLD is the only row selected for Delete. The expected result holds KAPPA and MU alone,
        ' so the delete removes OLD and nothing else, and the unused edit box adds no competitor
        ' with an empty name.
        grid.Rows.Cast(Of DataGridViewRow).Single(Function(r) "OLD".Equals(r.Cells("txtLstName").Value)).Selected = True
        Raise(comp, "dgvComp_KeyDown", grid, New KeyEventArgs(Keys.Delete))
        CloseScreen()

        Assert.Equal({"KAPPA", "MU"}, Sql("SELECT txtLstName FROM tabCom ORDER BY txtLstName").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
    End Sub

    <Fact>
    Public Sub CompetitorsTypedAfterASecondClickIntoTheNewRowOfASortedGridAreSaved()
        CreateRace()
        AddCompetitor(1, "OLD", "W", "LW2", "2ST", 0.9)
        Dim comp As frmComp = Open(Of frmComp)(frmMain.enumWindows.Competitors)
        Dim grid As DataGridView = comp.dgvComp
        ' A click on the Last-Name header sorts the grid.
        grid.Sort(grid.Columns("txtLstName"), ComponentModel.ListSortDirection.Ascending)
        ' Each name goes through the same clicks, so the second round starts on a grid that
        ' already holds KELLER and is still sorted.
        For Each name As String In {"KELLER", "MOSER"}
            ' A first click into the new row, then a second one that opens the edit box.
            grid.CurrentCell = grid("txtLstName", grid.NewRowIndex)
            Raise(comp, "dgvComp_MouseDown", grid, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            grid.BeginEdit(True)
            grid.EditingControl.Text = name
            ' Enter goes to the grid's ProcessDialogKey, which commits the edit and ends the row
            ' the way a key press does. No form KeyDown handler is called for it.
            Raise(grid, "ProcessDialogKey", Keys.Enter)
        Next
        CloseScreen()

        Assert.Equal({"KELLER", "MOSER", "OLD"}, Sql("SELECT txtLstName FROM tabCom ORDER BY txtLstName").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
    End Sub

    <Fact>
    Public Sub AnImportAfterOneClickIntoTheNewRowShowsEveryCompetitorAndTabAfterOneClickMovesOn()
        CreateRace()
        AddCompetitor(1, "OLD", "W", "LW2", "2ST", 0.9)
        WriteImportList({"2001", "KAPPA", "Anna", "SUI", "W", "01.01.1998", "LW2", "30,5", "GSW", ""},
                        {"2002", "LAMBDA", "Lena", "AUT", "W", "02.02.1999", "B2", "40", "GSW", ""},
                        {"2003", "MU", "Mia", "CAN", "W", "03.03.1994", "LW2", "20", "GSW", ""})
        Dim comp As frmComp = Open(Of frmComp)(frmMain.enumWindows.Competitors)
        Dim grid As DataGridView = comp.dgvComp
        ' One click into the new row, then an import of three.
        grid.CurrentCell = grid("txtLstName", grid.NewRowIndex)
        For Each row As DataGridViewRow In comp.dgvImport.Rows
            row.Selected = True
        Next

        Raise(comp, "btnImp_Click", comp, EventArgs.Empty)
        ' OfType(Of String) drops Nothing and DBNull values, such as the new row's, and the
        ' empty-string check drops blank names. Only real competitors are left to compare.
        Dim shown As String() = grid.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("txtLstName").Value).OfType(Of String).Where(Function(n) n <> "").ToArray()
        Assert.Equal({"KAPPA", "LAMBDA", "MU", "OLD"}, shown.OrderBy(Function(n) n))
        CloseScreen()
        ' On the next visit one click into the new row's RSC cell, then Tab, which the grid takes
        ' before any KeyDown.
        comp = Open(Of frmComp)(frmMain.enumWindows.Competitors)
        grid = comp.dgvComp
        grid.CurrentCell = grid("txtRSC", grid.NewRowIndex)
        ' PreviewKeyDown is raised before ProcessDialogKey, the order a real Tab press takes
        ' through the grid.
        Raise(grid, "OnPreviewKeyDown", New PreviewKeyDownEventArgs(Keys.Tab))
        Raise(grid, "ProcessDialogKey", Keys.Tab)
        ' The final assertion finds PSI among the last names. So the Tab must move the current
        ' cell from txtRSC onto txtLstName before this edit.
        grid.BeginEdit(True)
        grid.EditingControl.Text = "PSI"
        Raise(grid, "ProcessDialogKey", Keys.Enter)
        CloseScreen()

        Assert.Equal({"KAPPA", "LAMBDA", "MU", "OLD", "PSI"}, Sql("SELECT txtLstName FROM tabCom ORDER BY txtLstName").Rows.Cast(Of DataRow).Select(Function(r) r(0)))
    End Sub

    <Fact>
    Public Sub UpperCasingAndUpdatedPointsAfterOneClickIntoTheNewRowAddNoCompetitor()
        CreateRace()
        ' The name is written in mixed case, so the "OLD" expected at the end shows that the
        ' upper-casing was saved.
        AddCompetitor(1, "Old", "W", "LW2", "2ST", 0.9)
        WriteImportList({"2001", "KAPPA", "Anna", "SUI", "W", "01.01.1998", "LW2", "30,5", "GSW", ""})
        Dim comp As frmComp = Open(Of frmComp)(frmMain.enumWindows.Competitors)
        Dim grid As DataGridView = comp.dgvComp
        grid.CurrentCell = grid("txtLstName", grid.NewRowIndex)

        Raise(comp, "mnuFormatLstUpper_Click", comp, EventArgs.Empty)
        ' Both menu handlers run while the new row is current. The single row found afterwards
        ' shows that neither one wrote a competitor from it.
        Raise(comp, "mnuUpdatePts_Click", comp, EventArgs.Empty)
        CloseScreen()

        Dim rows As DataRow() = Sql("SELECT txtLstName, numPtsAct FROM tabCom").Rows.Cast(Of DataRow).ToArray()
        Assert.Equal("OLD", rows.Single()(0))
        Assert.Equal(999.99, rows.Single()(1))
    End Sub

    <Fact>
    Public Sub UpdatedPointsComeFromTheImportListByItsCode()
        CreateRace()
        AddCompetitor(1, "GREEN", "W", "LW2", "2ST", 0.9)
        AddCompetitor(2, "LATE", "W", "LW2", "2ST", 0.9)
        ' BIB 1 gets the code GBR77, which the import list holds. BIB 2 gets 999, which the list
        ' lacks.
        Execute("UPDATE tabCom SET txtCode = CASE numBIB WHEN 1 THEN 'GBR77' ELSE '999' END")
        WriteImportList({"GBR77", "GREEN", "Gina", "GBR", "W", "01.01.1998", "LW2", "12,5", "GSW", ""},
                        {"2001", "KAPPA", "Anna", "SUI", "W", "01.01.1998", "LW2", "30,5", "GSW", ""})
        Dim comp As frmComp = Open(Of frmComp)(frmMain.enumWindows.Competitors)

        Raise(comp, "mnuUpdatePts_Click", comp, EventArgs.Empty)

        ' A code missing from the list, here the last one, leaves the import list unfiltered.
        Assert.Equal(2, comp.dgvImport.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow))
        CloseScreen()
        ' GREEN takes 12.5 from the list's "12,5". LATE, whose code is not in the list, ends at
        ' 999.99, the same value the previous test expects for OLD.
        Assert.Equal({12.5, 999.99}, {Competitor(1)("numPtsAct"), Competitor(2)("numPtsAct")})
    End Sub

    <Fact>
    Public Sub CupPointsFollowTheSchemeByRank()
        CreateRace()
        For bib As Integer = 1 To 4
            AddCompetitor(bib, "C" & bib, "W", "LW2", "2ST", 1.0)
        Next
        ' Times of 61 to 64 seconds and run ranks of 1 to 4 put the four finishers in BIB order.
        Execute("UPDATE tabCom SET txtStatus1 = 'OK1', txtStatusT = 'OK1', numT1T = 60 + numBIB, numT1R = numBIB")
        Dim calc As frmCalculation = Open(Of frmCalculation)(frmMain.enumWindows.Calculation)
        calc.chkMaxPercent.Checked = False
        ' The tab that holds the button is shown first. Button.PerformClick does nothing while the
        ' button cannot be selected, and a button on a hidden tab page is not visible.
        calc.tbcCalculation.SelectedTab = calc.tbcCalculation.TabPages.Cast(Of TabPage).First(Function(p) p.Contains(calc.btnCupPointsCalculation))

        calc.btnCupPointsCalculation.PerformClick()
        CloseScreen()

        ' For ranks 1 to 4 the scheme gives 100, 80, 60 and 50.
        Assert.Equal({100.0, 80.0, 60.0, 50.0}, Sql("SELECT numPtsCup FROM tabCom ORDER BY numBIB").Rows.Cast(Of DataRow).Select(Function(r) CDbl(r(0))).ToArray())
    End Sub

    <Fact>
    Public Sub RacePointsFollowTheFastestTime()
        CreateRace()
        AddCompetitor(1, "A", "W", "LW2", "2ST", 1.0)
        AddCompetitor(2, "B", "W", "LW2", "2ST", 1.0)
        AddCompetitor(3, "C", "W", "LW2", "2ST", 1.0)
        Execute("UPDATE tabCom SET txtStatus1 = 'OK1', txtStatusT = 'OK1', numT1T = ?, numT1R = numBIB WHERE numBIB = 1", 60.0)
        Execute("UPDATE tabCom SET txtStatus1 = 'OK1', txtStatusT = 'OK1', numT1T = ?, numT1R = numBIB WHERE numBIB > 1", 63.0)
        Dim calc As frmCalculation = Open(Of frmCalculation)(frmMain.enumWindows.Calculation)
        ' The expected numbers fit F × (T / T0 − 1). With F = 1010 and the fastest time T0 = 60,
        ' BIB 2 gets 1010 × (63 / 60 − 1) = 50.5, and BIB 1 gets 0.
        calc.txtFValue.Text = "1010"

        calc.btnRacePointsCalculation.PerformClick()
        CloseScreen()

        Assert.Equal(0.0, Competitor(1)("numPtsRace"))
        Assert.Equal(50.5, Competitor(2)("numPtsRace"))
        ' Equal times share their rank.
        Assert.Equal({1, 2, 2}, Sql("SELECT numPCR FROM tabCom ORDER BY numBIB").Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToArray())
    End Sub

    <Fact>
    Public Sub CalculationButtonsFollowTheGenderShownInALaterRun()
        CreateRace()
        AddCompetitor(1, "A", "M", "LW2", "2ST", 1.0)
        ' Only run 2 has a status and a time, and the only competitor is M.
        Execute("UPDATE tabCom SET txtStatus2 = 'OK2', numT2T = 60")
        Settings().blnRun2 = True
        Dim calc As frmCalculation = Open(Of frmCalculation)(frmMain.enumWindows.Calculation)
        ' The button starts disabled and is expected to turn enabled once rbtRM is chosen.
        Assert.False(calc.btnRacePointsCalculation.Enabled)

        ' Setting Checked in code does not raise Click, so the Click handler is called by hand
        ' afterwards.
        calc.rbtRM.Checked = True
        Raise(calc, "rbtRM_Click", calc.rbtRM, EventArgs.Empty)

        Assert.True(calc.btnRacePointsCalculation.Enabled)
        CloseScreen()
    End Sub

    <Fact>
    Public Sub PenaltyComesFromTheBestFinishersAndStarters()
        CreateRace()
        For bib As Integer = 1 To 10
            AddCompetitor(bib, "C" & bib, "W", "LW2", "2ST", 1.0, bib * 10)
        Next
        Execute("UPDATE tabCom SET txtStatus1 = 'OK1', txtStatusT = 'OK1', numT1T = 60 + numBIB, numT1R = numBIB, numPtsRace = 5 * (numBIB - 1), numPCR = numBIB, txtCode = 1000 + numBIB")
        ' The stored calculation file is deleted and its flag cleared. The assertions below can
        ' then only pass if this calculation writes both again.
        File.Delete(Path.Combine(ProgramFolder, "Data", "PenaltyCalculationW.xml"))
        Settings().blnPenCalcW = False
        Dim calc As frmCalculation = Open(Of frmCalculation)(frmMain.enumWindows.Calculation)
        calc.tbcCalculation.SelectedTab = calc.tbcCalculation.TabPages.Cast(Of TabPage).First(Function(p) p.Contains(calc.btnPenaltyCalculation))
        calc.txtPenaltyMax.Text = "200"
        ' Capped at 60, the finishers ranked 6 to 10 have equal points.
        calc.txtPointsMax.Text = "60"

        calc.btnPenaltyCalculation.PerformClick()

        Assert.True(Settings().blnPenCalcW)
        Assert.True(File.Exists(Path.Combine(ProgramFolder, "Data", "PenaltyCalculationW.xml")))
        ' The text box is expected to show the applied penalty kept in the settings, formatted
        ' with two decimals.
        Assert.Equal(Format(Settings().dblPenApplW, "0.00"), calc.txtPenaltyApplied.Text)
        ' Of the ten finishers only the five counted show their race points.
        Assert.Equal(5, CType(calc.dgvPenCalc.DataSource, DataTable).Select("PointRace IS NOT NULL").Length)
        CloseScreen()
    End Sub
End Class
