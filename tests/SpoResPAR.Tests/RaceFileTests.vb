Imports System.IO
Imports SpoResPAR

''' <summary>
''' Drives race-file handling and the BIB screen through the shared default main window. Each test
''' creates a fresh race, seeds competitors with SQL and works the screens by clicking buttons or
''' raising their private handlers. It then reads the working copy back. Going back to the start
''' screen is what closes a screen and keeps its edits, so every database assertion comes after
''' CloseScreen. Each test depends on the state CreateRace leaves, not on earlier tests.
''' </summary>
Public Class RaceFileTests
    <Fact>
    Public Sub CreateMakesTheWorkingCopyAndOpensTheNavigation()
        CreateRace()

        Assert.True(File.Exists(WorkingCopy))
        Assert.True(MainForm().pnlMain.Enabled)
        Assert.EndsWith("NEW RACE", MainForm().Text)
        Assert.Equal(1, Settings().intRun)
    End Sub

    <Fact>
    Public Sub SaveCopiesTheRaceIntoItsFolder()
        CreateRace()
        Dim folder As String = Path.Combine(Path.GetTempPath(), "SpoResPAR-save")
        Directory.CreateDirectory(folder)
        ' Removing any earlier copy makes the File.Exists check show that this save wrote the
        ' file.
        File.Delete(Path.Combine(folder, "Lenk.accdb"))
        Settings().strDataPath = folder
        Settings().strFileName = "Lenk.accdb"

        Open(Of frmStart)(frmMain.enumWindows.Start).mnuSave.PerformClick()

        Assert.True(File.Exists(Path.Combine(folder, "Lenk.accdb")))
        Assert.True(Settings().blnRaceSaved)
        Assert.Equal("Lenk.accdb", Database.getSysPara("strFileName"))
    End Sub

    <Fact>
    Public Sub RaceInformationIsKeptWhenTheScreenCloses()
        CreateRace()
        Dim info As frmRacInf = Open(Of frmRacInf)(frmMain.enumWindows.RacInf)
        Assert.True(info.cboDisc.Enabled)
        info.txtRacName1.Text = "Para Cup"
        CloseScreen()

        Assert.Equal("Para Cup", Sql("SELECT txtRacName1 FROM tabRac").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub DisciplineLocksOnceCompetitorsExist()
        CreateRace()
        AddCompetitor(1, "MEIER", "W", "LW2", "2ST", 0.9)

        Dim info As frmRacInf = Open(Of frmRacInf)(frmMain.enumWindows.RacInf)

        Assert.False(info.cboDisc.Enabled)
        Assert.True(info.btnChangeDisc.Visible)
        CloseScreen()
    End Sub

    <Fact>
    Public Sub CompetitorsAddedInTheGridAreSavedOnClose()
        CreateRace()
        Dim comp As frmComp = Open(Of frmComp)(frmMain.enumWindows.Competitors)
        ' The grid is bound through a BindingSource to a DataSet, so a row added to its tabCom
        ' table counts as a row typed into the grid.
        Dim table As DataTable = CType(CType(comp.dgvComp.DataSource, BindingSource).DataSource, DataSet).Tables("tabCom")
        table.Rows.Add(Nothing, "1001", "ASWGS", Nothing, "HUBER", "Lena", "W")
        CloseScreen()

        Assert.Equal("HUBER", Sql("SELECT txtLstName FROM tabCom").Rows(0)(0))
        Assert.True(File.Exists(Path.Combine(ProgramFolder, "Data", "Competitors.xml")))
    End Sub

    <Fact>
    Public Sub DrawGivesEveryCompetitorABibAndAStartNumber()
        CreateRace()
        For i As Integer = 1 To 4
            ' The bib of 0 is cleared by the next statement, so the draw starts with no bibs and
            ' no start numbers.
            AddCompetitor(0, "C" & i, "W", "LW2", "2ST", 0.9, i * 10)
        Next
        Execute("UPDATE tabCom SET numBIB = NULL, numR1N = NULL")

        Open(Of frmBIBs)(frmMain.enumWindows.BIBs).btnDraw.PerformClick()
        CloseScreen()

        Dim bibs As DataTable = Sql("SELECT numBIB, numR1N, txtStatus1 FROM tabCom ORDER BY numBIB")
        Assert.Equal({1, 2, 3, 4}, bibs.Rows.Cast(Of DataRow).Select(Function(r) CInt(r("numBIB"))).ToArray())
        ' The draw is expected to hand out bibs 1 to 4, each with a start number equal to its bib.
        Assert.All(bibs.Rows.Cast(Of DataRow), Sub(r) Assert.Equal(r("numBIB"), r("numR1N")))
    End Sub

    <Fact>
    Public Sub ManualEntryGivesTheBibToTheNameShown()
        CreateRace()
        For bib As Integer = 1 To 3
            AddCompetitor(bib, "C" & bib, "W", "LW2", "2ST", 0.9)
        Next
        Dim bibs As frmBIBs = Open(Of frmBIBs)(frmMain.enumWindows.BIBs)
        bibs.btnDelete.PerformClick()
        bibs.txtBIB.Text = "7"
        Dim shown As String = bibs.cboName.Text

        bibs.btnOK.PerformClick()
        CloseScreen()

        ' AddCompetitor gives every competitor the first name Test, so appending ' Test' to the
        ' last name rebuilds the text cboName showed.
        Assert.Equal(7, Sql("SELECT numBIB FROM tabCom WHERE txtLstName & ' Test' = '" & shown & "'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub ManualEntryGivesTheBibToTheIdTyped()
        CreateRace()
        For Each name As String In {"ALPHA", "BRAVO", "CHARLIE"}
            AddCompetitor(0, name, "W", "LW2", "2ST", 0.9)
        Next
        Execute("UPDATE tabCom SET numBIB = NULL, numR1N = NULL")
        Dim bibs As frmBIBs = Open(Of frmBIBs)(frmMain.enumWindows.BIBs)
        bibs.txtBIB.Text = "21"
        bibs.txtCompID.Text = Sql("SELECT CompID FROM tabCom WHERE txtLstName = 'CHARLIE'").Rows(0)(0)
        ' Setting Text moves no focus, so the Leave handler is invoked directly, as leaving the
        ' box would.
        Raise(bibs, "txtCompID_Leave", bibs.txtCompID, EventArgs.Empty)

        bibs.btnOK.PerformClick()
        CloseScreen()

        Assert.Equal("CHARLIE", Competitor(21)("txtLstName"))
    End Sub

    <Fact>
    Public Sub ManualEntryAfterADrawGivesTheBibToANameStillWithout()
        CreateRace()
        AddCompetitor(0, "ZULU", "W", "LW2", "2ST", 0.9, 10)
        AddCompetitor(0, "MIKE", "M", "LW2", "2ST", 0.9, 10)
        AddCompetitor(0, "ALPHA", "W", "LW2", "2ST", 0.9, 20)
        Execute("UPDATE tabCom SET numBIB = NULL, numR1N = NULL")
        Dim bibs As frmBIBs = Open(Of frmBIBs)(frmMain.enumWindows.BIBs)
        ' Manual draw mode with a limit of 1 and a first bib of 10. After this draw, bib 1 is
        ' expected to be offered to MIKE, who is still without a bib, and to become his start
        ' number too.
        bibs.rbtDrawMnl.Checked = True
        bibs.txtLimit.Text = "1"
        bibs.txtFstBIB.Text = "10"
        bibs.btnDraw.PerformClick()
        bibs.txtBIB.Text = "1"

        Assert.Equal("MIKE Test", bibs.cboName.Text)
        bibs.btnOK.PerformClick()
        CloseScreen()

        Assert.Equal(1, Competitor(1)("numR1N"))
        Assert.Equal("MIKE", Competitor(1)("txtLstName"))
    End Sub

    <Fact>
    Public Sub ManualEntryAfterABibEditedInTheGridGivesItToANameStillWithout()
        CreateRace()
        For Each name As String In {"ALPHA", "BRAVO", "CHARLIE"}
            AddCompetitor(0, name, "W", "LW2", "2ST", 0.9)
        Next
        Execute("UPDATE tabCom SET numBIB = NULL, numR1N = NULL")
        Dim bibs As frmBIBs = Open(Of frmBIBs)(frmMain.enumWindows.BIBs)
        Dim grid As DataGridView = bibs.dgvBIBs
        ' Edits the bib of the row whose name cboName shows. The bib typed next is then expected
        ' to go to BRAVO, another name still without one.
        grid.CurrentCell = grid("numBIB", grid.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells("Name").Value = bibs.cboName.Text).Index)
        grid.BeginEdit(True)
        grid.EditingControl.Text = "20"
        ' ProcessDialogKey is protected, so Enter is sent through reflection to commit the edit.
        ' Pump then lets posted work run before the next bib is typed.
        Raise(grid, "ProcessDialogKey", Keys.Enter)
        Pump()
        bibs.txtBIB.Text = "21"

        bibs.btnOK.PerformClick()
        CloseScreen()

        Assert.Equal("BRAVO", Competitor(21)("txtLstName"))
    End Sub

    <Fact>
    Public Sub ManualEntryWithNoNameLeftChangesNothing()
        CreateRace()
        AddCompetitor(1, "C1", "W", "LW2", "2ST", 0.9)
        Dim bibs As frmBIBs = Open(Of frmBIBs)(frmMain.enumWindows.BIBs)
        ' The only competitor already holds bib 1, so no name is left for bib 7 and OK is expected
        ' to change nothing.
        bibs.txtBIB.Text = "7"

        bibs.btnOK.PerformClick()
        CloseScreen()

        Assert.Equal("C1", Competitor(1)("txtLstName"))
    End Sub

    <Fact>
    Public Sub SecondRunPreparedAgainQualifiesThoseLeftOutBefore()
        CreateRace()
        For bib As Integer = 1 To 3
            AddCompetitor(bib, "C" & bib, "W", "LW2", "2ST", 0.9)
        Next
        ' Ranks equal bibs, so bib 1 is first and bib 3 last.
        Execute("UPDATE tabCom SET txtStatus1 = 'OK1', numT1R = numBIB")
        Dim bibs As frmBIBs = Open(Of frmBIBs)(frmMain.enumWindows.BIBs)
        CType(bibs.tabStartOrder2.Parent, TabControl).SelectedTab = bibs.tabStartOrder2
        bibs.txtCompLimit2.Text = "1"
        ' With a limit of 1 only one competitor qualifies, and bib 3 is expected to carry DNQ2 in
        ' txtStatus3.
        bibs.txtCompReverse2.Text = "1"
        bibs.btnPrepareRun2.PerformClick()
        CloseScreen()
        Assert.Equal("DNQ2", Competitor(3)("txtStatus3"))
        ' Clearing the second-run start numbers lets the run be prepared again. With a limit of 3,
        ' all three are expected back at PRE2, PRE3 and sort 0.
        Execute("UPDATE tabCom SET numR2N = NULL")

        bibs = Open(Of frmBIBs)(frmMain.enumWindows.BIBs)
        CType(bibs.tabStartOrder2.Parent, TabControl).SelectedTab = bibs.tabStartOrder2
        bibs.txtCompLimit2.Text = "3"
        bibs.btnPrepareRun2.PerformClick()
        CloseScreen()

        Dim rows As DataRow() = Sql("SELECT txtStatus2, txtStatus3, numR2Sort FROM tabCom").Rows.Cast(Of DataRow).ToArray()
        Assert.All(rows, Sub(r) Assert.Equal({"PRE2", "PRE3", "0"}, {r(0), r(1), r(2).ToString}))
    End Sub

    <Fact>
    Public Sub DoSqlTellsTheRowsChanged()
        CreateRace()
        AddCompetitor(1, "A", "W", "LW2", "2ST", 0.9)
        AddCompetitor(2, "B", "M", "LW2", "2ST", 0.9)

        ' DoSQL reports the count of changed rows in its message, so two competitors give '2
        ' Dataset(s) saved!'.
        Assert.Equal("2 Dataset(s) saved!", Database.DoSQL(Database.getConn(), "UPDATE tabCom SET txtNat = 'AUT'"))
        Assert.Equal("A Test", Sql("SELECT [txtLstName] & ' ' & [txtFstName] AS Name FROM tabCom WHERE numBIB = 1").Rows(0)(0))
        Execute("INSERT INTO tabCom (numBIB, txtLstName) VALUES (3, 'C')")
        ' The & operator turns the NULL first name into an empty string, which leaves 'C ' with
        ' its trailing space.
        Assert.Equal("C ", Sql("SELECT [txtLstName] & ' ' & [txtFstName] AS Name FROM tabCom WHERE numBIB = 3").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub AReaderLeftOpenDoesNotLockTheRaceFile()
        CreateRace()
        ' As Export leaves its reader and connection open when the competition code is missing.
        Database.getRD("SELECT * FROM tabRac", Database.getConn(), True)
        Dim info As frmRacInf = Open(Of frmRacInf)(frmMain.enumWindows.RacInf)
        info.txtRacName1.Text = "Para Cup"
        CloseScreen()

        Assert.Equal("Para Cup", Sql("SELECT txtRacName1 FROM tabRac").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub MaximalPointsAreReadBackFromTheRaceFile()
        CreateRace()
        Settings().dblPtsMax = 120
        clsGeneral.SaveSysPara()
        ' Zeroing the value before LoadSysPara shows that 120 comes back from the race file rather
        ' than from memory.
        Settings().dblPtsMax = 0

        clsGeneral.LoadSysPara()

        Assert.Equal(120.0, Settings().dblPtsMax)
    End Sub
End Class
