Imports SpoResPAR

''' <summary>
''' Checks the print previews of the result, entry and start lists. Each test seeds a race with
''' three competitors, opens the list screen through the main navigation and clicks a print button.
''' It then searches the preview text for names, judging their order by position. The tests rely on
''' the statuses, ranks and course setter that ArrangeFinishedRun writes, so it runs first.
''' </summary>
Public Class ListTests
    Private Sub ArrangeFinishedRun()
        CreateRace()
        AddCompetitor(1, "SECOND", "W", "LW2", "2ST", 1.0)
        AddCompetitor(2, "WINNER", "W", "LW4", "2ST", 1.0)
        AddCompetitor(3, "WAITING", "M", "LW4", "2ST", 1.0)
        ' Only bibs 1 and 2 finish, and their rank order and time order disagree. Ranks of 3 − bib
        ' put WINNER (bib 2) first and SECOND second. Raw times of 60 + bib give SECOND 61 s and
        ' WINNER 62 s. WAITING has no finish and is expected to stay off the result list.
        Execute("UPDATE tabCom SET txtStatus1 = 'OK1', numR1Sort = 1, numT1R = 3 - numBIB, numR1FTr = 60 + numBIB WHERE numBIB < 3")
        Execute("UPDATE tabRns SET txtCourseSetter = ? WHERE RunID = 1", "Hans Muster")
    End Sub

    <Fact>
    Public Sub ResultListPreviewShowsThePageVariablesAndTheRanking()
        ArrangeFinishedRun()
        Dim list As frmResultList = Open(Of frmResultList)(frmMain.enumWindows.ResultList)

        list.btnRL1RunWM.PerformClick()
        Dim preview As String = list.llpcPrintResultList.Text

        Assert.Contains("SpoRes.Discipline = GS", preview)
        Assert.Contains("SpoRes.Run1.txtCourseSetter = Hans Muster", preview)
        Assert.True(preview.IndexOf("WINNER Test") < preview.IndexOf("SECOND Test"))
        Assert.DoesNotContain("WAITING", preview)

        ' The real-time list follows times, so SECOND (61 s) is expected before WINNER (62 s).
        list.btnRLRealTime1.PerformClick()
        Assert.True(list.llpcPrintResultList.Text.IndexOf("SECOND Test") < list.llpcPrintResultList.Text.IndexOf("WINNER Test"))
        CloseScreen()
    End Sub

    <Fact>
    Public Sub EntryListPrintsEveryCompetitorWomenFirst()
        ArrangeFinishedRun()
        Dim list As frmEntryList = Open(Of frmEntryList)(frmMain.enumWindows.EntryList)

        list.btnEntryList.PerformClick()
        Dim preview As String = list.llpcPrintEntryList.Text

        Assert.Contains("SpoRes.Race.txtDiscID", preview)
        Assert.True(preview.IndexOf("SECOND Test") < preview.IndexOf("WINNER Test"))
        Assert.True(preview.IndexOf("WINNER Test") < preview.IndexOf("WAITING Test"))
        CloseScreen()
    End Sub

    <Fact>
    Public Sub StartListPrintsTheStartOrderOfTheRun()
        ArrangeFinishedRun()
        Execute("UPDATE tabCom SET numR1N = 4 - numBIB WHERE numBIB > 1")
        Execute("UPDATE tabCom SET numR1N = NULL WHERE numBIB = 1")
        Dim list As frmStartList = Open(Of frmStartList)(frmMain.enumWindows.StartList)

        list.btnStartList.PerformClick()
        Dim preview As String = list.llpcPrintStartList.Text

        Assert.True(preview.IndexOf("WAITING Test") < preview.IndexOf("WINNER Test"))
        Assert.DoesNotContain("SECOND", preview)
        CloseScreen()
    End Sub
End Class
