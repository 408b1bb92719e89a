''' <summary>
''' Keeps the current race as a working copy of the database beside the executable, and the presence
''' of that copy is what marks a race as open. Create copies a blank template into it, Open copies a
''' chosen file into it, and Save or Save As copy it back out to the path held in the settings.
''' clsGeneral.LoadSysPara runs after each copy-in, and SaveSysPara runs before each copy-out. The
''' settings flag blnRaceSaved decides whether Create and End ask before discarding the working
''' copy. A successful Create or Open enables the parent form's pnlMain panel.
''' </summary>
Public Class frmStart

    Private Sub frmStart_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        lblVersion.Text = "Version: " & Application.ProductVersion
        ' Reads the whole history file once when the form loads; mnuHistory later only shows or
        ' hides this text.
        txtHistory.Text = System.IO.File.ReadAllText(Application.StartupPath & "\History.txt")
    End Sub

    Private Sub mnuCreate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCreate.Click
        ' The prompt appears only when a working copy exists and is flagged unsaved. If
        ' blnRaceSaved is True, the Else branch deletes an existing copy without asking.
        If System.IO.File.Exists(Application.StartupPath & "\SpoRes.accdb") And Not My.Settings.blnRaceSaved Then
            If MessageBox.Show("There is a race-file still open." & vbCrLf & "Do you want to close this race?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                System.IO.File.Delete(Application.StartupPath & "\SpoRes.accdb")
            Else
                Exit Sub
            End If
        Else
            If System.IO.File.Exists(Application.StartupPath & "\SpoRes.accdb") Then
                System.IO.File.Delete(Application.StartupPath & "\SpoRes.accdb")
            End If
        End If

        ' Removes ImpComp.xml and PenaltyCalculation.xml from Data, so the new race starts without
        ' them.
        If System.IO.File.Exists(Application.StartupPath & "\Data\ImpComp.xml") Then
            System.IO.File.Delete(Application.StartupPath & "\Data\ImpComp.xml")
        End If

        If System.IO.File.Exists(Application.StartupPath & "\Data\PenaltyCalculation.xml") Then
            System.IO.File.Delete(Application.StartupPath & "\Data\PenaltyCalculation.xml")
        End If

        Cursor = Cursors.WaitCursor
        ' Copy is called without overwrite. It depends on the deletes above having removed
        ' SpoRes.accdb; an existing copy would make File.Copy throw.
        System.IO.File.Copy(Application.StartupPath & "\SpoResNEW.accdb", Application.StartupPath & "\SpoRes.accdb")
        clsGeneral.LoadSysPara()
        My.Settings.strDisc = ""
        My.Settings.strGender = ""
        ' The title shows whatever strFileName holds after LoadSysPara. Save treats the value "NEW
        ' RACE" as a race that has no destination file yet.
        ParentForm.Text = Application.ProductName & " - " & Application.ProductVersion & " - " & My.Settings.strFileName
        ' Looks up pnlMain by name among the parent's direct controls. A missing key returns
        ' Nothing, and setting Enabled would then throw.
        ParentForm.Controls.Item("pnlMain").Enabled = True
        Cursor = Cursors.Default
    End Sub

    Private Sub mnuOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOpen.Click
        Dim strFile As String

        ' Unlike Create, Open prompts whenever a working copy exists, whatever blnRaceSaved says.
        If System.IO.File.Exists(Application.StartupPath & "\SpoRes.accdb") Then
            If MessageBox.Show("There is a race-file still open." & vbCrLf & "Do you want to close this race without save the datas?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                System.IO.File.Delete(Application.StartupPath & "\SpoRes.accdb")
                ' The panel is disabled as soon as the copy is deleted. If the file dialog is then
                ' cancelled, no race is open and the panel stays disabled.
                ParentForm.Controls.Item("pnlMain").Enabled = False
            Else
                Exit Sub
            End If
        End If

        If System.IO.File.Exists(Application.StartupPath & "\Data\ImpComp.xml") Then
            System.IO.File.Delete(Application.StartupPath & "\Data\ImpComp.xml")
        End If

        If System.IO.File.Exists(Application.StartupPath & "\Data\PenaltyCalculation.xml") Then
            System.IO.File.Delete(Application.StartupPath & "\Data\PenaltyCalculation.xml")
        End If

        With New OpenFileDialog
            .Title = "Select a race-file:"
            .InitialDirectory = My.Settings.strDataPath
            .Filter = "SpoRes-race-file|*.accdb"
            .CheckFileExists = True
            .Multiselect = False
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                strFile = .FileName
                Cursor = Cursors.WaitCursor
                ' Copying without overwrite works because any earlier working copy was deleted
                ' above. The title then shows the full chosen path rather than strFileName.
                System.IO.File.Copy(strFile, Application.StartupPath & "\SpoRes.accdb")
                clsGeneral.LoadSysPara()
                ParentForm.Text = Application.ProductName & " - " & Application.ProductVersion & " - " & strFile
                ParentForm.Controls.Item("pnlMain").Enabled = True
                Cursor = Cursors.Default
            End If
        End With
    End Sub

    Private Sub mnuSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSave.Click
        Dim strFile As String, strPath As String
        Cursor = Cursors.WaitCursor
        If System.IO.File.Exists(Application.StartupPath & "\SpoRes.accdb") Then
            ' Writes parameters into the working copy before any branch. The NEW RACE path calls
            ' it again after changing the stored path and name, so the copied file carries the new
            ' values.
            clsGeneral.SaveSysPara()

            If My.Settings.strFileName = "NEW RACE" Then
                With New SaveFileDialog
                    strFile = ""
                    strPath = ""
                    .Title = "Save race as - Select a race-file:"
                    .InitialDirectory = My.Settings.strDataPath
                    .Filter = "SpoRes-race-file|*.accdb"
                    .CheckFileExists = False
                    If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                        strFile = .FileName
                        ' Splits the chosen path and rejoins it with a backslash. For example,
                        ' C:\Races\cup.accdb becomes C:\Races and cup.accdb, which give back the
                        ' same full path.
                        strPath = System.IO.Path.GetDirectoryName(strFile)
                        strFile = System.IO.Path.GetFileName(strFile)
                        If System.IO.File.Exists(strPath & "\" & strFile) Then
                            If MessageBox.Show("A race with this name is already in existance." & vbCrLf & "Do you want to overwrite the existing race?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                                Cursor = Cursors.Default
                                ' The cursor is reset here because exiting skips the reset at the
                                ' end of the method.
                                Exit Sub
                            End If
                        End If
                        My.Settings.strDataPath = strPath
                        My.Settings.strFileName = strFile

                        clsGeneral.SaveSysPara()

                        ' Overwrite is True because the user either confirmed replacing the file
                        ' or no file existed at that path.
                        System.IO.File.Copy(Application.StartupPath & "\SpoRes.accdb", strPath & "\" & strFile, True)

                        clsGeneral.MainStatusInfo("Race '" & strFile & "' saved!")
                        My.Settings.blnRaceSaved = True
                    End If
                    Cursor = Cursors.Default
                End With
                ParentForm.Text = Application.ProductName & " - " & Application.ProductVersion & " - " & My.Settings.strFileName
            Else
                ' Only the directory is checked. The stored file name is reused, and that file is
                ' overwritten without a prompt.
                If System.IO.Directory.Exists(My.Settings.strDataPath) Then
                    System.IO.File.Copy(Application.StartupPath & "\SpoRes.accdb", My.Settings.strDataPath & "\" & My.Settings.strFileName, True)
                    ParentForm.Text = Application.ProductName & " - " & Application.ProductVersion & " - " & My.Settings.strFileName
                    My.Settings.blnRaceSaved = True
                    clsGeneral.MainStatusInfo("Race '" & My.Settings.strFileName & "' saved!")
                Else
                    MessageBox.Show("Destination-File not correct!", Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            End If
        Else
            MessageBox.Show("There is no race open!", "Missing Race", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Cursor = Cursors.Default
    End Sub

    Private Sub mnuSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveAs.Click
        Dim strFile As String, strPath As String
        ' As in Save, there must be a working copy to save.
        If Not System.IO.File.Exists(Application.StartupPath & "\SpoRes.accdb") Then
            MessageBox.Show("There is no race open!", "Missing Race", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' Save As always asks for a destination, even when strFileName already names a file.
        With New SaveFileDialog
            strFile = ""
            strPath = ""
            .Title = "Save race as - Select a race-file:"
            .InitialDirectory = My.Settings.strDataPath
            .Filter = "SpoRes-race-file|*.accdb"
            If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                strFile = .FileName
                strPath = System.IO.Path.GetDirectoryName(strFile)
                strFile = System.IO.Path.GetFileName(strFile)
                If System.IO.File.Exists(strPath & "\" & strFile) Then
                    If MessageBox.Show("A race with this name is already in existance." & vbCrLf & "Do you want to overwrite the existing race?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                        ' Exiting here skips the title refresh. No wait cursor was set in this
                        ' method, so none needs resetting.
                        Exit Sub
                    End If
                End If
                My.Settings.strDataPath = strPath
                My.Settings.strFileName = strFile
                clsGeneral.SaveSysPara()
                System.IO.File.Copy(Application.StartupPath & "\SpoRes.accdb", strPath & "\" & strFile, True)
                clsGeneral.MainStatusInfo("Race '" & strFile & "' saved!")
                My.Settings.blnRaceSaved = True
            End If
        End With
        ' This runs even when the dialog is cancelled, in which case it just redisplays the
        ' unchanged strFileName.
        ParentForm.Text = Application.ProductName & " - " & Application.ProductVersion & " - " & My.Settings.strFileName
        Cursor = Cursors.Default
    End Sub

    Private Sub mnuHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHistory.Click
        ' The menu check mark and the text box visibility are flipped together, so they always
        ' match.
        If mnuHistory.Checked = False Then
            mnuHistory.Checked = True
            txtHistory.Visible = True
        Else
            mnuHistory.Checked = False
            txtHistory.Visible = False
        End If
    End Sub

    Private Sub mnuEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEnd.Click
        ' The prompt appears only when the flag says data is unsaved. Answering No keeps the
        ' working copy and the application open.
        If Not My.Settings.blnRaceSaved Then
            If MessageBox.Show("There are not stored data on the system." & vbCrLf & "Do you want to erase this data?", Application.ProductName, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If
        If System.IO.File.Exists(Application.StartupPath & "\SpoRes.accdb") Then
            System.IO.File.Delete(Application.StartupPath & "\SpoRes.accdb")
        End If
        ' Set after the working copy is gone, so the setting no longer reports unsaved data for a
        ' race that no longer exists.
        My.Settings.blnRaceSaved = True
        Application.Exit()
    End Sub

End Class
