' Handles the competitor grids of the timing form: a double-click either picks a competitor as the
' current one (labels, previous final time and a scoreboard line on the serial port) or opens the
' status menu with the row kept in rwStatus. Edits in dgvCurrent and dgvFinished are detected by
' pairing CellBeginEdit, which stores the cell text, with CellLeave, which compares against it and
' queues CalcTiming and then SaveTiming with BeginInvoke. CalcTiming writes the intermediate or
' final slot of run iRuns selected by the column name. It then calls the SetDiffRank methods,
' which recompute differences to the leader and tie-aware ranks in tabCom.
Imports clG = SpoResPAR.clsGeneral
Imports clK = SpoResPAR.clsConvertTime

Partial Public Class frmTiming
    Inherits System.Windows.Forms.Form

    Private Sub dgvStartlist_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvStartlist.CellDoubleClick
        ' A click on a column header has RowIndex -1 and is ignored; the header row has no
        ' competitor.
        If e.RowIndex < 0 Then
            Return
        End If

        Dim dt As DataTable
        dt = _dataSet.Tables("tabCom")

        ' Only the status column of the current run (txtStatus1, txtStatus2, ...) opens the menu.
        ' A double-click anywhere else, the row header too, picks the competitor.
        If e.ColumnIndex >= 0 AndAlso dgvStartlist.Rows(e.RowIndex).Cells(e.ColumnIndex).OwningColumn.Name = "txtStatus" & iRuns Then
            cmsTiming.Show(MousePosition.X, MousePosition.Y)
            ' Both branches find the row by the CompID in the grid's first cell; here it is only
            ' kept in the shared rwStatus field while the menu is showing.
            rwStatus = dt.Select("CompID = " & dgvStartlist.Rows(e.RowIndex).Cells(0).Value.ToString)
        Else
            rwStatus = dt.Select("CompID = " & dgvStartlist.Rows(e.RowIndex).Cells(0).Value.ToString)
            ' A CompID with no row in tabCom gives an empty array, and rwStatus(0) then throws;
            ' each grid row is expected to have exactly one matching competitor.
            sBibCurr = rwStatus(0)("numBIB")

            dFact = CDbl(rwStatus(0)("numFact"))

            lblBIB.Text = sBibCurr
            lblName.Text = rwStatus(0)("Name")
            lblNPC.Text = rwStatus(0)("txtNat")
            lblClass.Text = rwStatus(0)("txtCla")
            ' The run time goes on from the previous run's final time, with or without the
            ' scoreboard.
            dFTPrev = If(iRuns = 1 OrElse IsDBNull(rwStatus(0)("numR" & iRuns - 1 & "FT")), 0, rwStatus(0)("numR" & iRuns - 1 & "FT"))

            ' Without an open scoreboard port only the labels and dFTPrev change; with it, dFTPrev
            ' and lblRunTime are set again below and one fixed-width line is written.
            If spSB.IsOpen Then
                sSBBib = sBibCurr
                sSBName = rwStatus(0)("Name")
                sSBNat = rwStatus(0)("txtNat")
                sSBClass = rwStatus(0)("txtCla")

                If iRuns = 1 Then
                    dFTPrev = 0
                    lblRunTime.Text = "00.00"
                    ' The line is: start marker, "..", bib padded left to 3 with _paddingChar, a
                    ' space, the first 3 characters of the nation, and the class right-aligned in
                    ' 8. Substring(0, 3) throws on a nation shorter than 3 characters.
                    _sbBuffer = sSBStart & ".." & sSBBib.PadLeft(3, _paddingChar) & " " & sSBNat.Substring(0, 3) & sSBClass.PadLeft(8)
                    ' PadRight then Substring gives exactly 15 characters: "Li" gets 13 trailing
                    ' spaces, and a 20-character name keeps its first 15.
                    _sbBuffer = _sbBuffer & sSBName.PadRight(15).Substring(0, 15)
                    _sbBuffer = _sbBuffer & "00.00".PadLeft(15)
                    _sbBuffer = _sbBuffer & sSBEnd
                    spSB.Write(_sbBuffer)
                Else
                    ' In run 2 this reads numR1FT, in run 3 numR2FT; the scoreboard shows the same
                    ' TTS text as lblRunTime, right-aligned in 15.
                    dFTPrev = rwStatus(0)("numR" & iRuns - 1 & "FT")
                    lblRunTime.Text = clK.TTS(dFTPrev, 100, False)
                    _sbBuffer = sSBStart & ".." & sSBBib.PadLeft(3, _paddingChar) & " " & sSBNat.Substring(0, 3) & sSBClass.PadLeft(8)
                    _sbBuffer = _sbBuffer & sSBName.PadRight(15).Substring(0, 15)
                    _sbBuffer = _sbBuffer & clK.TTS(dFTPrev, 100, False).PadLeft(15)
                    _sbBuffer = _sbBuffer & sSBEnd
                    spSB.Write(_sbBuffer)
                End If
            End If

            blnRTStop = (False)
        End If
    End Sub

    ''' <summary>
    ''' Same picking and menu logic as the start-list handler, applied to dgvCurrent; a change to
    ''' one of them needs the same change in the other.
    ''' </summary>
    Private Sub dgvCurrent_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCurrent.CellDoubleClick
        If e.RowIndex < 0 Then
            Return
        End If

        Dim dt As DataTable
        dt = _dataSet.Tables("tabCom")

        If e.ColumnIndex >= 0 AndAlso dgvCurrent.Rows(e.RowIndex).Cells(e.ColumnIndex).OwningColumn.Name = "txtStatus" & iRuns Then
            cmsTiming.Show(MousePosition.X, MousePosition.Y)
            rwStatus = dt.Select("CompID = " & dgvCurrent.Rows(e.RowIndex).Cells(0).Value.ToString)
        Else
            rwStatus = dt.Select("CompID = " & dgvCurrent.Rows(e.RowIndex).Cells(0).Value.ToString)
            sBibCurr = rwStatus(0)("numBIB")

            dFact = CDbl(rwStatus(0)("numFact"))

            lblBIB.Text = sBibCurr
            lblName.Text = rwStatus(0)("Name")
            lblNPC.Text = rwStatus(0)("txtNat")
            lblClass.Text = rwStatus(0)("txtCla")
            ' The run time goes on from the previous run's final time, with or without the
            ' scoreboard.
            dFTPrev = If(iRuns = 1 OrElse IsDBNull(rwStatus(0)("numR" & iRuns - 1 & "FT")), 0, rwStatus(0)("numR" & iRuns - 1 & "FT"))

            If spSB.IsOpen Then
                sSBBib = sBibCurr
                sSBName = rwStatus(0)("Name")
                sSBNat = rwStatus(0)("txtNat")
                sSBClass = rwStatus(0)("txtCla")

                If iRuns = 1 Then
                    dFTPrev = 0
                    lblRunTime.Text = "00.00"
                    _sbBuffer = sSBStart & ".." & sSBBib.PadLeft(3, _paddingChar) & " " & sSBNat.Substring(0, 3) & sSBClass.PadLeft(8)
                    _sbBuffer = _sbBuffer & sSBName.PadRight(15).Substring(0, 15)
                    _sbBuffer = _sbBuffer & "00.00".PadLeft(15)
                    _sbBuffer = _sbBuffer & sSBEnd
                    spSB.Write(_sbBuffer)
                Else
                    dFTPrev = rwStatus(0)("numR" & iRuns - 1 & "FT")
                    lblRunTime.Text = clK.TTS(dFTPrev, 100, False)
                    _sbBuffer = sSBStart & ".." & sSBBib.PadLeft(3, _paddingChar) & " " & sSBNat.Substring(0, 3) & sSBClass.PadLeft(8)
                    _sbBuffer = _sbBuffer & sSBName.PadRight(15).Substring(0, 15)
                    _sbBuffer = _sbBuffer & clK.TTS(dFTPrev, 100, False).PadLeft(15)
                    _sbBuffer = _sbBuffer & sSBEnd
                    spSB.Write(_sbBuffer)
                End If
            End If

            blnRTStop = (False)
        End If
    End Sub

    ''' <summary>
    ''' On this grid a double-click only opens the status menu; it never picks a competitor, and no
    ''' label or scoreboard changes.
    ''' </summary>
    Private Sub dgvFinished_CellDoubleClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFinished.CellDoubleClick
        If e.RowIndex < 0 Then
            Return
        End If

        If e.ColumnIndex >= 0 AndAlso dgvFinished.Rows(e.RowIndex).Cells(e.ColumnIndex).OwningColumn.Name = "txtStatus" & iRuns Then
            cmsTiming.Show(MousePosition.X, MousePosition.Y)

            Dim dt As DataTable
            dt = _dataSet.Tables("tabCom")

            rwStatus = dt.Select("CompID = " & dgvFinished.Rows(e.RowIndex).Cells(0).Value.ToString)

        End If
    End Sub

