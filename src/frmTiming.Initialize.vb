' Prepares the timing form for the run number held in iRuns: it ticks the menu entries that match
' the run and the stored settings, fills two filter combo boxes, loads the competitor data set and
' binds three grids to views of its tabCom table. Each view picks rows by the prefix of that run's
' status column, so one table feeds the start list (PRE), the competitors on course (START) and
' the finished list (OK). A row shows up in another grid when its status text changes. Column
' names are built by joining a stem with iRuns, so all grid setup needs iRuns set beforehand and
' tabCom holding those run-numbered columns. The one-second timer is started only after every grid
' is bound.
Imports combit.ListLabel22
Imports System.Security.Permissions
Imports Microsoft.VisualBasic.FileIO

Partial Public Class frmTiming
    Inherits Form


    ''' <summary>
    ''' Order matters here: the category combo is bound and given a selection before the finished
    ''' view is built, because that view's filter reads the combo's selected value, and the data set
    ''' is loaded before any grid gets its view.
    ''' </summary>
    Private Sub FormInitialize()
        ' bf holds True so it can serve as the second Case of the Boolean Select below; together
        ' with Case False it covers both values of blnGuide.
        Dim bf As Boolean = True
        'All Initialize Procedures
        lblTitel.Text = lblTitel.Text & "   " & My.Settings.strDisc & " - " & iRuns & ". Run"
        ' Only runs 1 to 3 have a menu entry; any other iRuns ticks nothing, and entries are only
        ' ever set to checked here, never cleared.
        Select Case iRuns
            Case 1
                mnuRun1.Checked = True
            Case 2
                mnuRun2.Checked = True
            Case 3
                mnuRun3.Checked = True
        End Select
        ' Same pattern for the intermediate setting: values 0 to 3 tick one entry, anything else
        ' leaves all four as the designer set them.
        Select Case My.Settings.intIntermediate
            Case 0
                mnuIntNO.Checked = True
            Case 1
                mnuInt1.Checked = True
            Case 2
                mnuInt2.Checked = True
            Case 3
                mnuInt3.Checked = True
        End Select
        Select Case My.Settings.blnGuide
            Case False
                mnuGuideNO.Checked = True
            Case bf
                mnuGuide1.Checked = True
        End Select

        'StatusTable from datasource Status
        dtStatus = setStatusTbl()

        'FinCompFilterTbl
        dtFinCompFilter = setFinCompFilterTbl()
        ' SelectedIndex = 0 needs at least one row in the bound table; an empty table makes this
        ' assignment throw.
        With cboFinCompFilter
            .DataSource = dtFinCompFilter
            .ValueMember = "Nr"
            .DisplayMember = "Value"
            .SelectedIndex = 0
        End With

        'FinComCategoryFilterTbl
        dtFinCategoryFilter = setFinCategoryFilterTbl()
        ' Mono keeps the docked lblFinished above the filter, which the designer adds before it.
        lblFinCategoryFilter.BringToFront()
        ' Brought forward after its label, so the combo ends up frontmost of the two.
        cboFinCategoryFilter.BringToFront()
        ' The Value member is the string the finished view's filter later splits: its last
        ' character is matched against txtSex and its first three against txtCat.
        With cboFinCategoryFilter
            .DataSource = dtFinCategoryFilter
            .ValueMember = "Value"
            .DisplayMember = "Display"
            .SelectedIndex = 0
        End With

        'initialize following and finished competitors
        _dataSet = getComp()

        ' For iRuns 2 this view keeps rows whose txtStatus2 starts with "PRE" and orders them by
        ' numR2N, so the start list follows that run's start order.
        Dim dvStart As New DataView(_dataSet.Tables("tabCom"))
        dvStart.RowFilter = "txtStatus" & iRuns & " LIKE 'PRE*'"
        dvStart.Sort = "numR" & iRuns & "N"
        lblStartlist.Text = "Startlist - " & iRuns & ".Run:"
        With dgvStartlist
            ' Columns are generated from the view when it is bound, so the named lookups below
            ' rely on grid column names equalling tabCom column names; a name that is not there
            ' returns Nothing and the next property access throws.
            .DataSource = dvStart
            'grid format 
            .EditMode = DataGridViewEditMode.EditOnEnter
            ' With EditOnEnter a cell goes into edit mode as soon as it gets focus, so only the
            ' columns left writable below accept typing.
            .RowHeadersVisible = False
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightBlue

            .Columns("CompID").Visible = False
            .Columns("numBIB").HeaderText = "BIB"
            .Columns("numBIB").Width = 25
            .Columns("numBIB").ReadOnly = True
            .Columns("numBIB").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns("Name").HeaderText = "Name"
            .Columns("Name").Width = 100
            .Columns("Name").ReadOnly = True
            .Columns("Name").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Name").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns("txtSex").Visible = False

            .Columns("txtNat").HeaderText = "NPC"
            .Columns("txtNat").Width = 50
            .Columns("txtNat").ReadOnly = True
            .Columns("txtNat").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns("txtCla").HeaderText = "Class"
            .Columns("txtCla").Width = 50
            .Columns("txtCla").ReadOnly = True
            .Columns("txtCla").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("txtCla").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

            ' Hides every column from position 6 through 55 by index, so the grid must have at
            ' least 56 columns; the run-specific ones are then shown again by name, which only
            ' works because this loop comes first.
            For i As Integer = 6 To 55
                .Columns(i).Visible = False
            Next i

            ' The status column for the current run lies inside the hidden range and is shown
            ' again here, read-only in the start list.
            .Columns("txtStatus" & iRuns).Visible = True
            .Columns("txtStatus" & iRuns).HeaderText = "Status"
            .Columns("txtStatus" & iRuns).Width = 50
            .Columns("txtStatus" & iRuns).ReadOnly = True
            .Columns("txtStatus" & iRuns).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns("numR" & iRuns & "N").Visible = True
            .Columns("numR" & iRuns & "N").HeaderText = "#"
            .Columns("numR" & iRuns & "N").Width = 25
            .Columns("numR" & iRuns & "N").ReadOnly = True
            ' DisplayIndex 0 moves the start number to the left edge, matching the view's sort
            ' column.
            .Columns("numR" & iRuns & "N").DisplayIndex = 0
            .Columns("numR" & iRuns & "N").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        End With

        ' Rows whose current-run status starts with "START"; for iRuns 3 they are sorted by numR3N
        ' and then numBIB, so equal start numbers fall back to bib order.
        Dim dvCurrent As New DataView(_dataSet.Tables("tabCom"))
        dvCurrent.RowFilter = "txtStatus" & iRuns & " LIKE 'START*'"
        dvCurrent.Sort = "numR" & iRuns & "N, numBIB"
        lblCurrent.Text = "Current Competitors - " & iRuns & ".Run:"
        With dgvCurrent
            .DataSource = dvCurrent
            'grid format 
            .EditMode = DataGridViewEditMode.EditOnEnter
            .RowHeadersVisible = False
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightBlue

            .Columns("CompID").Visible = False
            .Columns("numBIB").HeaderText = "BIB"
            .Columns("numBIB").Width = 25
            .Columns("numBIB").ReadOnly = True
            .Columns("numBIB").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns("Name").HeaderText = "Name"
            .Columns("Name").Width = 250
            .Columns("Name").ReadOnly = True
            .Columns("Name").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Name").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns("txtSex").Visible = False

            .Columns("txtNat").HeaderText = "NPC"
            .Columns("txtNat").Width = 50
            .Columns("txtNat").ReadOnly = True
            .Columns("txtNat").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns("txtCla").HeaderText = "Class"
            .Columns("txtCla").Width = 50
            .Columns("txtCla").ReadOnly = True
            .Columns("txtCla").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("txtCla").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

            ' Unlike the start list, the hidden columns are also made read-only here, so only the
            ' columns explicitly reopened below can be edited in this grid.
            For i As Integer = 6 To 55
                .Columns(i).Visible = False
                .Columns(i).ReadOnly = True
            Next i
            'Rundenabh.Sichtbarkeit der Zwischenzeiten
            If My.Settings.intIntermediate = 1 Then
                ' Each higher setting reveals one more editable intermediate column; for iRuns 2
                ' and setting 2, txtR2I1T and txtR2I2T appear. Setting 0, or any value other than
                ' 1 to 3, leaves all intermediates hidden.
                .Columns("txtR" & iRuns & "I1T").Visible = True
                .Columns("txtR" & iRuns & "I1T").ReadOnly = False
                .Columns("txtR" & iRuns & "I1T").HeaderText = "Int-1"
                .Columns("txtR" & iRuns & "I1T").Width = 50
                .Columns("txtR" & iRuns & "I1T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ElseIf My.Settings.intIntermediate = 2 Then
                .Columns("txtR" & iRuns & "I1T").Visible = True
                .Columns("txtR" & iRuns & "I1T").ReadOnly = False
                .Columns("txtR" & iRuns & "I1T").HeaderText = "Int-1"
                .Columns("txtR" & iRuns & "I1T").Width = 50
                .Columns("txtR" & iRuns & "I1T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("txtR" & iRuns & "I2T").Visible = True
                .Columns("txtR" & iRuns & "I2T").ReadOnly = False
                .Columns("txtR" & iRuns & "I2T").HeaderText = "Int-2"
                .Columns("txtR" & iRuns & "I2T").Width = 50
                .Columns("txtR" & iRuns & "I2T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ElseIf My.Settings.intIntermediate = 3 Then
                .Columns("txtR" & iRuns & "I1T").Visible = True
                .Columns("txtR" & iRuns & "I1T").ReadOnly = False
                .Columns("txtR" & iRuns & "I1T").HeaderText = "Int-1"
                .Columns("txtR" & iRuns & "I1T").Width = 50
                .Columns("txtR" & iRuns & "I1T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("txtR" & iRuns & "I2T").Visible = True
                .Columns("txtR" & iRuns & "I2T").ReadOnly = False
                .Columns("txtR" & iRuns & "I2T").HeaderText = "Int-2"
                .Columns("txtR" & iRuns & "I2T").Width = 50
                .Columns("txtR" & iRuns & "I2T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("txtR" & iRuns & "I3T").Visible = True
                .Columns("txtR" & iRuns & "I3T").ReadOnly = False
                .Columns("txtR" & iRuns & "I3T").HeaderText = "Int-3"
                .Columns("txtR" & iRuns & "I3T").Width = 50
                .Columns("txtR" & iRuns & "I3T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If
            ' The run-time column is shown and editable whatever the intermediate setting is.
            .Columns("txtR" & iRuns & "FT").Visible = True
            .Columns("txtR" & iRuns & "FT").ReadOnly = False
            .Columns("txtR" & iRuns & "FT").HeaderText = "RunTime"
            .Columns("txtR" & iRuns & "FT").Width = 50
            .Columns("txtR" & iRuns & "FT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ' ReadOnly is set to False and then to True below; the later assignment is what holds,
            ' so status cannot be typed into in this grid.
            .Columns("txtStatus" & iRuns).Visible = True
            .Columns("txtStatus" & iRuns).ReadOnly = False
            .Columns("txtStatus" & iRuns).HeaderText = "Status"
            .Columns("txtStatus" & iRuns).Width = 75
            .Columns("txtStatus" & iRuns).ReadOnly = True
            .Columns("txtStatus" & iRuns).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

        End With

        ' Kept in a field, unlike the two local views, and built through the data set's default
        ' view manager rather than with New DataView.
        _finishedView = _dataSet.DefaultViewManager.CreateDataView(_dataSet.Tables("tabCom"))
        ' Filters on the current-run status starting with "OK" plus the category combo's value: a
        ' selected value "abcF" gives txtSex = 'F' AND txtCat = 'abc'. This is why the combo must
        ' already have a selection at this point.
        _finishedView.RowFilter = "txtStatus" & iRuns & " LIKE 'OK*' AND txtSex = '" & Microsoft.VisualBasic.Right(cboFinCategoryFilter.SelectedValue, 1) & "' AND txtCat = '" & Microsoft.VisualBasic.Left(cboFinCategoryFilter.SelectedValue, 3) & "'"

        ' Sorted by the current run's rank ascending; rows with equal rank are ordered by bib from
        ' highest to lowest.
        _finishedView.Sort = "numT" & iRuns & "R, numBIB DESC"
        lblFinished.Text = "Finished Competitors - " & iRuns & ".Run:"
        With dgvFinished
            .DataSource = _finishedView

            'grid format 
            .EditMode = DataGridViewEditMode.EditOnEnter
            .RowHeadersVisible = False
            .ColumnHeadersDefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightBlue

            .Columns("CompID").Visible = False
            .Columns("numBIB").ReadOnly = True
            .Columns("numBIB").HeaderText = "BIB"
            .Columns("numBIB").Width = 25
            .Columns("numBIB").ReadOnly = True
            .Columns("numBIB").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns("Name").ReadOnly = True
            .Columns("Name").HeaderText = "Name"
            .Columns("Name").Width = 250
            .Columns("Name").ReadOnly = True
            .Columns("Name").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("Name").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

            .Columns("txtSex").Visible = False

            .Columns("txtNat").HeaderText = "NPC"
            .Columns("txtNat").ReadOnly = True
            .Columns("txtNat").Width = 50
            .Columns("txtNat").ReadOnly = True
            .Columns("txtNat").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .Columns("txtCla").HeaderText = "Class"
            .Columns("txtCla").Width = 50
            .Columns("txtCla").ReadOnly = True
            .Columns("txtCla").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("txtCla").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

            ' Same hiding step as in the current grid: positions 6 to 55 become hidden and
            ' read-only before the run columns are reopened by name.
            For i As Integer = 6 To 55
                .Columns(i).Visible = False
                .Columns(i).ReadOnly = True
            Next i
            'Rundenabh.Sichtbarkeit der Zwischenzeiten
            If My.Settings.intIntermediate = 1 Then
                ' Intermediate columns follow the same 1/2/3 rule as the current grid, so both
                ' grids always show the same set.
                .Columns("txtR" & iRuns & "I1T").Visible = True
                .Columns("txtR" & iRuns & "I1T").ReadOnly = False
                .Columns("txtR" & iRuns & "I1T").HeaderText = "Int-1"
                .Columns("txtR" & iRuns & "I1T").Width = 50
                .Columns("txtR" & iRuns & "I1T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ElseIf My.Settings.intIntermediate = 2 Then
                .Columns("txtR" & iRuns & "I1T").Visible = True
                .Columns("txtR" & iRuns & "I1T").ReadOnly = False
                .Columns("txtR" & iRuns & "I1T").HeaderText = "Int-1"
                .Columns("txtR" & iRuns & "I1T").Width = 50
                .Columns("txtR" & iRuns & "I1T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("txtR" & iRuns & "I2T").Visible = True
                .Columns("txtR" & iRuns & "I2T").ReadOnly = False
                .Columns("txtR" & iRuns & "I2T").HeaderText = "Int-2"
                .Columns("txtR" & iRuns & "I2T").Width = 50
                .Columns("txtR" & iRuns & "I2T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ElseIf My.Settings.intIntermediate = 3 Then
                .Columns("txtR" & iRuns & "I1T").Visible = True
                .Columns("txtR" & iRuns & "I1T").ReadOnly = False
                .Columns("txtR" & iRuns & "I1T").HeaderText = "Int-1"
                .Columns("txtR" & iRuns & "I1T").Width = 50
                .Columns("txtR" & iRuns & "I1T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("txtR" & iRuns & "I2T").Visible = True
                .Columns("txtR" & iRuns & "I2T").ReadOnly = False
                .Columns("txtR" & iRuns & "I2T").HeaderText = "Int-2"
                .Columns("txtR" & iRuns & "I2T").Width = 50
                .Columns("txtR" & iRuns & "I2T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns("txtR" & iRuns & "I3T").Visible = True
                .Columns("txtR" & iRuns & "I3T").ReadOnly = False
                .Columns("txtR" & iRuns & "I3T").HeaderText = "Int-3"
                .Columns("txtR" & iRuns & "I3T").Width = 50
                .Columns("txtR" & iRuns & "I3T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End If

            ' Run time stays editable in the finished list, so a time can still be changed after
            ' the competitor has finished.
            .Columns("txtR" & iRuns & "FT").Visible = True
            .Columns("txtR" & iRuns & "FT").ReadOnly = False
            .Columns("txtR" & iRuns & "FT").HeaderText = "RunTime"
            .Columns("txtR" & iRuns & "FT").Width = 50
            .Columns("txtR" & iRuns & "FT").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ' Picks the total, difference and rank columns for the current run; an iRuns outside 1
            ' to 3 leaves all three hidden because the loop above hid them.
            Select Case iRuns
                Case 1
                    .Columns("txtT1T").Visible = True
                    .Columns("txtT1T").HeaderText = "Total"
                    .Columns("txtT1T").Width = 65
                    ' A new bold font is built from the form's default font for both the header
                    ' and the cells of the total column.
                    .Columns("txtT1T").HeaderCell.Style.Font = New Font(DefaultFont, FontStyle.Bold)
                    .Columns("txtT1T").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("txtT1T").DefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
                    .Columns("txtT1T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                    .Columns("txtT1D").Visible = True
                    .Columns("txtT1D").HeaderText = "Diff."
                    .Columns("txtT1D").Width = 50
                    .Columns("txtT1D").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                    .Columns("numT1R").Visible = True
                    .Columns("numT1R").HeaderText = "Rank"
                    .Columns("numT1R").Width = 50
                    ' Rank is moved to the first display position, matching the first sort key of
                    ' the finished view.
                    .Columns("numT1R").DisplayIndex = 0
                    .Columns("numT1R").HeaderCell.Style.Font = New Font(DefaultFont, FontStyle.Bold)
                    .Columns("numT1R").DefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
                    .Columns("numT1R").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Case 2
                    .Columns("txtT2T").Visible = True
                    .Columns("txtT2T").HeaderText = "Total"
                    .Columns("txtT2T").Width = 65
                    .Columns("txtT2T").HeaderCell.Style.Font = New Font(DefaultFont, FontStyle.Bold)
                    .Columns("txtT2T").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("txtT2T").DefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
                    .Columns("txtT2T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                    .Columns("txtT2D").Visible = True
                    .Columns("txtT2D").HeaderText = "Diff."
                    .Columns("txtT2D").Width = 50
                    .Columns("txtT2D").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                    .Columns("numT2R").Visible = True
                    .Columns("numT2R").HeaderText = "Rank"
                    .Columns("numT2R").Width = 50
                    .Columns("numT2R").DisplayIndex = 0
                    .Columns("numT2R").HeaderCell.Style.Font = New Font(DefaultFont, FontStyle.Bold)
                    .Columns("numT2R").DefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
                    .Columns("numT2R").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                Case 3
                    .Columns("txtT3T").Visible = True
                    .Columns("txtT3T").HeaderText = "Total"
                    .Columns("txtT3T").Width = 65
                    .Columns("txtT3T").HeaderCell.Style.Font = New Font(DefaultFont, FontStyle.Bold)
                    .Columns("txtT3T").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleRight
                    .Columns("txtT3T").DefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
                    .Columns("txtT3T").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                    .Columns("txtT3D").Visible = True
                    .Columns("txtT3D").HeaderText = "Diff."
                    .Columns("txtT3D").Width = 50
                    .Columns("txtT3D").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                    .Columns("numT3R").Visible = True
                    .Columns("numT3R").HeaderText = "Rank"
                    .Columns("numT3R").Width = 50
                    .Columns("numT3R").DisplayIndex = 0
                    .Columns("numT3R").HeaderCell.Style.Font = New Font(DefaultFont, FontStyle.Bold)
                    .Columns("numT3R").DefaultCellStyle.Font = New Font(DefaultFont, FontStyle.Bold)
                    .Columns("numT3R").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            End Select

            .Columns("txtStatus" & iRuns).Visible = True
            .Columns("txtStatus" & iRuns).HeaderText = "Status"
            .Columns("txtStatus" & iRuns).Width = 75
            .Columns("txtStatus" & iRuns).ReadOnly = False
            ' In this grid ReadOnly stays False, so status is editable only in the finished list;
            ' DisplayIndex 48 moves the column towards the end of the display order.
            .Columns("txtStatus" & iRuns).DisplayIndex = 48
            .Columns("txtStatus" & iRuns).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            ' The reason column has no run number in its name, so the same column is shown
            ' whichever run is active.
            .Columns("txtStatusR").Visible = True
            .Columns("txtStatusR").ReadOnly = False
            .Columns("txtStatusR").HeaderText = "Reason"
            .Columns("txtStatusR").Width = 100
            .Columns("txtStatusR").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ' The real-time column for the current run, for example numR2FTr for run 2, is shown
            ' next to the edited run time but keeps its read-only state from the loop.
            .Columns("numR" & iRuns & "FTr").Visible = True
            .Columns("numR" & iRuns & "FTr").HeaderText = "RealTime"
            .Columns("numR" & iRuns & "FTr").Width = 50
            .Columns("numR" & iRuns & "FTr").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With

        ' Interval is in milliseconds, so 1000 gives one tick per second; the timer starts only
        ' after all three grids are bound.
        timTiming.Interval = 1000
        timTiming.Start()

        ' The menu entry's caption shows the stored run-time break value.
        mnuRuntimeBreak.Text = My.Settings.intRuntimeBreak
    End Sub
End Class
