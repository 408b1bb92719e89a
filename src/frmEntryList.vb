Imports System.Data.OleDb
''' <summary>
''' Entry list: every competitor of tabCom, printed through List &amp; Label like the result lists.
''' </summary>
Public Class frmEntryList
    ''' <summary>
    ''' The title keeps its designed text and adds the discipline from the settings, three spaces
    ''' apart.
    ''' </summary>
    Private Sub frmEntryList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblTitel.Text = lblTitel.Text & "   " & My.Settings.strDisc
    End Sub

    ''' <summary>
    ''' List &amp; Label raises this for each new page. Every column of tabRac becomes a variable
    ''' named SpoRes.Race. plus the column name. Only the first row is read, so tabRac must hold at
    ''' least one row or Rows(0) throws.
    ''' </summary>
    Private Sub LabelEngine_AutoDefineNewPage(sender As Object, e As combit.ListLabel22.AutoDefineNewPageEventArgs) Handles LabelEngine.AutoDefineNewPage
        LabelEngine.Variables.Add("SpoRes.Discipline", My.Settings.strDisc)
        Dim tbl As DataTable = Database.getDatas("SELECT * FROM tabRac", Database.getConn())
        For Each col As DataColumn In tbl.Columns
            LabelEngine.Variables.Add("SpoRes.Race." & col.ColumnName, tbl.Rows(0)(col).ToString)
        Next
    End Sub

    Private Sub btnEntryList_Click(sender As Object, e As EventArgs) Handles btnEntryList.Click
        ' Women before men as in the result lists, then category and name.
        Dim dst As DataSet = New DataSet
        ' The name is joined in the Access query, last name first. numPtsAct is the only points
        ' column sent.
        dst.Tables.Add(Database.getDatas("SELECT numBIB, [txtLstName] & ' ' & [txtFstName] AS Name, txtNat, txtCla, txtCat, numPtsAct FROM tabCom ORDER BY txtSex DESC, txtCat, txtLstName, txtFstName", Database.getConn()))
        ' The table reaches the print project under the name Competitors.
        dst.Tables(0).TableName = "Competitors"
        LabelEngine.DataSource = dst

        ' Unchecked prints the list. Checked opens the List & Label designer on the same project
        ' file instead.
        If chkDesign.Checked = False Then
            LabelEngine.ExportOptions.Clear()
            LabelEngine.Core.LlSetOptionString(combit.ListLabel22.LlOptionString.PreviewFile, Application.StartupPath & "\PRINT\EntryList.ll")
            ' The preview control's file name is emptied while Print writes EntryList.ll and set
            ' again afterwards, so the control shows the newly written preview.
            llpcPrintEntryList.FileName = ""
            LabelEngine.Print(combit.ListLabel22.LlProject.List, Application.StartupPath & "\PRINT\EntryList.lst", False, CType(513, combit.ListLabel22.LlPrintMode))
            llpcPrintEntryList.FileName = Application.StartupPath & "\PRINT\EntryList.ll"
        Else
            LabelEngine.Language = combit.ListLabel22.LlLanguage.English
            LabelEngine.Design(combit.ListLabel22.LlProject.List, Application.StartupPath & "\PRINT\EntryList.lst")
        End If
    End Sub
End Class
