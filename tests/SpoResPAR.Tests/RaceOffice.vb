Imports System.IO
Imports SpoResPAR

''' <summary>
''' The program as a user starts it: the default frmMain, shown with no working copy left over,
''' so no question comes up. Every test runs on the default instance, one after another.
''' </summary>
Public Module RaceOffice
    Public ReadOnly Property WorkingCopy As String = Path.Combine(Windows.Forms.Application.StartupPath, "SpoRes.accdb")

    Public Function MainForm() As frmMain
        Dim main As frmMain = Global.SpoResPAR.My.MyProject.Forms.frmMain
        If Not main.Visible Then
            If File.Exists(WorkingCopy) Then File.Delete(WorkingCopy)
            main.Show()
            Windows.Forms.Application.DoEvents()
        End If
        Return main
    End Function

    Public Function Child(Of T As Form)() As T
        Return MainForm().MdiChildren.OfType(Of T)().Single()
    End Function

    ''' <summary>Race &gt; Create from the start screen, on a copy of the empty race file.</summary>
    Public Sub CreateRace()
        Global.SpoResPAR.My.MySettings.Default.blnRaceSaved = True
        MainForm().ShowWindow(frmMain.enumWindows.Start)
        Child(Of frmStart)().mnuCreate.PerformClick()
    End Sub

    ''' <summary>A plain SQL statement on the working copy, for arranging and checking data.</summary>
    Public Function Sql(statement As String) As DataTable
        Return Database.getDatas(statement, Database.getConn())
    End Function
End Module
