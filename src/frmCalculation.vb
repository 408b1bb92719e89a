' Computes race points, cup points and a penalty for one gender of the competitors in tabCom, and
' shows the results in grids. FormInitialize fills four views: the competitors classified in the
' current run, and the same for each of the categories 1VI, 2ST and 3SI. Each view is filtered to
' the current run (run 3 if blnRun3, else run 2 if blnRun2, else run 1) and sorted so that row 0
' is the reference row. The calculation methods write into these views by index and push changes
' back through adapters whose commands are built at the end of FormInitialize. The penalty
' calculation reads the numPCR ranks and numPtsRace points that CalcRacePts writes, so race points
' for the same run must come first. Inputs and results live in My.Settings and are saved through
' clsGeneral.SaveSysPara.
Imports System.Data.OleDb
Public Class frmCalculation

    Private bs As BindingSource
    ''' <summary>
    ''' Shared by all four grid sources under the names tabRacePts, tabCupPtsVI, tabCupPtsST and
    ''' tabCupPtsSI. FormInitialize clears it before refilling, so a gender switch replaces the
    ''' tables instead of adding the new rows to the old ones.
    ''' </summary>
    Private ds As DataSet = New DataSet
    ''' <summary>
    ''' Race-point set: the adapter reads every competitor of the chosen gender into dtRacePts.
    ''' dvRacePts narrows them to those classified in the current run, sorted by that run's time.
    ''' CalcRacePts walks dvRacePts by index, then writes dtRacePts back through daRacePts.
    ''' </summary>
    Private daRacePts As OleDbDataAdapter
    Private dtRacePts As DataTable
    Private dvRacePts As DataView

    ''' <summary>
    ''' One adapter, table and view per category code 1VI, 2ST and 3SI, each built like the
    ''' race-point set. CalcCupPts scores each category on its own, so the ranks and the reference
    ''' time are taken within the category.
    ''' </summary>
    Private daCupPtsVI As OleDbDataAdapter
    Private dtCupPtsVI As DataTable
    Private dvCupPtsVI As DataView
    Private daCupPtsST As OleDbDataAdapter
    Private dtCupPtsST As DataTable
    Private dvCupPtsST As DataView
    Private daCupPtsSI As OleDbDataAdapter
    Private dtCupPtsSI As DataTable
    Private dvCupPtsSI As DataView

    ''' <summary>
    ''' Appends the discipline from settings to the title once per load, then builds the grids.
    ''' </summary>
    Private Sub frmCalculation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblTitel.Text = lblTitel.Text & "   " & My.Settings.strDisc
        FormInitialize()
    End Sub

    ''' <summary>
    ''' Rebuilds all four grids for the gender checked in rbtRW or rbtRM and the run chosen by
    ''' settings, then sets up the adapters' write commands. It runs on load and after every gender
    ''' click, so changes to filters or columns here affect both.
    ''' </summary>
    Private Sub FormInitialize()
        ' Takes a connection from Database.getConn into the shared Database.objConnRAC; it is
        ' closed once all four fills are done.
        Database.objConnRAC = Database.getConn()

        'Datadapter ausleeren
        ds.Tables.Clear()

        ' Only these two buttons are read here; the cup-side buttons are kept in step by the click
        ' handlers, and if neither is checked the adapters are not reassigned. The race query adds
        ' numPCR and numPtsRace, the cup queries add txtCla, txtCat and numPtsCup. Each query
        ' builds Name from last and first name in SQL.
        If rbtRW.Checked = True Then
            daRacePts = New OleDb.OleDbDataAdapter("SELECT CompID, numBIB, [txtLstName] & ' ' & [txtFstName] As Name, txtNat, txtStatus1, txtStatus2, txtStatus3, txtStatusT, numT1T, txtT1T, numT1R, numT2T, txtT2T, numT2R, numT3T, txtT3T, numT3R, numPCR, numPtsRace From tabCom WHERE txtSex = 'W'", Database.objConnRAC)
            daCupPtsVI = New OleDb.OleDbDataAdapter("SELECT CompID, numBIB, [txtLstName] & ' ' & [txtFstName] As Name, txtNat, txtCla, txtCat, txtStatus1, txtStatus2, txtStatus3, txtStatusT, numT1T, txtT1T, numT1R, numT2T, txtT2T, numT2R, numT3T, txtT3T, numT3R, numPtsCup From tabCom WHERE txtSex = 'W' AND txtCat = '1VI'", Database.objConnRAC)
            daCupPtsST = New OleDb.OleDbDataAdapter("SELECT CompID, numBIB, [txtLstName] & ' ' & [txtFstName] As Name, txtNat, txtCla, txtCat, txtStatus1, txtStatus2, txtStatus3, txtStatusT, numT1T, txtT1T, numT1R, numT2T, txtT2T, numT2R, numT3T, txtT3T, numT3R, numPtsCup From tabCom WHERE txtSex = 'W' AND txtCat = '2ST'", Database.objConnRAC)
            daCupPtsSI = New OleDb.OleDbDataAdapter("SELECT CompID, numBIB, [txtLstName] & ' ' & [txtFstName] As Name, txtNat, txtCla, txtCat, txtStatus1, txtStatus2, txtStatus3, txtStatusT, numT1T, txtT1T, numT1R, numT2T, txtT2T, numT2R, numT3T, txtT3T, numT3R, numPtsCup From tabCom WHERE txtSex = 'W' AND txtCat = '3SI'", Database.objConnRAC)
        ElseIf rbtRM.Checked = True Then
            daRacePts = New OleDb.OleDbDataAdapter("SELECT CompID, numBIB, [txtLstName] & ' ' & [txtFstName] As Name, txtNat, txtStatus1, txtStatus2, txtStatus3, txtStatusT, numT1T, txtT1T, numT1R, numT2T, txtT2T, numT2R, numT3T, txtT3T, numT3R, numPCR, numPtsRace From tabCom WHERE txtSex = 'M'", Database.objConnRAC)
            daCupPtsVI = New OleDb.OleDbDataAdapter("SELECT CompID, numBIB, [txtLstName] & ' ' & [txtFstName] As Name, txtNat, txtCla, txtCat, txtStatus1, txtStatus2, txtStatus3, txtStatusT, numT1T, txtT1T, numT1R, numT2T, txtT2T, numT2R, numT3T, txtT3T, numT3R, numPtsCup From tabCom WHERE txtSex = 'M' AND txtCat = '1VI'", Database.objConnRAC)
            daCupPtsST = New OleDb.OleDbDataAdapter("SELECT CompID, numBIB, [txtLstName] & ' ' & [txtFstName] As Name, txtNat, txtCla, txtCat, txtStatus1, txtStatus2, txtStatus3, txtStatusT, numT1T, txtT1T, numT1R, numT2T, txtT2T, numT2R, numT3T, txtT3T, numT3R, numPtsCup From tabCom WHERE txtSex = 'M' AND txtCat = '2ST'", Database.objConnRAC)
            daCupPtsSI = New OleDb.OleDbDataAdapter("SELECT CompID, numBIB, [txtLstName] & ' ' & [txtFstName] As Name, txtNat, txtCla, txtCat, txtStatus1, txtStatus2, txtStatus3, txtStatusT, numT1T, txtT1T, numT1R, numT2T, txtT2T, numT2R, numT3T, txtT3T, numT3R, numPtsCup From tabCom WHERE txtSex = 'M' AND txtCat = '3SI'", Database.objConnRAC)
        End If

        daRacePts.Fill(ds, "tabRacePts")
        dtRacePts = ds.Tables("tabRacePts")
        dvRacePts = New DataView(dtRacePts)
        With dgvRacePoints
            .EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            .ColumnHeadersHeight = 25
            .DataSource = dvRacePts

            'Unsichtbar schalten
            For i As Integer = 0 To 17
                ' The race query yields 19 columns, so indexes 0 to 17 hide every column except
                ' the last one, numPtsRace, which is shown below anyway.
                .Columns(i).Visible = False
            Next i

            'Sichtbarschalten
            .Columns("numBIB").Visible = True
            .Columns("numBIB").HeaderText = "BIB"
            .Columns("numBIB").Width = 50
            .Columns("numBIB").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("numBIB").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' Name is read-only, as are NPC and race points below. BIB and rank carry no such
            ' setting and stay editable via EditOnKeystrokeOrF2.
            .Columns("Name").Visible = True
            .Columns("Name").HeaderText = "Name"
            .Columns("Name").Width = 200
            .Columns("Name").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Name").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Name").ReadOnly = True

            .Columns("txtNat").Visible = True
            .Columns("txtNat").HeaderText = "NPC"
            .Columns("txtNat").Width = 50
            .Columns("txtNat").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("txtNat").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("txtNat").ReadOnly = True

            .Columns("numPtsRace").Visible = True
            .Columns("numPtsRace").HeaderText = "Race-Points"
            .Columns("numPtsRace").Width = 100
            ' Race points show two decimals with digit grouping, e.g. 1234.5 as 1,234.50 in an
            ' English culture.
            .Columns("numPtsRace").DefaultCellStyle.Format = "#,##0.00"
            .Columns("numPtsRace").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("numPtsRace").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("numPtsRace").ReadOnly = True

            .Columns("numPCR").Visible = True
            .Columns("numPCR").HeaderText = "Rank"
            .Columns("numPCR").Width = 50
            .Columns("numPCR").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("numPCR").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' Moves the rank to the front of the grid without changing its index in Columns.
            .Columns("numPCR").DisplayIndex = 0

            'RowFilter
            If My.Settings.blnRun3 = True Then
                ' Only rows with status OK3 stay visible, sorted ascending by the numeric run
                ' time. CalcRacePts takes row 0 as the fastest time, so this sort is its
                ' precondition.
                dvRacePts.RowFilter = "txtStatus3 = 'OK3'"
                dvRacePts.Sort = "numT3T"

                ' With no classified rows, all three calculation buttons are disabled, since the
                ' calculations read row 0 of a view. Only the count of the race view decides this,
                ' not the counts of the category views.
                If dvRacePts.Count = 0 Then
                    btnRacePointsCalculation.Text = "No results for run 3 !"
                    btnRacePointsCalculation.Enabled = False
                    btnPenaltyCalculation.Text = "No results for run 3 !"
                    btnPenaltyCalculation.Enabled = False
                    btnCupPointsCalculation.Text = "No results for run 3 !"
                    btnCupPointsCalculation.Enabled = False
                Else
                    btnRacePointsCalculation.Text = "Race-Point Calculation"
                    btnRacePointsCalculation.Enabled = True
                    btnPenaltyCalculation.Text = "Penalty Calculation"
                    btnPenaltyCalculation.Enabled = True
                    btnCupPointsCalculation.Text = "Cup-Point Calculation"
                    btnCupPointsCalculation.Enabled = True
                End If

                ' Only the current run's time text is shown, under the header Time. The numeric
                ' numT3T stays hidden but still drives the sort.
                .Columns("txtT3T").Visible = True
                .Columns("txtT3T").HeaderText = "Time"
                .Columns("txtT3T").Width = 100
                .Columns("txtT3T").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("txtT3T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ElseIf My.Settings.blnRun2 = True Then
                ' Same as run 3, but with the run-2 status and time. The branches are ordered so
                ' that the highest flagged run wins, the same order the buttons use.
                dvRacePts.RowFilter = "txtStatus2 = 'OK2'"
                dvRacePts.Sort = "numT2T"

                If dvRacePts.Count = 0 Then
                    btnRacePointsCalculation.Text = "No results for run 2 !"
                    btnRacePointsCalculation.Enabled = False
                    btnPenaltyCalculation.Text = "No results for run 2 !"
                    btnPenaltyCalculation.Enabled = False
                    btnCupPointsCalculation.Text = "No results for run 2 !"
                    btnCupPointsCalculation.Enabled = False
                Else
                    btnRacePointsCalculation.Text = "Race-Point Calculation"
                    btnRacePointsCalculation.Enabled = True
                    btnPenaltyCalculation.Text = "Penalty Calculation"
                    btnPenaltyCalculation.Enabled = True
                    btnCupPointsCalculation.Text = "Cup-Point Calculation"
                    btnCupPointsCalculation.Enabled = True
                End If

                .Columns("txtT2T").Visible = True
                .Columns("txtT2T").HeaderText = "Time"
                .Columns("txtT2T").Width = 100
                .Columns("txtT2T").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("txtT2T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Else
                dvRacePts.RowFilter = "txtStatus1 = 'OK1'"
                dvRacePts.Sort = "numT1T"

                If dvRacePts.Count = 0 Then
                    btnRacePointsCalculation.Text = "No results for run 1 !"
                    btnRacePointsCalculation.Enabled = False
                    btnPenaltyCalculation.Text = "No results for run 1 !"
                    btnPenaltyCalculation.Enabled = False
                    btnCupPointsCalculation.Text = "No results for run 1 !"
                    btnCupPointsCalculation.Enabled = False
                Else
                    btnRacePointsCalculation.Text = "Race-Point Calculation"
                    btnRacePointsCalculation.Enabled = True
                    btnPenaltyCalculation.Text = "Penalty Calculation"
                    btnPenaltyCalculation.Enabled = True
                    btnCupPointsCalculation.Text = "Cup-Point Calculation"
                    btnCupPointsCalculation.Enabled = True
                End If

                .Columns("txtT1T").Visible = True
                .Columns("txtT1T").HeaderText = "Time"
                .Columns("txtT1T").Width = 50
                .Columns("txtT1T").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("txtT1T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If

            'Alternating-color
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightBlue

            .AllowUserToAddRows = False
        End With


        ' The three category grids repeat the race-grid setup, each with its own view. The cup
        ' query has 20 columns, so this loop hides every one before the chosen ones are shown.
        daCupPtsVI.Fill(ds, "tabCupPtsVI")
        dtCupPtsVI = ds.Tables("tabCupPtsVI")
        dvCupPtsVI = New DataView(dtCupPtsVI)
        With dgvCupPtsVI
            .EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            .ColumnHeadersHeight = 25
            .DataSource = dvCupPtsVI

            'Unsichtbar schalten
            For i As Integer = 0 To 19
                .Columns(i).Visible = False
            Next i

            'Sichtbarschalten
            .Columns("numBIB").Visible = True
            .Columns("numBIB").HeaderText = "BIB"
            .Columns("numBIB").Width = 50
            .Columns("numBIB").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("numBIB").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("numBIB").ReadOnly = True

            .Columns("Name").Visible = True
            .Columns("Name").HeaderText = "Name"
            .Columns("Name").Width = 200
            .Columns("Name").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Name").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Name").ReadOnly = True

            .Columns("txtNat").Visible = True
            .Columns("txtNat").HeaderText = "NPC"
            .Columns("txtNat").Width = 50
            .Columns("txtNat").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("txtNat").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("txtNat").ReadOnly = True

            .Columns("txtCla").Visible = True
            .Columns("txtCla").HeaderText = "Class"
            .Columns("txtCla").Width = 75
            .Columns("txtCla").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("txtCla").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("txtCla").ReadOnly = True

            .Columns("numPtsCup").Visible = True
            .Columns("numPtsCup").HeaderText = "Cup-Points"
            .Columns("numPtsCup").Width = 100
            .Columns("numPtsCup").DefaultCellStyle.Format = "#,##0"
            .Columns("numPtsCup").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("numPtsCup").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("numPtsCup").ReadOnly = True


            ' Runs 1 and 3 sort by time, while run 2 sorts by category and the stored run-2 rank.
            ' Each cup query already selects one category, so for run 2 the order is by rank.
            ' CalcCupPts reads its reference time from row 0, so it depends on this order.
            If My.Settings.blnRun3 = True Then
                'RowFilter
                dvCupPtsVI.RowFilter = "txtStatus3 = 'OK3'"
                dvCupPtsVI.Sort = "numT3T"


                .Columns("txtT3T").Visible = True
                .Columns("txtT3T").HeaderText = "Time"
                .Columns("txtT3T").Width = 100
                .Columns("txtT3T").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("txtT3T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("txtT3T").ReadOnly = True

                ' The rank shown is the stored run rank numT3R, not numPCR, because cup points are
                ' looked up by this rank.
                .Columns("numT3R").Visible = True
                .Columns("numT3R").HeaderText = "Rank"
                .Columns("numT3R").Width = 50
                .Columns("numT3R").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("numT3R").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("numT3R").DisplayIndex = 0
                .Columns("numT3R").ReadOnly = True
            ElseIf My.Settings.blnRun2 = True Then
                'RowFilter
                dvCupPtsVI.RowFilter = "txtStatus2 = 'OK2'"
                dvCupPtsVI.Sort = "txtCat, numT2R"

                .Columns("txtT2T").Visible = True
                .Columns("txtT2T").HeaderText = "Time"
                .Columns("txtT2T").Width = 100
                .Columns("txtT2T").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("txtT2T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("txtT2T").ReadOnly = True

                .Columns("numT2R").Visible = True
                .Columns("numT2R").HeaderText = "Rank"
                .Columns("numT2R").Width = 50
                .Columns("numT2R").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("numT2R").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("numT2R").DisplayIndex = 0
                .Columns("numT2R").ReadOnly = True
            Else
                'RowFilter
                dvCupPtsVI.RowFilter = "txtStatus1 = 'OK1'"
                dvCupPtsVI.Sort = "numT1T"

                .Columns("txtT1T").Visible = True
                .Columns("txtT1T").HeaderText = "Time"
                .Columns("txtT1T").Width = 100
                .Columns("txtT1T").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("txtT1T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("txtT1T").ReadOnly = True

                .Columns("numT1R").Visible = True
                .Columns("numT1R").HeaderText = "Rank"
                .Columns("numT1R").Width = 50
                .Columns("numT1R").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("numT1R").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("numT1R").DisplayIndex = 0
                .Columns("numT1R").ReadOnly = True
            End If
            'Alternating-color
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightBlue

            .AllowUserToAddRows = False
        End With

        ' Same filters and sorts as the VI view, so CalcCupPts treats both alike. In this grid BIB
        ' and the run columns are not set read-only.
        daCupPtsST.Fill(ds, "tabCupPtsST")
        dtCupPtsST = ds.Tables("tabCupPtsST")
        dvCupPtsST = New DataView(dtCupPtsST)
        With dgvCupPtsST
            .EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            .ColumnHeadersHeight = 25
            .DataSource = dvCupPtsST

            'Unsichtbar schalten
            For i As Integer = 0 To 19
                .Columns(i).Visible = False
            Next i

            'Sichtbarschalten
            .Columns("numBIB").Visible = True
            .Columns("numBIB").HeaderText = "BIB"
            .Columns("numBIB").Width = 50
            .Columns("numBIB").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("numBIB").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns("Name").Visible = True
            .Columns("Name").HeaderText = "Name"
            .Columns("Name").Width = 200
            .Columns("Name").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Name").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Name").ReadOnly = True


            .Columns("txtNat").Visible = True
            .Columns("txtNat").HeaderText = "NPC"
            .Columns("txtNat").Width = 50
            .Columns("txtNat").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("txtNat").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("txtNat").ReadOnly = True

            .Columns("txtCla").Visible = True
            .Columns("txtCla").HeaderText = "Class"
            .Columns("txtCla").Width = 75
            .Columns("txtCla").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("txtCla").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("txtCla").ReadOnly = True

            .Columns("numPtsCup").Visible = True
            .Columns("numPtsCup").HeaderText = "Cup-Points"
            .Columns("numPtsCup").Width = 100
            .Columns("numPtsCup").DefaultCellStyle.Format = "#,##0"
            .Columns("numPtsCup").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("numPtsCup").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("numPtsCup").ReadOnly = True

            If My.Settings.blnRun3 = True Then
                'RowFilter
                dvCupPtsST.RowFilter = "txtStatus3 = 'OK3'"
                dvCupPtsST.Sort = "numT3T"

                .Columns("txtT3T").Visible = True
                .Columns("txtT3T").HeaderText = "Time"
                .Columns("txtT3T").Width = 100
                .Columns("txtT3T").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("txtT3T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("numT3R").Visible = True
                .Columns("numT3R").HeaderText = "Rank"
                .Columns("numT3R").Width = 50
                .Columns("numT3R").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("numT3R").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("numT3R").DisplayIndex = 0
            ElseIf My.Settings.blnRun2 = True Then
                'RowFilter
                dvCupPtsST.RowFilter = "txtStatus2 = 'OK2'"
                dvCupPtsST.Sort = "txtCat, numT2R"

                .Columns("txtT2T").Visible = True
                .Columns("txtT2T").HeaderText = "Time"
                .Columns("txtT2T").Width = 100
                .Columns("txtT2T").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("txtT2T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("numT2R").Visible = True
                .Columns("numT2R").HeaderText = "Rank"
                .Columns("numT2R").Width = 50
                .Columns("numT2R").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("numT2R").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("numT2R").DisplayIndex = 0
            Else
                'RowFilter
                dvCupPtsST.RowFilter = "txtStatus1 = 'OK1'"
                dvCupPtsST.Sort = "numT1T"

                .Columns("txtT1T").Visible = True
                .Columns("txtT1T").HeaderText = "Time"
                .Columns("txtT1T").Width = 100
                .Columns("txtT1T").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("txtT1T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("numT1R").Visible = True
                .Columns("numT1R").HeaderText = "Rank"
                .Columns("numT1R").Width = 50
                .Columns("numT1R").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("numT1R").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("numT1R").DisplayIndex = 0
            End If

            'Alternating-color
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightBlue

            .AllowUserToAddRows = False
        End With

        ' Third category, built the same way as ST.
        daCupPtsSI.Fill(ds, "tabCupPtsSI")
        dtCupPtsSI = ds.Tables("tabCupPtsSI")
        dvCupPtsSI = New DataView(dtCupPtsSI)
        With dgvCupPtsSI
            .EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            .ColumnHeadersHeight = 25
            .DataSource = dvCupPtsSI

            'Unsichtbar schalten
            For i As Integer = 0 To 19
                .Columns(i).Visible = False
            Next i

            'Sichtbarschalten
            .Columns("numBIB").Visible = True
            .Columns("numBIB").HeaderText = "BIB"
            .Columns("numBIB").Width = 50
            .Columns("numBIB").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("numBIB").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns("Name").Visible = True
            .Columns("Name").HeaderText = "Name"
            .Columns("Name").Width = 200
            .Columns("Name").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Name").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Name").ReadOnly = True

            .Columns("txtNat").Visible = True
            .Columns("txtNat").HeaderText = "NPC"
            .Columns("txtNat").Width = 50
            .Columns("txtNat").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("txtNat").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("txtNat").ReadOnly = True

            .Columns("txtCla").Visible = True
            .Columns("txtCla").HeaderText = "Class"
            .Columns("txtCla").Width = 75
            .Columns("txtCla").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("txtCla").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("txtCla").ReadOnly = True

            .Columns("numPtsCup").Visible = True
            .Columns("numPtsCup").HeaderText = "Cup-Points"
            .Columns("numPtsCup").Width = 100
            .Columns("numPtsCup").DefaultCellStyle.Format = "#,##0"
            .Columns("numPtsCup").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("numPtsCup").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("numPtsCup").ReadOnly = True

            If My.Settings.blnRun3 = True Then
                'RowFilter
                dvCupPtsSI.RowFilter = "txtStatus3 = 'OK3'"
                dvCupPtsSI.Sort = "numT3T"

                .Columns("txtT3T").Visible = True
                .Columns("txtT3T").HeaderText = "Time"
                .Columns("txtT3T").Width = 100
                .Columns("txtT3T").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("txtT3T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("numT3R").Visible = True
                .Columns("numT3R").HeaderText = "Rank"
                .Columns("numT3R").Width = 50
                .Columns("numT3R").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("numT3R").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("numT3R").DisplayIndex = 0
            ElseIf My.Settings.blnRun2 = True Then
                'RowFilter
                dvCupPtsSI.RowFilter = "txtStatus2 = 'OK2'"
                dvCupPtsSI.Sort = "txtCat, numT2R"

                .Columns("txtT2T").Visible = True
                .Columns("txtT2T").HeaderText = "Time"
                .Columns("txtT2T").Width = 100
                .Columns("txtT2T").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("txtT2T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("numT2R").Visible = True
                .Columns("numT2R").HeaderText = "Rank"
                .Columns("numT2R").Width = 50
                .Columns("numT2R").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("numT2R").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("numT2R").DisplayIndex = 0
            Else
                'RowFilter
                dvCupPtsSI.RowFilter = "txtStatus1 = 'OK1'"
                dvCupPtsSI.Sort = "numT1T"

                .Columns("txtT1T").Visible = True
                .Columns("txtT1T").HeaderText = "Time"
                .Columns("txtT1T").Width = 100
                .Columns("txtT1T").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("txtT1T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                .Columns("numT1R").Visible = True
                .Columns("numT1R").HeaderText = "Rank"
                .Columns("numT1R").Width = 50
                .Columns("numT1R").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("numT1R").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .Columns("numT1R").DisplayIndex = 0
            End If

            'Alternating-color
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightBlue

            .AllowUserToAddRows = False
        End With

        ' All fills are done. The later Update calls use the same connection object.
        Database.objConnRAC.Close()

        'Penalty-Calculation
        txtPenaltyMin.Text = My.Settings.dblPenMin
        txtPenaltyMax.Text = My.Settings.dblPenMax
        txtFValue.Text = Format(My.Settings.dblFValue, "0.00")
        txtAdder.Text = Format(My.Settings.dblAdder, "0.00")
        txtZValue.Text = Format(My.Settings.dblZValue, "0.00")
        txtPointsMax.Text = Format(My.Settings.dblPtsMax, "0.00")

        'Re-initialisation of DataAdapter
        Dim cmbRacePts = New Data.OleDb.OleDbCommandBuilder(daRacePts)
        daRacePts.MissingSchemaAction = MissingSchemaAction.AddWithKey
        daRacePts.UpdateCommand = cmbRacePts.GetUpdateCommand
        daRacePts.InsertCommand = cmbRacePts.GetInsertCommand
        daRacePts.DeleteCommand = cmbRacePts.GetDeleteCommand

        Dim cmbCupPtsVI = New Data.OleDb.OleDbCommandBuilder(daCupPtsVI)
        daCupPtsVI.MissingSchemaAction = MissingSchemaAction.AddWithKey
        daCupPtsVI.UpdateCommand = cmbCupPtsVI.GetUpdateCommand
        daCupPtsVI.InsertCommand = cmbCupPtsVI.GetInsertCommand
        daCupPtsVI.DeleteCommand = cmbCupPtsVI.GetDeleteCommand

        Dim cmbCupPtsST = New Data.OleDb.OleDbCommandBuilder(daCupPtsST)
        daCupPtsST.MissingSchemaAction = MissingSchemaAction.AddWithKey
        daCupPtsST.UpdateCommand = cmbCupPtsST.GetUpdateCommand
        daCupPtsST.InsertCommand = cmbCupPtsST.GetInsertCommand
        daCupPtsST.DeleteCommand = cmbCupPtsST.GetDeleteCommand

        Dim cmbCupPtsSI = New Data.OleDb.OleDbCommandBuilder(daCupPtsSI)
        daCupPtsSI.MissingSchemaAction = MissingSchemaAction.AddWithKey
        daCupPtsSI.UpdateCommand = cmbCupPtsSI.GetUpdateCommand
        daCupPtsSI.InsertCommand = cmbCupPtsSI.GetInsertCommand
        daCupPtsSI.DeleteCommand = cmbCupPtsSI.GetDeleteCommand
    End Sub

    ''' <summary>
    ''' Switching the race gender mirrors the choice onto the cup-side button and reloads, so both
    ''' panels show the same gender.
    ''' </summary>
    Private Sub rbtRW_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtRW.Click
        rbtCW.Checked = rbtRW.Checked
        FormInitialize()
    End Sub

    Private Sub rbtRM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtRM.Click
        rbtCM.Checked = rbtRM.Checked
        FormInitialize()
    End Sub

#Region "RacePoints"
    ''' <summary>
    ''' Only an empty F-value is stopped here. The run is picked with the same precedence as
    ''' FormInitialize, so the index matches the column the view is sorted by. The result text goes
    ''' to frmMain's status label, and settings are saved afterwards.
    ''' </summary>
    Private Sub btnRacePointsCalculation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRacePointsCalculation.Click
        If txtFValue.Text = "" Then
            MessageBox.Show("Missing F-Value!", "SpoResFIS", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            If My.Settings.blnRun3 = True Then
                frmMain.lblStatusInfo.Text = CalcRacePts(3)
            ElseIf My.Settings.blnRun2 = True Then
                frmMain.lblStatusInfo.Text = CalcRacePts(2)
            Else
                frmMain.lblStatusInfo.Text = CalcRacePts(1)
            End If
            clsGeneral.SaveSysPara()
        End If
    End Sub
    ''' <summary>
    ''' Makes two passes over dvRacePts: the first clears old points and sets ranks, the second
    ''' computes points from the F-value. Each pass is written back through daRacePts. Editing
    ''' numPtsRace and numPCR does not reorder a view sorted by time, so the indexes stay valid
    ''' during the loops.
    ''' </summary>
    Private Function CalcRacePts(ByVal iRun As Integer) As String
        Dim p As Integer
        Dim t2, t1, pt As Single

        'Bestehende Punkte löschen
        For i As Integer = 0 To dvRacePts.Count - 1
            ' Ranks are given by position in the time-sorted view, and an equal time takes the
            ' rank before it, so 60.00, 61.00, 61.00, 62.00 rank 1, 2, 2, 4. Old points are
            ' cleared at the same time.
            dvRacePts(i).Item("numPtsRace") = DBNull.Value
            dvRacePts(i).Item("numPCR") = If(i > 0 AndAlso dvRacePts(i).Item("numT" & iRun & "T") = dvRacePts(i - 1).Item("numT" & iRun & "T"), dvRacePts(i - 1).Item("numPCR"), i + 1)
        Next i
        ' Saves the new ranks and the cleared points before any points are computed. If the second
        ' pass stops early, the table already holds the current ranks and no stale points.
        daRacePts.Update(dtRacePts)


        ' CInt rounds the F-value to a whole number, e.g. 1010.4 becomes 1010.
        p = CInt(txtFValue.Text)
        ' Row 0 of the time-sorted view holds the fastest time, the reference that every other
        ' time is divided by.
        t2 = dvRacePts(0).Item("numT" & iRun & "T")
        t1 = 0
        pt = 0

        For i As Integer = 0 To dvRacePts.Count - 1

            t1 = dvRacePts(i).Item("numT" & iRun & "T")
            ' pt = p * (t1 / t2 - 1), so the winner gets 0. For example, with F 1010, best 60.00
            ' and time 63.00: 1010 * 63 / 60 - 1010 = 50.50.
            pt = p * t1 / t2 - p

            dvRacePts(i).BeginEdit()
            ' The value goes through Database.fRound with 2 before it is stored in the row.
            dvRacePts(i).Item("numPtsRace") = Database.fRound(pt, 2)
            dvRacePts(i).EndEdit()
        Next i
        daRacePts.Update(dtRacePts)

        ' This text is what the button puts on the main status label.
        Return "Race-Points calculated"
    End Function
#End Region

#Region "Cup-Points"
    ''' <summary>
    ''' The cup-side gender buttons mirror onto the race-side ones, because FormInitialize reads
    ''' only rbtRW and rbtRM.
    ''' </summary>
    Private Sub rbtCW_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtCW.Click
        rbtRW.Checked = rbtCW.Checked
        FormInitialize()
    End Sub
    Private Sub rbtCM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbtCM.Click
        rbtRM.Checked = rbtCM.Checked
        FormInitialize()
    End Sub

    ''' <summary>
    ''' Uses the same run precedence as the other buttons. The message from CalcCupPts goes to
    ''' clsGeneral.MainStatusInfo, then settings are saved.
    ''' </summary>
    Private Sub btnCupPointsCalculation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCupPointsCalculation.Click

        If My.Settings.blnRun3 = True Then
            clsGeneral.MainStatusInfo(CalcCupPts(3))
        ElseIf My.Settings.blnRun2 = True Then
            clsGeneral.MainStatusInfo(CalcCupPts(2))
        Else
            clsGeneral.MainStatusInfo(CalcCupPts(1))
        End If
        clsGeneral.SaveSysPara()
    End Sub
    ''' <summary>
    ''' Scores each category view separately. One classified competitor gets 50; two get 80 and 60
    ''' in view order; three or more get scheme points by their stored run rank. An empty view is
    ''' left alone, so earlier points stay in the table. Each category is written back through its
    ''' own adapter.
    ''' </summary>
    Private Function CalcCupPts(ByVal iRun As Integer) As String

        Dim dsCupPtsTable As New DataSet
        Dim dtCupPtsTable As New DataTable
        ' The scheme is read again on every call from the Data folder under the startup path. Only
        ' its first table is used, and it needs Name and Points columns.
        dsCupPtsTable.ReadXml(Application.StartupPath & "\Data\WCPointScheme.xml")
        dtCupPtsTable = dsCupPtsTable.Tables(0)

        Dim dvCupPtsPerc As New Data.DataView(dtCupPtsTable)
        Dim fFastTime As Single = 0
        Dim fMaxTime As Single = 0
        Dim fCurTime As Single = 0
        ' Turns a percentage into a factor: 20 in the box gives 1.2, so with a reference time of
        ' 60.00 the limit is 72.00.
        Dim fMaxPerc As Single = CDbl(txtMaxPercent.Text) / 100 + 1

        ' One or two classified competitors get fixed points in view order, with neither the
        ' scheme nor the time limit applied.
        If dvCupPtsVI.Count = 1 Then
            dvCupPtsVI(0).BeginEdit()
            dvCupPtsVI(0).Item("numPtsCup") = 50
            dvCupPtsVI(0).EndEdit()

            daCupPtsVI.Update(dtCupPtsVI)

        ElseIf dvCupPtsVI.Count = 2 Then
            dvCupPtsVI(0).BeginEdit()
            dvCupPtsVI(0).Item("numPtsCup") = 80
            dvCupPtsVI(0).EndEdit()

            dvCupPtsVI(1).BeginEdit()
            dvCupPtsVI(1).Item("numPtsCup") = 60
            dvCupPtsVI(1).EndEdit()

            daCupPtsVI.Update(dtCupPtsVI)

        ElseIf dvCupPtsVI.Count > 2 Then

            ' Row 0 holds the reference time: the fastest for runs 1 and 3, and the row with the
            ' lowest run-2 rank for run 2, following FormInitialize's sort.
            fFastTime = dvCupPtsVI(0).Item("numT" & iRun & "T")
            fMaxTime = fFastTime * fMaxPerc

            For i As Integer = 0 To dvCupPtsVI.Count - 1
                ' Picks the scheme row whose Name equals this competitor's run rank; e.g. rank 3
                ' gives the filter Name = 3. Tied ranks get the same points. Row 0 of the filtered
                ' scheme is read, so every rank in the view needs a scheme row.
                dvCupPtsPerc.RowFilter = "Name = " & dvCupPtsVI(i).Item("numT" & iRun & "R")

                If chkMaxPercent.Checked = True Then
                    fCurTime = dvCupPtsVI(i).Item("numT" & iRun & "T")

                    ' A time at the limit still scores: 72.00 against a limit of 72.00 gets
                    ' points, while 72.01 has its points set to null rather than kept from an
                    ' earlier calculation.
                    If fCurTime <= fMaxTime Then
                        dvCupPtsVI(i).BeginEdit()
                        dvCupPtsVI(i).Item("numPtsCup") = dvCupPtsPerc(0).Item("Points")
                        dvCupPtsVI(i).EndEdit()
                    Else
                        dvCupPtsVI(i).BeginEdit()
                        dvCupPtsVI(i).Item("numPtsCup") = DBNull.Value
                        dvCupPtsVI(i).EndEdit()
                    End If
                Else
                    ' Without the limit, every classified competitor gets the scheme points for
                    ' their rank.
                    dvCupPtsVI(i).BeginEdit()
                    dvCupPtsVI(i).Item("numPtsCup") = dvCupPtsPerc(0).Item("Points")
                    dvCupPtsVI(i).EndEdit()
                End If
            Next i

            daCupPtsVI.Update(dtCupPtsVI)

        End If

        ' ST repeats the same steps with its own view and adapter, reusing fMaxPerc but taking its
        ' own reference time.
        If dvCupPtsST.Count = 1 Then
            dvCupPtsST(0).BeginEdit()
            dvCupPtsST(0).Item("numPtsCup") = 50
            dvCupPtsST(0).EndEdit()

            daCupPtsST.Update(dtCupPtsST)

        ElseIf dvCupPtsST.Count = 2 Then
            dvCupPtsST(0).BeginEdit()
            dvCupPtsST(0).Item("numPtsCup") = 80
            dvCupPtsST(0).EndEdit()

            dvCupPtsST(1).BeginEdit()
            dvCupPtsST(1).Item("numPtsCup") = 60
            dvCupPtsST(1).EndEdit()

            daCupPtsST.Update(dtCupPtsST)

        ElseIf dvCupPtsST.Count > 2 Then

            fFastTime = dvCupPtsST(0).Item("numT" & iRun & "T")
            fMaxTime = fFastTime * fMaxPerc

            For i As Integer = 0 To dvCupPtsST.Count - 1
                dvCupPtsPerc.RowFilter = "Name = " & dvCupPtsST(i).Item("numT" & iRun & "R")

                If chkMaxPercent.Checked = True Then
                    fCurTime = dvCupPtsST(i).Item("numT" & iRun & "T")

                    If fCurTime <= fMaxTime Then
                        dvCupPtsST(i).BeginEdit()
                        dvCupPtsST(i).Item("numPtsCup") = dvCupPtsPerc(0).Item("Points")
                        dvCupPtsST(i).EndEdit()
                    Else
                        dvCupPtsST(i).BeginEdit()
                        dvCupPtsST(i).Item("numPtsCup") = DBNull.Value
                        dvCupPtsST(i).EndEdit()
                    End If
                Else
                    dvCupPtsST(i).BeginEdit()
                    dvCupPtsST(i).Item("numPtsCup") = dvCupPtsPerc(0).Item("Points")
                    dvCupPtsST(i).EndEdit()
                End If
            Next i

            daCupPtsST.Update(dtCupPtsST)

        End If

        If dvCupPtsSI.Count = 1 Then
            dvCupPtsSI(0).BeginEdit()
            dvCupPtsSI(0).Item("numPtsCup") = 50
            dvCupPtsSI(0).EndEdit()

            daCupPtsSI.Update(dtCupPtsSI)

        ElseIf dvCupPtsSI.Count = 2 Then
            dvCupPtsSI(0).BeginEdit()
            dvCupPtsSI(0).Item("numPtsCup") = 80
            dvCupPtsSI(0).EndEdit()

            dvCupPtsSI(1).BeginEdit()
            dvCupPtsSI(1).Item("numPtsCup") = 60
            dvCupPtsSI(1).EndEdit()

            daCupPtsSI.Update(dtCupPtsSI)

        ElseIf dvCupPtsSI.Count > 2 Then

            ' As in the other categories, the limit is relative to this category's own reference
            ' row, not to the overall fastest time.
            fFastTime = dvCupPtsSI(0).Item("numT" & iRun & "T")
            fMaxTime = fFastTime * fMaxPerc

            For i As Integer = 0 To dvCupPtsSI.Count - 1
                dvCupPtsPerc.RowFilter = "Name = " & dvCupPtsSI(i).Item("numT" & iRun & "R")

                If chkMaxPercent.Checked = True Then
                    fCurTime = dvCupPtsSI(i).Item("numT" & iRun & "T")

                    If fCurTime <= fMaxTime Then
                        dvCupPtsSI(i).BeginEdit()
                        dvCupPtsSI(i).Item("numPtsCup") = dvCupPtsPerc(0).Item("Points")
                        dvCupPtsSI(i).EndEdit()
                    Else
                        dvCupPtsSI(i).BeginEdit()
                        dvCupPtsSI(i).Item("numPtsCup") = DBNull.Value
                        dvCupPtsSI(i).EndEdit()
                    End If
                Else
                    dvCupPtsSI(i).BeginEdit()
                    dvCupPtsSI(i).Item("numPtsCup") = dvCupPtsPerc(0).Item("Points")
                    dvCupPtsSI(i).EndEdit()
                End If
            Next i

            daCupPtsSI.Update(dtCupPtsSI)

        End If

        ' The label comes from the cup-side buttons; if neither is checked it stays empty and the
        ' message reads Cup-Points '' calculated.
        Dim strCalc As String = ""
        If rbtCM.Checked = True Then
            strCalc = "Men"
        ElseIf rbtCW.Checked = True Then
            strCalc = "Women"
        End If

        Return "Cup-Points '" & strCalc & "' calculated"
    End Function
#End Region

#Region "Penalty"
    ''' <summary>
    ''' Computes the penalty for the gender checked in rbtPM or rbtPW, independent of the race and
    ''' cup buttons. Small fields end early with no penalty or with the maximum. Otherwise it
    ''' collects the counted competitors, sums the best five at start, the best five at finish and
    ''' their race points, adds adder and Z-value, clamps the result between minimum and maximum,
    ''' and saves the table as XML.
    ''' </summary>
    Private Sub btnPenaltyCalculation_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPenaltyCalculation.Click

        Dim dsPenCalc As New DataSet
        Dim dtPenCalc As DataTable
        Dim daPenCalc As OleDbDataAdapter

        Dim dvPenCalc As DataView
        Dim drPenCalc As DataRow

        Dim iStatusPos As Integer
        Dim dblBest5Start As Double
        Dim dblBest5Finish As Double
        Dim dblRacePoints As Double
        Dim strSex As String = ""

        ' Same run precedence as elsewhere. The number is spliced into column names and status
        ' values, e.g. 2 gives txtStatus2 = 'OK2'.
        If My.Settings.blnRun3 = True Then
            iStatusPos = 3
        ElseIf My.Settings.blnRun2 = True Then
            iStatusPos = 2
        Else
            iStatusPos = 1
        End If

        'Gender auslesen
        If rbtPM.Checked = True Then
            strSex = "M"
        ElseIf rbtPW.Checked = True Then
            strSex = "W"
        End If

        ' Each input is checked in order, and the first one that is empty or not numeric stops the
        ' calculation. If neither gender button is checked, strSex stays empty and no branch below
        ' stores a per-gender setting, since each one tests for M or W.
        If txtPenaltyMin.Text = "" Or IsNumeric(txtPenaltyMin.Text) = False Then
            MessageBox.Show("Minimal-Penalty is missing!", "Penalty-Calculation", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        ElseIf txtPenaltyMax.Text = "" Or IsNumeric(txtPenaltyMax.Text) = False Then
            MessageBox.Show("Maximal-Penalty is missing!", "Penalty-Calculation", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        ElseIf txtAdder.Text = "" Or IsNumeric(txtAdder.Text) = False Then
            MessageBox.Show("Adder is missing!", "Penalty-Calculation", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        ElseIf txtZValue.Text = "" Or IsNumeric(txtZValue.Text) = False Then
            MessageBox.Show("Z-Value is missing!", "Penalty-Calculation", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        ElseIf txtPointsMax.Text = "" Or IsNumeric(txtPointsMax.Text) = False Then
            MessageBox.Show("Maximum-Points are missing!", "Penalty-Calculation", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Else
            ' Uses its own adapter and DataSet, apart from the grids. The ? placeholder is
            ' positional in OLE DB, so the parameter name is only a label. The connection is
            ' closed right after the fill.
            Database.objConnRAC = Database.getConn()
            'DataAdapter access to table tabComp
            daPenCalc = New OleDb.OleDbDataAdapter("SELECT txtCode, numBIB, [txtLstName] & ' ' & [txtFstName] As Name, txtSex, txtNat, numPtsAct, numPtsRace, txtStatus1, txtStatus2, txtStatus3, numPCR From tabCom WHERE txtSex = ?", Database.objConnRAC)
            daPenCalc.SelectCommand.Parameters.AddWithValue("@txtSex", strSex)
            daPenCalc.Fill(dsPenCalc, "tabComp")
            Database.objConnRAC.Close()

            'Table comes from the dataset ds
            dtPenCalc = dsPenCalc.Tables("tabComp")

            'DataView from the table (in the dataset) 
            dvPenCalc = New DataView(dtPenCalc)

            ' The startlist count covers every competitor of that gender, whatever their status.
            ' Under three, the race is flagged SL<3 and no applied penalty is set. With three or
            ' four, the maximum penalty applies and the flag is SL<5.
            If dvPenCalc.Count < 3 Then
                MessageBox.Show("There are less then 3 competitors on startlist!" & vbCrLf & vbCrLf & "This competition will not be considered for WPAS-Points purposes.", "Penalty-Calculation", MessageBoxButtons.OK, MessageBoxIcon.Error)

                If strSex = "M" Then
                    My.Settings.strPenaltyMaxM = "SL<3"
                ElseIf strSex = "W" Then
                    My.Settings.strPenaltyMaxW = "SL<3"
                End If

                dgvPenCalc.DataSource = Nothing

            ElseIf dvPenCalc.Count < 5 Then
                MessageBox.Show("There are less then 5 competitors on startlist!" & vbCrLf & vbCrLf & "Maximum Penalty will be applied.", "Penalty-Calculation", MessageBoxButtons.OK, MessageBoxIcon.Error)

                If strSex = "M" Then
                    ' The maximum is shown with two decimals, and that text is stored as the
                    ' applied penalty for this gender.
                    txtPenaltyApplied.Text = Format(CDbl(txtPenaltyMax.Text), "0.00")
                    My.Settings.dblPenApplM = txtPenaltyApplied.Text
                    My.Settings.strPenaltyMaxM = "SL<5"
                ElseIf strSex = "W" Then
                    txtPenaltyApplied.Text = Format(CDbl(txtPenaltyMax.Text), "0.00")
                    My.Settings.dblPenApplW = txtPenaltyApplied.Text
                    My.Settings.strPenaltyMaxW = "SL<5"
                End If

                dgvPenCalc.DataSource = Nothing

            Else
                ' From here only competitors classified in the current run count; e.g. six
                ' starters with four OK results end in the RL<5 branch.
                dvPenCalc.RowFilter = "txtStatus" & iStatusPos & " = 'OK" & iStatusPos & "'"

                If dvPenCalc.Count < 3 Then
                    MessageBox.Show("There are less then 3 competitors with WPAS-Points classified!" & vbCrLf & vbCrLf & "Maximum Penalty will be applied.", "Penalty-Calculation", MessageBoxButtons.OK, MessageBoxIcon.Error)

                    If strSex = "M" Then
                        txtPenaltyApplied.Text = Format(CDbl(txtPenaltyMax.Text), "0.00")
                        My.Settings.dblPenApplM = txtPenaltyApplied.Text
                        My.Settings.strPenaltyMaxM = "RL<3"
                    ElseIf strSex = "W" Then
                        txtPenaltyApplied.Text = Format(CDbl(txtPenaltyMax.Text), "0.00")
                        My.Settings.dblPenApplW = txtPenaltyApplied.Text
                        My.Settings.strPenaltyMaxW = "RL<3"
                    End If

                    dgvPenCalc.DataSource = Nothing

                Else
                    dvPenCalc.RowFilter = "txtStatus" & iStatusPos & " = 'OK" & iStatusPos & "'"
                    If dvPenCalc.Count < 5 Then
                        MessageBox.Show("There are less then 5 competitors classified!" & vbCrLf & vbCrLf & "Maximum Penalty will be applied.", "Penalty-Calculation", MessageBoxButtons.OK, MessageBoxIcon.Error)

                        If strSex = "M" Then
                            txtPenaltyApplied.Text = Format(CDbl(txtPenaltyMax.Text), "0.00")
                            My.Settings.dblPenApplM = txtPenaltyApplied.Text
                            My.Settings.strPenaltyMaxM = "RL<5"
                        ElseIf strSex = "W" Then
                            txtPenaltyApplied.Text = Format(CDbl(txtPenaltyMax.Text), "0.00")
                            My.Settings.dblPenApplW = txtPenaltyApplied.Text
                            My.Settings.strPenaltyMaxW = "RL<5"
                        End If

                        dgvPenCalc.DataSource = Nothing

                    Else
                        'New dataset and dataview
                        Dim dtCalc As New DataTable("tabCalc")
                        Dim dsCalc As New DataSet
                        Dim dvCalc As New DataView(dtCalc)

                        'Add tabCalc to the dataset dsCalc
                        dsCalc.Tables.Add(dtCalc)

                        'Add colums
                        Dim PtsColRank As DataColumn = dtCalc.Columns.Add("Rank", GetType(String))
                        Dim PtsColBIBRnd1 As DataColumn = dtCalc.Columns.Add("BIB", GetType(Integer))
                        Dim PtsColCode As DataColumn = dtCalc.Columns.Add("Code", GetType(Integer))
                        Dim PtsColName As DataColumn = dtCalc.Columns.Add("Name", GetType(String))
                        Dim PtsColNPC As DataColumn = dtCalc.Columns.Add("NPC", GetType(String))
                        Dim PtsColPtsAct As DataColumn = dtCalc.Columns.Add("PointAct", GetType(Double))
                        Dim PtsColPtsBest5 As DataColumn = dtCalc.Columns.Add("PointBest5", GetType(Double))
                        Dim PtsColPtsRace As DataColumn = dtCalc.Columns.Add("PointRace", GetType(Double))
                        Dim PtsColBest5Start As DataColumn = dtCalc.Columns.Add("Best5Start", GetType(Boolean))
                        Dim PtsColBest10Fin As DataColumn = dtCalc.Columns.Add("Best10Fin", GetType(Boolean))

                        '##########################################
                        '1st Check: Best 10 at finish
                        '##########################################

                        dvPenCalc.RowFilter = "txtSex = '" & strSex & "' AND " & _
                                              "txtStatus" & iStatusPos & " = 'OK" & iStatusPos & "' AND " & _
                                              "numPCR < 11"
                        ' numPCR comes from CalcRacePts and gives equal times the same rank, so
                        ' more than ten rows can pass the filter; e.g. two tenth places both
                        ' enter.
                        dvPenCalc.Sort = "numPCR"

                        For i As Integer = 0 To dvPenCalc.Count - 1
                            ' Each top-ten finisher gets a row marked Best10Fin, with numPCR
                            ' stored as text in Rank.
                            drPenCalc = dtCalc.Rows.Add()
                            drPenCalc("Rank") = dvPenCalc(i).Item("numPCR")
                            drPenCalc("BIB") = dvPenCalc(i).Item("numBIB")
                            drPenCalc("Code") = dvPenCalc(i).Item("txtCode")
                            drPenCalc("Name") = dvPenCalc(i).Item("Name")
                            drPenCalc("NPC") = dvPenCalc(i).Item("txtNat")

                            'Only 90% are considered
                            If txtPointsMax.Text < dvPenCalc(i).Item("numPtsAct") Then
                                drPenCalc("PointAct") = txtPointsMax.Text
                                drPenCalc("PointBest5") = txtPointsMax.Text
                            Else
                                drPenCalc("PointAct") = dvPenCalc(i).Item("numPtsAct")
                                drPenCalc("PointBest5") = dvPenCalc(i).Item("numPtsAct")
                            End If

                            ' Race points are rounded to two decimals as text, then converted back
                            ' into the Double column.
                            drPenCalc("PointRace") = Format(dvPenCalc(i).Item("numPtsRace"), "0.00")
                            drPenCalc("Best10Fin") = True
                        Next i

                        'Sort dvCalc by rank
                        dvCalc.RowFilter = "Rank = 10"
                        ' Several finishers can share rank 10. Sorting by PointAct descending and
                        ' deleting from the top keeps only the tied one with the lowest actual
                        ' points; e.g. 40, 30 and 25 leave 25.
                        dvCalc.Sort = "PointAct DESC"
                        While dvCalc.Count > 1
                            dvCalc.Delete(0)
                        End While

                        '##########################################
                        '2nd Check: Best 5 at start
                        '##########################################

                        dvPenCalc.RowFilter = "txtStatus1 <> 'DNS1' AND txtStatus1 <> 'NPS1'"
                        ' The best five at start come from every competitor of that gender who
                        ' started in run 1: lowest actual points first, and higher race points
                        ' first among equals. The sort uses the uncapped points, and indexes 0 to
                        ' 4 are read, so five such starters are needed.
                        dvPenCalc.Sort = "numPtsAct, numPtsRace DESC"

                        For g As Integer = 0 To 4
                            ' A starter already taken as a top-ten finisher is only flagged, so
                            ' nobody gets two rows in dtCalc.
                            dvCalc.RowFilter = "Code = " & dvPenCalc(g).Item("txtCode")

                            If dvCalc.Count = 0 Then
                                'Competitor is not in dtCalc
                                drPenCalc = dtCalc.Rows.Add()
                                drPenCalc("Rank") = dvPenCalc(g).Item("numPCR")
                                drPenCalc("BIB") = dvPenCalc(g).Item("numBIB")
                                drPenCalc("Code") = dvPenCalc(g).Item("txtCode")
                                drPenCalc("Name") = dvPenCalc(g).Item("Name")
                                drPenCalc("NPC") = dvPenCalc(g).Item("txtNat")

                                'Only 90% are considered
                                If txtPointsMax.Text < dvPenCalc(g).Item("numPtsAct") Then
                                    drPenCalc("PointAct") = txtPointsMax.Text
                                    drPenCalc("PointBest5") = txtPointsMax.Text
                                Else
                                    drPenCalc("PointAct") = dvPenCalc(g).Item("numPtsAct")
                                    drPenCalc("PointBest5") = dvPenCalc(g).Item("numPtsAct")
                                End If

                                drPenCalc("Best5Start") = True
                                ' A starter not classified in this run shows the run status text
                                ' in Rank instead of a place.
                                If dvPenCalc(g).Item("txtStatus" & iStatusPos) <> "OK" & iStatusPos Then
                                    drPenCalc("Rank") = dvPenCalc(g).Item("txtStatus" & iStatusPos)
                                End If

                            Else
                                'Competitor is in dtCalc
                                dvCalc(0).Item("Best5Start") = True
                            End If
                        Next g


                        'Formatting and view dtCalc in dgvPenCalc
                        With dgvPenCalc

                            ' Binding dtCalc rather than dvCalc shows every row, whatever filters
                            ' are set below.
                            .DataSource = dtCalc

                            .Columns(0).Width = 75
                            .Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            .Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                            .Columns(1).Width = 75
                            .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            .Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                            .Columns(2).Width = 100

                            .Columns(3).Width = 200

                            .Columns(4).Width = 75
                            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                            .Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

                        End With
                        'Best 5 at start
                        dvCalc.RowFilter = "Best5Start = True"
                        ' The five starters flagged above carry Best5Start, and their capped
                        ' actual points are summed; e.g. 10, 12, 15, 20 and 23 give 80.00.
                        dvCalc.Sort = "PointAct"
                        For i As Integer = 0 To 4
                            dblBest5Start = dblBest5Start + dvCalc(i).Item("PointAct")
                        Next i
                        txtBest5Start.Text = Format(dblBest5Start, "0.00")
                        If strSex = "M" Then
                            My.Settings.dblBest5StartM = dblBest5Start
                        ElseIf strSex = "W" Then
                            My.Settings.dblBest5StartW = dblBest5Start
                        End If


                        'Best 5 at finish and Race Points
                        dvCalc.RowFilter = "Best10Fin = True"
                        ' Top-ten finishers ordered by capped actual points, with higher race
                        ' points first among equals. The first five give both the
                        ' best-five-at-finish sum and the race-point sum. Five classified
                        ' competitors were required above, so at least five rows are here.
                        dvCalc.Sort = "PointAct, PointRace DESC"

                        For i As Integer = 0 To 4
                            dblBest5Finish = dblBest5Finish + dvCalc(i).Item("PointBest5")
                            dblRacePoints = dblRacePoints + dvCalc(i).Item("PointRace")
                        Next i

                        ' Rows past the first five are blanked only after both sums are taken, so
                        ' the grid and the XML show just the five counted rows. A blanked row moves
                        ' behind its equal points, so the loop runs from the end.
                        For i As Integer = dvCalc.Count - 1 To 5 Step -1
                            dvCalc(i).Item("PointBest5") = DBNull.Value
                            dvCalc(i).Item("PointRace") = DBNull.Value
                        Next i

                        txtBest5Finish.Text = Format(dblBest5Finish, "0.00")
                        If strSex = "M" Then
                            My.Settings.dblBest5FinM = dblBest5Finish
                        ElseIf strSex = "W" Then
                            My.Settings.dblBest5FinW = dblBest5Finish
                        End If

                        txtRacePoints.Text = Format(dblRacePoints, "0.00")
                        If strSex = "M" Then
                            My.Settings.dblPtsRaceM = dblRacePoints
                        ElseIf strSex = "W" Then
                            My.Settings.dblPtsRaceW = dblRacePoints
                        End If

                        ' Penalty = (best five at start + best five at finish - their race points)
                        ' / 10; e.g. (80 + 95 - 60) / 10 gives 11.50. This value is stored before
                        ' the adder and Z-value are added.
                        Dim dblPenalty As Double = ((dblBest5Start + dblBest5Finish) - dblRacePoints) / 10
                        If strSex = "M" Then
                            My.Settings.dblPenCalculationM = dblPenalty
                        ElseIf strSex = "W" Then
                            My.Settings.dblPenCalculationW = dblPenalty
                        End If

                        'Plus Adder, if imposed
                        dblPenalty = dblPenalty + txtAdder.Text

                        'Plus Z-Value
                        dblPenalty = dblPenalty + txtZValue.Text

                        ' The adder and Z-value texts were checked as numeric above and are added
                        ' as numbers; e.g. 11.50 plus adder 0 and Z-value 5 gives 16.50, which is
                        ' stored as the calculated penalty.
                        If strSex = "M" Then
                            My.Settings.dblPenCalculatedM = dblPenalty
                        ElseIf strSex = "W" Then
                            My.Settings.dblPenCalculatedW = dblPenalty
                        End If

                        txtPenaltyCalculated.Text = Format(dblPenalty, "0.00")
                        If strSex = "M" Then
                            ' The applied penalty is the calculated one clamped to the minimum and
                            ' maximum boxes. With 15 and 200, 16.50 stays 16.50, 12.00 becomes
                            ' 15.00 and 250.00 becomes 200.00. Both gender branches do the same.
                            If dblPenalty < txtPenaltyMin.Text Then
                                txtPenaltyApplied.Text = Format(CDbl(txtPenaltyMin.Text), "0.00")
                            ElseIf dblPenalty > txtPenaltyMax.Text Then
                                txtPenaltyApplied.Text = Format(CDbl(txtPenaltyMax.Text), "0.00")
                            Else
                                txtPenaltyApplied.Text = Format(dblPenalty, "0.00")
                            End If
                            My.Settings.dblPenApplM = txtPenaltyApplied.Text
                        ElseIf strSex = "W" Then
                            If dblPenalty < txtPenaltyMin.Text Then
                                txtPenaltyApplied.Text = Format(CDbl(txtPenaltyMin.Text), "0.00")
                            ElseIf dblPenalty > txtPenaltyMax.Text Then
                                txtPenaltyApplied.Text = Format(CDbl(txtPenaltyMax.Text), "0.00")
                            Else
                                txtPenaltyApplied.Text = Format(dblPenalty, "0.00")
                            End If
                            My.Settings.dblPenApplW = txtPenaltyApplied.Text
                        End If
                        ' One file per gender, e.g. PenaltyCalculationM.xml, holds dtCalc with its
                        ' schema. It includes the blanked rows but not the deleted rank-10 ties.
                        dtCalc.WriteXml(Application.StartupPath & "\Data\PenaltyCalculation" & strSex & ".xml", XmlWriteMode.WriteSchema)

                        ' Marks the penalty as calculated for this gender and resets the flag that
                        ' the short-field branches set.
                        If strSex = "M" Then
                            My.Settings.blnPenCalcM = True
                            My.Settings.strPenaltyMaxM = False
                        ElseIf strSex = "W" Then
                            My.Settings.blnPenCalcW = True
                            My.Settings.strPenaltyMaxW = False
                        End If

                    End If
                End If
            End If
            ' Every branch stores what it applied, since the export reads the penalty from the race
            ' file.
            clsGeneral.SaveSysPara()
        End If

    End Sub
#End Region

    Private Sub txtFValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFValue.Leave
        ' The F-value is stored as a whole number, the same way CalcRacePts reads it. An empty or
        ' non-numeric box leaves the setting as it is, so the button's own check answers.
        If IsNumeric(txtFValue.Text) Then My.Settings.dblFValue = CInt(txtFValue.Text)
    End Sub

    ''' <summary>
    ''' Each of these leave handlers stores its box in settings only when the box holds a number.
    ''' Empty or invalid text keeps the stored value, and the penalty button's own checks report it.
    ''' </summary>
    Private Sub txtPenaltyMin_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPenaltyMin.Leave
        If IsNumeric(txtPenaltyMin.Text) Then My.Settings.dblPenMin = txtPenaltyMin.Text
    End Sub

    Private Sub txtPenaltyMax_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPenaltyMax.Leave
        If IsNumeric(txtPenaltyMax.Text) Then My.Settings.dblPenMax = txtPenaltyMax.Text
    End Sub

    Private Sub txtAdder_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAdder.Leave
        If IsNumeric(txtAdder.Text) Then My.Settings.dblAdder = txtAdder.Text
    End Sub

    Private Sub txtZValue_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtZValue.Leave
        If IsNumeric(txtZValue.Text) Then My.Settings.dblZValue = txtZValue.Text
    End Sub

    Private Sub txtPointsMax_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtPointsMax.Leave
        If IsNumeric(txtPointsMax.Text) Then My.Settings.dblPtsMax = txtPointsMax.Text
    End Sub

    ''' <summary>
    ''' The percent box can be edited only while the limit is on. CalcCupPts reads the checkbox
    ''' itself, not the box's Enabled state.
    ''' </summary>
    Private Sub chkMaxPercent_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMaxPercent.CheckedChanged
        txtMaxPercent.Enabled = chkMaxPercent.Checked
    End Sub
End Class
