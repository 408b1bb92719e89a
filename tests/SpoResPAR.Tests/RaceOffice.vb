Imports System.IO
Imports SpoResPAR

''' <summary>
''' The program as a user starts it: the default frmMain, shown with no working copy left over,
''' so no question comes up. Every test runs on the default instance, one after another.
''' </summary>
Friend Module RaceOffice
    Public ReadOnly Property ProgramFolder As String = Windows.Forms.Application.StartupPath
    Public ReadOnly Property WorkingCopy As String = Path.Combine(ProgramFolder, "SpoRes.accdb")

    Public Function Settings() As Global.SpoResPAR.My.MySettings
        Return Global.SpoResPAR.My.MySettings.Default
    End Function

    Public Function MainForm() As frmMain
        Dim main As frmMain = Global.SpoResPAR.My.MyProject.Forms.frmMain
        If Not main.Visible Then
            If File.Exists(WorkingCopy) Then File.Delete(WorkingCopy)
            main.Show()
            Windows.Forms.Application.DoEvents()
        End If
        Return main
    End Function

    ''' <summary>Shows a screen through the navigation, as its button does, and returns it.</summary>
    Public Function Open(Of T As Form)(window As frmMain.enumWindows) As T
        MainForm().ShowWindow(window)
        Windows.Forms.Application.DoEvents()
        Return MainForm().MdiChildren.OfType(Of T)().Single(Function(f) Not f.IsDisposed)
    End Function

    ''' <summary>Closes the screen shown, as going back to the start screen does.</summary>
    Public Sub CloseScreen()
        Open(Of frmStart)(frmMain.enumWindows.Start)
    End Sub

    ''' <summary>Race &gt; Create from the start screen, on a copy of the empty race file.</summary>
    Public Sub CreateRace(Optional discipline As String = "GS")
        Settings().blnRaceSaved = True
        Open(Of frmStart)(frmMain.enumWindows.Start).mnuCreate.PerformClick()
        Settings().strDisc = discipline
    End Sub

    ''' <summary>A competitor on the start list of run 1, BIB and start number alike.</summary>
    Public Sub AddCompetitor(bib As Integer, lastName As String, sex As String, cla As String, cat As String, factor As Double, Optional points As Double = 0)
        Execute("INSERT INTO tabCom (numBIB, numR1N, txtLstName, txtFstName, txtSex, txtNat, txtCla, txtCat, numFact, numPtsAct, " &
                "txtStatus1, txtStatus2, txtStatus3, txtStatusT, numR1Sort, numR2Sort, numR3Sort) " &
                "VALUES (?, ?, ?, 'Test', ?, 'SUI', ?, ?, ?, ?, 'PRE1', 'PRE2', 'PRE3', 'PRE', 0, 0, 0)",
                bib, bib, lastName, sex, cla, cat, factor, points)
    End Sub

    ''' <summary>The IPC import list as Import leaves it in Data\ImpComp.xml, an athlete a row.</summary>
    Public Sub WriteImportList(ParamArray athletes()() As String)
        Dim list As New DataTable("Import")
        For Each column As String In {"IPC-Code", "Last-Name", "First-Name", "NPC", "Gender", "Birthday", "Class", "Points", "Event", "Guide", "License"}
            list.Columns.Add(column, GetType(String))
        Next
        For Each athlete As String() In athletes
            list.Rows.Add(athlete)
        Next
        list.WriteXml(Path.Combine(ProgramFolder, "Data", "ImpComp.xml"), XmlWriteMode.WriteSchema)
    End Sub

    ''' <summary>A statement on the working copy, its values bound to the "?" in order.</summary>
    Public Function Execute(statement As String, ParamArray values() As Object) As Integer
        Dim cmd As Object = Database.getConn().CreateCommand()
        cmd.CommandText = statement
        For i As Integer = 0 To values.Length - 1
            cmd.Parameters.AddWithValue("@p" & i, values(i))
        Next
        Execute = cmd.ExecuteNonQuery()
        cmd.Connection.Close()
    End Function

    Public Function Sql(statement As String) As DataTable
        Return Database.getDatas(statement, Database.getConn())
    End Function

    Public Function Competitor(bib As Integer) As DataRow
        Return Sql("SELECT * FROM tabCom WHERE numBIB = " & bib).Rows(0)
    End Function

    ''' <summary>Lets the message loop run what was posted to it, such as BeginInvoke.</summary>
    Public Sub Pump(Optional until As Func(Of Boolean) = Nothing)
        Dim deadline As Date = Now.AddSeconds(10)
        Do
            Windows.Forms.Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop While until IsNot Nothing AndAlso Not until() AndAlso Now < deadline
        Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>Calls one of the form's own private handlers, as its control would.</summary>
    Public Sub Raise(target As Object, handler As String, ParamArray args() As Object)
        target.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, args)
    End Sub
End Module
