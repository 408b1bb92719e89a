' Appends the strDisc setting, after three spaces, to the title label when the form loads.
Imports System.Windows.Forms
Public Class frmHandTimes

   Private Sub frmHandTimes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
      Me.lblTitel.Text = Me.lblTitel.Text + "   " + My.Settings.strDisc

   End Sub
End Class
