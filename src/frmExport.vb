' Exports the saved race's results in two formats. The SDMS handler reads the race header from
' tabRac, run selection and penalties from tabSysPara, competitors from tabCom, and class codes
' from an XML factor list. It writes one Result element per competitor under paraODF/Competition
' in an indented UTF-8 file. The CSV handler copies all of tabCom through the nested writer, which
' quotes every field and separates fields with semicolons. Both exports stop early when the stored
' data path is "NOTHING".
Imports System.Data
Imports System.Data.OleDb
Imports System.IO
Imports System.Linq
Imports System.Xml

Public Class frmExport
    Private Sub frmExport_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblTitel.Text = lblTitel.Text & "   " & My.Settings.strDisc
        ' Drops the last six characters of the stored file name, so a 10-character name shows its
        ' first 4; this needs a name of at least six characters.
        lblFileName.Text = Strings.Left(My.Settings.strFileName, Len(My.Settings.strFileName) - 6)
    End Sub
    ''' <summary>
    ''' The output file is named from the competition code followed by the discipline and is written
    ''' into the data path.
    ''' </summary>
    Private Sub btnExportSdmsXml_Click(sender As Object, e As EventArgs) Handles btnExportSdmsXml.Click
        Dim objConn As New OleDbConnection()
        Dim objRead, objRead2, objRead3 As OleDbDataReader
        Dim ds As New DataSet
        Dim dt, dt3 As New DataTable
        Dim dv, dv4 As DataView
        Dim strCompName As String = ""
        Dim strErrorMsg As String = "The following Informations are missing:"
        Dim blnError As Boolean = False
        Dim dblPen, dblResult, dblRunRes As Double
        Dim intRun As Integer = 1
        Dim strStatus As String = ""

        If My.Settings.strDataPath = "NOTHING" Then
            MessageBox.Show("The race has not been saved!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        objConn = Database.getConn
        objRead = Database.getRD("Select * from tabRac", objConn, True)
        dt3 = Database.getDatas("Select * From tabSysPara", objConn)
        dv4 = New DataView(dt3)
        dv4.RowFilter = "SysParaID = 'blnRun2'"
        ' Run 1 is the default; blnRun3 is tested after blnRun2, so when both flags are true run 3
        ' is used. The choice of run selects which numTnR and txtTnT columns are read later.
        If dv4.Item(0)("txtSysParaValue") = True Then intRun = 2
        dv4.RowFilter = "SysParaID = 'blnRun3'"
        If dv4.Item(0)("txtSysParaValue") = True Then intRun = 3
        ' The competition code is required because it forms both the file name and the Competition
        ' Code attribute; the connection is closed before leaving.
        If Nz(objRead.Item("txtCompetitionCode"), "") = "" Then
            MsgBox("No IPC-competition-code found!" & vbNewLine &
                   "The IPC-upload of races without competition-code Is Not possible.",
                   MsgBoxStyle.Critical)
            objConn.Close()
            Exit Sub
        End If
        strCompName = objRead.Item("txtCompetitionCode") & My.Settings.strDisc

        ' The factor list maps a class Name to the Code written as cls1 for each competitor.
        ds.ReadXml(Application.StartupPath & "\Data\FactorList2021.xml")
        dt = ds.Tables(0)
        dv = New DataView(dt)

        Dim Auf As XmlTextWriter = New XmlTextWriter(My.Settings.strDataPath & "\" & strCompName & ".xml", System.Text.Encoding.UTF8)
        With Auf
            .Formatting = Formatting.Indented

            .WriteStartDocument()

            .WriteStartElement("paraODF")
            .WriteAttributeString("DocumentCode", "100")
            .WriteAttributeString("DocumentType", "IPC_RES")
            .WriteAttributeString("Date", Format(Now, "yyyyMMdd"))
            .WriteAttributeString("Time", Format(Now, "HHmmss"))
            .WriteAttributeString("Sport", "AS")

            .WriteStartElement("Competition")
            .WriteAttributeString("Code", objRead.Item("txtCompetitionCode"))

            objRead2 = Database.getRD("SELECT * FROM tabCom", objConn, False)
            While objRead2.Read
                .WriteStartElement("Result")
                .WriteElementString("rsc", objRead2.Item("txtRSC"))
                .WriteElementString("ath1", objRead2.Item("txtCode"))
                ' The first row whose Name equals the competitor's txtCla supplies the class code.
                dv.RowFilter = "Name = '" & objRead2.Item("txtCla") & "'"
                .WriteElementString("cls1", dv.Item(0)("Code"))
                .WriteElementString("date", Format(objRead.Item("datDate"), "yyyy-MM-dd"))
                ' Any status that starts with "OK" counts as a finished run and gets rank, points
                ' and penalty.
                If objRead2.Item("txtStatusT") Like "OK*" Then
                    ' The column name is built from intRun, so run 2 reads numT2R here and txtT2T
                    ' for the time.
                    .WriteElementString("rank", objRead2.Item("numT" & intRun & "R"))
                    .WriteStartElement("p")
                    If Nz(objRead2.Item("txtT" & intRun & "T"), "") = Nothing Then
                        .WriteElementString("time", "")
                    Else
                        .WriteElementString("time", objRead2.Item("txtT" & intRun & "T"))
                    End If
                    If objRead2.Item("numPtsRace") Is DBNull.Value Then
                        .WriteElementString("rp", "")
                        dblRunRes = 0
                    Else
                        dblRunRes = objRead2.Item("numPtsRace")
                        .WriteElementString("rp", Format(dblRunRes, "0.00").Replace(",", "."))
                    End If
                    ' The applied penalty is looked up per sex, so txtSex "M" reads the row
                    ' dblPenApplM. Embedded quotes are doubled to keep the SQL literal intact.
                    objRead3 = Database.getRD("SELECT * FROM tabSysPara WHERE SysParaID = 'dblPenAppl" & Replace(CStr(Nz(objRead2.Item("txtSex"), "")), "'", "''") & "'", objConn, True)
                    dblPen = objRead3("txtSysParaValue")
                    objRead3.Close()
                    .WriteElementString("pen", Format(dblPen, "0.00").Replace(",", "."))
                    ' The result is the penalty plus the race points, so 12.5 and 30.25 give
                    ' "42.75". Replacing commas forces a decimal point under comma-decimal
                    ' cultures.
                    .WriteElementString("result", Format(dblPen + dblRunRes, "0.00").Replace(",", "."))
                    If Nz(objRead2.Item("numPtsCup"), "") = Nothing Then
                        .WriteElementString("wcp", "")
                        .WriteElementString("ecp", "")
                    Else
                        ' Cup points go to wcp for category WC and to ecp for EC; any other
                        ' category writes neither element.
                        Select Case objRead.Item("txtRacCat")
                            Case "WC"
                                .WriteElementString("wcp", Format(objRead2.Item("numPtsCup"), "00"))
                                .WriteElementString("ecp", "")
                            Case "EC"
                                .WriteElementString("wcp", "")
                                .WriteElementString("ecp", Format(objRead2.Item("numPtsCup"), "00").Replace(",", "."))
                        End Select
                    End If
                Else
                    .WriteElementString("rank", "")
                    ' Run-specific codes such as DNF2 collapse to their base status; DSQ becomes
                    ' DQ, and unknown codes give an empty stat.
                    Select Case objRead2.Item("txtStatusT")
                        Case "DSQ1", "DSQ2", "DSQ3"
                            strStatus = "DQ"
                        Case "DNF1", "DNF2", "DNF3"
                            strStatus = "DNF"
                        Case "DNS1", "DNS2", "DNS3"
                            strStatus = "DNS"
                        Case "NPS1", "NPS2", "NPS3"
                            strStatus = "NPS"
                        Case Else
                            strStatus = ""
                    End Select
                    .WriteElementString("stat", strStatus)
                    .WriteStartElement("p")
                    If Nz(objRead2.Item("txtT" & intRun & "T"), "") = Nothing Then
                        .WriteElementString("time", "")
                    Else
                        .WriteElementString("time", objRead2.Item("txtT" & intRun & "T"))
                    End If
                    .WriteElementString("rp", "")
                    .WriteElementString("pen", "")
                    .WriteElementString("result", "")
                    .WriteElementString("wcp", "")
                    .WriteElementString("ecp", "")
                End If
                ' The first call closes p and the second closes Result.
                .WriteEndElement()
                .WriteEndElement()
            End While

            ' Closes Competition and then the paraODF root before the writer is closed.
            .WriteEndElement()
            .WriteEndElement()

            .Close()
        End With
        objConn.Close()
        If blnError Then
            MessageBox.Show(strErrorMsg, "SpoResPAR", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            MsgBox("IPC SDMS final results" & vbNewLine & My.Settings.strDataPath & "\" & strCompName & ".xml created!", MsgBoxStyle.Information)
        End If
    End Sub

    ''' <summary>
    ''' Writes every column and row of tabCom to All-Datas.csv in the data path.
    ''' </summary>
    Private Sub btnExportAll_Click(sender As Object, e As EventArgs) Handles btnExportAll.Click
        Dim adpt As OleDbDataAdapter
        Dim mySet As New DataSet
        If My.Settings.strDataPath = "NOTHING" Then
            MessageBox.Show("The race has not been saved!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        Try
            Database.objConnRAC = Database.getConn
            adpt = New OleDbDataAdapter("SELECT * From tabCom", Database.objConnRAC)
            adpt.Fill(mySet, "tabComp")
            Dim tabChips As DataTable = mySet.Tables("tabComp")

            ' The connection can be closed here because Fill has already loaded the rows into the
            ' in-memory table.
            Database.objConnRAC.Close()

            Using sw As StreamWriter = New StreamWriter(My.Settings.strDataPath & "\All-Datas.csv")
                Rfc4180Writer.WriteDataTable(tabChips, sw, True)
            End Using
            MessageBox.Show("All data's exported!")
        Catch
            ' On any failure the error text is shown and the shared connection is closed.
            MessageBox.Show(ErrorToString)
            Database.objConnRAC.Close()
        End Try
    End Sub
    ''' <summary>
    ''' Wraps a value in double quotes and doubles any embedded quote, so ab"c becomes "ab""c".
    ''' </summary>
    Private Shared Function QuoteValue(ByVal value As String) As String
        Return String.Concat("""", value.Replace("""", """"""), """")
    End Function

    Private Sub chkTraining_CheckedChanged(sender As Object, e As EventArgs) Handles chkTraining.CheckedChanged
        ' The training number input is shown only while the training box is checked.
        nudTrainingNr.Visible = chkTraining.Checked
    End Sub
    ''' <summary>
    ''' Returns the fallback only for DBNull; any other value, including Nothing, passes through
    ''' unchanged.
    ''' </summary>
    Private Function Nz(Value As Object, Optional ValueIfNull As Object = "") As Object
        If Value Is DBNull.Value Then
            Nz = ValueIfNull
        Else
            Nz = Value
        End If
    End Function
    ''' <summary>
    ''' Writes a DataTable as quoted CSV text, with an optional header line and semicolons instead
    ''' of commas as separators.
    ''' </summary>
    Public Class Rfc4180Writer
        Public Shared Sub WriteDataTable(ByVal sourceTable As DataTable, ByVal writer As TextWriter, ByVal includeHeaders As Boolean)
            Dim items As IEnumerable(Of String)
            If includeHeaders Then
                items = sourceTable.Columns.OfType(Of DataColumn).Select(Function(column) QuoteValue(column.ColumnName))
                writer.WriteLine(String.Join(";", items))
            End If

            items = Nothing

            For Each row As DataRow In sourceTable.Rows
                ' DBNull cells turn into an empty quoted field, because DBNull.ToString returns an
                ' empty string.
                items = row.ItemArray.Select(Function(obj) QuoteValue(obj.ToString()))
                writer.WriteLine(String.Join(";", items))
            Next

            ' Flushes the writer so buffered lines reach the stream even if the caller keeps it
            ' open.
            writer.Flush()
        End Sub
    End Class

End Class
