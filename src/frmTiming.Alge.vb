' Decodes one line received from a timing device on a serial port and applies it to the runner
' table tabCom, the start and finished grids, the labels and an optional scoreboard port. The
' first character picks a local command: s, c, n or ?. Any other line carries a bib in characters
' 2 to 5, a channel code in characters 7 to 8 and a time in characters 11 to 21. Channel codes
' write into run-specific columns whose names are built from the form's run number iRuns and from
' per-port channel settings, so iRuns must match the columns of tabCom. Forced numbers set the
' current-runner fields that later scoreboard writes reuse. A C0 start can switch the guide
' setting, which changes how later lines are parsed.
Imports combit.ListLabel22
Imports System.Data.OleDb
Imports System.IO.Ports
Imports System.Resources
Imports clsSpoResPAR

Partial Public Class frmTiming
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Errors are reported in message boxes rather than passed back to the caller. Inner Try blocks
    ''' show their own numbered messages, and everything else reaches the outer handler. sPort is
    ''' spliced into setting names built as "strT" &amp; sPort &amp; "C1", so it must name a port
    ''' that has those settings.
    ''' </summary>
    Private Sub ProcessPort(ByVal sInput As String, ByVal sPort As String)

        Dim blnCheck As Boolean = True
        Try
            ' This stays False and is passed unchanged as the last CalcTiming argument for
            ' channels c2 to c9.
            Dim blnIn As Boolean = False
            Dim sType As String = ""
            Dim sBib As String = ""
            Dim sStatus As String = ""
            Dim sTime As String = ""
            Dim dGTime As Double = 0
            ' All lookups use this table. Each Select builds its filter with CInt(sBib), so a bib
            ' that is not numeric throws and ends in the outer handler.
            Dim dtRunner As DataTable = _dataSet.Tables("tabCom")
            Dim drsRunner As DataRow()

            ' Mid is 1-based: for a line starting "s0012", Mid(sInput, 2, 4) is "0012" and
            ' TrimStart leaves "12". A bib field of "0000" trims to an empty string.
            If Microsoft.VisualBasic.Left(sInput, 1) = "s" Then
                '*** Start Number
                sType = "s"
                sBib = Mid(sInput, 2, 4).TrimStart("0")
            ElseIf Microsoft.VisualBasic.Left(sInput, 1) = "c" Then
                '*** Catch NO More RUN
                sType = "c"
                sBib = Mid(sInput, 2, 4).TrimStart("0")
            ElseIf Microsoft.VisualBasic.Left(sInput, 1) = "n" Then
                '*** Forced Number
                sType = "n"
                sBib = Mid(sInput, 2, 4).TrimStart("0")

                ' An all-zero or missing number gives an empty bib, which ends processing before
                ' any lookup.
                If sBib = "" Then
                    Exit Try
                End If

                ' These current-runner fields outlive the call and supply the bib, nation, class
                ' and name for the scoreboard line written by a later RT finish.
                Me.sBibCurr = sBib

                ' drsRunner(0) assumes the bib exists. An unknown bib makes the index throw into
                ' the outer handler, and by then sBibCurr has already changed.
                drsRunner = dtRunner.Select("numBIB = " & CInt(sBib))
                Me.dFact = drsRunner(0).Item("numFact")

                lblBIB.Text = Me.sBibCurr
                lblName.Text = drsRunner(0).Item("Name")
                lblNPC.Text = drsRunner(0).Item("txtNat")
                lblClass.Text = drsRunner(0).Item("txtCla")

                Me.sSBBib = Me.sBibCurr
                Me.sSBName = drsRunner(0).Item("Name")
                Me.sSBNat = drsRunner(0).Item("txtNat")
                Me.sSBClass = drsRunner(0).Item("txtCla")
                ' Run 1 has no earlier result, so the display starts at 00.00. Later runs read the
                ' previous run's final time column, for example numR1FT when iRuns is 2.
                If Me.iRuns = 1 Then
                    Me.dFTPrev = 0
                    lblRunTime.Text = "00.00"
                    If spSB.IsOpen = True Then
                        ' Layout: start marker, "..", the bib padded left to 3 with _paddingChar,
                        ' a space, the first 3 characters of the nation, and the class padded to
                        ' 8. Then come the name padded and cut to exactly 15 characters, the time
                        ' right-aligned in 15, and the end marker. Substring(0, 3) needs a nation
                        ' of at least 3 characters, otherwise it throws.
                        Me._sbBuffer = Me.sSBStart & ".." & Me.sSBBib.PadLeft(3, Me._paddingChar) & " " & Me.sSBNat.Substring(0, 3) & Me.sSBClass.PadLeft(8)
                        Me._sbBuffer = Me._sbBuffer & Me.sSBName.PadRight(15).Substring(0, 15)
                        Me._sbBuffer = Me._sbBuffer & "00.00".PadLeft(15)
                        Me._sbBuffer = Me._sbBuffer & Me.sSBEnd
                        Me.spSB.Write(Me._sbBuffer)
                    End If
                Else
                    ' A DBNull in the previous run's final time column cannot be assigned to the
                    ' Double, so it throws into the outer handler.
                    Me.dFTPrev = drsRunner(0).Item("numR" & iRuns - 1 & "FT")
                    lblRunTime.Text = clsConvertTime.TTS(Me.dFTPrev, 100, False)
                    ' In later runs the write is gated on the scoreboard device setting, and as in
                    ' run 1 on the port being open.
                    If My.Settings.strDeviceSB <> "Not Used" AndAlso spSB.IsOpen Then
                        Me._sbBuffer = Me.sSBStart & ".." & Me.sSBBib.PadLeft(3, Me._paddingChar) & " " & Me.sSBNat.Substring(0, 3) & Me.sSBClass.PadLeft(8)
                        Me._sbBuffer = Me._sbBuffer & Me.sSBName.PadRight(15).Substring(0, 15)
                        Me._sbBuffer = Me._sbBuffer & clsConvertTime.TTS(Me.dFTPrev, 100, False).PadLeft(15)
                        Me._sbBuffer = Me._sbBuffer & Me.sSBEnd
                        Me.spSB.Write(Me._sbBuffer)
                    End If
                End If
                ' This is False from a forced number until the next RT finish on a FIN channel
                ' sets it True.
                Me.blnRTStop = False
            ElseIf Microsoft.VisualBasic.Left(sInput, 1) = "?" Then
                ' A line starting with "?" is dropped unless guide automation and guide mode are
                ' both on. In that case it is parsed like a normal device line, from the same
                ' character positions.
                If My.Settings.blnGuideAuto = True Then
                    Select Case My.Settings.blnGuide
                        Case False
                            sType = "?"
                        Case True
                            sType = Mid(sInput, 7, 2)
                            sBib = Mid(sInput, 2, 4).TrimStart("0")
                            sTime = Mid(sInput, 11, 11)
                    End Select
                Else
                    sType = "?"
                End If
            Else
                ' Any other first character means a device line. For example, characters 7 to 8 of
                ' "RT" with a bib field of "0042" give sType "RT" and sBib "42".
                sType = Mid(sInput, 7, 2)
                If My.Settings.blnGuideAuto = True Then
                    Select Case My.Settings.blnGuide
                        Case False
                            sType = Mid(sInput, 7, 2)
                            sBib = Mid(sInput, 2, 4).TrimStart("0")
                            sTime = Mid(sInput, 11, 11)
                        Case True
                            ' With guide mode on, plain RT lines become "?" and are dropped. In
                            ' that mode only "?"-prefixed RT lines reach the finish logic.
                            If sType = "RT" Then
                                sType = "?"

                            Else
                                sType = Mid(sInput, 7, 2)
                            End If
                            sBib = Mid(sInput, 2, 4).TrimStart("0")
                            sTime = Mid(sInput, 11, 11)
                    End Select

                Else
                    sType = Mid(sInput, 7, 2)
                    sBib = Mid(sInput, 2, 4).TrimStart("0")
                    sTime = Mid(sInput, 11, 11)
                End If

            End If
            ' This second dispatch runs on the decoded type. The comparisons are case-sensitive,
            ' so "C0" and "C1" are distinct from the one-letter "c" command and from channels "c2"
            ' to "c9".
            If sType = "n" Then
                If sBib = "" Then
                    Exit Try
                End If
                drsRunner = dtRunner.Select("numBIB = " & CInt(sBib))
            ElseIf sType = "?" Then
                ' Lines marked "?" skip all processing.
                GoTo exitprocess
            ElseIf sType = "s" Then
                If sBib = "" Then
                    Exit Try
                End If
                ' Rows whose second cell matches the bib turn yellow, and any other yellow row
                ' returns to the default colour. Only the "s" command's bib stays highlighted; the
                ' current-runner fields are not touched.
                Try
                    For _index = 0 To Me.dgvStartlist.RowCount - 1
                        If dgvStartlist.Rows(_index).Cells(1).Value = sBib Then
                            Me.dgvStartlist.Rows(_index).DefaultCellStyle.BackColor = Color.Yellow
                        Else
                            If Me.dgvStartlist.Rows(_index).DefaultCellStyle.BackColor = Color.Yellow Then
                                Me.dgvStartlist.Rows(_index).DefaultCellStyle.BackColor = Me.dgvStartlist.RowsDefaultCellStyle.BackColor
                            End If
                        End If
                    Next
                Catch ex As Exception
                    MessageBox.Show("Ups01:", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            ElseIf sType = "c" Then

                Try
                    ' The channel code in characters 7 to 8 chooses what to cancel. C0 undoes a
                    ' start. C1 wipes the run's intermediates, finish, ranks and T columns back to
                    ' the started state. Any other code changes nothing.
                    If Mid(sInput, 7, 2) = "C0" Then
                        drsRunner = dtRunner.Select("numBIB = " & CInt(sBib))
                        ' The status becomes PRE plus the run number, for example PRE2 in run 2.
                        ' The start time of day is cleared in both its text and numeric forms.
                        drsRunner(0).Item("txtStatus" & Me.iRuns) = "PRE" & Me.iRuns
                        drsRunner(0).Item("txtR" & Me.iRuns & "SToD") = ""
                        drsRunner(0).Item("numR" & Me.iRuns & "SToD") = DBNull.Value
                        drsRunner(0).Item("txtStatusT") = "PRE"
                        Try
                            For _index = 0 To Me.dgvStartlist.RowCount - 1
                                If dgvStartlist.Rows(_index).Cells(1).Value = sBib Then
                                    Me.dgvStartlist.Rows(_index).DefaultCellStyle.BackColor = Color.Yellow
                                Else
                                    If Me.dgvStartlist.Rows(_index).DefaultCellStyle.BackColor = Color.Yellow Then
                                        Me.dgvStartlist.Rows(_index).DefaultCellStyle.BackColor = Me.dgvStartlist.RowsDefaultCellStyle.BackColor
                                    End If
                                End If
                            Next
                        Catch ex As Exception
                            MessageBox.Show("Ups02:", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                        End Try
                        drsRunner(0).EndEdit()
                    ElseIf Mid(sInput, 7, 2) = "C1" Then
                        ' This clears intermediates I1 to I3, the finish, the rank columns and the
                        ' T columns for the current run, and sets the statuses back to START.
                        ' numR<run>Sort is set to 0 rather than to null.
                        drsRunner = dtRunner.Select("numBIB = " & CInt(sBib))
                        drsRunner(0).Item("txtR" & Me.iRuns & "I1ToD") = ""
                        drsRunner(0).Item("numR" & Me.iRuns & "I1T") = DBNull.Value
                        drsRunner(0).Item("txtR" & Me.iRuns & "I1T") = ""
                        drsRunner(0).Item("txtR" & Me.iRuns & "I1D") = ""
                        drsRunner(0).Item("numR" & Me.iRuns & "I1R") = DBNull.Value
                        drsRunner(0).Item("txtR" & Me.iRuns & "I2ToD") = ""
                        drsRunner(0).Item("numR" & Me.iRuns & "I2T") = DBNull.Value
                        drsRunner(0).Item("txtR" & Me.iRuns & "I2T") = ""
                        drsRunner(0).Item("txtR" & Me.iRuns & "I2D") = ""
                        drsRunner(0).Item("numR" & Me.iRuns & "I2R") = DBNull.Value
                        drsRunner(0).Item("txtR" & Me.iRuns & "I3ToD") = ""
                        drsRunner(0).Item("numR" & Me.iRuns & "I3T") = DBNull.Value
                        drsRunner(0).Item("txtR" & Me.iRuns & "I3T") = ""
                        drsRunner(0).Item("txtR" & Me.iRuns & "I3D") = ""
                        drsRunner(0).Item("numR" & Me.iRuns & "I3R") = DBNull.Value
                        drsRunner(0).Item("txtR" & Me.iRuns & "FToD") = ""
                        drsRunner(0).Item("numR" & Me.iRuns & "FT") = DBNull.Value
                        drsRunner(0).Item("txtR" & Me.iRuns & "FT") = ""
                        drsRunner(0).Item("txtR" & Me.iRuns & "D") = ""
                        drsRunner(0).Item("numR" & Me.iRuns & "R") = DBNull.Value
                        drsRunner(0).Item("numR" & Me.iRuns & "Sort") = 0
                        drsRunner(0).Item("txtStatus" & Me.iRuns) = "START" & Me.iRuns
                        drsRunner(0).Item("numT" & Me.iRuns & "T") = DBNull.Value
                        drsRunner(0).Item("txtT" & Me.iRuns & "T") = ""
                        drsRunner(0).Item("txtT" & Me.iRuns & "D") = ""
                        drsRunner(0).Item("numT" & Me.iRuns & "R") = DBNull.Value
                        drsRunner(0).Item("txtStatusT") = "START"
                        drsRunner(0).Item("txtStatusR") = ""
                        drsRunner(0).EndEdit()
                    End If
                Catch ex As Exception
                    MessageBox.Show("Ups03:", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            ElseIf sType = "C0" Then
                ' An empty channel setting for this port disables the channel. For a port value P
                ' the setting read is strTPC0.
                If My.Settings.Item("strT" & sPort & "C0") = "" Then
                    Exit Try
                End If
                ' This records the local clock tick of the first C0 for a bib, and a repeated
                ' start keeps the first entry. The entry is removed only by an RT finish on a FIN
                ' channel.
                If Not Me.dicRT.ContainsKey(sBib) Then
                    Me.dicRT.Add(sBib, Now.Ticks)
                End If
                ' Only the first 11 characters of the time are converted, matching the length
                ' taken from the line.
                dGTime = clsConvertTime.TTN(Microsoft.VisualBasic.Left(sTime, 11), 100)
                Try
                    ' The IS NOT NULL condition limits the match to runners listed for the current
                    ' run, for example numR2N in run 2. Other bibs only get a status-bar message,
                    ' but their dicRT entry above has already been added.
                    drsRunner = dtRunner.Select("numBIB = " & CInt(sBib) & " AND numR" & Me.iRuns & "N IS NOT NULL")
                    If drsRunner.Count = 0 Then
                        frmMain.lblStatusInfo.Text = "[C0]: BIB " & sBib & " not on start " & Me.iRuns & " run"
                        Exit Try
                    End If
                    drsRunner(0).Item("txtR" & Me.iRuns & "SToD") = sTime
                    drsRunner(0).Item("numR" & Me.iRuns & "SToD") = dGTime
                    drsRunner(0).Item("txtStatus" & Me.iRuns) = "START" & Me.iRuns
                    ' With guide automation on, a start of category 1VI turns guide mode on and
                    ' any other category turns it off. This decides how the next RT and "?" lines
                    ' are parsed.
                    If My.Settings.blnGuideAuto Then
                        If drsRunner(0).Item("txtCat") = "1VI" Then
                            My.Settings.blnGuide = True
                            mnuGuideNO.Checked = False
                            mnuGuide1.Checked = True
                        Else
                            My.Settings.blnGuide = False
                            mnuGuideNO.Checked = True
                            mnuGuide1.Checked = False
                        End If
                    End If
                    drsRunner(0).EndEdit()
                Catch ex As Exception
                    MessageBox.Show("Ups04:", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            ElseIf sType = "C1" Then
                '*** END 
                If My.Settings.Item("strT" & sPort & "C1") = "" Then
                    Exit Try
                End If
                Try
                    ' C1 only stores the finish time of day as text; no time is calculated here.
                    drsRunner = dtRunner.Select("numBIB = " & CInt(sBib) & " AND numR" & Me.iRuns & "N IS NOT NULL")
                    If drsRunner.Count = 0 Then
                        frmMain.lblStatusInfo.Text = "[C1]: BIB " & sBib & " not on start " & Me.iRuns & " run"
                        Exit Try
                    End If
                    drsRunner(0).Item("txtR" & Me.iRuns & "FToD") = sTime
                    drsRunner(0).EndEdit()
                Catch ex As Exception
                    MessageBox.Show("Ups05:", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            ElseIf sType = "RT" Then
                '*** END 
                If My.Settings.Item("strT" & sPort & "C1") = "" Then
                    Exit Try
                End If
                ' A C1 setting of FIN makes this port's RT the finish. Any other non-empty value
                ' is used as an intermediate column suffix in the Else branch.
                If My.Settings.Item("strT" & sPort & "C1") = "FIN" Then
                    drsRunner = dtRunner.Select("numBIB = " & CInt(sBib))
                    Dim sTmp As String
                    ' Every row with this bib is checked, not only those on the current run's
                    ' start list. A status starting with DNF, DNS, DSQ, NPS or DNQ stops
                    ' processing. This Exit Try leaves the outer Try, so the finished grid is not
                    ' highlighted.
                    For Each drTmp As DataRow In drsRunner
                        sTmp = drTmp.Item("txtStatus" & Me.iRuns)
                        If sTmp Like "DNF*" Or sTmp Like "DNS*" Or sTmp Like "DSQ*" Or sTmp Like "NPS*" Or sTmp Like "DNQ*" Then
                            frmMain.lblStatusInfo.Text = "[RT]: BIB " & sBib & " is eliminated!"
                            Exit Try
                        End If
                    Next
                    drsRunner = dtRunner.Select("numBIB = " & CInt(sBib) & " AND numR" & Me.iRuns & "N IS NOT NULL")
                    If drsRunner.Count = 0 Then
                        frmMain.lblStatusInfo.Text = "[RT]: BIB " & sBib & " not on start " & Me.iRuns & " run"
                        Exit Try
                    End If
                    ' CalcTiming fills the run's final column and the T columns read below, and
                    ' SaveTiming then persists them. lblRunTime shows txtT<run>T, not the run's
                    ' own final time.
                    CalcTiming(drsRunner, "txtR" & Me.iRuns & "FT", CInt(sBib), sTime, False)
                    SaveTiming()
                    Me.blnRTStop = True
                    Me.dicRT.Remove(sBib)
                    lblRunTime.Text = drsRunner(0).Item("txtT" & Me.iRuns & "T")
                    If Me.spSB.IsOpen = True Then
                        _sbBuffer = Me.sSBStart & ".." & Me.sSBBib.PadLeft(3, Me._paddingChar) & " " & Me.sSBNat.Substring(0, 3) & Me.sSBClass.PadLeft(8)
                        Me._sbBuffer = Me._sbBuffer & Me.sSBName.PadRight(15).Substring(0, 15)
                        ' For the finish, the time field becomes "Rk:" plus the rank padded to 3
                        ' plus the time text padded to 9. That is 3 + 3 + 9 = 15 characters, the
                        ' same width as the time field in the forced-number layout.
                        _sbBuffer = _sbBuffer & "Rk:" & CStr(drsRunner(0).Item("numT" & Me.iRuns & "R")).PadLeft(3) & drsRunner(0).Item("txtT" & Me.iRuns & "T").PadLeft(9)
                        Me._sbBuffer = Me._sbBuffer & Me.sSBEnd
                        Me.spSB.Write(Me._sbBuffer)
                    End If
                    ' The finished-list filter changes only when the category changes. Its key is
                    ' the category followed by txtSex.
                    If _category <> drsRunner(0).Item("txtCat") Then
                        _category = drsRunner(0).Item("txtCat")
                        cboFinCategoryFilter.SelectedValue = _category & drsRunner(0).Item("txtSex")
                    End If
                    drsRunner(0).EndEdit()
                Else
                    Try
                        ' This Exit Try leaves only the inner Try, so the finished-grid highlight
                        ' below still runs for bibs that are not on the start list.
                        drsRunner = dtRunner.Select("numBIB = " & CInt(sBib) & " AND numR" & Me.iRuns & "N IS NOT NULL")
                        If drsRunner.Count = 0 Then
                            frmMain.lblStatusInfo.Text = "[RT]: BIB " & sBib & " not on start" & Me.iRuns & " run"
                            Exit Try
                        End If
                        ' For a non-FIN setting such as I2 in run 2, the target column is
                        ' txtR2I2T.
                        CalcTiming(drsRunner, "txtR" & Me.iRuns & My.Settings.Item("strT" & sPort & "C1") & "T", CInt(sBib), sTime, False)
                        drsRunner(0).EndEdit()
                    Catch ex As Exception
                        MessageBox.Show("Ups07:" & vbCrLf & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If

                ' This scrolls to the bib's row in the finished grid, marks it lime and clears
                ' lime from every other row. It runs for both FIN and intermediate RT lines,
                ' unless a FIN check above has left the outer Try.
                Try
                    For _index = 0 To Me.dgvFinished.RowCount - 1
                        If dgvFinished.Rows(_index).Cells(1).Value = sBib Then
                            Me.dgvFinished.FirstDisplayedScrollingRowIndex = _index
                            Me.dgvFinished.Rows(_index).DefaultCellStyle.BackColor = Color.Lime
                        Else
                            If Me.dgvFinished.Rows(_index).DefaultCellStyle.BackColor = Color.Lime Then
                                Me.dgvFinished.Rows(_index).DefaultCellStyle.BackColor = Me.dgvFinished.RowsDefaultCellStyle.BackColor
                            End If
                        End If
                    Next
                Catch ex As Exception
                    MessageBox.Show("Ups08:" & vbCrLf & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
            ElseIf sType = "MT" Then
                '*** Manual Time
                Try
                    ' MT writes the final time like an RT finish does. It skips the elimination
                    ' check, the dicRT removal, the labels and the scoreboard.
                    drsRunner = dtRunner.Select("numBIB = " & CInt(sBib) & " AND numR" & Me.iRuns & "N IS NOT NULL")
                    If drsRunner.Count = 0 Then
                        frmMain.lblStatusInfo.Text = "[RT]: BIB " & sBib & " not on start " & Me.iRuns & " run"
                        Exit Try
                    End If
                    ' Writes the current run's final column.
                    CalcTiming(drsRunner, "txtR" & Me.iRuns & "FT", CInt(sBib), sTime, False)
                    SaveTiming()
                    drsRunner(0).EndEdit()
                Catch ex As Exception
                    MessageBox.Show("Ups06:" & vbCrLf & ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

            ElseIf sType = "c2" Then

                ' Channels c2 to c9 share one pattern. The port's setting for the channel gives
                ' the column suffix, an empty setting ignores the line, and runners not on the
                ' current start list only get a status message. These branches have no inner
                ' handler, so errors and Exit Try both leave the outer Try.
                If My.Settings.Item("strT" & sPort & "C2") = "" Then
                    Exit Try
                End If
                drsRunner = dtRunner.Select("numBIB = " & CInt(sBib) & " AND numR" & Me.iRuns & "N IS NOT NULL")
                If drsRunner.Count = 0 Then
                    frmMain.lblStatusInfo.Text = "[c2]: BIB " & sBib & " not on start " & Me.iRuns & " run"
                    Exit Try
                End If
                CalcTiming(drsRunner, "txtR" & Me.iRuns & My.Settings.Item("strT" & sPort & "C2") & "T", CInt(sBib), sTime, blnIn)
                drsRunner(0).EndEdit()

            ElseIf sType = "c3" Then
                ' As with c2, a C3 setting of I1 in run 1 targets txtR1I1T.
                If My.Settings.Item("strT" & sPort & "C3") = "" Then
                    Exit Try
                End If
                drsRunner = dtRunner.Select("numBIB = " & CInt(sBib) & " AND numR" & Me.iRuns & "N IS NOT NULL")
                If drsRunner.Count = 0 Then
                    frmMain.lblStatusInfo.Text = "[c3]: BIB " & sBib & " not on start " & Me.iRuns & " run"
                    Exit Try
                End If
                CalcTiming(drsRunner, "txtR" & Me.iRuns & My.Settings.Item("strT" & sPort & "C3") & "T", CInt(sBib), sTime, blnIn)
                drsRunner(0).EndEdit()

            ElseIf sType = "c4" Then
                If My.Settings.Item("strT" & sPort & "C4") = "" Then
                    Exit Try
                End If
                drsRunner = dtRunner.Select("numBIB = " & CInt(sBib) & " AND numR" & Me.iRuns & "N IS NOT NULL")
                If drsRunner.Count = 0 Then
                    frmMain.lblStatusInfo.Text = "[c4]: BIB " & sBib & " not on start " & Me.iRuns & " run"
                    Exit Try
                End If
                CalcTiming(drsRunner, "txtR" & Me.iRuns & My.Settings.Item("strT" & sPort & "C4") & "T", CInt(sBib), sTime, blnIn)
                drsRunner(0).EndEdit()

            ElseIf sType = "c5" Then
                If My.Settings.Item("strT" & sPort & "C5") = "" Then
                    Exit Try
                End If
                drsRunner = dtRunner.Select("numBIB = " & CInt(sBib) & " AND numR" & Me.iRuns & "N IS NOT NULL")
                If drsRunner.Count = 0 Then
                    frmMain.lblStatusInfo.Text = "[c5]: BIB " & sBib & " not on start " & Me.iRuns & " run"
                    Exit Try
                End If
                CalcTiming(drsRunner, "txtR" & Me.iRuns & My.Settings.Item("strT" & sPort & "C5") & "T", CInt(sBib), sTime, blnIn)
                drsRunner(0).EndEdit()

            ElseIf sType = "c6" Then
                If My.Settings.Item("strT" & sPort & "C6") = "" Then
                    Exit Try
                End If
                drsRunner = dtRunner.Select("numBIB = " & CInt(sBib) & " AND numR" & Me.iRuns & "N IS NOT NULL")
                If drsRunner.Count = 0 Then
                    frmMain.lblStatusInfo.Text = "[c6]: BIB " & sBib & " not on start " & Me.iRuns & " run"
                    Exit Try
                End If
                CalcTiming(drsRunner, "txtR" & Me.iRuns & My.Settings.Item("strT" & sPort & "C6") & "T", CInt(sBib), sTime, blnIn)

                drsRunner(0).EndEdit()

            ElseIf sType = "c7" Then
                If My.Settings.Item("strT" & sPort & "C7") = "" Then
                    Exit Try
                End If
                drsRunner = dtRunner.Select("numBIB = " & CInt(sBib) & " AND numR" & Me.iRuns & "N IS NOT NULL")
                If drsRunner.Count = 0 Then
                    frmMain.lblStatusInfo.Text = "[c7]: BIB " & sBib & " not on start " & Me.iRuns & " run"
                    Exit Try
                End If
                CalcTiming(drsRunner, "txtR" & Me.iRuns & My.Settings.Item("strT" & sPort & "C7") & "T", CInt(sBib), sTime, blnIn)

                drsRunner(0).EndEdit()
            ElseIf sType = "c8" Then
                If My.Settings.Item("strT" & sPort & "C8") = "" Then
                    Exit Try
                End If
                drsRunner = dtRunner.Select("numBIB = " & CInt(sBib) & " AND numR" & Me.iRuns & "N IS NOT NULL")
                If drsRunner.Count = 0 Then
                    frmMain.lblStatusInfo.Text = "[c8]: BIB " & sBib & " not on start " & Me.iRuns & " run"
                    Exit Try
                End If
                CalcTiming(drsRunner, "txtR" & Me.iRuns & My.Settings.Item("strT" & sPort & "C8") & "T", CInt(sBib), sTime, blnIn)
                drsRunner(0).EndEdit()
            ElseIf sType = "c9" Then
                If My.Settings.Item("strT" & sPort & "C9") = "" Then
                    Exit Try
                End If
                drsRunner = dtRunner.Select("numBIB = " & CInt(sBib) & " AND numR" & Me.iRuns & "N IS NOT NULL")
                If drsRunner.Count = 0 Then
                    frmMain.lblStatusInfo.Text = "[c9]: BIB " & sBib & " not on start " & Me.iRuns & " run"
                    Exit Try
                End If
                CalcTiming(drsRunner, "txtR" & Me.iRuns & My.Settings.Item("strT" & sPort & "C9") & "T", CInt(sBib), sTime, blnIn)

                drsRunner(0).EndEdit()
            End If
' This label is the GoTo target for "?" lines. It sits inside the outer Try, so reaching it ends
' the method.
exitprocess:
        Catch ex As Exception
            ' Errors that no inner block catches end up here, such as a non-numeric bib in any
            ' branch or an unknown bib in the "n" or "c" branches. The line is then dropped.
            MsgBox("ProcessPort: " & vbCrLf & ex.Message)
        End Try

    End Sub

End Class
