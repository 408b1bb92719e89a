''' <summary>
''' Program settings: every value of My.Settings, among them the ports, the timing devices, the
''' channel use and the logos, borders and zebra design of the lists.
''' </summary>
Public Class frmProgSet
    Private Sub frmProgSet_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        pgdSettings.SelectedObject = My.Settings
    End Sub

    ''' <summary>
    ''' The settings are kept for the next start, and the race's own values in the race file.
    ''' </summary>
    Private Sub frmProgSet_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.Save()
        clsGeneral.SaveSysPara()
    End Sub
End Class
