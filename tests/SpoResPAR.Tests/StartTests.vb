Imports System.IO
Imports SpoResPAR

Public Class StartTests
    <Fact>
    Public Sub MainWindowOpensWithTheStartScreen()
        File.Delete(WorkingCopy)
        Dim main As frmMain = MainForm()
        main.ShowWindow(frmMain.enumWindows.Start)

        Dim start As frmStart = Child(Of frmStart)()
        Assert.Equal(File.ReadAllText(Path.Combine(Windows.Forms.Application.StartupPath, "History.txt")), start.txtHistory.Text)
        Assert.False(main.pnlMain.Enabled)
    End Sub
End Class
