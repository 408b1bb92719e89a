Partial Public Class frmTiming
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Decodes one fixed-position record received on sPort and applies it to the matching row of
    ''' tabCom for the current run iRuns. After the first character is dropped, the BIB is read from
    ''' positions 13–17, the tag from 27–30 and the time from 31–38. The tag picks the action:
    ''' "0000" records a start, "000P" marks DNS, "2551" records a finish or intermediate time, and
    ''' "255A" marks DNF. Any other tag changes nothing. Errors that no inner handler catches end in
    ''' the message box at the bottom.
    ''' </summary>
    Private Sub ProcessPortMicrogate(ByVal sInput As String, ByVal sPort As String)
        Try
            Dim blnRTMicro As Boolean = False
            Dim sTagMicro As String = ""
            Dim sBibMicro As String = ""
            Dim sTimeMicro As String = ""
            Dim sTTimeMicro As String = ""
            Dim dTTimeMicro As Double = 0.0
            With _dataSet.Tables("tabCom")
                ' Drops the leading character so the positions below count from the first data
                ' character. An empty input makes Strings.Right get a negative length and throw,
                ' which the outer handler reports.
                sInput = Strings.Right(sInput, Len(sInput) - 1)
                sTagMicro = Mid(sInput, 27, 4)
                ' Leading zeros are trimmed so the BIB matches numBIB and the grid cells, e.g.
                ' "00042" becomes "42". An all-zero field leaves an empty string, which CInt
                ' rejects further down.
                sBibMicro = Mid(sInput, 13, 5).TrimStart("0"c)
                sTimeMicro = Mid(sInput, 31, 8)
                ' Reformats the eight digits HHMMSSxx into clock form, e.g. "09341275" becomes
                ' "09:34:12.75". This text is stored as is and also converted to a number.
                sTimeMicro = Strings.Left(sTimeMicro, 2) & ":" & Mid(sTimeMicro, 3, 2) & ":" & Mid(sTimeMicro, 5, 2) & "." & Strings.Right(sTimeMicro, 2)
                Select Case sTagMicro
                    Case "0000"
                        ' The per-port setting strT<port>C0 gates the start channel: when it is
                        ' empty, start impulses from this port are ignored.
                        If My.Settings("strT" & sPort & "C0") = "" Then Exit Sub
                        ' The numeric form of the time of day is stored next to the text form, so
                        ' later timing calculations can work on the row.
                        dTTimeMicro = clsConvertTime.TTN(Strings.Left(sTimeMicro, 11), 100)
                        Try
                            ' Only riders who have a start number in the current run (numR<run>N
                            ' set) can take a start. Everyone else gets a status message and no
                            ' change.
                            Dim row() As DataRow = .Select("numBIB = " & CInt(sBibMicro) & " AND numR" & iRuns & "N IS NOT NULL")
                            If row.Count = 0 Then
                                frmMain.lblStatusInfo.Text = "[C0]: BIB " & sBibMicro & " not on start " & iRuns & " run"
                                Exit Sub
                            End If
                            dFact = row(0)("numFact")
                            blnRTStop = False
                            ' dicRT holds riders currently on course, keyed by the BIB text, with
                            ' the tick count of their first start impulse. A repeated start keeps
                            ' the original entry, and finish or DNF removes it.
                            If Not dicRT.ContainsKey(sBibMicro) Then
                                dicRT.Add(sBibMicro, Now.Ticks)
                            End If
                            row(0)("txtR" & iRuns & "SToD") = sTimeMicro
                            row(0)("numR" & iRuns & "SToD") = dTTimeMicro
                            row(0)("txtStatus" & iRuns) = "START" & iRuns
                            ' With automatic guide mode on, category "1VI" switches the guide
                            ' setting and both menu checks on. Any other category switches them
                            ' off.
                            If My.Settings.blnGuideAuto Then
                                If row(0)("txtCat") = "1VI" Then
                                    My.Settings.blnGuide = True
                                    mnuGuideNO.Checked = False
                                    mnuGuide1.Checked = True
                                Else
                                    My.Settings.blnGuide = False
                                    mnuGuideNO.Checked = True
                                    mnuGuide1.Checked = False
                                End If
                            End If
                            ' Ends the edit so the new start time and status are committed to the
                            ' row before the next record arrives.
                            row(0).EndEdit()
                        Catch ex As Exception
                            MessageBox.Show("Ups04:", Application.ProductName, _
                                            MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try

                    Case "000P"
                        'Set status as DNS
                        Dim row() As DataRow = .Select("numBIB = " & CInt(sBibMicro))
                        ' Wipes every time, difference and rank of this run: start, intermediates
                        ' 1–3, finish, run result and total result. This way a DNS leaves no
                        ' partial data behind.
                        row(0)("txtR" & iRuns & "SToD") = ""
                        row(0)("numR" & iRuns & "SToD") = DBNull.Value

                        row(0)("txtR" & iRuns & "I1ToD") = ""
                        row(0)("numR" & iRuns & "I1T") = DBNull.Value
                        row(0)("txtR" & iRuns & "I1T") = ""
                        row(0)("txtR" & iRuns & "I1D") = ""
                        row(0)("numR" & iRuns & "I1R") = DBNull.Value

                        row(0)("txtR" & iRuns & "I2ToD") = ""
                        row(0)("numR" & iRuns & "I2T") = DBNull.Value
                        row(0)("txtR" & iRuns & "I2T") = ""
                        row(0)("txtR" & iRuns & "I2D") = ""
                        row(0)("numR" & iRuns & "I2R") = DBNull.Value

                        row(0)("txtR" & iRuns & "I3ToD") = ""
                        row(0)("numR" & iRuns & "I3T") = DBNull.Value
                        row(0)("txtR" & iRuns & "I3T") = ""
                        row(0)("txtR" & iRuns & "I3D") = ""
                        row(0)("numR" & iRuns & "I3R") = DBNull.Value

                        row(0)("txtR" & iRuns & "FToD") = ""
                        row(0)("numR" & iRuns & "FT") = DBNull.Value
                        row(0)("txtR" & iRuns & "FT") = ""

                        row(0)("txtR" & iRuns & "D") = ""
                        row(0)("numR" & iRuns & "R") = DBNull.Value

                        row(0)("numT" & iRuns & "T") = DBNull.Value
                        row(0)("txtT" & iRuns & "T") = ""

                        row(0)("txtT" & iRuns & "D") = ""
                        row(0)("numT" & iRuns & "R") = DBNull.Value
                        row(0)("txtStatusR") = ""
                        ' A DNS in run n is written to run n and every later run, with sort keys
                        ' 7, 11 and 15 for runs 1, 2 and 3. For example, in run 2, txtStatus2 and
                        ' txtStatus3 become "DNS2" and both sort keys become 11.
                        Select Case iRuns
                            Case 1
                                row(0)("txtStatusT") = "DNS1"
                                row(0)("txtStatus1") = "DNS1"
                                row(0)("numR1Sort") = 7
                                row(0)("txtStatus2") = "DNS1"
                                row(0)("numR2Sort") = 7
                                row(0)("txtStatus3") = "DNS1"
                                row(0)("numR3Sort") = 7
                            Case 2
                                row(0)("txtStatusT") = "DNS2"
                                row(0)("txtStatus2") = "DNS2"
                                row(0)("numR2Sort") = 11
                                row(0)("txtStatus3") = "DNS2"
                                row(0)("numR3Sort") = 11
                            Case 3
                                row(0)("txtStatusT") = "DNS3"
                                row(0)("txtStatus3") = "DNS3"
                                row(0)("numR3Sort") = 15
                        End Select
                        frmMain.lblStatusInfo.Text = "BIB " & row(0)("numBIB") & " run " & iRuns & ": DNS"
                        'Finished!
                        'Input Time
                    Case "2551"
                        ' Channel C1 is configurable per port. When empty, the impulse is ignored.
                        ' When "FIN", it is treated as a finish. Any other value names an
                        ' intermediate column, e.g. "I2" in run 1 targets "txtR1I2T".
                        If My.Settings("strT" & sPort & "C1") = "" Then Exit Sub
                        If My.Settings("strT" & sPort & "C1") = "FIN" Then
                            Try
                                ' Checks every row with this BIB first, so a rider already marked
                                ' DNF, DNS, DSQ, NPS or DNQ in this run cannot receive a finish
                                ' time.
                                Dim row() As DataRow = .Select("numBIB = " & CInt(sBibMicro))
                                For Each r As DataRow In row
                                    Dim stat As String = r("txtStatus" & iRuns)
                                    If stat Like "DNF*" Or stat Like "DNS*" Or stat Like "DSQ*" Or stat Like "NPS*" Or stat Like "DNQ*" Then
                                        frmMain.lblStatusInfo.Text = "[RT]: BIB " & sBibMicro & " is eliminated!"
                                        Exit Sub
                                    End If
                                Next
                                row = .Select("numBIB = " & CInt(sBibMicro) & " AND numR" & iRuns & "N IS NOT NULL")
                                If row.Count = 0 Then
                                    frmMain.lblStatusInfo.Text = "[RT]: BIB " & sBibMicro & " not on start " & iRuns & " run"
                                    Exit Sub
                                End If

                                ' CalcTiming gets the finish-time column of the current run, the
                                ' BIB and the clock time. The row's total time and rank are then
                                ' read from its columns numT/txtT below.
                                CalcTiming(row, "txtR" & iRuns & "FT", CInt(sBibMicro), sTimeMicro, False) 'C1-Input Run depend

                                ' Persists the finish right away. The rider is then taken off the
                                ' live-timing list, and the total time is shown on screen while
                                ' timBreak runs.
                                SaveTiming()
                                blnRTStop = True
                                dicRT.Remove(sBibMicro)
                                lblRunTime.Text = row(0)("txtT" & iRuns & "T")
                                timBreak.Start()

                                'Port offen? sonst Exeption
                                If spSB.IsOpen Then
                                    ' The scoreboard now follows the first rider still in dicRT,
                                    ' or none when the dictionary is empty.
                                    sBibCurr = dicRT.Keys.ElementAtOrDefault(0)
                                    ' Builds a fixed-width scoreboard line from the sSB fields as
                                    ' they stand. The line holds the BIB padded to 3 characters,
                                    ' the first 3 characters of the nation (a shorter value
                                    ' throws), the class right-aligned in 8, the name cut or
                                    ' padded to exactly 15, the rank in 3 and the total time in 9.
                                    _sbBuffer = sSBStart & ".." & sSBBib.PadLeft(3, _paddingChar) & " " & sSBNat.Substring(0, 3) & sSBClass.PadLeft(8)
                                    _sbBuffer = _sbBuffer & sSBName.PadRight(15).Substring(0, 15)
                                    _sbBuffer = _sbBuffer & "Rk:" & CStr(row(0)("numT" & iRuns & "R")).PadLeft(3) & row(0)("txtT" & iRuns & "T").PadLeft(9)
                                    _sbBuffer = _sbBuffer & sSBEnd
                                    spSB.Write(_sbBuffer)
                                End If

                                ' When a rider from another category finishes, the finished-list
                                ' filter switches to that category. For example, category "2ST"
                                ' with sex "M" selects "2STM", and its SelectedIndexChanged
                                ' handler then re-filters the view.
                                If _category <> row(0)("txtCat") Then
                                    _category = row(0)("txtCat")
                                    cboFinCategoryFilter.SelectedValue = _category & row(0)("txtSex")
                                End If
                                row(0).EndEdit()
                            Catch ex As Exception
                                MessageBox.Show("Ups06:" & vbNewLine & ex.Message, Application.ProductName, _
                                                MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        Else
                            Try
                                Dim row() As DataRow = .Select("numBIB = " & CInt(sBibMicro) & " AND numR" & iRuns & "N IS NOT NULL")
                                If row.Count = 0 Then
                                    frmMain.lblStatusInfo.Text = "[RT]: BIB " & sBibMicro & " not on start" & iRuns & " run"
                                    Exit Sub
                                End If
                                ' For an intermediate channel, the setting value is inserted into
                                ' the column name passed to CalcTiming. No save or scoreboard
                                ' output happens on this path.
                                CalcTiming(row, "txtR" & iRuns & My.Settings("strT" & sPort & "C1") & "T", CInt(sBibMicro), sTimeMicro, False) 'C1-Input Run depend
                                row(0).EndEdit()
                            Catch ex As Exception
                                MessageBox.Show("Ups07:" & vbNewLine & ex.Message, Application.ProductName, _
                                               MessageBoxButtons.OK, MessageBoxIcon.Error)
                            End Try
                        End If
                        'Pruefen ob BIB im finished ist
                        'Wenn ja Scroll To and highlight Row
                        Try
                            ' Runs after both the finish and the intermediate paths. It scrolls to
                            ' the row whose second cell equals the BIB and paints it lime. It
                            ' resets any other row still lime, so at most the latest rider stays
                            ' highlighted.
                            For _index = 0 To dgvFinished.RowCount - 1
                                If dgvFinished.Rows(_index).Cells(1).Value = sBibMicro Then
                                    dgvFinished.FirstDisplayedScrollingRowIndex = _index
                                    dgvFinished.Rows(_index).DefaultCellStyle.BackColor = Color.Lime
                                Else
                                    If dgvFinished.Rows(_index).DefaultCellStyle.BackColor = Color.Lime Then
                                        dgvFinished.Rows(_index).DefaultCellStyle.BackColor = dgvFinished.RowsDefaultCellStyle.BackColor
                                    End If
                                End If
                            Next
                        Catch ex As Exception
                            MessageBox.Show("Ups08:" & vbNewLine & ex.Message, Application.ProductName, _
                                            MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                    Case "255A"
                        Dim row() As DataRow = .Select("numBIB = " & CInt(sBibMicro))
                        ' A DNF takes the rider off the live-timing list, whether or not the rider
                        ' was on it.
                        dicRT.Remove(sBibMicro)
                        ' As with DNS, the status is carried into later runs, here with sort keys
                        ' 4, 8 and 12 for runs 1, 2 and 3.
                        Select Case iRuns
                            Case 1
                                row(0)("txtStatusT") = "DNF1"
                                row(0)("txtStatus1") = "DNF1"
                                row(0)("numR1Sort") = 4
                                row(0)("txtStatus2") = "DNF1"
                                row(0)("numR2Sort") = 4
                                row(0)("txtStatus3") = "DNF1"
                                row(0)("numR3Sort") = 4
                            Case 2
                                row(0)("txtStatusT") = "DNF2"
                                row(0)("txtStatus2") = "DNF2"
                                row(0)("numR2Sort") = 8
                                row(0)("txtStatus3") = "DNF2"
                                row(0)("numR3Sort") = 8
                            Case 3
                                row(0)("txtStatusT") = "DNF3"
                                row(0)("txtStatus3") = "DNF3"
                                row(0)("numR3Sort") = 12
                        End Select
                        ' Run and total differences and ranks are cleared. The two SetDiff calls
                        ' then recompute them for the rider's sex and category without this rider.
                        row(0)("txtR" & iRuns & "D") = DBNull.Value
                        row(0)("numR" & iRuns & "R") = DBNull.Value
                        row(0)("txtT" & iRuns & "D") = DBNull.Value
                        row(0)("numT" & iRuns & "R") = DBNull.Value
                        row(0)("txtStatusR") = ""
                        SetDiffRankRun(iRuns, row(0)("txtSex"), row(0)("txtCat"))
                        SetDiffRankTotal(row(0)("txtSex"), row(0)("txtCat"))
                        frmMain.lblStatusInfo.Text = "BIB " & row(0)("numBIB") & " run " & iRuns & ": DNF"
                End Select
            End With
        Catch ex As Exception
            MsgBox("ProcessPortMicrogate: " & vbNewLine & ex.Message)
        End Try
    End Sub

    Private Sub cboFinCategoryFilter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFinCategoryFilter.SelectedIndexChanged
        Try
            ' The combined category value splits into its parts: "5MBW" gives sex "W" (last
            ' character) and category "5MB" (first three). Only rows with status OK in the current
            ' run are kept. Any error while the combo is not yet filled is swallowed.
            _finishedView.RowFilter = "txtStatus" & iRuns & " LIKE 'OK*' AND txtSex = '" & Strings.Right(cboFinCategoryFilter.SelectedValue, 1) & "' AND txtCat = '" & Strings.Left(cboFinCategoryFilter.SelectedValue, 3) & "'"
            ' Resetting the second combo to "ranked" fires its handler, which applies the same
            ' filter together with the rank sort.
            cboFinCompFilter.SelectedIndex = 0
        Catch
        End Try
    End Sub
    Private Sub cboFinCompFilter_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboFinCompFilter.SelectedIndexChanged
        Select Case cboFinCompFilter.SelectedIndex
            Case 0
                _finishedView.RowFilter = "txtStatus" & iRuns & " LIKE 'OK*' AND txtSex = '" & Strings.Right(cboFinCategoryFilter.SelectedValue, 1) & "' AND txtCat = '" & Strings.Left(cboFinCategoryFilter.SelectedValue, 3) & "'"
                ' Ranked view is ordered by total rank of the current run, and rows with equal
                ' rank by BIB descending.
                _finishedView.Sort = "numT" & iRuns & "R, numBIB DESC"
            Case 1
                ' Not-ranked view lists all riders whose status in the current run is DNS, DNF,
                ' DSQ, DNQ or NPS for that run, across every category.
                _finishedView.RowFilter = "txtStatus" & iRuns & " = 'DNS" & iRuns & "' OR txtStatus" & iRuns & " = 'DNF" & iRuns & "' OR txtStatus" & iRuns & " = 'DSQ" & _
                                        iRuns & "' OR txtStatus" & iRuns & " = 'DNQ" & iRuns & "' OR txtStatus" & iRuns & " = 'NPS" & iRuns & "'"
                _finishedView.Sort = "txtStatus" & iRuns & ", numBIB"
        End Select
    End Sub

    ''' <summary>
    ''' Builds the 15 status choices as a one-column table, one row per array entry in array order.
    ''' </summary>
    Private Function setStatusTbl() As DataTable
        Dim tblStati As New DataTable("Status")
        tblStati.Columns.Add("Stati", GetType(String))
        Dim array() As String = {"PRE", "START", "OK", "DNS1", "DNS2", "DNS3", "DNF1", "DNF2", "DNF3", "DSQ1", "DSQ2", "DSQ3", "NPS1", "NPS2", "NPS3"}
        For i As Integer = 1 To 15
            tblStati.Rows.Add(tblStati.NewRow)
            tblStati.Rows(i - 1)(0) = array(i - 1)
        Next
        Return tblStati
    End Function
    ''' <summary>
    ''' Each value is a three-character category code followed by the sex letter. This is the format
    ''' the category filter splits apart and the finish path rebuilds from txtCat and txtSex.
    ''' </summary>
    Private Function setFinCategoryFilterTbl() As DataTable
        Dim dt As New DataTable("FinCategoryView")
        dt.Columns.Add("Value", GetType(String))
        dt.Columns.Add("Display", GetType(String))
        Dim array() As String = {"1VIW", "2STW", "3SIW", "4GKW", "5MBW", "6DSW", "1VIM", "2STM", "3SIM", "4GKM", "5MBM", "6DSM"}
        Dim array1() As String = {"Visual-Impared Women", "Standing Women", "Sitting Women", "Guests Women", _
                                  "Mentally Handicapped Women", "Down Syndrom Women", "Visual-Impared Men", _
                                   "Standing Men", "Sitting Men", "Guests Men", _
                                  "Mentally Handicapped Men", "Down Syndrom Men"}

        For i As Integer = 1 To 12
            dt.Rows.Add(dt.NewRow)
            dt.Rows(i - 1)(0) = array(i - 1)
            dt.Rows(i - 1)(1) = array1(i - 1)
        Next

        Return dt
    End Function
    ''' <summary>
    ''' Two entries, numbered 1 and 2. Their order matches the selected indexes 0 and 1 used by the
    ''' comp-filter handler.
    ''' </summary>
    Private Function setFinCompFilterTbl() As DataTable
        Dim dt As New DataTable("FinCompView")
        dt.Columns.Add("Nr", GetType(Byte))
        dt.Columns.Add("Value", GetType(String))
        Dim array() As String = {"ranked Comp.", "Not ranked Comp."}

        For i As Integer = 1 To 2
            dt.Rows.Add(dt.NewRow)
            dt.Rows(i - 1).Item(0) = i
            dt.Rows(i - 1)(1) = array(i - 1)
        Next
        Return dt
    End Function
    Private Function SaveTiming() As String
        ' GetChanges returns Nothing when no row was changed, so nothing is written and only a
        ' message is returned.
        Dim dsChanges As DataSet = _dataSet.GetChanges
        If Not dsChanges Is Nothing Then
            Try
                ' The data set is written by setComp, then the changes are merged and accepted. It
                ' is then replaced by a fresh copy from getComp, so any DataRow held elsewhere
                ' belongs to the old set afterwards. On failure, pending changes are rejected.
                setComp(_dataSet)
                _dataSet.Merge(dsChanges)
                _dataSet.AcceptChanges()
                _dataSet = getComp()
                SaveTiming = "Dataset(s) saved!"
            Catch ex As Exception
                _dataSet.RejectChanges()
                SaveTiming = "SaveTiming: " & ex.Message
            End Try
        Else
            SaveTiming = "Nothing to save!"
        End If
    End Function

    ''' <summary>
    ''' Resets the rider in rwStatus(0) to "PRE" for the current run, clears that run's differences
    ''' and ranks, and recomputes ranks for the rider's sex and category.
    ''' </summary>
    Private Sub tsmiPRE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiPRE.Click
        rwStatus(0)("txtStatusT") = "PRE" & iRuns
        rwStatus(0)("txtStatus" & iRuns) = "PRE" & iRuns
        rwStatus(0)("txtR" & iRuns & "D") = DBNull.Value
        rwStatus(0)("numR" & iRuns & "R") = DBNull.Value
        rwStatus(0)("txtT" & iRuns & "D") = DBNull.Value
        rwStatus(0)("numT" & iRuns & "R") = DBNull.Value
        SetDiffRankRun(iRuns, rwStatus(0)("txtSex"), rwStatus(0)("txtCat"))
        SetDiffRankTotal(rwStatus(0)("txtSex"), rwStatus(0)("txtCat"))
    End Sub
End Class
