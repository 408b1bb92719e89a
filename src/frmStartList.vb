Imports System.Data.OleDb
''' <summary>
''' Start list of the current run (My.Settings.intRun): the competitors with a start number in that
''' run, in start order, printed through List &amp; Label like the result lists.
''' </summary>
Public Class frmStartList
    Private Sub frmStartList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' For run 2 the title reads the discipline, then "Run 2".
        lblTitel.Text = lblTitel.Text & "   " & My.Settings.strDisc & "   Run " & My.Settings.intRun
    End Sub

    ''' <summary>
    ''' This adds the same page variables as the entry list, plus SpoRes.Run with the current run
    ''' number.
    ''' </summary>
    Private Sub LabelEngine_AutoDefineNewPage(sender As Object, e As combit.ListLabel22.AutoDefineNewPageEventArgs) Handles LabelEngine.AutoDefineNewPage
        LabelEngine.Variables.Add("SpoRes.Discipline", My.Settings.strDisc)
        LabelEngine.Variables.Add("SpoRes.Run", My.Settings.intRun)
        Dim tbl As DataTable = Database.getDatas("SELECT * FROM tabRac", Database.getConn())
        For Each col As DataColumn In tbl.Columns
            LabelEngine.Variables.Add("SpoRes.Race." & col.ColumnName, tbl.Rows(0)(col).ToString)
        Next
    End Sub

    Private Sub btnStartList_Click(sender As Object, e As EventArgs) Handles btnStartList.Click
        Dim iRun As Integer = My.Settings.intRun
        ' Only run 2 checks a preparation flag, so runs 1 and 3 always print.
        If iRun = 2 And My.Settings.blnPreRun2 = False Then
            MessageBox.Show("2nd Run is not prepared!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        Dim dst As DataSet = New DataSet
        ' Column names are built from the run number: in run 2 the query selects, filters and
        ' orders by numR2N. Competitors without a start number in that run are left out. The list
        ' follows the start order, not the bib order. numFact is sent in place of the points
        ' column of the entry list.
        dst.Tables.Add(Database.getDatas("SELECT numR" & iRun & "N, numBIB, [txtLstName] & ' ' & [txtFstName] AS Name, txtNat, txtCla, txtCat, numFact FROM tabCom WHERE numR" & iRun & "N IS NOT NULL ORDER BY numR" & iRun & "N", Database.getConn()))
        dst.Tables(0).TableName = "Competitors"
        LabelEngine.DataSource = dst

        If chkDesign.Checked = False Then
            LabelEngine.ExportOptions.Clear()
            LabelEngine.Core.LlSetOptionString(combit.ListLabel22.LlOptionString.PreviewFile, Application.StartupPath & "\PRINT\StartList.ll")
            ' This follows the same order as the entry list. The preview control lets go of
            ' StartList.ll during printing and is pointed at the new file once Print returns.
            llpcPrintStartList.FileName = ""
            LabelEngine.Print(combit.ListLabel22.LlProject.List, Application.StartupPath & "\PRINT\StartList.lst", False, CType(513, combit.ListLabel22.LlPrintMode))
            llpcPrintStartList.FileName = Application.StartupPath & "\PRINT\StartList.ll"
        Else
            ' Design mode opens the designer in English on StartList.lst, and nothing is printed.
            LabelEngine.Language = combit.ListLabel22.LlLanguage.English
            LabelEngine.Design(combit.ListLabel22.LlProject.List, Application.StartupPath & "\PRINT\StartList.lst")
        End If
    End Sub
End Class
