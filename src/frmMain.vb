' Acts as the application shell, showing exactly one child form at a time inside its MDI area.
' Every navigation button passes a value of the window enum to ShowWindow, which closes the
' current child and builds a new one that fills the client area. On load it shows the start view,
' then checks for a leftover race database in the startup folder. The user can either restore that
' race or delete the file. A timer keeps a clock label running.
Imports System.IO

Public Class frmMain
    ''' <summary>
    ''' Starts as a blank Form that is never shown, so the first ShowWindow call has something to
    ''' close before it assigns a real child.
    ''' </summary>
    Dim frmChild As New Form
    Dim i As Integer

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Check if there is still an open file
        ShowWindow(enumWindows.Start)
        ' A database still present at startup means the previous race was not closed. The start
        ' view is already open behind this prompt.
        If File.Exists(Application.StartupPath & "\SpoRes.accdb") Then
            If MessageBox.Show("There is a race-file still open!" & vbNewLine & "Do you want to restore this race?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
                pnlMain.Enabled = True
                clsGeneral.LoadSysPara()
                ' The restored race is marked unsaved so that it counts as having pending changes.
                My.Settings.blnRaceSaved = False
                clsGeneral.MainStatusInfo("Race restored")
                Me.Text = Application.ProductName & " - " & Application.ProductVersion & " - " & My.Settings.strFileName
            Else : File.Delete(Application.StartupPath & "\SpoRes.accdb")
                Me.Text = Application.ProductName & " - " & Application.ProductVersion
            End If
        End If
        ' 100 ms matches the tenths digit in the clock format, giving labels such as 14.05.09.3.
        timMain.Interval = 100
        timMain.Start()
    End Sub

    Private Sub timMain_Tick(sender As Object, e As EventArgs) Handles timMain.Tick
        lblTime.Text = Format(Now, "HH.mm.ss.f")
    End Sub

    Private Sub btnMainMenu_Click(sender As Object, e As EventArgs) Handles btnMainMenu.Click
        ShowWindow(enumWindows.Start)
    End Sub

    Private Sub btnPrgSet_Click(sender As Object, e As EventArgs) Handles btnPrgSet.Click
        ShowWindow(enumWindows.ProgSet)
    End Sub

    Private Sub btnRacInf_Click(sender As Object, e As EventArgs) Handles btnRacInf.Click
        ShowWindow(enumWindows.RacInf)
    End Sub

    Private Sub btnRuns_Click(sender As Object, e As EventArgs) Handles btnRuns.Click
        ShowWindow(enumWindows.Runs)
    End Sub

    Private Sub btnComp_Click(sender As Object, e As EventArgs) Handles btnComp.Click
        ShowWindow(enumWindows.Competitors)
    End Sub

    Private Sub btnBIBs_Click(sender As Object, e As EventArgs) Handles btnBIBs.Click
        ShowWindow(enumWindows.BIBs)
    End Sub

    Private Sub btnTiming_Click(sender As Object, e As EventArgs) Handles btnTiming.Click
        ShowWindow(enumWindows.Timing)
    End Sub
    Private Sub btnHandTimes_Click(sender As Object, e As EventArgs) Handles btnHandTimes.Click
        ShowWindow(enumWindows.HandTimes)
    End Sub

    Private Sub btnCalculation_Click(sender As Object, e As EventArgs) Handles btnCalculation.Click
        ShowWindow(enumWindows.Calculation)
    End Sub

    Private Sub btnEntryList_Click(sender As Object, e As EventArgs) Handles btnEntryList.Click
        ShowWindow(enumWindows.EntryList)
    End Sub

    Private Sub btnStartList_Click(sender As Object, e As EventArgs) Handles btnStartList.Click
        ShowWindow(enumWindows.StartList)
    End Sub

    Private Sub btnResultList_Click(sender As Object, e As EventArgs) Handles btnResultList.Click
        ShowWindow(enumWindows.ResultList)
    End Sub

    Private Sub btnExport_Click(sender As Object, e As EventArgs) Handles btnExport.Click
        ShowWindow(enumWindows.Export)
    End Sub

    Public Enum enumWindows
        Start
        ProgSet
        RacInf
        Runs
        Competitors
        BIBs
        Timing
        HandTimes
        Calculation
        EntryList
        StartList
        ResultList
        Export
    End Enum

    Public Sub ShowWindow(ByVal Child As enumWindows)
        ' Close on a non-modal form disposes it, so each switch builds a fresh form and the old
        ' form's state lasts only if its own closing code keeps it.
        If Not frmChild Is Nothing Then frmChild.Close()
        ' Each enum member needs a Case here. A missing one would leave frmChild pointing at the
        ' form that was just closed.
        Select Case Child
            Case enumWindows.Start : frmChild = New frmStart
            Case enumWindows.ProgSet : frmChild = New frmProgSet
            Case enumWindows.RacInf : frmChild = New frmRacInf
            Case enumWindows.Runs : frmChild = New frmRuns
            Case enumWindows.Competitors : frmChild = New frmComp
            Case enumWindows.BIBs : frmChild = New frmBIBs
            Case enumWindows.Timing : frmChild = New frmTiming
            Case enumWindows.HandTimes : frmChild = New frmHandTimes
            Case enumWindows.Calculation : frmChild = New frmCalculation
            Case enumWindows.EntryList : frmChild = New frmEntryList
            Case enumWindows.StartList : frmChild = New frmStartList
            Case enumWindows.ResultList : frmChild = New frmResultList
            Case enumWindows.Export : frmChild = New frmExport
        End Select
        ' Making the child borderless, non-minimizable and docked to fill the area makes it look
        ' like a page of the main window rather than a separate window.
        With frmChild
            .MdiParent = Me
            .FormBorderStyle = Windows.Forms.FormBorderStyle.None
            .MinimizeBox = False
            .WindowState = Windows.Forms.FormWindowState.Normal
            .Dock = DockStyle.Fill
            .Show()
        End With
    End Sub


    Private Sub lblPort1_DoubleClick(sender As Object, e As EventArgs) Handles lblPort1.DoubleClick

    End Sub

    Private Sub lblPort2_DoubleClick(sender As Object, e As EventArgs) Handles lblPort2.DoubleClick

    End Sub


End Class
