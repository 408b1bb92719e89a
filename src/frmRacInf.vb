' Edits the race-information record held in tabRac and writes it back when the form closes. On
' load the Database helpers build an adapter, DataSet and BindingSource for tabRac, and the
' adapter fills them. Every field control is then bound to the BindingSource, and a command
' builder supplies the update, insert and delete commands used at closing. A check for any rows in
' tabCom decides whether the discipline combo is locked and the two reset buttons are shown. Each
' reset button clears result columns in tabCom through its own adapter and resets penalty settings
' in My.Settings, and several Leave and TextChanged handlers copy field values into My.Settings.
Imports System
Imports System.Data
Imports System.Data.OleDb

Public Class frmRacInf
    ''' <summary>
    ''' Shared with the closing handler, which reads its DataSource back as the DataSet to save.
    ''' </summary>
    Dim bs As BindingSource
    ''' <summary>
    ''' Holds tabRac for the bindings and, after a reset click, the tabCom table that click filled.
    ''' </summary>
    Dim ds As DataSet
    Dim da As OleDbDataAdapter
    Dim cmd As New OleDbCommand
    Dim dr As OleDbDataReader
    Dim strTab As String
    Dim intID As Integer
    Dim conRac As OleDbConnection

    Private Sub frmRacInf_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Appends three spaces and the saved discipline to the designer title, so a title "T" and
        ' discipline "D" read "T   D".
        lblTitel.Text = lblTitel.Text + "   " + My.Settings.strDisc

        'Racing-Category
        With cboRacCat
            ' These codes are the ones cboRacCat_Leave translates into a race level; a code added
            ' here needs a matching Case there.
            .Items.Add("PWG")
            .Items.Add("WCH")
            .Items.Add("WC")
            .Items.Add("EC")
            .Items.Add("NORAM")
            .Items.Add("COC")
            .Items.Add("NC")
            .Items.Add("WPAS")
            .Items.Add("YR")
        End With

        'DB-Connection, Data Adapter, Dataset Binding, Bindingsource (Speziell bei dieser Tabelle -> Namen)
        conRac = Database.getConn()
        ' The adapter, DataSet and BindingSource are created in this order and filled last, so the
        ' bindings below read the filled rows through bs.
        da = Database.getDA("tabRac", conRac)
        ds = Database.getDS("tabRac", "")
        bs = Database.getBS(ds, "tabRac")
        da.Fill(ds, "tabRac")

        'Databinding
        cboDisc.DataBindings.Add("Text", bs, "txtDiscID")
        cboRacCat.DataBindings.Add("Text", bs, "txtRacCat")
        txtRacName1.DataBindings.Add("Text", bs, "txtRacName1")
        txtRacName2.DataBindings.Add("Text", bs, "txtRacName2")
        txtPlace.DataBindings.Add("Text", bs, "txtPlace")
        txtArea.DataBindings.Add("Text", bs, "txtArea")
        dtpDate.DataBindings.Add("Value", bs, "datDate")
        txtCodexL.DataBindings.Add("Text", bs, "txtCodexL")
        txtCodexM.DataBindings.Add("Text", bs, "txtCodexM")
        txtCOmpetitionCode.DataBindings.Add("Text", bs, "txtCompetitionCode")
        ' A Text binding doesn't need a matching list item, so binding cboTim before its items are
        ' added below still shows the stored device.
        cboTim.DataBindings.Add("Text", bs, "txtTim")
        txtData.DataBindings.Add("Text", bs, "txtData")
        txtCT.DataBindings.Add("Text", bs, "txtCTName")
        txtCTNat.DataBindings.Add("Text", bs, "txtCTNat")
        txtCTMail.DataBindings.Add("Text", bs, "txtCTMail")
        txtCTPhone.DataBindings.Add("Text", bs, "txtCTPhone")
        txtCA.DataBindings.Add("Text", bs, "txtCAName")
        txtCANat.DataBindings.Add("Text", bs, "txtCANat")
        txtTD.DataBindings.Add("Text", bs, "txtTDName")
        txtTDNat.DataBindings.Add("Text", bs, "txtTDNat")
        txtTDNr.DataBindings.Add("Text", bs, "txtTDNr")
        txtRE.DataBindings.Add("Text", bs, "txtREName")
        txtRENat.DataBindings.Add("Text", bs, "txtRENat")
        txtAR.DataBindings.Add("Text", bs, "txtARName")
        txtARNat.DataBindings.Add("Text", bs, "txtARNat")
        txtCR.DataBindings.Add("Text", bs, "txtCRName")
        txtCRNat.DataBindings.Add("Text", bs, "txtCRNat")
        txtSR.DataBindings.Add("Text", bs, "txtSRName")
        txtSRNat.DataBindings.Add("Text", bs, "txtSRNat")
        txtFR.DataBindings.Add("Text", bs, "txtFRName")
        txtFRNat.DataBindings.Add("Text", bs, "txtFRNat")
        txtWeather.DataBindings.Add("Text", bs, "txtWeather")
        txtSnow.DataBindings.Add("Text", bs, "txtSnow")
        txtTempSt.DataBindings.Add("Text", bs, "txtTempSt")
        txtTempFin.DataBindings.Add("Text", bs, "txtTempFin")


        'Anzeige ob die Disziplin gesperrt sein soll
        cmd = conRac.CreateCommand
        ' Any row in tabCom means competitors are already loaded, so the discipline is locked and
        ' only the reset buttons can free it.
        cmd.CommandText = "Select * from tabCom"
        dr = cmd.ExecuteReader
        If dr.HasRows Then
            cboDisc.Enabled = False
            btnChangeDisc.Visible = True
            btnExtractRun1.Visible = True
        Else
            cboDisc.Enabled = True
            btnChangeDisc.Visible = False
            btnExtractRun1.Visible = False
        End If
        dr.Close()
        ' The tabRac adapter and the run-1 reset both use conRac after this; a data adapter opens
        ' a closed connection itself and closes it again.
        conRac.Close()

        'Timing-Devices
        'ALGE TDC 800x, ALGE Timy, Microgate REI2
        cboTim.Items.Add("ALGE TDC 800x")
        cboTim.Items.Add("ALGE Timy")
        cboTim.Items.Add("Microgate REI2")

        'Focus setzen
        txtRacName1.Select()

        'DB
        Dim builder As OleDb.OleDbCommandBuilder = New OleDbCommandBuilder(da)
        da.MissingSchemaAction = System.Data.MissingSchemaAction.AddWithKey
        da.UpdateCommand = builder.GetUpdateCommand
        da.InsertCommand = builder.GetInsertCommand
        da.DeleteCommand = builder.GetDeleteCommand

    End Sub

