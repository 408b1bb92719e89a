Imports System.IO
Imports SpoResPAR

''' <summary>
''' Deletes the working copy and disables the navigation, then checks that the start screen shows
''' History.txt and the version while the navigation stays disabled.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub MainWindowOpensWithTheStartScreen()
        If File.Exists(WorkingCopy) Then File.Delete(WorkingCopy)
        MainForm().pnlMain.Enabled = False

        Dim start As frmStart = Open(Of frmStart)(frmMain.enumWindows.Start)

        Assert.Equal(File.ReadAllText(Path.Combine(ProgramFolder, "History.txt")), start.txtHistory.Text)
        Assert.StartsWith("Version: ", start.lblVersion.Text)
        Assert.False(MainForm().pnlMain.Enabled)
    End Sub
End Class
