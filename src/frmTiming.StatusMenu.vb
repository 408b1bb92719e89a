' Menu handlers that set a competitor's result status for the current run, and that convert
' statuses in bulk across the whole competitor table. The single-competitor handlers all edit
' rwStatus(0) and build column names from iRuns, so for run 2 "txtR" & iRuns & "FT" becomes
' txtR2FT. Each writes a status code such as DNS2 into txtStatusT and the run status columns, a
' numeric sort key into numR{n}Sort, and a summary into frmMain.lblStatusInfo. DNF, DSQ and OK
' then call SetDiffRankRun and SetDiffRankTotal with the row's txtSex and txtCat. The bulk
' handlers loop over every row of tabCom and pick rows by the prefix of their txtStatus{iRuns}
' value.
Partial Public Class frmTiming
    Inherits System.Windows.Forms.Form

#Region "Declarations"

#End Region

#Region "tsmiStatus"
    ''' <summary>
    ''' Marks the selected competitor NPS for the current run: it first blanks that run's timing,
    ''' diff and rank columns and its total columns, then writes status codes and sort keys.
    ''' </summary>
    Private Sub tsmiNPS_Click(sender As Object, e As EventArgs) Handles tsmiNPS.Click
        ' Start, intermediates I1 to I3 and finish are cleared in that order; text columns get ""
        ' and numeric columns get DBNull.Value.
        rwStatus(0)("txtR" & iRuns & "SToD") = ""
        rwStatus(0)("numR" & iRuns & "SToD") = DBNull.Value
        rwStatus(0)("txtR" & iRuns & "I1ToD") = ""
        rwStatus(0)("numR" & iRuns & "I1T") = DBNull.Value
        rwStatus(0)("txtR" & iRuns & "I1T") = ""
        rwStatus(0)("txtR" & iRuns & "I1D") = ""
        rwStatus(0)("numR" & iRuns & "I1R") = DBNull.Value
        rwStatus(0)("txtR" & iRuns & "I2ToD") = ""
        rwStatus(0)("numR" & iRuns & "I2T") = DBNull.Value
        rwStatus(0)("txtR" & iRuns & "I2T") = ""
        rwStatus(0)("txtR" & iRuns & "I2D") = ""
        rwStatus(0)("numR" & iRuns & "I2R") = DBNull.Value
        rwStatus(0)("txtR" & iRuns & "I3ToD") = ""
        rwStatus(0)("numR" & iRuns & "I3T") = DBNull.Value
        rwStatus(0)("txtR" & iRuns & "I3T") = ""
        rwStatus(0)("txtR" & iRuns & "I3D") = ""
        rwStatus(0)("numR" & iRuns & "I3R") = DBNull.Value
        rwStatus(0)("txtR" & iRuns & "FToD") = ""
        rwStatus(0)("numR" & iRuns & "FT") = DBNull.Value
        rwStatus(0)("txtR" & iRuns & "FT") = ""
        rwStatus(0)("txtR" & iRuns & "D") = ""
        rwStatus(0)("numR" & iRuns & "R") = DBNull.Value
        ' The run's total columns (numT{n}T, txtT{n}T, txtT{n}D, numT{n}R) are cleared as well as
        ' the run columns.
        rwStatus(0)("numT" & iRuns & "T") = DBNull.Value
        rwStatus(0)("txtT" & iRuns & "T") = ""
        rwStatus(0)("txtT" & iRuns & "D") = ""
        rwStatus(0)("numT" & iRuns & "R") = DBNull.Value
        rwStatus(0)("txtStatusR") = ""


        ' STATE: NPS
        ' ----------------
        Select Case iRuns 'status run & total
            ' A status set in run n is also written into the status and sort columns of every
            ' later run up to 3, while earlier runs keep theirs. NPS uses sort key 6, 10 or 14 for
            ' runs 1, 2 or 3. If iRuns is not 1 to 3, no case matches and only the clearing above
            ' takes effect.
            Case 1
                rwStatus(0)("txtStatusT") = "NPS1"
                rwStatus(0)("txtStatus1") = "NPS1"
                rwStatus(0)("numR1Sort") = 6
                rwStatus(0)("txtStatus2") = "NPS1"
                rwStatus(0)("numR2Sort") = 6
                rwStatus(0)("txtStatus3") = "NPS1"
                rwStatus(0)("numR3Sort") = 6
            Case 2
                rwStatus(0)("txtStatusT") = "NPS2"
                rwStatus(0)("txtStatus2") = "NPS2"
                rwStatus(0)("numR2Sort") = 10
                rwStatus(0)("txtStatus3") = "NPS2"
                rwStatus(0)("numR3Sort") = 10
            Case 3
                rwStatus(0)("txtStatusT") = "NPS3"
                rwStatus(0)("txtStatus3") = "NPS3"
                rwStatus(0)("numR3Sort") = 14
        End Select

        ' With numBIB 42 and iRuns 2, the label reads "BIB 42 run 2: NPS".
        frmMain.lblStatusInfo.Text = "BIB " & rwStatus(0)("numBIB") & " run " & iRuns & ": NPS"
    End Sub

    ''' <summary>
    ''' Sets DNQ without clearing any times or calling the ranking helpers.
    ''' </summary>
    Private Sub tsmiDNQ_Click(sender As Object, e As EventArgs) Handles tsmiDNQ.Click
        Select Case iRuns 'status run & total
            Case 1
                ' For run 1 only a message box is shown and no row column changes.
                MessageBox.Show("DNQ1 not possible!", "SpoResFIS", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Case 2
                ' DNQ2 gets sort key 3 in runs 2 and 3, while DNQ3 gets sort key 2 in run 3.
                rwStatus(0)("txtStatusT") = "DNQ2"
                rwStatus(0)("txtStatus2") = "DNQ2"
                rwStatus(0)("numR2Sort") = 3
                rwStatus(0)("txtStatus3") = "DNQ2"
                rwStatus(0)("numR3Sort") = 3
            Case 3
                rwStatus(0)("txtStatusT") = "DNQ3"
                rwStatus(0)("txtStatus3") = "DNQ3"
                rwStatus(0)("numR3Sort") = 2
        End Select

        frmMain.lblStatusInfo.Text = "BIB " & rwStatus(0)("numBIB") & " run " & iRuns & ": DNQ"
    End Sub

    ''' <summary>
    ''' Performs the same clearing as NPS, then sets DNS with sort keys 7, 11 or 15, each one above
    ''' the NPS key of the same run.
    ''' </summary>
    Private Sub tsmiDNS_Click(sender As Object, e As EventArgs) Handles tsmiDNS.Click
        rwStatus(0)("txtR" & iRuns & "SToD") = ""
        rwStatus(0)("numR" & iRuns & "SToD") = DBNull.Value
        rwStatus(0)("txtR" & iRuns & "I1ToD") = ""
        rwStatus(0)("numR" & iRuns & "I1T") = DBNull.Value
        rwStatus(0)("txtR" & iRuns & "I1T") = ""
        rwStatus(0)("txtR" & iRuns & "I1D") = ""
        rwStatus(0)("numR" & iRuns & "I1R") = DBNull.Value
        rwStatus(0)("txtR" & iRuns & "I2ToD") = ""
        rwStatus(0)("numR" & iRuns & "I2T") = DBNull.Value
        rwStatus(0)("txtR" & iRuns & "I2T") = ""
        rwStatus(0)("txtR" & iRuns & "I2D") = ""
        rwStatus(0)("numR" & iRuns & "I2R") = DBNull.Value
        rwStatus(0)("txtR" & iRuns & "I3ToD") = ""
        rwStatus(0)("numR" & iRuns & "I3T") = DBNull.Value
        rwStatus(0)("txtR" & iRuns & "I3T") = ""
        rwStatus(0)("txtR" & iRuns & "I3D") = ""
        rwStatus(0)("numR" & iRuns & "I3R") = DBNull.Value
        rwStatus(0)("txtR" & iRuns & "FToD") = ""
        rwStatus(0)("numR" & iRuns & "FT") = DBNull.Value
        rwStatus(0)("txtR" & iRuns & "FT") = ""
        rwStatus(0)("txtR" & iRuns & "D") = ""
        rwStatus(0)("numR" & iRuns & "R") = DBNull.Value
        rwStatus(0)("numT" & iRuns & "T") = DBNull.Value
        rwStatus(0)("txtT" & iRuns & "T") = ""
        rwStatus(0)("txtT" & iRuns & "D") = ""
        rwStatus(0)("numT" & iRuns & "R") = DBNull.Value
        rwStatus(0)("txtStatusR") = ""


        Select Case iRuns 'status run & total
            Case 1
                rwStatus(0)("txtStatusT") = "DNS1"
                rwStatus(0)("txtStatus1") = "DNS1"
                rwStatus(0)("numR1Sort") = 7
                rwStatus(0)("txtStatus2") = "DNS1"
                rwStatus(0)("numR2Sort") = 7
                rwStatus(0)("txtStatus3") = "DNS1"
                rwStatus(0)("numR3Sort") = 7
            Case 2
                rwStatus(0)("txtStatusT") = "DNS2"
                rwStatus(0)("txtStatus2") = "DNS2"
                rwStatus(0)("numR2Sort") = 11
                rwStatus(0)("txtStatus3") = "DNS2"
                rwStatus(0)("numR3Sort") = 11
            Case 3
                rwStatus(0)("txtStatusT") = "DNS3"
                rwStatus(0)("txtStatus3") = "DNS3"
                rwStatus(0)("numR3Sort") = 15
        End Select

        frmMain.lblStatusInfo.Text = "BIB " & rwStatus(0)("numBIB") & " run " & iRuns & ": DNS"
    End Sub

    ''' <summary>
    ''' Marks only the current run as START; sort keys and the status columns of later runs are left
    ''' unchanged.
    ''' </summary>
    Private Sub tsmiSTART_Click(sender As Object, e As EventArgs) Handles tsmiSTART.Click
        rwStatus(0)("txtStatusT") = "START" & iRuns
        rwStatus(0)("txtStatus" & iRuns) = "START" & iRuns
        ' "MAN" goes into the run's start time-of-day text, the same value that mnuPreStart and
        ' mnuPreDns write.
        rwStatus(0)("txtR" & iRuns & "SToD") = "MAN"

        frmMain.lblStatusInfo.Text = "BIB " & rwStatus(0)("numBIB") & " run " & iRuns & ": START"
    End Sub

    ''' <summary>
    ''' DNF keeps the recorded times and uses sort key 4, 8 or 12 for runs 1, 2 or 3.
    ''' </summary>
    Private Sub tsmiDNF_Click(sender As Object, e As EventArgs) Handles tsmiDNF.Click
        Select Case iRuns 'status run & total
            Case 1
                rwStatus(0)("txtStatusT") = "DNF1"
                rwStatus(0)("txtStatus1") = "DNF1"
                rwStatus(0)("numR1Sort") = 4
                rwStatus(0)("txtStatus2") = "DNF1"
                rwStatus(0)("numR2Sort") = 4
                rwStatus(0)("txtStatus3") = "DNF1"
                rwStatus(0)("numR3Sort") = 4
            Case 2
                rwStatus(0)("txtStatusT") = "DNF2"
                rwStatus(0)("txtStatus2") = "DNF2"
                rwStatus(0)("numR2Sort") = 8
                rwStatus(0)("txtStatus3") = "DNF2"
                rwStatus(0)("numR3Sort") = 8
            Case 3
                rwStatus(0)("txtStatusT") = "DNF3"
                rwStatus(0)("txtStatus3") = "DNF3"
                rwStatus(0)("numR3Sort") = 12
        End Select

        'Run
        rwStatus(0)("txtR" & iRuns & "D") = DBNull.Value
        ' Only the diff and rank of the run and of the total are nulled; the raw times stay in
        ' place.
        rwStatus(0)("numR" & iRuns & "R") = DBNull.Value

        'Total
        rwStatus(0)("txtT" & iRuns & "D") = DBNull.Value
        rwStatus(0)("numT" & iRuns & "R") = DBNull.Value
        rwStatus(0)("txtStatusR") = ""

        ' The ranking helpers are called after this row's diff and rank have been nulled, and
        ' receive the row's txtSex and txtCat values.
        Call SetDiffRankRun(iRuns, rwStatus(0)("txtSex"), rwStatus(0)("txtCat"))
        Call SetDiffRankTotal(rwStatus(0)("txtSex"), rwStatus(0)("txtCat"))

        frmMain.lblStatusInfo.Text = "BIB " & rwStatus(0)("numBIB") & " run " & iRuns & ": DNF"
    End Sub

    ''' <summary>
    ''' DSQ follows the same steps as DNF with sort key 5, 9 or 13, but txtStatusR is not touched.
    ''' </summary>
    Private Sub tsmiDSQ_Click(sender As Object, e As EventArgs) Handles tsmiDSQ.Click
        Select Case iRuns 'status run & total
            Case 1
                rwStatus(0)("txtStatusT") = "DSQ1"
                rwStatus(0)("txtStatus1") = "DSQ1"
                rwStatus(0)("numR1Sort") = 5
                rwStatus(0)("txtStatus2") = "DSQ1"
                rwStatus(0)("numR2Sort") = 5
                rwStatus(0)("txtStatus3") = "DSQ1"
                rwStatus(0)("numR3Sort") = 5
            Case 2
                rwStatus(0)("txtStatusT") = "DSQ2"
                rwStatus(0)("txtStatus2") = "DSQ2"
                rwStatus(0)("numR2Sort") = 9
                rwStatus(0)("txtStatus3") = "DSQ2"
                rwStatus(0)("numR3Sort") = 9
            Case 3
                rwStatus(0)("txtStatusT") = "DSQ3"
                rwStatus(0)("txtStatus3") = "DSQ3"
                rwStatus(0)("numR3Sort") = 13
        End Select

        'Run
        rwStatus(0)("txtR" & iRuns & "D") = DBNull.Value
        rwStatus(0)("numR" & iRuns & "R") = DBNull.Value

        'Total
        rwStatus(0)("txtT" & iRuns & "D") = DBNull.Value
        rwStatus(0)("numT" & iRuns & "R") = DBNull.Value

        Call SetDiffRankRun(iRuns, rwStatus(0)("txtSex"), rwStatus(0)("txtCat"))
        Call SetDiffRankTotal(rwStatus(0)("txtSex"), rwStatus(0)("txtCat"))

        frmMain.lblStatusInfo.Text = "BIB " & rwStatus(0)("numBIB") & " run " & iRuns & ": DSQ"
    End Sub

    ''' <summary>
    ''' OK sets sort key 1 for the current run only; unlike the failure statuses, it copies nothing
    ''' into the columns of later runs.
    ''' </summary>
    Private Sub tsmiOK_Click(sender As Object, e As EventArgs) Handles tsmiOK.Click
        rwStatus(0)("txtStatusT") = "OK" & iRuns
        rwStatus(0)("txtStatus" & iRuns) = "OK" & iRuns
        rwStatus(0)("numR" & iRuns & "Sort") = 1

        ' Calls the same ranking helpers as DNF and DSQ, after the status and sort key are set.
        SetDiffRankRun(iRuns, rwStatus(0)("txtSex"), rwStatus(0)("txtCat"))
        SetDiffRankTotal(rwStatus(0)("txtSex"), rwStatus(0)("txtCat"))

        frmMain.lblStatusInfo.Text = "BIB " & rwStatus(0)("numBIB") & " run " & iRuns & ": OK"
    End Sub
#End Region

#Region "Changing Menu"
#Region "mnuSave"
    Private Sub mnuSave_Click(sender As Object, e As EventArgs) Handles mnuSave.Click
        ' The status label shows whatever string SaveTiming returns; ShowWindow is then called
        ' with enumWindows.Timing.
        frmMain.lblStatusInfo.Text = SaveTiming()
        frmMain.ShowWindow(frmMain.enumWindows.Timing)
    End Sub
#End Region

#Region "mnuPreStart"
    ''' <summary>
    ''' Moves every tabCom row whose current-run status starts with PRE to START, writing the same
    ''' three columns tsmiSTART writes for one row.
    ''' </summary>
    Private Sub mnuPreStart_Click(sender As Object, e As EventArgs) Handles mnuPreStart.Click
        For Each CRow As DataRow In _dataSet.Tables("tabCom").Rows
            ' Like "PRE*" is a prefix match; a DBNull status gives "" from ToString and so never
            ' matches.
            If CRow("txtStatus" & iRuns).ToString Like "PRE*" Then
                CRow("txtStatusT") = "START" & iRuns
                CRow("txtStatus" & iRuns) = "START" & iRuns
                CRow("txtR" & iRuns & "SToD") = "MAN"
            End If
        Next
    End Sub
#End Region

#Region "mnuPreDns"
    ''' <summary>
    ''' Turns every PRE row of the current run into DNS with the same status and sort values as
    ''' tsmiDNS, but leaves that row's time columns as they are.
    ''' </summary>
    Private Sub mnuPreDns_Click(sender As Object, e As EventArgs) Handles mnuPreDns.Click
        For Each CRow As DataRow In _dataSet.Tables("tabCom").Rows
            If CRow("txtStatus" & iRuns).ToString Like "PRE*" Then
                Select Case iRuns 'status run & total
                    Case 1
                        CRow("txtStatusT") = "DNS1"
                        CRow("txtStatus1") = "DNS1"
                        CRow("numR1Sort") = 7
                        CRow("txtStatus2") = "DNS1"
                        CRow("numR2Sort") = 7
                        CRow("txtStatus3") = "DNS1"
                        CRow("numR3Sort") = 7
                    Case 2
                        CRow("txtStatusT") = "DNS2"
                        CRow("txtStatus2") = "DNS2"
                        CRow("numR2Sort") = 11
                        CRow("txtStatus3") = "DNS2"
                        CRow("numR3Sort") = 11
                    Case 3
                        CRow("txtStatusT") = "DNS3"
                        CRow("txtStatus3") = "DNS3"
                        CRow("numR3Sort") = 15
                End Select
                ' "MAN" is written after the Select for every matched row, even when iRuns is
                ' outside 1 to 3 and no status was set.
                CRow("txtR" & iRuns & "SToD") = "MAN"
            End If
        Next
    End Sub
#End Region

#Region "mnuStartDnf"
    ''' <summary>
    ''' Turns every row still in START for the current run into DNF with sort key 4, 8 or 12. Unlike
    ''' tsmiDNF, it neither nulls diff or rank columns nor calls the ranking helpers.
    ''' </summary>
    Private Sub mnuStartDnf_Click(sender As Object, e As EventArgs) Handles mnuStartDnf.Click
        For Each CRow As DataRow In _dataSet.Tables("tabCom").Rows
            ' Only rows whose status text begins with START are matched, so rows already finished,
            ' OK or in PRE are skipped.
            If CRow("txtStatus" & iRuns).ToString Like "START*" Then
                Select Case iRuns 'status run & total
                    Case 1
                        CRow("txtStatusT") = "DNF1"
                        CRow("txtStatus1") = "DNF1"
                        CRow("numR1Sort") = 4
                        CRow("txtStatus2") = "DNF1"
                        CRow("numR2Sort") = 4
                        CRow("txtStatus3") = "DNF1"
                        CRow("numR3Sort") = 4
                    Case 2
                        CRow("txtStatusT") = "DNF2"
                        CRow("txtStatus2") = "DNF2"
                        CRow("numR2Sort") = 8
                        CRow("txtStatus3") = "DNF2"
                        CRow("numR3Sort") = 8
                    Case 3
                        CRow("txtStatusT") = "DNF3"
                        CRow("txtStatus3") = "DNF3"
                        CRow("numR3Sort") = 12
                End Select
            End If
        Next
    End Sub
#End Region
#End Region
End Class