#Region "btnChangeDisc/..."
    ''' <summary>
    ''' Asks for confirmation, then deletes ImpComp.xml, clears all run, point and factor columns of
    ''' every tabCom row, saves them, turns penalty calculation off and unlocks the discipline.
    ''' </summary>
    Private Sub btnChangeDisc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChangeDisc.Click
        'Sicherheitsabfrage
        If MessageBox.Show("Attention!" + vbCrLf + "If you change the discipline, then all runtimes, all points and all factor's will be erased." + vbCrLf + vbCrLf + "Do you really want to change the discipline?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            'Löschen ImpComp.xml
            If System.IO.File.Exists(Application.StartupPath + "\Data\ImpComp.xml") = True Then
                System.IO.File.Delete(Application.StartupPath + "\Data\ImpComp.xml")
            End If

            'Abfragestring
            Dim strSQL As String = "SELECT CompID, numBIB, numFact, numR1N, numPtsAct, numPtsRace, numPtsCup, " _
                    + "txtR1SToD, numR1SToD, txtR1I1ToD, numR1I1T, txtR1I1T, txtR1I1D, numR1I1R, " _
                    + "txtR1I2ToD, numR1I2T, txtR1I2T, txtR1I2D, numR1I2R, txtR1I3ToD, numR1I3T, txtR1I3T, " _
                    + "txtR1I3D, numR1I3R, txtR1FToD, numR1FT, txtR1FT, txtR1D, numR1R, txtStatus1, numR1Sort, " _
                    + "numR2N, txtR2SToD, numR2SToD, txtR2I1ToD, numR2I1T, txtR2I1T, txtR2I1D, numR2I1R, " _
                    + "txtR2I2ToD, numR2I2T, txtR2I2T, txtR2I2D, numR2I2R, txtR2I3ToD, numR2I3T, txtR2I3T, " _
                    + "txtR2I3D, numR2I3R, txtR2FToD, numR2FT, txtR2FT, txtR2D, numR2R, txtStatus2, numR2Sort, " _
                    + "numR3N, txtR3SToD, numR3SToD, txtR3I1ToD, numR3I1T, txtR3I1T, txtR3I1D, numR3I1R, " _
                    + "txtR3I2ToD, numR3I2T, txtR3I2T, txtR3I2D, numR3I2R, txtR3I3ToD, numR3I3T, txtR3I3T, " _
                    + "txtR3I3D, numR3I3R, txtR3FToD, numR3FT, txtR3FT, txtR3D, numR3R, txtStatus3, numR3Sort, " _
                    + "numT1T, txtT1T, txtT1D, numT1R, numT2T, txtT2T, txtT2D, numT2R, numT3T, txtT3T, txtT3D, numT3R, " _
                    + "txtStatusT, txtStatusR " _
                    + "FROM tabCom"

            'Laden DS/DA...
            Dim conR As OleDbConnection = Database.getConn()
            ' Uses its own connection, closed after the update, instead of the form's conRac.
            Dim da0 As New OleDb.OleDbDataAdapter(strSQL, conR)
            ' A tabCom an earlier click left in ds is read anew with this query's columns.
            If ds.Tables.Contains("tabCom") Then ds.Tables.Remove("tabCom")
            da0.Fill(ds, "tabCom")
            ' In the loop, CompID and numBIB are read but left as they are; numeric result columns
            ' become DBNull, text columns an empty string, each run's status PRE1, PRE2 or PRE3
            ' and each run sort 0.
            Dim dt As DataTable = ds.Tables("tabCom")
            'Werte leerer/Null setzen
            For Each dtr As DataRow In dt.Rows
                'Bib, Start....
                dtr("numR1N") = DBNull.Value : dtr("numFact") = DBNull.Value : dtr("numPtsAct") = DBNull.Value : dtr("numPtsRace") = DBNull.Value : dtr("numPtsCup") = DBNull.Value
                'Durchgänge
                'Start
                dtr("txtR1SToD") = "" : dtr("numR1SToD") = DBNull.Value : dtr("txtR1I1ToD") = "" : dtr("numR1I1T") = DBNull.Value : dtr("txtR1I1T") = "" : dtr("txtR1I1D") = "" : dtr("numR1I1R") = DBNull.Value
                'Ins1
                dtr("txtR1I2ToD") = "" : dtr("numR1I2T") = DBNull.Value : dtr("txtR1I2T") = "" : dtr("txtR1I2D") = "" : dtr("numR1I2R") = DBNull.Value
                'Ins2
                dtr("txtR1I3ToD") = "" : dtr("numR1I3T") = DBNull.Value : dtr("txtR1I3T") = "" : dtr("txtR1I3D") = "" : dtr("numR1I3R") = DBNull.Value
                'Finish
                dtr("txtR1FToD") = "" : dtr("numR1FT") = DBNull.Value : dtr("txtR1FT") = "" : dtr("txtR1D") = "" : dtr("numR1R") = DBNull.Value
                'Status, Laufsortierung
                dtr("txtStatus1") = "PRE1" : dtr("numR1Sort") = 0
                '//////////////////////////////////////////////////////////////
                'Bib,Start....
                dtr("numR2N") = DBNull.Value : dtr("txtR2SToD") = "" : dtr("numR2SToD") = DBNull.Value : dtr("txtR2I1ToD") = "" : dtr("numR2I1T") = DBNull.Value : dtr("txtR2I1T") = "" : dtr("txtR2I1D") = "" : dtr("numR2I1R") = DBNull.Value
                'Ins1
                dtr("txtR2I2ToD") = "" : dtr("numR2I2T") = DBNull.Value : dtr("txtR2I2T") = "" : dtr("txtR2I2D") = "" : dtr("numR2I2R") = DBNull.Value
                'Ins2
                dtr("txtR2I3ToD") = "" : dtr("numR2I3T") = DBNull.Value : dtr("txtR2I3T") = "" : dtr("txtR2I3D") = "" : dtr("numR2I3R") = DBNull.Value
                'Finish
                dtr("txtR2FToD") = "" : dtr("numR2FT") = DBNull.Value : dtr("txtR2FT") = "" : dtr("txtR2D") = "" : dtr("numR2R") = DBNull.Value
                'Status, Laufsortierung
                dtr("txtStatus2") = "PRE2" : dtr("numR2Sort") = 0
                '//////////////////////////////////////////////////////////////
                'Bib,Start....
                dtr("numR3N") = DBNull.Value : dtr("txtR3SToD") = "" : dtr("numR3SToD") = DBNull.Value : dtr("txtR3I1ToD") = "" : dtr("numR3I1T") = DBNull.Value : dtr("txtR3I1T") = "" : dtr("txtR3I1D") = "" : dtr("numR3I1R") = DBNull.Value
                'Ins1
                dtr("txtR3I2ToD") = "" : dtr("numR3I2T") = DBNull.Value : dtr("txtR3I2T") = "" : dtr("txtR3I2D") = "" : dtr("numR3I2R") = DBNull.Value
                'Ins2
                dtr("txtR3I3ToD") = "" : dtr("numR3I3T") = DBNull.Value : dtr("txtR3I3T") = "" : dtr("txtR3I3D") = "" : dtr("numR3I3R") = DBNull.Value
                'Finish
                dtr("txtR3FToD") = "" : dtr("numR3FT") = DBNull.Value : dtr("txtR3FT") = "" : dtr("txtR3D") = "" : dtr("numR3R") = DBNull.Value
                'Status, Laufsortierung
                dtr("txtStatus3") = "PRE3" : dtr("numR3Sort") = 0

                'Trivial Tabelle
                dtr("numT1T") = DBNull.Value : dtr("txtT1T") = "" : dtr("txtT1D") = "" : dtr("numT1R") = DBNull.Value
                ' Totals for the three runs are cleared the same way as the run columns.
                dtr("numT2T") = DBNull.Value : dtr("txtT2T") = "" : dtr("txtT2D") = "" : dtr("numT2R") = DBNull.Value
                dtr("numT3T") = DBNull.Value : dtr("txtT3T") = "" : dtr("txtT3D") = "" : dtr("numT3R") = DBNull.Value
                ' The overall status goes back to PRE and the second status to an empty string.
                dtr("txtStatusT") = "PRE" : dtr("txtStatusR") = ""
            Next
            'Update auf Datenbank
            Dim cmB As New OleDbCommandBuilder(da0)
            ' The builder created just before attaches to da0, so Update sends the changed rows of
            ' dt through commands derived from strSQL.
            da0.Update(dt)
            conR.Close()

            'Penalty-Calculation deaktivieren
            My.Settings.blnPenCalcM = False
            ' Only the combo is unlocked; the reset buttons stay visible until the form is opened
            ' again.
            cboDisc.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then deletes ImpComp.xml, clears only the three point columns of
    ''' every tabCom row and zeroes all penalty settings, leaving run times in place.
    ''' </summary>
    Private Sub btnExtractRun1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExtractRun1.Click
        'Sicherheitsabfrage
        If MessageBox.Show("Attention!" + vbCrLf + "If you extract run 1, then all points (active points, race points, Cup points) and also the penalty-calculation will be erased." + vbCrLf + vbCrLf + "Do you really want to change the discipline?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
            'Löschen ImpComp.xml
            If System.IO.File.Exists(Application.StartupPath + "\Data\ImpComp.xml") = True Then
                System.IO.File.Delete(Application.StartupPath + "\Data\ImpComp.xml")
            End If

            'Abfragestring
            Dim strSQL As String = "SELECT CompID, numPtsAct, numPtsRace, numPtsCup " _
                    + "FROM tabCom"

            'Laden DS/DA...
            Dim da0 As New OleDb.OleDbDataAdapter(strSQL, conRac)
            ' The rows go into the form's shared DataSet, so the tabCom table stays in ds after
            ' the click; the next click reads it anew.
            If ds.Tables.Contains("tabCom") Then ds.Tables.Remove("tabCom")
            ' Filling through conRac works although the load handler closed it, because Fill opens
            ' and closes the connection itself.
            da0.Fill(ds, "tabCom")
            Dim dt As DataTable = ds.Tables("tabCom")
            'Werte leerer/Null setzen
            For Each dtr As DataRow In dt.Rows
                ' Only points are cleared; bibs, factors and run data stay in the rows.
                dtr("numPtsAct") = DBNull.Value : dtr("numPtsRace") = DBNull.Value : dtr("numPtsCup") = DBNull.Value
            Next
            'Update auf Datenbank
            Dim cmB As New OleDbCommandBuilder(da0)
            ' Writes the cleared point columns back through commands the builder derives from the
            ' four-column query.
            da0.Update(dt)
            'Penalty-Calculation deaktivieren
            My.Settings.blnPenCalcM = False
            ' All six penalty values go to 0 for both the M and W settings, beside the switch
            ' turned off above.
            My.Settings.dblPenApplM = 0
            My.Settings.dblPenApplW = 0
            My.Settings.dblPenCalculatedM = 0
            My.Settings.dblPenCalculatedW = 0
            My.Settings.dblPenCalculationM = 0
            My.Settings.dblPenCalculationW = 0
            ' Unlocks the discipline as the other reset does, with the buttons still shown.
            cboDisc.Enabled = True
        End If
    End Sub
#End Region

    'Discipline
    Private Sub cboDisc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboDisc.TextChanged
        ' Stores the selected list item rather than the typed text, so text that matches no item,
        ' or a value set by the binding without a selection, stores no discipline.
        My.Settings.strDisc = CStr(cboDisc.SelectedItem)
    End Sub

    Private Sub cboRacCat_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboRacCat.Leave
        ' Translates the category into a level, for example "EC" or "NORAM" gives 1 and "YR" gives
        ' 5; text outside these cases leaves the saved level unchanged.
        Select Case cboRacCat.Text
            Case "PWG"
                My.Settings.intRaceLevel = 0
            Case "WCH"
                My.Settings.intRaceLevel = 0
            Case "WC"
                My.Settings.intRaceLevel = 0
            Case "EC"
                My.Settings.intRaceLevel = 1
            Case "NORAM"
                My.Settings.intRaceLevel = 1
            Case "COC"
                My.Settings.intRaceLevel = 2
            Case "NC"
                My.Settings.intRaceLevel = 3
            Case "WPAS"
                My.Settings.intRaceLevel = 4
            Case "YR"
                My.Settings.intRaceLevel = 5
        End Select
    End Sub

    Private Sub txtPlace_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtPlace.Leave
        ' Copies the place into the settings whenever the field loses focus, apart from the bound
        ' record.
        My.Settings.strPlace = txtPlace.Text
    End Sub

    Private Sub frmRacInf_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Commits the current control edits into the DataSet row; without it the last edit would
        ' not be among the rows sent to the database.
        bs.EndEdit()
        Dim dts As DataSet = CType(bs.DataSource, DataSet)
        ' Select with no filter returns every row of tabRac; Update sends only rows whose state
        ' shows a change, using the commands set on load.
        Dim changedRecords() As DataRow = dts.Tables("tabRac").Select()
        da.Update(changedRecords)
        ' Reports the save on the main window's status line once Update has returned.
        clsGeneral.MainStatusInfo("Race Information's saved!")
    End Sub
End Class
