Imports System.Data.OleDb
''' <summary>
''' The runs of the race: whether it has a 2nd and a 3rd run, and the run information of tabRns
''' (one row a run) that the result lists head with. Everything is saved when the form closes.
''' </summary>
Public Class frmRuns
    Dim objDA As OleDbDataAdapter
    Dim objDS As DataSet

    Private Sub frmRuns_Load(sender As Object, e As EventArgs) Handles Me.Load
        lblTitel.Text = lblTitel.Text & "   " & My.Settings.strDisc
        chkRun2.Checked = My.Settings.blnRun2
        chkRun3.Checked = My.Settings.blnRun3

        objDS = Database.getDS("tabRns")
        objDA = Database.getDA("tabRns", Database.getConn())
        objDA.Fill(objDS, "tabRns")
        dgvRuns.DataSource = objDS.Tables("tabRns")
        dgvRuns.Columns("RunID").ReadOnly = True
    End Sub

    Private Sub frmRuns_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.blnRun2 = chkRun2.Checked
        My.Settings.blnRun3 = chkRun3.Checked
        clsGeneral.SaveSysPara()

        dgvRuns.EndEdit()
        Dim objCB As OleDbCommandBuilder = New OleDbCommandBuilder(objDA)
        objDA.UpdateCommand = objCB.GetUpdateCommand
        objDA.Update(objDS, "tabRns")
    End Sub
End Class
