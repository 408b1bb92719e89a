Imports SpoResPAR

''' <summary>
''' Checks that the settings and runs screens write their values to the program settings and to the
''' race file on close. It also checks that system parameters read back whole and that a missing
''' parameter or race value comes back empty.
''' </summary>
Public Class SettingsTests
    <Fact>
    Public Sub ProgramSettingsAreKeptWhenTheScreenCloses()
        CreateRace()
        Dim screen As frmProgSet = Open(Of frmProgSet)(frmMain.enumWindows.ProgSet)
        Assert.Same(Settings(), screen.pgdSettings.SelectedObject)
        Settings().strCom1 = "/dev/ttyS1"
        Settings().intTopBorder = 15
        CloseScreen()

        ' Reload drops the in-memory values, so the assertion reads what was saved. intTopBorder
        ' is also expected among the race's system parameters as the text '15'.
        Settings().Reload()
        Assert.Equal("/dev/ttyS1", Settings().strCom1)
        Assert.Equal("15", Database.getSysPara("intTopBorder"))
    End Sub

    <Fact>
    Public Sub RunsScreenKeepsTheSecondRunAndTheRunInformation()
        CreateRace()
        Dim screen As frmRuns = Open(Of frmRuns)(frmMain.enumWindows.Runs)
        Assert.Equal(3, screen.dgvRuns.Rows.Count)
        screen.chkRun2.Checked = True
        ' Row index 1 of the bound table is the second of the three runs, saved as RunID 2.
        CType(screen.dgvRuns.DataSource, DataTable).Rows(1)("txtCourseSetter") = "Hans Muster"
        CloseScreen()

        Assert.True(Settings().blnRun2)
        Assert.Equal("True", Database.getSysPara("blnRun2"))
        Assert.Equal("Hans Muster", Sql("SELECT txtCourseSetter FROM tabRns WHERE RunID = 2").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub SystemParametersAreReadBackWholeAndAMissingOneIsEmpty()
        CreateRace()
        Settings().dblPenCalculationM = 12.5
        clsGeneral.SaveSysPara()
        Settings().dblPenCalculationM = 0

        clsGeneral.LoadSysPara()

        Assert.Equal(12.5, Settings().dblPenCalculationM)
        Assert.Equal("", Database.getSysPara("strNoSuchParameter"))
        Assert.Equal("", Database.getRaceData("txtLstName", "tabCom", "CompID", "999"))
    End Sub
End Class
