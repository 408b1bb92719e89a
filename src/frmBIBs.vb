Option Explicit On
Imports System.Data.OleDb

Imports SpoResPAR.Database
Imports SpoResPAR.clsGeneral


''' <summary>
''' Assigns start numbers per gender and category and prepares the 2nd-run start order. All edits go
''' into one DataSet table "tabCom", and daBIB writes them back.
''' </summary>
Public Class frmBIBs

    ''' <summary>
    ''' Binding source DB
    ''' </summary>
    Private bs As BindingSource

    ''' <summary>
    ''' Dataset
    ''' </summary>
    Private ds As DataSet = New DataSet

    ''' <summary>
    ''' Dataadapter
    ''' </summary>
    Dim daBIB As OleDbDataAdapter

    ''' <summary>
    ''' Usable BIB's
    ''' </summary>
    Dim iBIBs() As Integer

    ''' <summary>
    ''' First BIB
    ''' </summary>
    Dim iFstBib As Integer

    ''' <summary>
    ''' Load formular
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub frmBIBs_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        'Titelumbenennung
        lblTitel.Text = lblTitel.Text & "   " & My.Settings.strDisc

        'Verbindung
        Dim conn As OleDbConnection = getConn()

        'DataAdapter 
        Dim sSql As String = "SELECT CompID, numBIB, " _
            & "[txtLstName] & ' ' & [txtFstName] As Name, txtSex, txtCla, txtCat, numPtsAct, " _
            & "numR1N, numR2N, numR3N, " _
            & "txtStatus1, txtStatus2, txtStatus3, txtStatusT, " _
            & "numT1T, txtT1T, numT2T, txtT2T, " _
            & "numT1R, numT2R, numR1Sort, numR2Sort, numR3Sort, txtR1SToD " _
            & "From tabCom ORDER BY txtSex DESC, txtCat, numPtsAct"
        ' The adapter is kept at form level because Draw, Delete and FormClosing all write back
        ' through it.
        daBIB = New OleDbDataAdapter(sSql, conn)

        'Table füllen
        daBIB.Fill(ds, "tabCom")

        'Bind dataset
        bs = getBS(ds, "tabCom")

        'Datagrid formatieren, Filter auf dgv
        With dgvBIBs
            ' The only visible column that is not read-only is numBIB, so any cell edit in this
            ' grid is a BIB edit.
            .EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
            .ColumnHeadersHeight = 25
            .DataSource = bs

            .Columns("CompID").Visible = False
            .Columns("numBIB").HeaderText = "BIB"
            .Columns("numBIB").Width = 75
            .Columns("numBIB").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("numBIB").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("Name").HeaderText = "Name"
            .Columns("Name").Width = 200
            .Columns("Name").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Name").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Name").ReadOnly = True
            .Columns("txtSex").Visible = False
            .Columns("txtCla").HeaderText = "Class"
            .Columns("txtCla").Width = 100
            .Columns("txtCla").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("txtCla").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("txtCla").ReadOnly = True
            .Columns("txtCat").Visible = False
            .Columns("numPtsAct").HeaderText = "Points"
            .Columns("numPtsAct").Width = 100
            .Columns("numPtsAct").DefaultCellStyle.Format = "#,##0.00"
            .Columns("numPtsAct").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("numPtsAct").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("numPtsAct").ReadOnly = True
            .Columns("numR1N").Visible = False
            .Columns("numR2N").Visible = False
            .Columns("numR3N").Visible = False
            .Columns("txtStatus1").Visible = False
            .Columns("txtStatus2").Visible = False
            .Columns("txtStatus3").Visible = False
            .Columns("txtStatusT").Visible = False
            .Columns("numT1T").Visible = False
            .Columns("numT2T").Visible = False
            .Columns("txtT1T").Visible = False
            .Columns("txtT2T").Visible = False
            .Columns("numT1R").Visible = False
            .Columns("numT2R").Visible = False
            .Columns("numR1Sort").Visible = False
            .Columns("numR2Sort").Visible = False
            .Columns("numR3Sort").Visible = False
            .Columns("txtR1SToD").Visible = False
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightBlue
            ' The grid opens sorted by BIB, while the SELECT itself orders by gender, category and
            ' points.
            .Sort(.Columns("numBIB"), System.ComponentModel.ListSortDirection.Ascending)
            .AllowUserToAddRows = False
        End With

        'combobox BIB/Name
        Dim dtComp As DataTable = ds.Tables("tabCom")
        Dim dvComp As DataView = New DataView(dtComp)
        ' A non-empty txtR1SToD means timing has started for someone. Rows where it is null do not
        ' match "<> ''", so they do not count.
        dvComp.RowFilter = "txtR1SToD <> ''"
        If dvComp.Count > 0 Then
            ' Once timing has started, BIBs can no longer be changed in the grid or through the
            ' manual-entry fields.
            dgvBIBs.Columns("numBIB").ReadOnly = True
            txtBIB.Enabled = False
            txtCompID.Enabled = False
            cboName.Enabled = False
        End If
        ' The name list shows only competitors without a BIB. Because the view filters live rows,
        ' a competitor drops out of the list as soon as a BIB is assigned.
        dvComp.RowFilter = "numBIB Is NULL"
        dvComp.Sort = "Name"
        cboName.DataSource = dvComp
        cboName.DisplayMember = "Name"
        cboName.ValueMember = "CompID"

        'Verbindung lösen
        conn.Close()

        'Update-Befehle
        Dim cb As OleDbCommandBuilder = New OleDbCommandBuilder(daBIB)

        'DA-Update 
        daBIB.MissingSchemaAction = MissingSchemaAction.AddWithKey
        ' The commands are generated from the SELECT on tabCom. Rows are written back only when
        ' Update is called on daBIB.
        daBIB.UpdateCommand = cb.GetUpdateCommand
        daBIB.InsertCommand = cb.GetInsertCommand
        daBIB.DeleteCommand = cb.GetDeleteCommand

    End Sub

    ''' <summary>
    ''' Button Draw BIB's
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub btnDraw_Click(sender As Object, e As EventArgs) Handles btnDraw.Click

        'Variabeln
        Dim dtBIB As DataTable = ds.Tables("tabCom")
        Dim dvBIB As DataView
        Dim iLimit As Integer = 0
        Dim iPtsComp As Integer = 0
        Dim iPtsBest As Integer = 0

        'First BIB
        iFstBib = CInt(txtFstBIB.Text)

        'Abfrage auf Rennstart!
        dvBIB = New DataView(dtBIB)
        ' Drawing is refused once any competitor has a run-1 start time, so numbers stay fixed
        ' during timing.
        dvBIB.RowFilter = "txtR1SToD <> ''"
        If dvBIB.Count > 0 Then
            MessageBox.Show("It is not possible to change BIB's after timing has started!", _
                                Application.ProductName, _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Warning)
            Exit Sub
        End If

        'Abfrage ob es überhaupt BIB's gibt
        dvBIB.RowFilter = "numPtsAct < 999.00"
        If dvBIB.Count < iLimit Then
            MessageBox.Show("There are to less competitors with points mentioned!" & vbCrLf _
                                & "The draw-limit is to high." & vbCrLf & vbCrLf _
                                & "You can not draw the BIB's!", _
                                Application.ProductName, _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Warning)
            Exit Sub
        End If

        'BIB's vergeben

        'Arrays initialisieren
        Dim aGen() As String = {"W", "M"}
        ' The order of these arrays sets the numbering order: all W categories first, then all M,
        ' each category in array order. Rows with any other gender or category code get no BIB
        ' from the draw.
        Dim aCat() As String = {"1VI", "2ST", "3SI", "4GK", "5MB", "6DS"}

        'Wertegruppen und Kategorien auslesen
        'Von Punktgruppe auf Kategorien übergehen
        For g As Integer = 0 To 1

            For c As Integer = 0 To 5

                'Real Limit
                iLimit = CInt(txtLimit.Text)

                'Abfrage ob es überhaupt BIB's gibt
                dvBIB.RowFilter = "txtSex = '" & aGen(g) & "' AND txtCat = '" & aCat(c) & "' AND numPtsAct <= 100.00"
                ' The best group is the competitors with at most 100 points, capped at the entered
                ' limit. For example, a limit of 15 with 9 such competitors gives a limit of 9.
                If dvBIB.Count < iLimit Then iLimit = dvBIB.Count

                'Punktegruppe < 999.00
                dvBIB.RowFilter = "txtSex = '" & aGen(g) & "' " _
                                & "AND txtCat = '" & aCat(c) & "' " _
                                & "AND numPtsAct < 999.00"
                ' Ascending points put the best-ranked competitors first, so the first iLimit rows
                ' are the ones drawn.
                dvBIB.Sort = "numPtsAct"

                'Anzahl Teilnehmer dieser Kategorie ermitteln
                iPtsComp = dvBIB.Count

                If iPtsComp < iLimit Then
                    ' ReDim with n gives slots 0..n. GetRndBIB fills slots 1..n, and slot 0 stays
                    ' 0.
                    ReDim iBIBs(iPtsComp)

                    'Ablosen der BIB's
                    GetRndBIB(iFstBib, iFstBib + iPtsComp)

                Else

                    'Array an Anzahl Teilnehmer anpassen
                    ReDim iBIBs(iLimit)

                    'Ablosen der BIB's
                    GetRndBIB(iFstBib, iFstBib + iLimit)

                End If

                'Punktegruppe auslesen und BIB's vergeben
                SetBIBs(dvBIB, iPtsComp, iLimit, iFstBib, aGen(g), aCat(c))

                'Ersten BIB anpassen
                iFstBib += iPtsComp

                'Punktegruppe 999.00 Sonderbehandlung
                dvBIB.RowFilter = "txtSex = '" & aGen(g) & "' " _
                                & "AND txtCat = '" & aCat(c) & "' " _
                                & "AND numPtsAct >= 999.00"
                ' Competitors with 999 points or more form their own block after the ranked ones
                ' in the same category.
                dvBIB.Sort = "numPtsAct"
                iPtsComp = dvBIB.Count

                'Ablosen der BIB's
                ReDim iBIBs(iPtsComp)
                GetRndBIB(iFstBib, iFstBib + dvBIB.Count)

                ' The limit passed equals the count, so in random mode this whole block is drawn.
                ' In manual mode none of these rows gets a number here.
                SetBIBs(dvBIB, iPtsComp, iPtsComp, iFstBib, aGen(g), aCat(c))

                'Ersten BIB anpassen
                iFstBib += iPtsComp

            Next

        Next

        'Sortierung
        dvBIB.Sort = "txtCat, numPtsAct"

        'Update DB
        daBIB.Update(dtBIB)
        ' Mono's combo keeps showing a name that has just got its BIB; like .NET's, it shows the
        ' name at its list's position again.
        cboName.Text = Nothing
        cboName.SelectedIndex = BindingContext(cboName.DataSource).Position

    End Sub

    ''' <summary>
    ''' Set BIB's
    ''' </summary>
    ''' <param name="dvBIB">Data View BIB's</param>
    ''' <param name="iPtsComp">Number competitors</param>
    ''' <param name="iLimit">Limit</param>
    ''' <param name="iFstBib">First BIB</param>
    Private Sub SetBIBs(ByVal dvBIB As DataView, ByVal iPtsComp As Integer, _
                        ByVal iLimit As Integer, ByVal iFstBib As Integer, _
                        ByVal sGender As String, ByVal sCat As String)

        'Zuordnung BIB's
        For j As Integer = 0 To iPtsComp - 1

            'Drawn BIB's
            dvBIB(j).BeginEdit()
            ' Rows below the limit get a drawn number, but only in random mode. Rows from the
            ' limit upward always get consecutive numbers.
            If j < iLimit Then
                If rbtDrawRnd.Checked Then
                    ' The +1 offset is needed because GetRndBIB stores its numbers from index 1.
                    dvBIB(j).Item("numBIB") = iBIBs(j + 1)
                    dvBIB(j).Item("numR1N") = iBIBs(j + 1)
                    dvBIB(j).Item("txtStatus1") = "PRE1"

                End If
            Else
                ' This continues after the drawn range. With first BIB 1, limit 15 and 20 rows,
                ' rows 15 to 19 get 16 to 20.
                dvBIB(j).Item("numBIB") = iFstBib + j
                dvBIB(j).Item("numR1N") = iFstBib + j
                dvBIB(j).Item("txtStatus1") = "PRE1"
            End If
            dvBIB(j).EndEdit()

            Debug.Print("Zuordnung: " & dvBIB(j).Item("numBIB"))


        Next

    End Sub

    ''' <summary>
    ''' Get random BIB
    ''' </summary>
    ''' <param name="iFirst">First BIB</param>
    ''' <param name="iLast">Last BIB</param>
    Private Sub GetRndBIB(ByVal iFirst As Integer, ByVal iLast As Integer)

        'BIB
        Dim iBIB As Integer

        'Rndnumber
        ' One generator for every draw: new ones made within milliseconds share their seed.
        Static iRndBIB As New Random

        'Counter BIB, Rndcounter & Control
        Dim iBIBCount As Integer = 1
        ' This fills iBIBs(1..iLast-iFirst) with distinct numbers from iFirst up to iLast-1,
        ' because Random.Next excludes the upper bound. For example, (1, 16) gives a shuffle of
        ' 1..15. If both bounds are equal, nothing is drawn.
        Dim i As Integer
        Dim iControl As Boolean
        Dim iCount As Integer = iLast - iFirst

        'BIB ablosen, bis #BIB erreicht ist.
        For j As Integer = 1 To iCount

            'BIB abfragen
            iBIB = iRndBIB.Next(iFirst, iLast)

            'Abfrage ob BIB schon vorhanden ist!
            For i = 0 To iBIBCount
                ' The candidate is checked against every slot filled so far.
                If iBIBs(i) = iBIB Then
                    iControl = True
                    Exit For
                Else
                    iControl = False
                End If
            Next

            'BIB in Array speichern, falls nicht vorhanden
            If iControl = False Then
                iBIBs(j) = iBIB
                iBIBCount += 1
                Debug.Print(iBIB)
            Else
                ' Lowering the counter makes the For loop retry the same slot with a new random
                ' number.
                j -= 1
            End If

        Next

    End Sub

    ''' <summary>
    ''' Delete BIB's
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub btnDelete_Click(sender As Object, e As EventArgs) Handles btnDelete.Click

        'Variabeln
        Dim dtBIB As DataTable = ds.Tables("tabCom")
        Dim drBIB As DataRow
        Dim dvBIB As DataView = New DataView(dtBIB)

        'Abfrage auf Rennstart!
        dvBIB.RowFilter = "txtR1SToD <> ''"
        ' Deleting is refused once timing has started, for the same reason as drawing.
        If dvBIB.Count > 0 Then
            MessageBox.Show("It is not possible to delete BIB's after timing has started!", _
                                Application.ProductName, _
                                MessageBoxButtons.OK, _
                                MessageBoxIcon.Warning)
            Exit Sub
        End If

        'BIB's löschen
        For Each drBIB In dtBIB.Rows
            With drBIB
                .BeginEdit()
                ' Only the BIB, the run-1 number and the run-1 status are cleared, and the change
                ' is saved immediately.
                .Item("numBIB") = DBNull.Value
                .Item("numR1N") = DBNull.Value
                .Item("txtStatus1") = DBNull.Value
                .EndEdit()
            End With
        Next

        'Update DB
        daBIB.Update(dtBIB)

    End Sub

    ''' <summary>
    ''' Closing formular
    ''' </summary>
    ''' <param name="sender">Sender</param>
    ''' <param name="e">Event arguments</param>
    Private Sub frmBIBs_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Dim dsDB As DataSet
        Dim drowSaved() As DataRow

        ' Pending grid edits are committed first so they are included in the save. Manual BIB
        ' entries and the 2nd-run preparation are written to the database only here.
        bs.EndEdit()

        dsDB = CType(bs.DataSource, DataSet)

        drowSaved = dsDB.Tables("tabCom").Select()

        ' Update returns the number of rows actually written, which is shown in the status bar.
        Dim iSaved As Integer = daBIB.Update(drowSaved)

        'Statusbar
        frmMain.lblStatusInfo.Text = iSaved & " Dataset(s) saved!"
    End Sub

    Private Sub dgvBIBs_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvBIBs.CellEndEdit

        Dim iRow As Integer

        iRow = dgvBIBs.CurrentRow.Index
        ' The run-1 start number follows the edited BIB, and the competitor is marked PRE1 like a
        ' drawn one.
        dgvBIBs.Rows(iRow).Cells("numR1N").Value = dgvBIBs.CurrentCell.Value()
        dgvBIBs.Rows(iRow).Cells("txtStatus1").Value = "PRE1"
        ' The row takes its new place in the BIB order once the grid has moved on; Mono's grid
        ' fails when its rows move while it is moving its current cell.
        bs.RaiseListChangedEvents = False
        BeginInvoke(New MethodInvoker(Sub()
                                          bs.EndEdit()
                                          bs.RaiseListChangedEvents = True
                                          bs.ResetBindings(False)
                                          ' The name combo shows a name still without BIB, as after a draw.
                                          cboName.Text = Nothing
                                          cboName.SelectedIndex = BindingContext(cboName.DataSource).Position
                                      End Sub))

    End Sub

    Private Sub dgvBIBs_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles dgvBIBs.CellValidating

        Dim sColName As String
        Dim iRow As Integer

        ' The column is matched by its header text, so renaming the "BIB" header would disable
        ' this check.
        sColName = dgvBIBs.Columns(e.ColumnIndex).HeaderText

        iRow = dgvBIBs.CurrentRow.Index
        ' As in .NET, the row keeps a committed value to itself until its edit ends (CellEndEdit),
        ' so that the sort does not move it while Mono's grid still has its edit box open.
        CType(dgvBIBs.Rows(e.RowIndex).DataBoundItem, DataRowView).BeginEdit()

        Select Case sColName

            Case "BIB"

                Try
                    Dim iCheckNewBIB As Integer

                    ' Non-numeric input is not checked here and falls through to DataError.
                    If IsNumeric(e.FormattedValue.ToString()) = True Then
                        iCheckNewBIB = CInt(e.FormattedValue.ToString())
                        For Each dr As DataGridViewRow In dgvBIBs.Rows
                            If IsDBNull(dr.Cells("numBIB").Value) = False Then
                                ' A number already used by any other row is rejected, and the cell
                                ' stays in edit mode.
                                If dr.Cells("numBIB").Value = iCheckNewBIB And Not dr.Index = iRow Then
                                    MessageBox.Show("BIB '" & iCheckNewBIB & "' already exists!", _
                                                        "Attention", _
                                                        MessageBoxButtons.OK, _
                                                        MessageBoxIcon.Error)
                                    dgvBIBs.Rows(e.RowIndex).ErrorText = "BIB " & iCheckNewBIB & " already exists!"
                                    e.Cancel = True
                                End If
                            End If

                        Next
                    End If

                Catch ex As Exception
                    MessageBox.Show(ex.Message)
                End Try


        End Select
    End Sub

    Private Sub dgvBIBs_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles dgvBIBs.DataError

        ' This is raised when the typed value cannot be stored in the numBIB column.
        MessageBox.Show("This is not a correct BIB-number!", "Attention", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        For Each dRow As DataGridViewRow In dgvBIBs.Rows
            ' A BIB that already appears in the grid is refused before any competitor is changed.
            If clsGeneral.SearchGridValue(dgvBIBs, "numBIB", txtBIB.Text) Then
                MessageBox.Show("BIB already in existance!", "SpoResFIS", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                txtBIB.Select()
                Exit Sub
            End If
        Next

        Dim dt As DataTable = ds.Tables("tabCom")
        Dim dr As DataRow()

        ' The selected competitor is found by CompID. Once the BIB is set, that competitor leaves
        ' the name list, because the list shows only rows without a BIB.
        ' Mono's bound combo can show a name without selecting it; the name shown is the one meant.
        If cboName.SelectedValue Is Nothing Then cboName.SelectedIndex = cboName.FindStringExact(cboName.Text)
        ' With no competitor chosen there is nobody to give the BIB to.
        If cboName.SelectedValue Is Nothing Then cboName.Select() : Exit Sub
        dr = dt.Select("CompID = " & cboName.SelectedValue)
        dr(0).Item("numBIB") = txtBIB.Text
        dr(0).Item("txtStatus1") = "PRE1"
        dr(0).Item("numR1N") = txtBIB.Text
        ' The next BIB is proposed for quick sequential entry. Non-numeric text makes CInt throw.
        txtBIB.Text = CInt(txtBIB.Text) + 1
        txtCompID.Text = ""
        cboName.Text = ""

        txtBIB.Select()

    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click
        ' This unlocks the grid column even after timing has started.
        dgvBIBs.Columns("numBIB").ReadOnly = False
    End Sub

    Private Sub txtBIB_KeyDown(sender As Object, e As KeyEventArgs) Handles txtBIB.KeyDown
        If e.KeyData = Keys.Enter Then
            ' Suppressing the key press keeps Enter from reaching the text box, and focus moves on
            ' to the next field instead.
            e.SuppressKeyPress = True
            txtCompID.Select()
        End If

    End Sub

    Private Sub txtCompID_KeyDown(sender As Object, e As KeyEventArgs) Handles txtCompID.KeyDown
        If e.KeyData = Keys.Enter Then
            e.SuppressKeyPress = True
            cboName.Select()
        End If
    End Sub

    Private Sub txtCompID_Leave(sender As Object, e As EventArgs) Handles txtCompID.Leave

        If Not txtCompID.Text = "" Then
            If Not IsNumeric(txtCompID.Text) Then
                MessageBox.Show("Incorrect ID", "SpoResFIS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                txtCompID.Select()
            Else
                ' Typing a numeric ID selects the matching competitor in the name list. Mono's combo
                ' compares the value with Equals, so it goes as a Long, the CompID's type in the race file.
                cboName.SelectedValue = CLng(txtCompID.Text)
            End If
        End If
    End Sub

    Private Sub cboName_KeyDown(sender As Object, e As KeyEventArgs) Handles cboName.KeyDown
        If e.KeyData = Keys.Enter Then
            e.SuppressKeyPress = True
            btnOK.Select()
        End If
    End Sub

    Private Sub cboName_Leave(sender As Object, e As EventArgs) Handles cboName.Leave
        ' This keeps the ID field in step with a name picked from the list.
        txtCompID.Text = cboName.SelectedValue
    End Sub

    Private Sub tbcBIBs_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tbcBIBs.SelectedIndexChanged

        Dim dtCom As DataTable
        Dim dvCom As DataView

        Select Case tbcBIBs.SelectedIndex

            Case 0 'BIBs

            Case 1 'Start Order 2nd Run

                'Filter ändern
                dtCom = ds.Tables("tabCom")
                ' The view is rebuilt on every visit, so it reflects the latest preparation.
                dvCom = New DataView(dtCom)

                ' Only competitors who finished run 1 are listed. Sorting status descending puts
                ' PRE2 rows before DNQ2 rows, and within those the start number decides.
                dvCom.RowFilter = "txtStatus1 = 'OK1'"
                dvCom.Sort = "txtStatus2 DESC, numR2N, numT1T"

                'Datagrid formatieren, Filter auf dgv
                With dgvStartOrder2
                    .DataSource = dvCom
                    .ColumnHeadersHeight = 25
                    .Columns("CompID").Visible = False
                    .Columns("numBIB").HeaderText = "BIB"
                    .Columns("numBIB").Width = 50
                    .Columns("numBIB").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns("numBIB").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns("Name").HeaderText = "Name"
                    .Columns("Name").Width = 200
                    .Columns("Name").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns("Name").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
                    .Columns("Name").ReadOnly = True
                    .Columns("numPtsAct").Visible = False
                    .Columns("numR1N").Visible = False
                    .Columns("numR2N").HeaderText = "#"
                    .Columns("numR2N").Width = 50
                    .Columns("numR2N").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns("numR2N").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns("numR2N").DisplayIndex = 1
                    .Columns("numR3N").Visible = False
                    .Columns("numR1N").Visible = False
                    .Columns("txtStatus2").HeaderText = "Status"
                    .Columns("txtStatus2").Width = 75
                    .Columns("txtStatus2").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
                    .Columns("txtStatus2").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    ' This moves the status column to the far right.
                    .Columns("txtStatus2").DisplayIndex = 16
                    .Columns("txtT1T").HeaderText = "Time 1"
                    .Columns("txtT1T").Width = 75
                    .Columns("txtT1T").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("txtT1T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("numT1T").Visible = False
                    .Columns("numT2T").Visible = False
                    .Columns("txtT2T").Visible = False
                    .Columns("numT1R").Visible = False
                    .Columns("numT2R").Visible = False
                    .Columns("txtStatus1").Visible = False
                    .Columns("txtStatus3").Visible = False
                    .Columns("txtStatusT").Visible = False
                    .Columns("numR1Sort").Visible = False
                    .Columns("numR2Sort").Visible = False
                    .Columns("numR3Sort").Visible = False
                    .Columns("txtR1SToD").Visible = False
                    .AlternatingRowsDefaultCellStyle.BackColor = Color.LightBlue
                    .AllowUserToAddRows = False
                End With

            Case 2 'Start Order 3rd Run

        End Select

    End Sub

    Private Sub btnPrepareRun2_Click(sender As Object, e As EventArgs) Handles btnPrepareRun2.Click

        Dim dtCom As DataTable = ds.Tables("tabCom")
        Dim drwCom() As DataRow
        ' Both values are converted implicitly from text, so a non-numeric entry throws here.
        Dim iLimit As Integer = txtCompLimit2.Text      'Langsamen mit abdecken und nur Zeiten mit möglichen Inline-Times
        Dim iRev As Integer = txtCompReverse2.Text  'Reverse , bei grosser Gruppe
        Dim iRevCount As Integer = 1

        'Abfrage ob bereits 2. Lauf besteht ansonsten vorbereiten
        drwCom = dtCom.Select("numR2N IS NOT NULL")
        ' An existing order is overwritten only after confirmation.
        If drwCom.Count > 0 Then
            If MessageBox.Show("Attention:" & vbCrLf &
                               vbCrLf & "A starting order for 2nd run already exists!" & vbCrLf &
                               "Do you want to prepare an new starting order?",
                                    "SpoResFIS", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then

                Exit Sub
            End If
        End If

        'Field nummerieren löschen
        For Each dr As DataRow In dtCom.Rows
            ' All run-2 numbers are cleared so that no row keeps a number from an earlier
            ' preparation, nor the not-qualified marks it gave for run 3.
            dr.Item("numR2N") = DBNull.Value
            If dr.Item("txtStatus3").ToString = "DNQ2" Then dr.Item("txtStatus3") = "PRE3" : dr.Item("numR2Sort") = 0
        Next

        'Alle Daten raus die zurückgezogen, DNF usw sind
        drwCom = dtCom.Select("txtStatus1 <> 'OK1'")

        'Status 1. Lauf für diese Teilnehmer übernehmen
        For i As Integer = 0 To drwCom.GetUpperBound(0)
            ' Competitors without OK1 carry their run-1 status into run 2.
            drwCom(i).Item("txtStatus2") = drwCom(i).Item("txtStatus1")
        Next

        'Startliste erstellen
        Dim aGen() As String = {"W", "M"}
        Dim aCat() As String = {"1VI", "2ST", "3SI", "4GK", "5MB", "6DS"}

        For g As Integer = 0 To 1

            For c As Integer = 0 To 5

                'erste Teilnehmer mit besten Zeiten listen
                'numR2N = Startreihenfolge                
                drwCom = dtCom.Select("txtStatus1 = 'OK1' AND txtSex = '" & aGen(g) & "' AND txtCat = '" & aCat(c) & "' AND numT1R <= " & iRev, "numT1R DESC, numBIB")
                For i As Integer = 0 To drwCom.GetUpperBound(0)

                    ' iRevCount is not reset per group, so numbers run on across all genders and
                    ' categories.
                    drwCom(i).Item("numR2N") = iRevCount
                    drwCom(i).Item("txtStatus2") = "PRE2"
                    drwCom(i).Item("txtStatusT") = "PRE2"
                    iRevCount += 1

                Next

                'ev weitere Teilnehmer vorsehen
                drwCom = dtCom.Select("txtStatus1 = 'OK1' AND txtSex = '" & aGen(g) & "' AND txtCat = '" & aCat(c) & "' AND numT1R > " & iRev, "numT1R, numBIB DESC")
                For i As Integer = 0 To drwCom.GetUpperBound(0)

                    ' The limit counts all numbers given so far, including the reversed ones,
                    ' which are never cut off.
                    If iRevCount > iLimit Then Exit For

                    drwCom(i).Item("numR2N") = iRevCount
                    drwCom(i).Item("txtStatus2") = "PRE2"
                    drwCom(i).Item("txtStatusT") = "PRE2"
                    iRevCount += 1

                Next

                'Rest auf DNQ setzen
                drwCom = dtCom.Select(" txtStatus1 = 'OK1' AND txtSex = '" & aGen(g) & "' AND txtCat = '" & aCat(c) & "' AND numR2N  IS NULL")
                For i As Integer = 0 To drwCom.GetUpperBound(0)
                    ' Everyone who finished run 1 but was not numbered is marked as not qualified
                    ' for runs 2 and 3 and sorted into group 3.
                    drwCom(i).Item("txtStatus2") = "DNQ2"
                    drwCom(i).Item("numR2Sort") = 3
                    drwCom(i).Item("txtStatus3") = "DNQ2"
                    drwCom(i).Item("txtStatusT") = "DNQ2"
                Next

            Next

        Next

        ' This records only that run 2 was prepared and with which reverse count. The row changes
        ' are saved when the form closes.
        My.Settings.blnPreRun2 = True
        My.Settings.intRun2Reverse = iRev


    End Sub

    Private Sub dgvBIBs_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles dgvBIBs.CellClick

        'Aktuelle Zeilenkennzeichnung
        For i As Integer = 0 To (dgvBIBs.RowCount - 1)
            If dgvBIBs.Rows(i).Index = e.RowIndex Then
                ' The clicked row is highlighted, and all other rows return to the grid's default
                ' row colour.
                dgvBIBs.Rows(i).DefaultCellStyle.BackColor = Color.IndianRed
            Else
                dgvBIBs.Rows(i).DefaultCellStyle.BackColor = dgvBIBs.RowsDefaultCellStyle.BackColor
            End If
        Next

    End Sub
End Class
