' Handles the timing screen's menus, port shortcuts and two timers. Menu items write run,
' intermediate and guide choices into My.Settings, save them with clsGeneral.SaveSysPara and
' rebuild the window through frmMain.ShowWindow, and one item resets the current run's columns in
' the tabCom table. Double-clicks on the status labels open or close the serial ports and the USB
' Timy, and the label colour shows the state; closing the form releases them and calls SaveTiming.
' timBreak counts ticks, then loads the next bib from dicRT and clears blnRTStop, after which
' timTiming shows the running time on lblRunTime and sends it to the scoreboard port.
Imports System.Data.OleDb
Imports System.Runtime
Imports System.Threading
Imports System.Windows.Forms
Imports System.IO.Ports
Partial Public Class frmTiming
    Inherits System.Windows.Forms.Form

#Region "variables"

    Public Delegate Sub dgvPaintCurrCB(sText As String)
    Public Delegate Sub dgvPaintFinCB(sText As String)
    Public Delegate Sub dgvPaintStaCB(sText As String)
    Public Delegate Sub NoArgCallback()

#End Region


#Region "Menü"

    Private Sub mnuDelRun_Click(sender As Object, e As EventArgs) Handles mnuDelRun.Click

        ' Resets the results of run iRuns in every row whose txtStatus column for that run
        ' contains the run number, for example "PRE2" or any other status holding "2" when iRuns
        ' is 2. For run 1 the numR1N column is kept, because the reset of the N column only
        ' applies from run 2 on.
        Dim tabTiming As DataTable = _dataSet.Tables("tabCom")
        Application.UseWaitCursor = True

        For Each dr As DataRow In tabTiming.Rows
            If dr("txtStatus" & iRuns).ToString Like "*" & iRuns & "*" Then
                'Dr löschen
                If iRuns > 1 Then dr("numR" & iRuns & "N") = DBNull.Value
                dr("txtR" & iRuns & "SToD") = ""
                dr("numR" & iRuns & "SToD") = DBNull.Value
                dr("txtR" & iRuns & "I1ToD") = ""
                dr("numR" & iRuns & "I1T") = DBNull.Value
                dr("txtR" & iRuns & "I1T") = ""
                dr("txtR" & iRuns & "I1D") = ""
                dr("numR" & iRuns & "I1R") = DBNull.Value
                dr("txtR" & iRuns & "I2ToD") = ""
                dr("numR" & iRuns & "I2T") = DBNull.Value
                dr("txtR" & iRuns & "I2T") = ""
                dr("txtR" & iRuns & "I2D") = ""
                dr("numR" & iRuns & "I2R") = DBNull.Value
                dr("txtR" & iRuns & "I3ToD") = ""
                dr("numR" & iRuns & "I3T") = DBNull.Value
                dr("txtR" & iRuns & "I3T") = ""
                dr("txtR" & iRuns & "I3D") = ""
                dr("numR" & iRuns & "I3R") = DBNull.Value
                dr("txtR" & iRuns & "FToD") = ""
                dr("numR" & iRuns & "FT") = DBNull.Value
                dr("txtR" & iRuns & "FT") = ""
                dr("txtR" & iRuns & "D") = ""
                dr("numR" & iRuns & "R") = DBNull.Value
                ' The sort key is set to 0, not DBNull, while the time and rank columns become
                ' DBNull and their text twins become empty strings.
                dr("numR" & iRuns & "Sort") = 0
                ' The new status "PRE" & iRuns still contains the run number, so deleting the same
                ' run again matches these rows once more.
                dr("txtStatus" & iRuns) = "PRE" & iRuns
                dr("numT" & iRuns & "T") = DBNull.Value
                dr("txtT" & iRuns & "T") = ""
                dr("txtT" & iRuns & "D") = ""
                dr("numT" & iRuns & "R") = DBNull.Value
                ' The overall status, the overall result status and the race points are reset as
                ' well, because they are built from the run results that were just cleared.
                dr("txtStatusT") = "PRE"
                dr("txtStatusR") = ""
                dr("numPtsRace") = DBNull.Value
            End If
        Next

        ' SaveTiming is called once after the whole loop rather than once per row, so the wait
        ' cursor stays on until it returns.
        SaveTiming()

        Application.UseWaitCursor = False

        frmMain.lblStatusInfo.Text = "Run " & iRuns & " deleted!"
    End Sub

    Private Sub mnuRun1_Click(sender As Object, e As EventArgs) Handles mnuRun1.Click
        ' Each run item stores the run number, saves the settings and rebuilds the Timing window
        ' so the screen switches to that run.
        My.Settings.intRun = 1
        clsGeneral.SaveSysPara()
        frmMain.ShowWindow(frmMain.enumWindows.Timing)
    End Sub

    Private Sub mnuRun2_Click(sender As Object, e As EventArgs) Handles mnuRun2.Click
        ' Run 2 can only be chosen once blnPreRun2 is set. Otherwise the item's check mark is
        ' cleared and the setting stays as it was.
        If Not My.Settings.blnPreRun2 Then
            MessageBox.Show("2nd Run is not prepared!", "SpoResFIS", MessageBoxButtons.OK, MessageBoxIcon.Error)
            mnuRun2.Checked = False
        Else
            My.Settings.intRun = 2
            clsGeneral.SaveSysPara()
            frmMain.ShowWindow(frmMain.enumWindows.Timing)
        End If
    End Sub

    Private Sub mnuRun3_Click(sender As Object, e As EventArgs) Handles mnuRun3.Click
        ' Works the same way as run 2, with blnPreRun3 as the gate.
        If Not My.Settings.blnPreRun3 Then
            MessageBox.Show("3rd Run is not prepared!", "SpoResFIS", MessageBoxButtons.OK, MessageBoxIcon.Error)
            mnuRun3.Checked = False
        Else
            My.Settings.intRun = 3
            clsGeneral.SaveSysPara()
            frmMain.ShowWindow(frmMain.enumWindows.Timing)
        End If
    End Sub

    Private Sub mnuIntNO_Click(sender As Object, e As EventArgs) Handles mnuIntNO.Click
        ' The intermediate items set how many intermediate times are shown, from 0 to 3, and
        ' rebuild the window so the layout follows the new count.
        My.Settings.intIntermediate = 0
        clsGeneral.SaveSysPara()
        frmMain.ShowWindow(frmMain.enumWindows.Timing)
    End Sub

    Private Sub mnuInt1_Click(sender As Object, e As EventArgs) Handles mnuInt1.Click
        My.Settings.intIntermediate = 1
        clsGeneral.SaveSysPara()
        frmMain.ShowWindow(frmMain.enumWindows.Timing)
    End Sub

    Private Sub mnuInt2_Click(sender As Object, e As EventArgs) Handles mnuInt2.Click
        My.Settings.intIntermediate = 2
        clsGeneral.SaveSysPara()
        frmMain.ShowWindow(frmMain.enumWindows.Timing)
    End Sub

    Private Sub mnuInt3_Click(sender As Object, e As EventArgs) Handles mnuInt3.Click
        My.Settings.intIntermediate = 3
        clsGeneral.SaveSysPara()
        frmMain.ShowWindow(frmMain.enumWindows.Timing)
    End Sub

    ''' <summary>
    ''' Toggles COM port 1 the same way as the double-click on lblPort1. The settings are only
    ''' applied while the port is closed, because a closed port is opened and an open port is simply
    ''' closed.
    ''' </summary>
    Private Sub mnuR1off_Click(sender As Object, e As EventArgs) Handles mnuR1off.Click
        'COM1 einschalten/ausschalten
        Try
            If Not spPort1.IsOpen Then
                spPort1.PortName = My.Settings.strCom1
                ' The baud rate, stop bits, data bits and read timeout come from settings and are
                ' converted implicitly. Text that cannot be converted raises an exception, which
                ' the Catch below shows as "Port1-Error".
                spPort1.BaudRate = My.Settings.strBaudRate1
                ' Any other NewLine setting leaves the port's current NewLine unchanged.
                If My.Settings.strNewLine1 = "vbCr" Then
                    spPort1.NewLine = vbCr
                ElseIf My.Settings.strNewLine1 = "vbCrLf" Then
                    spPort1.NewLine = vbCrLf
                End If
                ' If the handshake or parity text matches none of the cases, the port keeps its
                ' previous value for that property.
                Select Case My.Settings.strHandshake1
                    Case "None"
                        spPort1.Handshake = IO.Ports.Handshake.None
                    Case "RequestToSend"
                        spPort1.Handshake = IO.Ports.Handshake.RequestToSend
                    Case "RequestToSendXOnXOff"
                        spPort1.Handshake = IO.Ports.Handshake.RequestToSendXOnXOff
                    Case "XOnXOff"
                        spPort1.Handshake = IO.Ports.Handshake.XOnXOff
                End Select
                Select Case My.Settings.strParity1
                    Case "Even"
                        spPort1.Parity = IO.Ports.Parity.Even
                    Case "Mark"
                        spPort1.Parity = IO.Ports.Parity.Mark
                    Case "None"
                        spPort1.Parity = IO.Ports.Parity.None
                    Case "Odd"
                        spPort1.Parity = IO.Ports.Parity.Odd
                    Case "Space"
                        spPort1.Parity = IO.Ports.Parity.Space
                End Select
                spPort1.StopBits = My.Settings.intStopBits1
                spPort1.DataBits = My.Settings.intDataBits1
                spPort1.ReadTimeout = My.Settings.strReadTimeout1
                ' Reading starts after Open, as on the double-click on lblPort1.
                spPort1.Open()
                lblPort1.BackColor = Color.PaleGreen
                BeginReadFromStream1()
            Else
                spPort1.Close()
                lblPort1.BackColor = Color.IndianRed
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "Port1-Error")
        End Try
    End Sub

    Private Sub mnuR2off_Click(sender As Object, e As EventArgs) Handles mnuR2off.Click
    End Sub

    Private Sub mnuGuideNO_Click(sender As Object, e As EventArgs) Handles mnuGuideNO.Click
        ' The two guide items act like radio buttons: each one sets blnGuide and clears the other
        ' item's check mark.
        My.Settings.blnGuide = False
        clsGeneral.SaveSysPara()
        mnuGuide1.Checked = False
    End Sub

    Private Sub mnuGuide1_Click(sender As Object, e As EventArgs) Handles mnuGuide1.Click
        My.Settings.blnGuide = True
        clsGeneral.SaveSysPara()
        mnuGuideNO.Checked = False
    End Sub

    Private Sub mnuGuideAuto_Click(sender As Object, e As EventArgs) Handles mnuGuideAuto.Click
        ' The CheckState is converted implicitly to the Boolean setting, so Unchecked gives False
        ' and any other state gives True. The setting is not saved through SaveSysPara here.
        My.Settings.blnGuideAuto = mnuGuideAuto.CheckState

    End Sub

#End Region

#Region "Shortcuts"

    Private Sub lblSB_DoubleClick(sender As Object, e As EventArgs) Handles lblSB.DoubleClick
        'SBoard COM einschalten/ausschalten

        If Not spSB.IsOpen Then
            ' The scoreboard port uses a fixed 9600 baud, 8 data bits, no parity, one stop bit and
            ' a CR line end. Only the port name comes from settings.
            spSB.PortName = My.Settings.strComSB
            spSB.BaudRate = 9600
            spSB.NewLine = vbCr
            spSB.Handshake = IO.Ports.Handshake.None
            spSB.Parity = IO.Ports.Parity.None
            spSB.StopBits = IO.Ports.StopBits.One
            spSB.DataBits = 8
            ' -1 is SerialPort.InfiniteTimeout, so reads on this port wait without a limit.
            spSB.ReadTimeout = -1
            spSB.Open()
            lblSB.BackColor = Color.PaleGreen

        Else
            spSB.Close()
            lblSB.BackColor = Color.IndianRed
        End If
    End Sub

    Private Sub lblPort1_DoubleClick(sender As Object, e As EventArgs) Handles lblPort1.DoubleClick
        'COM1 einschalten/ausschalten
        Try
            If Not spPort1.IsOpen Then
                spPort1.PortName = My.Settings.strCom1
                spPort1.BaudRate = My.Settings.strBaudRate1
                If My.Settings.strNewLine1 = "vbCr" Then
                    spPort1.NewLine = vbCr
                ElseIf My.Settings.strNewLine1 = "vbCrLf" Then
                    spPort1.NewLine = vbCrLf
                End If
                Select Case My.Settings.strHandshake1
                    Case "None"
                        spPort1.Handshake = IO.Ports.Handshake.None
                    Case "RequestToSend"
                        spPort1.Handshake = IO.Ports.Handshake.RequestToSend
                    Case "RequestToSendXOnXOff"
                        spPort1.Handshake = IO.Ports.Handshake.RequestToSendXOnXOff
                    Case "XOnXOff"
                        spPort1.Handshake = IO.Ports.Handshake.XOnXOff
                End Select
                Select Case My.Settings.strParity1
                    Case "Even"
                        spPort1.Parity = IO.Ports.Parity.Even
                    Case "Mark"
                        spPort1.Parity = IO.Ports.Parity.Mark
                    Case "None"
                        spPort1.Parity = IO.Ports.Parity.None
                    Case "Odd"
                        spPort1.Parity = IO.Ports.Parity.Odd
                    Case "Space"
                        spPort1.Parity = IO.Ports.Parity.Space
                End Select
                spPort1.StopBits = My.Settings.intStopBits1
                spPort1.DataBits = My.Settings.intDataBits1
                spPort1.ReadTimeout = My.Settings.strReadTimeout1
                spPort1.Open()
                lblPort1.BackColor = Color.PaleGreen
                BeginReadFromStream1()
            Else
                spPort1.Close()
                lblPort1.BackColor = Color.IndianRed
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "Port1-Error")
        End Try
    End Sub

    Private Sub lblPort2_DoubleClick(sender As Object, e As EventArgs) Handles lblPort2.DoubleClick

        Try
            If Not spPort2.IsOpen Then
                ' Port 2 takes only its name and baud rate from settings. The framing is fixed,
                ' and reads give up after 10000 ms.
                spPort2.PortName = My.Settings.strCom2
                spPort2.BaudRate = My.Settings.strBaudRate2
                spPort2.NewLine = vbCr
                spPort2.Parity = IO.Ports.Parity.None
                spPort2.Handshake = IO.Ports.Handshake.None
                spPort2.StopBits = IO.Ports.StopBits.One
                spPort2.DataBits = 8
                spPort2.ReadTimeout = 10000

                spPort2.Open()
                lblPort2.BackColor = Color.PaleGreen
                BeginReadFromStream2()
            Else
                spPort2.Close()
                lblPort2.BackColor = Color.IndianRed
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "Port2-Error")
        End Try
    End Sub

    Private Sub lblUSB_DoubleClick(sender As Object, e As EventArgs) Handles lblUSB.DoubleClick
        ' The label colour is the only on/off state. Each switch-on creates a new TimyUsb, and a
        ' colour other than IndianRed or PaleGreen does nothing.
        If lblUSB.BackColor = Color.IndianRed Then
            lblUSB.BackColor = Color.PaleGreen
            timyUsb = New Alge.TimyUsb(Me)
            timyUsb.Start()
            ' The LineReceived handler is attached to the new instance after Start.
            AddHandler timyUsb.LineReceived, AddressOf timyUsb_LineReceived
        ElseIf lblUSB.BackColor = Color.PaleGreen Then
            lblUSB.BackColor = Color.IndianRed
            timyUsb.Stop()
        End If
    End Sub

#End Region


    ''' <summary>
    ''' Stops the USB Timy, closes all three serial ports and saves the timing data before the form
    ''' goes away.
    ''' </summary>
    Private Sub frmTiming_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        'USB Timy schliessen
        timyUsb.Stop()
        ' The ports are released too, so their read loops end and the next screen opens them again.
        spPort1.Close()
        spPort2.Close()
        spSB.Close()
        SaveTiming()
    End Sub


#Region "Handling DataGridView Error Events"

    'Dieser Event muss beim DataGridView auf Data Error gesetzt werden
    Private Sub dgvStartlist_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvStartlist.DataError
        MessageBox.Show("dgvStartlist:" & vbNewLine & e.Exception.ToString)
    End Sub

    Private Sub dgvCurrent_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs)
        ' Shows one message for each error context that applies, before it handles the exception
        ' type.
        If e.Context = DataGridViewDataErrorContexts.Commit Then
            MessageBox.Show("Commit error")
        End If
        If e.Context = DataGridViewDataErrorContexts.CurrentCellChange Then
            MessageBox.Show("Cell change")
        End If
        If e.Context = DataGridViewDataErrorContexts.Parsing Then
            MessageBox.Show("parsing error")
        End If
        If e.Context = DataGridViewDataErrorContexts.LeaveControl Then
            MessageBox.Show("leave control error")
        End If

        ' Only a ConstraintException is absorbed: the row and the cell get an error marker and
        ' ThrowException is set to False. Any other exception keeps the ThrowException value it
        ' came with.
        If (TypeOf (e.Exception) Is ConstraintException) Then
            Dim view As DataGridView = CType(sender, DataGridView)

            view.Rows(e.RowIndex).ErrorText = "an error"
            view.Rows(e.RowIndex).Cells(e.ColumnIndex).ErrorText = "an error"

            e.ThrowException = False
        End If
    End Sub

    Private Sub dgvFinished_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles dgvFinished.DataError
        MessageBox.Show("dgvFinished:" & vbNewLine & e.Exception.ToString)
    End Sub

#End Region

#Region "Runtime"

    ''' <summary>
    ''' Runs only while blnRTStop is False and the current bib has an entry in dicRT, which holds
    ''' its start as ticks. The elapsed ticks become a fraction of a day through ToOADate, are
    ''' scaled by dFact and then get dFTPrev seconds added. For example, 90 s elapsed with dFact 0.9
    ''' gives 81 s, and adding dFTPrev 30 gives 111 s, shown as "1.51".
    ''' </summary>
    Private Sub timTiming_Tick(sender As Object, e As EventArgs) Handles timTiming.Tick
        Try
            If Not blnRTStop Then

                If dicRT.ContainsKey(sBibCurr) Then
                    Dim dtNow As New DateTime(Now.Ticks - CDbl(dicRT(sBibCurr).ToString))
                    Dim dX As Double = dtNow.ToOADate
                    dX = dX * dFact
                    dtNow = DateTime.FromOADate(dX)
                    dtNow = dtNow.Add(TimeSpan.FromSeconds(dFTPrev))

                    ' The label is set before the scoreboard write, so it still updates if
                    ' building or writing the scoreboard line throws, because the empty Catch
                    ' swallows every exception.
                    lblRunTime.Text = dtNow.ToString("m.ss")


                    'Sportsoftware Zeitanzeige

                    _sbBuffer = sSBStart & ".." & sSBBib.PadLeft(3, _paddingChar) & " " & sSBNat.Substring(0, 3) & sSBClass.PadLeft(8)
                    ' The scoreboard line has fixed widths: the bib padded left to 3 characters,
                    ' the first 3 characters of the nation, the class right-aligned in 8, the name
                    ' padded or cut to exactly 15, and the time right-aligned in 15, framed by
                    ' sSBStart and sSBEnd.
                    _sbBuffer = _sbBuffer & sSBName.PadRight(15).Substring(0, 15)
                    _sbBuffer = _sbBuffer & dtNow.ToString("m.ss").PadLeft(15)
                    _sbBuffer = _sbBuffer & sSBEnd
                    spSB.Write(_sbBuffer)

                    ' _index counts only the ticks whose scoreboard write completed, because an
                    ' exception jumps past it.
                    _index += 1
                Else
                    lblRunTime.Text = "00.00"
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Each tick adds one to iBreak. When the count reaches the setting, the first key of dicRT
    ''' becomes the current bib and its row in tabCom fills the labels and the time factor.
    ''' </summary>
    Private Sub timBreak_Tick(sender As Object, e As EventArgs) Handles timBreak.Tick
        Dim tabTiming As DataTable = _dataSet.Tables("tabCom")
        iBreak += 1

        ' The break ends once the count reaches intRuntimeBreak, also when the setting was lowered
        ' below it during the break.
        If iBreak >= My.Settings.intRuntimeBreak Then
            sBibCurr = dicRT.Keys(0)
            If sBibCurr <> "" Then
                ' The filter converts the bib with CInt and takes the first matching row, so the
                ' bib must be numeric and present in tabCom.
                Dim drRaceCurr As DataRow() = tabTiming.Select("numBIB = " & CInt(sBibCurr))
                dFact = drRaceCurr(0)("numFact")
                lblBIB.Text = sBibCurr
                lblName.Text = drRaceCurr(0)("Name")
                lblNPC.Text = drRaceCurr(0)("txtNat")
                lblClass.Text = drRaceCurr(0)("txtCla")

                ' The run time goes on from the previous run's final time, with or without the
                ' scoreboard, whose fields are only refreshed while its port is open.
                dFTPrev = If(iRuns = 1 OrElse IsDBNull(drRaceCurr(0)("numR" & iRuns - 1 & "FT")), 0, drRaceCurr(0)("numR" & iRuns - 1 & "FT"))
                ' The scoreboard fields and the start line are only refreshed while spSB is open.
                ' Run 1 starts at "00.00", and later runs start at the previous run's final time.
                If spSB.IsOpen = True Then
                    sSBBib = sBibCurr
                    sSBName = drRaceCurr(0)("Name")
                    sSBNat = drRaceCurr(0)("txtNat")
                    sSBClass = drRaceCurr(0)("txtCla")

                    If iRuns = 1 Then
                        dFTPrev = 0
                        lblRunTime.Text = "00.00"

                        'Sportsoftware Zeiteinlesung Startbahn

                        _sbBuffer = sSBStart & ".." & sSBBib.PadLeft(3, _paddingChar) & " " & sSBNat.Substring(0, 3) & sSBClass.PadLeft(8)
                        _sbBuffer = _sbBuffer & sSBName.PadRight(15).Substring(0, 15)
                        _sbBuffer = _sbBuffer & "00.00".PadLeft(15)
                        _sbBuffer = _sbBuffer & sSBEnd
                        spSB.Write(_sbBuffer)

                    Else
                        Try
                            ' The subtraction binds before the concatenation, so run 3 reads
                            ' "numR2FT". A DBNull there fails the cast and the empty Catch skips
                            ' this frame.
                            dFTPrev = drRaceCurr(0)("numR" & iRuns - 1 & "FT")
                            lblRunTime.Text = clsConvertTime.TTS(dFTPrev, 100, False)

                            'Sportsoftware Zeiteinlesung Startbahn

                            _sbBuffer = sSBStart & ".." & sSBBib.PadLeft(3, _paddingChar) & " " & sSBNat.Substring(0, 3) & sSBClass.PadLeft(8)
                            _sbBuffer = _sbBuffer & sSBName.PadRight(15).Substring(0, 15)
                            _sbBuffer = _sbBuffer & clsConvertTime.TTS(dFTPrev, 100, False).PadLeft(15)
                            _sbBuffer = _sbBuffer & sSBEnd
                            spSB.Write(_sbBuffer)

                        Catch

                        End Try

                    End If
                End If

                ' Clearing blnRTStop lets timTiming_Tick start showing the running time for this
                ' bib.
                blnRTStop = False
            End If
            ' The counter is reset and the timer stopped even when the bib is empty, so the next
            ' break starts counting from zero.
            iBreak = 0
            timBreak.Stop()
        End If


    End Sub

    Private Sub mnuRuntimeBreak_Leave(sender As Object, e As EventArgs) Handles mnuRuntimeBreak.Leave
        ' The value is written again on leaving the box, as in TextChanged, with its fallback.
        My.Settings.intRuntimeBreak = If(mnuRuntimeBreak.Text = "", "1", mnuRuntimeBreak.Text)
    End Sub

    ''' <summary>
    ''' An empty box stores 1. Any other text is converted implicitly to the integer setting, so for
    ''' example "5" makes the break last five timBreak ticks.
    ''' </summary>
    Private Sub mnuRuntimeBreak_TextChanged(sender As Object, e As EventArgs) Handles mnuRuntimeBreak.TextChanged
        If mnuRuntimeBreak.Text = "" Then
            My.Settings.intRuntimeBreak = 1
        Else
            My.Settings.intRuntimeBreak = mnuRuntimeBreak.Text
        End If
    End Sub

#End Region

End Class
