Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' This form edits tabCom through a binding source, copies chosen athletes from the imported list,
''' and writes all changes back when it closes.
''' </summary>
Public Class frmComp
    Dim WithEvents objBS As BindingSource
    Dim objDA As OleDbDataAdapter
    Dim objDS As DataSet
    Dim dvImp As DataView
    Dim iBIB() As Integer

    Private Sub frmComp_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim Conn As OleDbConnection
        Dim strSelect As String

        lblTitel.Text = lblTitel.Text & "   " & My.Settings.strDisc
        txtPtsVers.Text = My.Settings.strImpXmlFile

        ' Open Connection
        Conn = Database.getConn
        'Data-Set
        objDS = Database.getDS("tabCom", "")
        'Data-Adapter
        strSelect = "SELECT CompID, txtCode, txtRSC, numBIB, txtLstName, txtFstName, txtSex, datBirthDay, " _
            & "txtClub, txtNat, txtArea, txtCla, txtCat, numPtsAct, numPtsRace, numPtsCup, txtInf1, txtInf2, " _
            & "txtInf3, txtInf4, txtInf5, txtGDLstName, txtGDFstName, numFact FROM tabCom"

        objDA = Database.getDA1(strSelect, Conn)
        objDA.Fill(objDS, "tabCom")
        'BindingSource
        objBS = Database.getBS(objDS, "tabCom")

        ' Allow insertions,deletions,updating
        dgvComp.EditMode = DataGridViewEditMode.EditOnKeystrokeOrF2
        'Zuweisen der BindingSource als DataSource des DataGridView
        dgvComp.DataSource = objBS

        '***** Formatting *****
        With dgvComp
            .Columns("CompID").Visible = False
            .Columns("numBIB").Visible = False
            .Columns("txtArea").Visible = False
            .Columns("numPtsRace").Visible = False
            .Columns("numPtsCup").Visible = False

            .Columns("txtCode").HeaderText = "IPC-Code"
            .Columns("txtCode").Width = 75
            .Columns("txtRSC").HeaderText = "RSC"
            .Columns("txtRSC").Width = 130
            .Columns("txtLstName").HeaderText = "Last-Name"
            .Columns("txtFstName").HeaderText = "First-Name"
            .Columns("txtSex").HeaderText = "Gender"
            .Columns("txtSex").Width = 50
            .Columns("txtSex").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("txtSex").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("datBirthDay").HeaderText = "Birthday"
            .Columns("datBirthDay").Width = 75
            .Columns("txtClub").HeaderText = "Club"
            .Columns("txtClub").Visible = False
            .Columns("txtNat").HeaderText = "NPC"
            .Columns("txtNat").Width = 50
            .Columns("txtNat").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("txtNat").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("txtCla").HeaderText = "Class"
            .Columns("txtCla").Width = 75
            .Columns("txtCla").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("txtCla").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft
            .Columns("txtCat").HeaderText = "Category"
            .Columns("txtCat").Width = 75
            .Columns("txtCat").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("txtCat").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .Columns("numPtsAct").HeaderText = My.Settings.strDisc & "-Points"
            .Columns("numPtsAct").Width = 75
            .Columns("numPtsAct").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns("numPtsAct").DefaultCellStyle.Format = "#,##0.00"
            .Columns("txtInf1").HeaderText = "Info 1"
            .Columns("txtInf1").Width = 65
            .Columns("txtInf2").HeaderText = "Info 2"
            .Columns("txtInf2").Width = 65
            .Columns("txtInf3").HeaderText = "Info 3"
            .Columns("txtInf3").Width = 65
            .Columns("txtInf4").HeaderText = "Info 4"
            .Columns("txtInf4").Width = 65
            .Columns("txtInf4").Visible = False
            .Columns("txtInf5").HeaderText = "Info 5"
            .Columns("txtInf5").Width = 75
            .Columns("txtInf5").Visible = False
            .Columns("txtGDLstName").HeaderText = "Guide: Last-Name"
            .Columns("txtGDFstName").HeaderText = "Guide: First-Name"
            .Columns("numFact").HeaderText = "Factor"
            .Columns("numFact").Width = 75
            .Columns("numFact").DefaultCellStyle.Format = "0.0000"
            ' Alternating rows
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightBlue
        End With

        ' The connection can be closed here because the data adapter opens a closed connection
        ' itself when Update runs.
        Conn.Close()

        ' Import IPC-Codes & Points from xml-File
        If File.Exists(Application.StartupPath & "\Data\ImpComp.xml") Then
            Dim objDt As DataTable = New DataTable("Import")
            objDt.ReadXml(Application.StartupPath & "\Data\ImpComp.xml")
            dvImp = New DataView(objDt)
            dgvImport.DataSource = dvImp
            ' These indexes follow the column order created in mnuImp_Click.
            dgvImport.Columns(0).Width = 75
            dgvImport.Columns(5).Width = 75
            dgvImport.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            dgvImport.Columns(6).DefaultCellStyle.Format = "#,##0.00"
            dgvImport.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            txtPtsVers.BackColor = Color.Lime
        End If

        '  Commands SQL for deleting and updating
        Dim objCB As OleDbCommandBuilder = New OleDbCommandBuilder(objDA)
        ' The command builder derives UPDATE, INSERT and DELETE commands from the SELECT above.
        ' Those commands need the key column CompID to stay in that SELECT.
        objDA.MissingSchemaAction = MissingSchemaAction.AddWithKey
        objDA.UpdateCommand = objCB.GetUpdateCommand
        objDA.InsertCommand = objCB.GetInsertCommand
        objDA.DeleteCommand = objCB.GetDeleteCommand

    End Sub

    Private Sub frmComp_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        Dim objDS As DataSet
        Dim objDT As DataTable
        Dim objRows() As DataRow


        ' EndEdit commits a cell still being edited, so that Update sees the change.
        objBS.EndEdit()  'break editing
        ' Without its new row, Mono's grid begins no other row while the empty ones are dropped.
        dgvComp.AllowUserToAddRows = False
        DropEmptyRows()
        'Set up the dataset from the bindingsource
        objDS = objBS.DataSource
        'Get all rows from the datatable
        objRows = objDS.Tables("tabCom").Select()
        'Update the records
        Dim iSaved As Integer = objDA.Update(objRows)

        objDT = objDS.Tables("tabCom")
        ' The XML copy is written after the database update and includes its schema.
        objDT.WriteXml(Application.StartupPath & "\Data\Competitors.xml", XmlWriteMode.WriteSchema)

        'Anzahl aktualisierte Datensätze im MainForm-Statusbereich anzeigen
        frmMain.lblStatusInfo.Text = iSaved & " Dataset(s) saved!"
    End Sub

    ''' <summary>
    ''' Mono's grid begins a data row each time its current cell enters the new row, also when
    ''' nothing is typed there (an edit box left empty gives an empty text); the rows left empty are
    ''' dropped before the competitors are saved.
    ''' </summary>
    Private Sub DropEmptyRows()
        For Each objRow As DataRow In objDS.Tables("tabCom").Select("", "", DataViewRowState.Added)
            If IsEmptyRow(objRow) Then objRow.Delete()
        Next
    End Sub

    ''' <summary>A row the grid has begun with nothing typed in it; the Update menu leaves it out.</summary>
    Private Function IsEmptyRow(objRow As DataRow) As Boolean
        Return objRow.RowState = DataRowState.Added AndAlso objRow.ItemArray.All(Function(v) v.ToString.Trim = "")
    End Function

    ''' <summary>
    ''' Once a row has been begun, Mono's grid stays in its new-row state while competitors are added
    ''' or deleted, and shows its last competitor as the new row; cancelling in that row ends the
    ''' state and adds the new row below.
    ''' </summary>
    Private Sub EndNewRowState()
        If dgvComp.RowCount > 0 AndAlso dgvComp.RowCount = objBS.Count Then
            objBS.EndEdit()
            dgvComp.CurrentCell = dgvComp("txtLstName", dgvComp.RowCount - 1)
            dgvComp.CancelEdit()
        End If
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Try
            ' "*" is the default pattern and matches every row. The combo text serves as the
            ' column name, so it must match a column of the import table. If the expression cannot
            ' be parsed, or no list is loaded, the exception is swallowed and the previous filter
            ' stays.
            dvImp.RowFilter = "[" & cboSearchKind.Text & "] LIKE '" & txtSearch.Text & "'"
            btnImp.Select()
        Catch
        End Try
    End Sub

    Private Sub btnImp_Click(sender As Object, e As EventArgs) Handles btnImp.Click

        Dim objDt As DataTable = objDS.Tables("tabCom")
        Dim objDgvRow As DataGridViewRow
        Dim objDS2 As New DataSet
        Dim objDT2 As New DataTable
        Dim objDV As DataView
        Dim objDtRw As DataRow
        Dim strDisc As String = My.Settings.strDisc
        Dim iImp As Integer = 0

        Dim objDS3 As New DataSet
        Dim objDT3 As DataTable
        Dim objDV3 As DataView

        ' Read Factor-File
        objDS2.ReadXml(Application.StartupPath & "\Data\FactorList2021.xml")
        objDT2 = objDS2.Tables(0)
        objDV = New DataView(objDT2)

        ' Read Guide-File
        objDS3.ReadXml(Application.StartupPath & "\Data\ImpComp.xml")
        objDT3 = objDS3.Tables(0)
        objDV3 = New DataView(objDT3)

        ' The current cell leaves the new row first, as on Delete, so that Mono's grid takes no
        ' imported competitor for its new row.
        dgvComp.CurrentCell = Nothing
        ' The row Mono's grid begins while doing so is ended, so that no later cancel removes the
        ' competitor that the import puts at its place.
        objBS.EndEdit()
        ' Without its new row, Mono's grid does not begin a row there while competitors are added.
        dgvComp.AllowUserToAddRows = False
        DropEmptyRows()
        For Each objDgvRow In dgvImport.SelectedRows
            ' A row is added only when SearchGridValue returns False for its IPC-Code, so
            ' selecting a competitor again does not insert a second row.
            If clsGeneral.SearchGridValue(dgvComp, "txtCode", objDgvRow.Cells("IPC-Code").Value) = False Then
                objDtRw = objDt.NewRow
                objDtRw("txtCode") = objDgvRow.Cells("IPC-Code").Value
                objDtRw("txtRSC") = "AS" & objDgvRow.Cells("Gender").Value & objDgvRow.Cells("Event").Value
                objDtRw("txtLstName") = objDgvRow.Cells("Last-Name").Value
                objDtRw("txtFstName") = objDgvRow.Cells("First-Name").Value
                objDtRw("txtSex") = objDgvRow.Cells("Gender").Value
                objDtRw("datBirthDay") = CDate(objDgvRow.Cells("Birthday").Value)
                objDtRw("txtNat") = objDgvRow.Cells("NPC").Value
                objDtRw("txtCla") = objDgvRow.Cells("Class").Value
                If objDgvRow.Cells("Points").Value Is DBNull.Value Then
                    ' A missing Points value is stored as 9999.0. mnuUpdatePts_Click uses 999.0
                    ' for the same case instead.
                    objDtRw("numPtsAct") = 9999.0
                Else
                    objDtRw("numPtsAct") = objDgvRow.Cells("Points").Value
                End If
                ' Get Factor in function to Class
                objDV.RowFilter = "Name = '" & objDgvRow.Cells("Class").Value & "'"
                Try
                    ' The factor text has its decimal point changed to a comma before it is
                    ' stored, so the conversion into numFact relies on a culture that uses a comma
                    ' decimal separator. For example, "0.8123" becomes "0,8123".
                    objDtRw("numFact") = Replace(objDV(0)(strDisc & "-Factor"), ".", ",")
                    objDtRw("txtCat") = objDV(0)("Category")
                Catch ex As Exception
                    objDtRw("numFact") = 0.0
                    MessageBox.Show("Attention: Factor = 0.0000 !", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                ' Get Guide in function to its IPC-Number
                objDV3.RowFilter = "[IPC-Code] = '" & objDgvRow.Cells("Guide").Value & "'"
                If objDV3.Count Then
                    objDtRw("txtGDLstName") = objDV3(0)("Last-Name")
                    objDtRw("txtGDFstName") = objDV3(0)("First-Name")
                End If
                objDt.Rows.Add(objDtRw)
                ' Each added row is written to the database at once, so rows imported before a
                ' later failure are already stored.
                objDA.Update(objDS, "tabCom")
                iImp = iImp + 1
            End If
            ' The counter is refreshed for every selected row, including skipped duplicates.
            txtImp.Text = iImp
        Next
        If iImp > 0 Then
            ' The race file gives the written competitors their CompID, which the commands of the
            ' command builder find a row by; so tabCom is read again, as in Load (with AddWithKey
            ' the rows the grid begins would get a CompID and no longer count as empty).
            objDA.MissingSchemaAction = MissingSchemaAction.Add
            objDt.Clear()
            objDA.Fill(objDS, "tabCom")
        End If
        dgvComp.AllowUserToAddRows = True
        EndNewRowState()
        txtSearch.Text = txtSearch.Text
        txtSearch.Focus()
    End Sub

    Private Sub dgvImport_Click(sender As Object, e As EventArgs) Handles dgvImport.Click
        ' A new selection clears the count left by the last import.
        txtSel.Text = dgvImport.SelectedRows.Count
        txtImp.Text = ""
    End Sub

    Private Sub dgvComp_KeyDown(sender As Object, e As KeyEventArgs) Handles dgvComp.KeyDown
        Dim objDS As DataSet = objBS.DataSource
        Dim objRow As DataGridViewRow
        Dim objImgCell As DataGridViewImageCell
        Dim iCount As Long = 0

        objBS.EndEdit()  'break editing
        ' delete a competitor
        If e.KeyCode = Keys.Delete Then
            Try
                If dgvComp.SelectedRows.Count > 0 Then
                    ' Deleting the selected competitors' data rows removes their grid rows, and the
                    ' next Update sends the DELETE. (Mono's grid leaves the data row when its grid
                    ' row is removed, and begins a new row where the current cell moves to.)
                    Dim objViews As List(Of DataRowView) = dgvComp.SelectedRows.Cast(Of DataGridViewRow).Where(Function(r) Not r.IsNewRow).Select(Function(r) CType(r.DataBoundItem, DataRowView)).ToList
                    dgvComp.CurrentCell = Nothing
                    For Each objView As DataRowView In objViews
                        objView.Row.Delete()
                    Next
                End If
                DropEmptyRows()
                ' Only the deletions are written; typed competitors are inserted when the screen closes.
                frmMain.lblStatusInfo.Text = objDA.Update(objDS.Tables("tabCom").Select("", "", DataViewRowState.Deleted)) & " Dataset(s) deleted"
                EndNewRowState()
            Catch
            End Try
        End If
        ' adding MC flags
        For Each objRow In dgvComp.Rows
            Try
                objImgCell = objRow.Cells("NatIMG")
                objImgCell.Value = Image.FromFile(Application.StartupPath & "\FLAGS\" & objRow.Cells("Nation").Value & ".gif")
            Catch
            End Try
        Next
    End Sub

    Private Sub dgvComp_MouseDown(sender As Object, e As EventArgs) Handles dgvComp.MouseDown, dgvComp.PreviewKeyDown
        ' A second click into the new row opens an edit box before a key press has ended the row's
        ' edit, and ending that edit box then fails inside Mono's grid; so the click ends it first.
        ' Tab moves the cell before any KeyDown, and Mono's grid would then remove the row it still
        ' addresses; so a key ends it first too.
        If Not dgvComp.IsCurrentCellInEditMode Then objBS.EndEdit()
    End Sub

    Private Sub objBS_ListChanged(sender As Object, e As System.ComponentModel.ListChangedEventArgs) Handles objBS.ListChanged
        ' Mono's grid begins a competitor whenever its current cell enters the new row. The data
        ' view announces that row again once it is committed, and Mono's grid, unlike .NET's, then
        ' shows a copy with no competitor behind it; so it is committed at once, unannounced.
        If e.ListChangedType = System.ComponentModel.ListChangedType.ItemAdded AndAlso CType(objBS(e.NewIndex), DataRowView).IsNew Then
            objBS.RaiseListChangedEvents = False
            ' In a view sorted by a header click the committed row would move away from the grid's
            ' new row, whose edits would then go to another competitor; so the sort is removed.
            objBS.RemoveSort()
            If dgvComp.SortedColumn IsNot Nothing Then dgvComp.SortedColumn.HeaderCell.SortGlyphDirection = SortOrder.None
            CType(objBS(e.NewIndex), DataRowView).EndEdit()
            objBS.RaiseListChangedEvents = True
        End If
    End Sub

    Private Sub dgvComp_Paint(sender As Object, e As PaintEventArgs) Handles dgvComp.Paint
        ' The count leaves out the new-row placeholder, which dgvComp shows because user additions
        ' are allowed.
        txtNumComp.Text = dgvComp.RowCount - 1
    End Sub

    Private Sub mnuImp_Click(sender As Object, e As EventArgs) Handles mnuImp.Click
        Dim ofdCompImp As New OpenFileDialog
        Dim strDir As String
        Dim strFile As String
        Dim strM As String = ""
        Dim strDisc As String = My.Settings.strDisc
        Dim iOdfs As Integer
        Dim iInsrt As Integer

        ' Check discipline
        If strDisc = "" Then
            MessageBox.Show("There is no discipline selected!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        With ofdCompImp
            .Title = "Select an IPC Import-List:"
            .InitialDirectory = My.Settings.strImpPath
            .DefaultExt = "*.xml"
            .Filter = "XML-Dokumente (*.xml)|*.xml"

            If .ShowDialog() = DialogResult.OK Then
                strDir = Path.GetDirectoryName(ofdCompImp.FileName)
                strFile = Path.GetFileName(ofdCompImp.FileName)
                strM = Strings.Left(strFile, Len(strFile) - 4)
                Cursor.Current = Cursors.WaitCursor
                My.Settings.strImpPath = strDir

                Try
                    Dim objXDoc As XDocument
                    Dim objDT As DataTable
                    Dim objDTR As DataRow
                    Dim objDC As DataColumnCollection

                    iOdfs = 0
                    iInsrt = 0

                    ' Load XML-File into XDocument-Object
                    objXDoc = XDocument.Load(strDir & "\" & strFile)
                    ' Create datatable to add the XML-Data
                    objDT = New DataTable("Import")
                    objDC = objDT.Columns
                    ' btnImp_Click, the search filters and the cboSearchKind items all use these
                    ' column names as keys, and frmComp_Load formats this grid by column index.
                    ' Renaming or reordering columns here affects all of them.
                    objDC.Add("IPC-Code", Type.GetType("System.String"))
                    objDC.Add("Last-Name", Type.GetType("System.String"))
                    objDC.Add("First-Name", Type.GetType("System.String"))
                    objDC.Add("NPC", Type.GetType("System.String"))
                    objDC.Add("Gender", Type.GetType("System.String"))
                    objDC.Add("Birthday", Type.GetType("System.String"))
                    objDC.Add("Class", Type.GetType("System.String"))
                    objDC.Add("Points", Type.GetType("System.String"))
                    objDC.Add("Event", Type.GetType("System.String"))
                    objDC.Add("Guide", Type.GetType("System.String"))
                    objDC.Add("License", Type.GetType("System.String"))
                    objDC = Nothing

                    ' Only Participant elements under OdfBody and Competition are read. A missing
                    ' attribute leaves that column empty.
                    For Each obj In objXDoc.<OdfBody>.<Competition>.<Participant>
                        objDTR = objDT.NewRow()
                        '***** Fill the datatable *****
                        ' columns 0 to 5
                        objDTR("IPC-Code") = obj.@Code
                        objDTR("Last-Name") = obj.@FamilyName
                        objDTR("First-Name") = obj.@GivenName
                        objDTR("NPC") = obj.@Organisation
                        objDTR("Gender") = obj.@Gender
                        ' Builds "dd.MM.yyyy" from a compact "yyyyMMdd" BirthDate. For example,
                        ' "20010517" becomes "17.05.2001". btnImp_Click later parses this text
                        ' with CDate under the current culture.
                        objDTR("Birthday") = Strings.Right(obj.@BirthDate, 2) & "." _
                                   & Mid(obj.@BirthDate, 5, 2) & "." _
                                   & Strings.Left(obj.@BirthDate, 4)
                        ' get class, pts, event
                        For Each objD In obj.<Discipline>.<DisciplineEntry>
                            If objD.@Code = "MED_CLASS" Then objDTR("Class") = objD.@Value
                            ' The points code is the discipline plus "_POINTS". For discipline
                            ' "SL" that is "SL_POINTS". The value stays a string with a decimal
                            ' comma, so "123.45" is stored as "123,45".
                            If objD.@Code = strDisc & "_POINTS" Then objDTR("Points") = Replace(objD.@Value, ".", ",")
                            If objD.@Code = "LICENSE" Then objDTR("License") = objD.@Value
                        Next
                        For Each objE In obj.<Discipline>.<RegisteredEvent>
                            If objE.@Event Like strDisc & "*" Then
                                objDTR("Event") = objE.@Event
                                objDTR("Guide") = objE.@Guide
                            End If
                        Next
                        objDT.Rows.Add(objDTR)
                        iOdfs = iOdfs + 1
                    Next
                    ' Assign datatable to dataview
                    dvImp = New DataView(objDT)
                    ' Datatable as datasource for dgvImport
                    dgvImport.DataSource = dvImp
                    ' Write out datatable to xml-file
                    objDT.WriteXml(Application.StartupPath & "\Data\ImpComp.xml", XmlWriteMode.WriteSchema)

                Catch ex As Exception
                    MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try

                lblPtsVers.Text = "Current imported XML-File"
                txtPtsVers.Text = strFile
                My.Settings.strImpXmlFile = txtPtsVers.Text
                txtSel.Text = dgvImport.SelectedRows.Count
                txtImp.Text = ""
                txtPtsVers.BackColor = Color.Lime
                Cursor.Current = Cursors.Default
                clsGeneral.SaveSysPara()
            Else
                MessageBox.Show("Import aborted!", Application.ProductName)
            End If
        End With
        ' After Mono's dialogs no control holds the focus, as after the Import button's message.
        txtSearch.Focus()
    End Sub

    ' Lastname upper casing
    Private Sub mnuFormatLstUpper_Click(sender As Object, e As EventArgs) Handles mnuFormatLstUpper.Click
        Dim objDR As DataGridViewRow

        For Each objDR In dgvComp.Rows
            Try
                ' Cells that cannot be converted are skipped by the catch. The change reaches the
                ' database only when the form closes.
                objDR.Cells("txtLstName").Value = UCase(CStr(objDR.Cells("txtLstName").Value))
            Catch
            End Try
        Next
    End Sub

    ' Lastname normal casing
    Private Sub mnuFormatLstNormal_Click(sender As Object, e As EventArgs) Handles mnuFormatLstNormal.Click
        Dim objDR As DataGridViewRow

        For Each objDR In dgvComp.Rows
            Try
                ' vbProperCase capitalises each word and lowercases the rest, so "VAN DER BERG"
                ' becomes "Van Der Berg". Cells that cannot be converted, such as DBNull, are
                ' skipped by the catch.
                objDR.Cells("txtLstName").Value = StrConv(CStr(objDR.Cells("txtLstName").Value), vbProperCase)
            Catch
            End Try
        Next
    End Sub

    ' Firstname upper casing
    Private Sub mnuFormatFstUpper_Click(sender As Object, e As EventArgs) Handles mnuFormatFstUpper.Click
        Dim objDR As DataGridViewRow

        For Each objDR In dgvComp.Rows
            Try
                objDR.Cells("txtFstName").Value = UCase(CStr(objDR.Cells("txtFstName").Value))
            Catch
            End Try
        Next
    End Sub

    ' Firstname normal casing
    Private Sub mnuFormatFstNormal_Click(sender As Object, e As EventArgs) Handles mnuFormatFstNormal.Click
        Dim objDR As DataGridViewRow

        For Each objDR In dgvComp.Rows
            Try
                objDR.Cells("txtFstName").Value = StrConv(CStr(objDR.Cells("txtFstName").Value), vbProperCase)
            Catch
            End Try
        Next
    End Sub

    ' Update points from xml-File
    Private Sub mnuUpdatePts_Click(sender As Object, e As EventArgs) Handles mnuUpdatePts.Click

        Dim objDt As DataTable = objDS.Tables("tabCom")
        Dim objDgvRow As DataRow

        ' Check XML-Listimport
        If dgvImport.Columns.Count = 0 Then
            MessageBox.Show("There is no IPC-XML-List imported!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' A code missing from the list makes dvImp(0) throw, and such rows get 999.99. A listed
        ' code with no points gets 999.0. The changes stay in memory until the form closes.
        For Each objDgvRow In objDt.Rows
            If IsEmptyRow(objDgvRow) Then Continue For
            Try
                dvImp.RowFilter = "[IPC-Code] = '" & objDgvRow("txtCode") & "'"
                If dvImp(0)("Points") Is DBNull.Value Then
                    objDgvRow("numPtsAct") = 999.0
                Else
                    objDgvRow("numPtsAct") = dvImp(0)("Points")
                End If
                dvImp.RowFilter = ""
            Catch
                objDgvRow("numPtsAct") = 999.99
                dvImp.RowFilter = ""
            End Try
        Next
    End Sub

    Private Sub txtSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtSearch.KeyDown
        If e.KeyData = Keys.Enter Then
            ' SuppressKeyPress keeps Enter from reaching the single-line text box.
            e.SuppressKeyPress = True
            Try
                dvImp.RowFilter = "[" & cboSearchKind.Text & "] LIKE '" & txtSearch.Text & "'"
                btnImp.Select()
            Catch
            End Try
            btnImp.Select()
        End If
    End Sub

    ' Update factor DH
    Private Sub mnuUpdateFactDH_Click(sender As Object, e As EventArgs) Handles mnuUpdateFactDH.Click

        Dim objDt As DataTable = objDS.Tables("tabCom")
        Dim objDS2 As New DataSet
        Dim objDT2 As New DataTable
        Dim objDV As DataView
        Dim strDisc As String = My.Settings.strDisc
        Dim objDtRw As DataRow

        ' Read Factor-File with XML
        objDS2.ReadXml(Application.StartupPath & "\Data\FactorList2021.xml")
        objDT2 = objDS2.Tables(0)
        objDV = New DataView(objDT2)

        ' Update in function to Class
        For Each objDtRw In objDt.Rows
            If IsEmptyRow(objDtRw) Then Continue For
            Try
                objDV.RowFilter = "Name = '" & objDtRw("txtCla") & "'"
                objDtRw("numFact") = Replace(objDV(0)("DH-Factor"), ".", ",")
            Catch ex As Exception
                objDtRw("numFact") = 0.0
                MessageBox.Show("Attention: Factor = 0.0000 !", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Next
    End Sub

    ' Update factor SG
    Private Sub mnuUpdateFactSG_Click(sender As Object, e As EventArgs) Handles mnuUpdateFactSG.Click

        Dim objDt As DataTable = objDS.Tables("tabCom")
        Dim objDS2 As New DataSet
        Dim objDT2 As New DataTable
        Dim objDV As DataView
        Dim strDisc As String = My.Settings.strDisc
        Dim objDtRw As DataRow

        ' Read Factor-File with XML
        objDS2.ReadXml(Application.StartupPath & "\Data\FactorList2021.xml")
        objDT2 = objDS2.Tables(0)
        objDV = New DataView(objDT2)

        ' Update in function to Class
        For Each objDtRw In objDt.Rows
            If IsEmptyRow(objDtRw) Then Continue For
            Try
                objDV.RowFilter = "Name = '" & objDtRw("txtCla") & "'"
                objDtRw("numFact") = Replace(objDV(0)("SG-Factor"), ".", ",")
            Catch ex As Exception
                objDtRw("numFact") = 0.0
                MessageBox.Show("Attention: Factor = 0.0000 !", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Next
    End Sub

    ' Update factor GS
    Private Sub mnuUpdateFactGS_Click(sender As Object, e As EventArgs) Handles mnuUpdateFactGS.Click

        Dim objDt As DataTable = objDS.Tables("tabCom")
        Dim objDS2 As New DataSet
        Dim objDT2 As New DataTable
        Dim objDV As DataView
        Dim strDisc As String = My.Settings.strDisc
        Dim objDtRw As DataRow

        ' Read Factor-File with XML
        objDS2.ReadXml(Application.StartupPath & "\Data\FactorList2021.xml")
        objDT2 = objDS2.Tables(0)
        objDV = New DataView(objDT2)

        ' Update in function to Class
        For Each objDtRw In objDt.Rows
            If IsEmptyRow(objDtRw) Then Continue For
            Try
                objDV.RowFilter = "Name = '" & objDtRw("txtCla") & "'"
                objDtRw("numFact") = Replace(objDV(0)("GS-Factor"), ".", ",")
            Catch ex As Exception
                objDtRw("numFact") = 0.0
                MessageBox.Show("Attention: Factor = 0.0000 !", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Next
    End Sub

    ' Update factor SL
    Private Sub mnuUpdateFactSL_Click(sender As Object, e As EventArgs) Handles mnuUpdateFactSL.Click

        Dim objDt As DataTable = objDS.Tables("tabCom")
        Dim objDS2 As New DataSet
        Dim objDT2 As New DataTable
        Dim objDV As DataView
        Dim strDisc As String = My.Settings.strDisc
        Dim objDtRw As DataRow

        ' Read Factor-File with XML
        objDS2.ReadXml(Application.StartupPath & "\Data\FactorList2021.xml")
        objDT2 = objDS2.Tables(0)
        objDV = New DataView(objDT2)

        ' Update in function to Class
        For Each objDtRw In objDt.Rows
            If IsEmptyRow(objDtRw) Then Continue For
            Try
                objDV.RowFilter = "Name = '" & objDtRw("txtCla") & "'"
                objDtRw("numFact") = Replace(objDV(0)("SL-Factor"), ".", ",")
            Catch ex As Exception
                objDtRw("numFact") = 0.0
                MessageBox.Show("Attention: Factor = 0.0000 !", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Next
    End Sub
End Class