#Region "Timing"
    ' Mono commits an edit before CellLeave and never marks the cell dirty, so CellBeginEdit keeps
    ' the value the cell had, and CellLeave takes a changed value once.
    Private Sub dgvCurrent_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dgvCurrent.CellBeginEdit
        ' sCurrentValue stays set until CellLeave resets it to Nothing, which is how CellLeave
        ' tells a started edit from merely passing through the cell.
        sCurrentValue = dgvCurrent.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue.ToString
    End Sub

    Private Sub dgvFinished_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles dgvFinished.CellBeginEdit
        ' A click opens no edit box on the status, which is edited from the keyboard: Mono's edit
        ' box would take the second click, so a double-click never opened the status menu.
        If Control.MouseButtons <> MouseButtons.None And dgvFinished.Columns(e.ColumnIndex).Name = "txtStatus" & iRuns Then e.Cancel = True : Return
        ' Mono moves into the next row while a row is leaving the view, before the rows follow it;
        ' a row with nothing behind it yet opens no edit box.
        If dgvFinished.Rows(e.RowIndex).DataBoundItem Is Nothing Then e.Cancel = True : Return
        ' Mono writes a typed value straight into the row, and a status can take it out of the view
        ' while the grid still ends its edit; inside the row's edit it waits for CellLeave.
        If dgvFinished.Columns(e.ColumnIndex).Name = "txtStatus" & iRuns Then CType(dgvFinished.Rows(e.RowIndex).DataBoundItem, DataRowView).BeginEdit()
        ' The Cancel paths above return before this line, so a cancelled edit leaves
        ' sFinishedValue Nothing, and CellLeave then only acts if the cell is dirty.
        sFinishedValue = dgvFinished.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue.ToString
    End Sub

    Private Sub dgvFinished_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles dgvFinished.CellEndEdit
        ' Mono's Enter in the last row ends the edit but stays in the cell; moving on to the reason
        ' lets CellLeave take the status, as after Tab.
        If dgvFinished.Columns(e.ColumnIndex).Name <> "txtStatus" & iRuns Then Return
        ' The cell is captured now and checked when the queued call runs; if the user has already
        ' moved elsewhere, the current cell is left where they put it.
        Dim oCell As DataGridViewCell = dgvFinished.CurrentCell
        BeginInvoke(New NoArgCallback(Sub()
                                          If dgvFinished.CurrentCell Is oCell Then dgvFinished.CurrentCell = oCell.OwningRow.Cells("txtStatusR")
                                      End Sub))
    End Sub

    Private Sub dgvCurrent_CellLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvCurrent.CellLeave
        ' Either a dirty cell or a changed text counts as an edit. Because sCurrentValue is reset
        ' first, a second CellLeave without a new CellBeginEdit sees no edit.
        Dim bEdited As Boolean = sCurrentValue IsNot Nothing AndAlso dgvCurrent.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue.ToString <> sCurrentValue
        sCurrentValue = Nothing
        If dgvCurrent.IsCurrentCellDirty = False And Not bEdited Then
            Return
        End If
        ' Commits the edit so that the Value read below is the typed one.
        dgvCurrent.EndEdit()

        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then
            Return
        End If

        Dim dt As DataTable
        dt = _dataSet.Tables("tabCom")

        Dim rwEdit As DataRow()
        ' The row is looked up now, before the queued call, so CalcTiming works on this competitor
        ' even after the grid has moved or resorted.
        rwEdit = dt.Select("CompID = " & dgvCurrent.Rows(e.RowIndex).Cells(0).Value.ToString)

        Dim sInpArt As String
        Dim sBIB As String
        Dim sTime As String

        sInpArt = dgvCurrent.Rows(e.RowIndex).Cells(e.ColumnIndex).OwningColumn.Name
        sBIB = dgvCurrent.Rows(e.RowIndex).Cells("numBIB").Value

        ' An empty cell becomes an empty string, which still goes through NTS and CalcTiming.
        If Not DBNull.Value.Equals(dgvCurrent.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
            sTime = dgvCurrent.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
        Else
            sTime = String.Empty
        End If

        ' The column name decides which time slot is written. Columns of other runs match no
        ' branch in CalcTiming, so only the save happens.
        ' Mono's grid is still moving its current cell when CellLeave returns, so the row may only
        ' leave the view afterwards.
        BeginInvoke(New NoArgCallback(Sub()
                                          ' blnTT is False here, so an intermediate is stored as
                                          ' entered, not relative to the previous total.
                                          CalcTiming(rwEdit, sInpArt, sBIB, clK.NTS(sTime, 100), False)
                                          SaveTiming()
                                      End Sub))
    End Sub

    Private Sub dgvFinished_CellLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvFinished.CellLeave
        ' While the current cell is in the txtStatusR column, nothing runs: no EndEdit, no
        ' CalcTiming or SaveTiming, and sFinishedValue is not reset.
        If dgvFinished.CurrentCell.OwningColumn.Name = "txtStatusR" Then
            Exit Sub
        End If

        ' Same one-shot edit test as in dgvCurrent_CellLeave, using sFinishedValue.
        Dim bEdited As Boolean = sFinishedValue IsNot Nothing AndAlso dgvFinished.Rows(e.RowIndex).Cells(e.ColumnIndex).FormattedValue.ToString <> sFinishedValue
        sFinishedValue = Nothing
        If dgvFinished.IsCurrentCellDirty = False And Not bEdited Then
            Return
        End If
        dgvFinished.EndEdit()

        If e.RowIndex < 0 Or e.ColumnIndex < 0 Then
            Return
        End If

        Dim dt As DataTable
        Dim rwEdit As DataRow()
        dt = _dataSet.Tables("tabCom")

        rwEdit = dt.Select("CompID = " & dgvFinished.Rows(e.RowIndex).Cells(0).Value.ToString)

        Dim sInpArt As String
        Dim sBIB As String
        Dim sTime As String

        sInpArt = dgvFinished.Rows(e.RowIndex).Cells(e.ColumnIndex).OwningColumn.Name
        sBIB = dgvFinished.Rows(e.RowIndex).Cells("numBIB").Value

        If Not DBNull.Value.Equals(dgvFinished.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) Then
            sTime = dgvFinished.Rows(e.RowIndex).Cells(e.ColumnIndex).Value.ToString
        Else
            sTime = String.Empty
        End If
        ' Mono ends the row's edit when its current row changes, so the typed value is taken back
        ' here. Once the grid has moved, a status is written again (CalcTiming writes the times),
        ' with no current cell, so that no edit box is open while the row leaves the view.
        Dim oTyped As Object = dgvFinished.Rows(e.RowIndex).Cells(e.ColumnIndex).Value
        ' For a time column, the text already read into sTime carries the value into CalcTiming;
        ' only a status column is written back from oTyped.
        rwEdit(0).CancelEdit()

        ' Mono's grid is still moving its current cell when CellLeave returns, so the row may only
        ' leave the view afterwards.
        BeginInvoke(New NoArgCallback(Sub()
                                          If sInpArt = "txtStatus" & iRuns Then dgvFinished.CurrentCell = Nothing : rwEdit(0)(sInpArt) = oTyped
                                          CalcTiming(rwEdit, sInpArt, sBIB, clK.NTS(sTime, 100), False)
                                          SaveTiming()
                                      End Sub))
    End Sub

    ''' <summary>
    ''' Converts the text with TTN, applies the competitor's numFact with TmF, and formats the
    ''' result again with TTS. The column name then chooses one branch: intermediate 1, 2 or 3, or
    ''' the final time of run iRuns. Each branch writes the text and number slots and reranks.
    ''' Exceptions inside the Try are only shown in a message box, so the caller still runs
    ''' SaveTiming with whatever was written before the failure.
    ''' </summary>
    Private Sub CalcTiming(rw As DataRow(), sInpArt As String, sBIB As String, sTime As String, Optional blnTT As Boolean = False)
        Dim dFTRaw As Double
        Dim dFT2 As Double
        Dim dFT3 As Double
        Dim sFT2 As String
        Dim sFT3 As String
        Dim dFT As Double
        Dim sGender As String
        Dim sCat As String

        ' These reads and conversions run before the Try, so a failure here is not caught by the
        ' message box below and reaches the caller.
        sGender = rw(0)("txtSex")
        sCat = rw(0)("txtCat")

        dFTRaw = clK.TTN(sTime, 100)
        dFT = clK.TmF(dFTRaw, CDbl(rw(0)("numFact")), 100, 2)
        sTime = clK.TTS(dFT, 100, False)

        Try
            If sInpArt = "txtR" & iRuns & "I1T" Then
                ' With blnTT in run 2 or later, an intermediate is stored relative to the previous
                ' total: a factored 75.40 with numT1T 60.00 stores 15.40. The final time never
                ' takes this subtraction.
                If iRuns > 1 AndAlso blnTT = True Then
                    dFT = dFT - rw(0)("numT" & iRuns - 1 & "T")
                    sTime = clK.TTS(dFT, 100, False)
                End If

                rw(0)("txtR" & iRuns & "I1T") = sTime
                rw(0)("numR" & iRuns & "I1T") = dFT
                ' Every intermediate set through this method is marked "MAN" in its ToD column.
                rw(0)("txtR" & iRuns & "I1ToD") = "MAN"
                clG.MainStatusInfo("Intermediate 1: BIB " & sBIB)
                rw(0).EndEdit()

                ' Reranks only this intermediate of this run, across the whole table.
                SetDiffRankInt(iRuns, 1)
            ElseIf sInpArt = "txtR" & iRuns & "I2T" Then
                If iRuns > 1 AndAlso blnTT = True Then
                    dFT = dFT - rw(0)("numT" & iRuns - 1 & "T")
                    sTime = clK.TTS(dFT, 100, False)
                End If

                rw(0)("txtR" & iRuns & "I2T") = sTime
                rw(0)("numR" & iRuns & "I2T") = dFT
                rw(0)("txtR" & iRuns & "I2ToD") = "MAN"
                clG.MainStatusInfo("Intermediate 2: BIB " & sBIB)
                rw(0).EndEdit()

                SetDiffRankInt(iRuns, 2)
            ElseIf sInpArt = "txtR" & iRuns & "I3T" Then
                If iRuns > 1 AndAlso blnTT = True Then
                    dFT = dFT - rw(0)("numT" & iRuns - 1 & "T")
                    sTime = clK.TTS(dFT, 100, False)
                End If

                rw(0)("txtR" & iRuns & "I3T") = sTime
                rw(0)("numR" & iRuns & "I3T") = dFT
                rw(0)("txtR" & iRuns & "I3ToD") = "MAN"
                clG.MainStatusInfo("Intermediate 3: BIB " & sBIB)
                rw(0).EndEdit()

                SetDiffRankInt(iRuns, 3)
            ElseIf sInpArt = "txtR" & iRuns & "FT" Then
                rw(0)("txtR" & iRuns & "FT") = sTime
                rw(0)("numR" & iRuns & "FT") = dFT
                ' numR{n}FTr keeps the time before the factor, and numR{n}FT the time after it.
                rw(0)("numR" & iRuns & "FTr") = dFTRaw

                ' A final time sets the run status to e.g. "OK2", which the LIKE 'OK*' filters of
                ' the ranking methods match.
                rw(0)("txtStatus" & iRuns) = "OK" & iRuns
                rw(0)("txtStatusT") = "OK" & iRuns

                rw(0)("numR" & iRuns & "Sort") = 1
                clG.MainStatusInfo("Run" & iRuns & " finished: BIB " & sBIB)
                rw(0).EndEdit()

                '   Setze Rangliste
                SetDiffRankRun(iRuns, sGender, sCat)

                ' Totals are cumulative: run 1 also refreshes totals 2 and 3 if those runs have
                ' final times. Example: numR1FT 50.12 and a run 2 time of 51.30 give numT2T
                ' 101.42. A run number above 3 updates no total.
                Select Case iRuns
                    Case Is = 1
                        rw(0)("numT1T") = dFT
                        rw(0)("txtT1T") = sTime

                        If Not IsDBNull(rw(0)("numR2FT")) Then
                            dFT2 = dFT + rw(0)("numR2FT")
                            sFT2 = clK.TTS(dFT2, 100, False)
                            rw(0)("numT2T") = dFT2
                            rw(0)("txtT2T") = sFT2

                            If Not IsDBNull(rw(0)("numR3FT")) Then
                                dFT3 = dFT + rw(0)("numR2FT") + rw(0)("numR3FT")
                                sFT3 = clK.TTS(dFT3, 100, False)
                                rw(0)("numT3T") = dFT3
                                rw(0)("txtT3T") = sFT3
                            End If
                        End If
                    Case Is = 2
                        ' If numR1FT is empty, this addition throws, and the Catch shows it; the
                        ' run slot and the run ranking written above stay.
                        dFT2 = rw(0)("numR1FT") + dFT
                        sFT2 = clK.TTS(dFT2, 100, False)
                        rw(0)("numT2T") = dFT2
                        rw(0)("txtT2T") = sFT2

                        If Not IsDBNull(rw(0)("numR3FT")) Then
                            dFT3 = rw(0)("numR1FT") + dFT + rw(0)("numR3FT")
                            sFT3 = clK.TTS(dFT3, 100, False)
                            rw(0)("numT3T") = dFT3
                            rw(0)("txtT3T") = sFT3
                        End If
                    Case Is = 3
                        dFT3 = rw(0)("numR1FT") + rw(0)("numR2FT") + dFT
                        sFT3 = clK.TTS(dFT3, 100, False)
                        rw(0)("numT3T") = dFT3
                        rw(0)("txtT3T") = sFT3
                End Select

                rw(0).EndEdit()
                ' Reranks all three totals for the competitor's sex and category, not just the
                ' current run's total.
                SetDiffRankTotal(sGender, sCat)
            End If


        Catch ex As Exception
            MessageBox.Show("CalcTiming:" & vbCrLf & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sorts all rows with a positive time for this intermediate by time, with ties ordered by
    ''' descending bib. The first row is the leader; each row gets its difference to the leader and
    ''' a rank. Equal times share the rank of the first of them, and the next distinct time takes
    ''' its position: 30.00, 30.00, 31.50 rank 1, 1, 3 with differences 0, 0, 1.50. Unlike the run
    ''' ranking, there is no sex or category filter.
    ''' </summary>
    Private Sub SetDiffRankInt(iRun As Integer, iInt As Integer)
        Dim sBIB As String = ""
        Dim dFTPrev As Double
        Dim dFTFirst As Double
        Dim dFT As Double
        Dim dDif As Double
        Dim iRank As Integer = 1
        Dim iRankLast As Integer = 0

        Dim rw As DataRow()
        Dim dt As DataTable
        dt = _dataSet.Tables("tabCom")

        rw = dt.Select("numR" & iRun & "I" & iInt & "T IS NOT NULL AND numR" & iRun & "I" & iInt & "T > 0", "numR" & iRun & "I" & iInt & "T, numBIB DESC")

        If rw.Count = 0 Then
            Exit Sub
        End If

        dFTFirst = rw(0)("numR" & iRun & "I" & iInt & "T")

        dFTPrev = 0
        For i As Integer = 0 To rw.GetUpperBound(0)
            dFT = rw(i)("numR" & iRun & "I" & iInt & "T")
            dDif = dFT - dFTFirst
            rw(i)("txtR" & iRun & "I" & iInt & "D") = clK.TTS(dDif, 100, False)

            ' Because only times above 0 are selected, the first row never equals the starting
            ' dFTPrev of 0 and always gets rank 1.
            If dFT = dFTPrev Then
                rw(i)("numR" & iRun & "I" & iInt & "R") = iRankLast
            Else
                rw(i)("numR" & iRun & "I" & iInt & "R") = iRank
                iRankLast = iRank
            End If

            dFTPrev = dFT
            iRank = iRank + 1
        Next

    End Sub

    ''' <summary>
    ''' Same difference and tie-ranking rule as SetDiffRankInt, but only over rows whose status for
    ''' this run starts with "OK" and that share the given sex and category. Each changed row is
    ''' ended with EndEdit.
    ''' </summary>
    Private Sub SetDiffRankRun(iRun As Integer, sGender As String, sCat As String)
        Dim sBIB As String = ""
        Dim dFTPrev As Double
        Dim dFTFirst As Double
        Dim dFT As Double
        Dim dDif As Double
        Dim iRank As Integer = 1
        Dim iRankLast As Integer = 0

        Dim rw As DataRow()
        Dim dt As DataTable
        dt = _dataSet.Tables("tabCom")

        ' Single quotes are doubled so that a sex or category containing an apostrophe stays a
        ' literal inside the filter expression.
        rw = dt.Select("txtStatus" & iRun & " LIKE 'OK*' AND txtSex = '" & Replace(sGender, "'", "''") & "' AND txtCat = '" & Replace(sCat, "'", "''") & "'", "numR" & iRun & "FT, numBIB DESC")

        If rw.Count = 0 Then
            Exit Sub
        End If

        dFTFirst = rw(0)("numR" & iRun & "FT")

        dFTPrev = 0
        For i As Integer = 0 To rw.GetUpperBound(0)
            dFT = rw(i)("numR" & iRun & "FT")
            dDif = dFT - dFTFirst
            rw(i)("txtR" & iRun & "D") = clK.TTS(dDif, 100, False)

            If dFT = dFTPrev Then
                rw(i)("numR" & iRun & "R") = iRankLast
            Else
                rw(i)("numR" & iRun & "R") = iRank
                iRankLast = iRank
            End If

            dFTPrev = dFT
            iRank = iRank + 1

            rw(i).EndEdit()
        Next

    End Sub

    ''' <summary>
    ''' Runs three independent passes, one per total (after runs 1, 2 and 3), each over competitors
    ''' of the given sex and category whose status for that run starts with "OK". Each pass uses the
    ''' same difference and tie-ranking rule as the run ranking, starting again at rank 1.
    ''' </summary>
    Private Sub SetDiffRankTotal(sGender As String, sCat As String)
        Dim sBIB As String = ""
        Dim dFTPrev As Double
        Dim dFTFirst As Double
        Dim dFT As Double
        Dim dDif As Double
        Dim iRank As Integer
        Dim iRankLast As Integer

        Dim rw As DataRow()
        Dim dt As DataTable
        dt = _dataSet.Tables("tabCom")

        iRank = 1
        iRankLast = 0
        ' Sorting by numR1FT gives the same order as numT1T, because CalcTiming sets both to the
        ' same value when run 1 finishes.
        rw = dt.Select("txtStatus1 LIKE 'OK*' AND txtSex = '" & Replace(sGender, "'", "''") & "' AND txtCat = '" & Replace(sCat, "'", "''") & "'", "numR1FT, numBIB DESC")
        If rw.Count > 0 Then
            dFTFirst = rw(0)("numT1T")

            dFTPrev = 0
            For i As Integer = 0 To rw.GetUpperBound(0)
                dFT = rw(i)("numT1T")
                dDif = dFT - dFTFirst
                rw(i)("txtT1D") = clK.TTS(dDif, 100, False)

                If dFT = dFTPrev Then
                    rw(i)("numT1R") = iRankLast
                Else
                    rw(i)("numT1R") = iRank
                    iRankLast = iRank
                End If

                dFTPrev = dFT
                iRank = iRank + 1
                rw(i).EndEdit()
            Next
        End If

        iRank = 1
        iRankLast = 0
        ' Only competitors with an OK status for run 2 get a second total rank, even if their run
        ' 1 is ranked.
        rw = dt.Select("txtStatus2 LIKE 'OK*' AND txtSex = '" & Replace(sGender, "'", "''") & "' AND txtCat = '" & Replace(sCat, "'", "''") & "'", "numT2T, numBIB DESC")
        If rw.Count > 0 Then
            dFTFirst = rw(0)("numT2T")

            dFTPrev = 0
            For i As Integer = 0 To rw.GetUpperBound(0)
                dFT = rw(i)("numT2T")
                dDif = dFT - dFTFirst
                rw(i)("txtT2D") = clK.TTS(dDif, 100, False)

                If dFT = dFTPrev Then
                    rw(i)("numT2R") = iRankLast
                Else
                    rw(i)("numT2R") = iRank
                    iRankLast = iRank
                End If

                dFTPrev = dFT
                iRank = iRank + 1
                rw(i).EndEdit()
            Next
        End If

        iRank = 1
        iRankLast = 0
        rw = dt.Select("txtStatus3 LIKE 'OK*' AND txtSex = '" & Replace(sGender, "'", "''") & "' AND txtCat = '" & Replace(sCat, "'", "''") & "'", "numT3T, numBIB DESC")
        If rw.Count > 0 Then
            dFTFirst = rw(0)("numT3T")

            dFTPrev = 0
            For i As Integer = 0 To rw.GetUpperBound(0)
                dFT = rw(i)("numT3T")
                dDif = dFT - dFTFirst
                rw(i)("txtT3D") = clK.TTS(dDif, 100, False)

                If dFT = dFTPrev Then
                    rw(i)("numT3R") = iRankLast
                Else
                    rw(i)("numT3R") = iRank
                    iRankLast = iRank
                End If

                dFTPrev = dFT
                iRank = iRank + 1
                rw(i).EndEdit()
            Next
        End If

    End Sub

#End Region

#Region "Get Timing"
    ''' <summary>
    ''' Each line delivered by the Alge event goes to ProcessPort with "u" as its second argument.
    ''' </summary>
    Private Sub timyUsb_LineReceived(sender As Object, e As Alge.DataReceivedEventArgs)
        ProcessPort(e.Data, "u")
    End Sub

#End Region

End Class
