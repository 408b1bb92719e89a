<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmStart
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStart))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.lblVersion = New System.Windows.Forms.Label
        Me.lblTitel = New System.Windows.Forms.Label
        Me.mstStart = New System.Windows.Forms.MenuStrip
        Me.mnuRace = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuCreate = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSaveAs = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuHistory = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuEnd = New System.Windows.Forms.ToolStripMenuItem
        Me.txtHistory = New System.Windows.Forms.TextBox
        Me.picDSV = New System.Windows.Forms.PictureBox
        Me.picSwissSki = New System.Windows.Forms.PictureBox
        Me.picGarvotor = New System.Windows.Forms.PictureBox
        Me.picOeSV = New System.Windows.Forms.PictureBox
        Me.picSpoFoe = New System.Windows.Forms.PictureBox
        Me.picIPC = New System.Windows.Forms.PictureBox
        Me.picFIS = New System.Windows.Forms.PictureBox
        Me.Panel1.SuspendLayout()
        Me.mstStart.SuspendLayout()
        CType(Me.picDSV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSwissSki, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picGarvotor, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picOeSV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picSpoFoe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picIPC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picFIS, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.Navy
        Me.Panel1.Controls.Add(Me.picDSV)
        Me.Panel1.Controls.Add(Me.picSwissSki)
        Me.Panel1.Controls.Add(Me.picGarvotor)
        Me.Panel1.Controls.Add(Me.picOeSV)
        Me.Panel1.Controls.Add(Me.picSpoFoe)
        Me.Panel1.Controls.Add(Me.picIPC)
        Me.Panel1.Controls.Add(Me.picFIS)
        Me.Panel1.Controls.Add(Me.lblVersion)
        Me.Panel1.Controls.Add(Me.lblTitel)
        Me.Panel1.Location = New System.Drawing.Point(0, 60)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(484, 120)
        Me.Panel1.TabIndex = 0
        '
        'lblVersion
        '
        Me.lblVersion.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVersion.Font = New System.Drawing.Font("Arial Black", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.White
        Me.lblVersion.Location = New System.Drawing.Point(274, 34)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(200, 23)
        Me.lblVersion.TabIndex = 5
        Me.lblVersion.Text = "Version: 0.0.0.0"
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTitel
        '
        Me.lblTitel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitel.Font = New System.Drawing.Font("Arial Black", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitel.ForeColor = System.Drawing.Color.White
        Me.lblTitel.Location = New System.Drawing.Point(274, 10)
        Me.lblTitel.Name = "lblTitel"
        Me.lblTitel.Size = New System.Drawing.Size(200, 23)
        Me.lblTitel.TabIndex = 4
        Me.lblTitel.Text = "SportResult PAR"
        Me.lblTitel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'mstStart
        '
        Me.mstStart.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mstStart.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRace})
        Me.mstStart.Location = New System.Drawing.Point(0, 0)
        Me.mstStart.Name = "mstStart"
        Me.mstStart.Size = New System.Drawing.Size(484, 24)
        Me.mstStart.TabIndex = 1
        Me.mstStart.Text = "MenuStrip1"
        '
        'mnuRace
        '
        Me.mnuRace.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuCreate, Me.mnuOpen, Me.mnuSave, Me.mnuSaveAs, Me.mnuClose, Me.mnuDelete, Me.ToolStripSeparator1, Me.mnuHistory, Me.ToolStripSeparator2, Me.mnuEnd})
        Me.mnuRace.ForeColor = System.Drawing.Color.Navy
        Me.mnuRace.Name = "mnuRace"
        Me.mnuRace.Size = New System.Drawing.Size(44, 20)
        Me.mnuRace.Text = "Race"
        '
        'mnuCreate
        '
        Me.mnuCreate.ForeColor = System.Drawing.Color.Navy
        Me.mnuCreate.Name = "mnuCreate"
        Me.mnuCreate.Size = New System.Drawing.Size(124, 22)
        Me.mnuCreate.Text = "Create ..."
        '
        'mnuOpen
        '
        Me.mnuOpen.ForeColor = System.Drawing.Color.Navy
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Size = New System.Drawing.Size(124, 22)
        Me.mnuOpen.Text = "Open ... "
        '
        'mnuSave
        '
        Me.mnuSave.ForeColor = System.Drawing.Color.Navy
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.Size = New System.Drawing.Size(124, 22)
        Me.mnuSave.Text = "Save ..."
        '
        'mnuSaveAs
        '
        Me.mnuSaveAs.ForeColor = System.Drawing.Color.Navy
        Me.mnuSaveAs.Name = "mnuSaveAs"
        Me.mnuSaveAs.Size = New System.Drawing.Size(124, 22)
        Me.mnuSaveAs.Text = "Save as ..."
        '
        'mnuClose
        '
        Me.mnuClose.ForeColor = System.Drawing.Color.Navy
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.Size = New System.Drawing.Size(124, 22)
        Me.mnuClose.Text = "Close ..."
        Me.mnuClose.Visible = False
        '
        'mnuDelete
        '
        Me.mnuDelete.ForeColor = System.Drawing.Color.Navy
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(124, 22)
        Me.mnuDelete.Text = "Delete ..."
        Me.mnuDelete.Visible = False
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.BackColor = System.Drawing.Color.Navy
        Me.ToolStripSeparator1.ForeColor = System.Drawing.Color.Navy
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(121, 6)
        '
        'mnuHistory
        '
        Me.mnuHistory.ForeColor = System.Drawing.Color.Navy
        Me.mnuHistory.Name = "mnuHistory"
        Me.mnuHistory.Size = New System.Drawing.Size(124, 22)
        Me.mnuHistory.Text = "History"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(121, 6)
        '
        'mnuEnd
        '
        Me.mnuEnd.ForeColor = System.Drawing.Color.Navy
        Me.mnuEnd.Name = "mnuEnd"
        Me.mnuEnd.Size = New System.Drawing.Size(124, 22)
        Me.mnuEnd.Text = "End"
        '
        'txtHistory
        '
        Me.txtHistory.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtHistory.BackColor = System.Drawing.Color.Black
        Me.txtHistory.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHistory.ForeColor = System.Drawing.Color.Cyan
        Me.txtHistory.Location = New System.Drawing.Point(0, 191)
        Me.txtHistory.Multiline = True
        Me.txtHistory.Name = "txtHistory"
        Me.txtHistory.ReadOnly = True
        Me.txtHistory.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtHistory.Size = New System.Drawing.Size(484, 162)
        Me.txtHistory.TabIndex = 6
        Me.txtHistory.Text = resources.GetString("txtHistory.Text")
        Me.txtHistory.Visible = False
        '
        'picDSV
        '
        Me.picDSV.Image = My.Resources.Resources.DSV
        Me.picDSV.Location = New System.Drawing.Point(303, 60)
        Me.picDSV.Name = "picDSV"
        Me.picDSV.Size = New System.Drawing.Size(40, 40)
        Me.picDSV.TabIndex = 0
        Me.picDSV.TabStop = False
        '
        'picSwissSki
        '
        Me.picSwissSki.ErrorImage = Nothing
        Me.picSwissSki.Image = My.Resources.Resources.SwissSki
        Me.picSwissSki.Location = New System.Drawing.Point(257, 60)
        Me.picSwissSki.Name = "picSwissSki"
        Me.picSwissSki.Size = New System.Drawing.Size(40, 40)
        Me.picSwissSki.TabIndex = 12
        Me.picSwissSki.TabStop = False
        '
        'picGarvotor
        '
        Me.picGarvotor.Image = My.Resources.Resources.garvotorLogo
        Me.picGarvotor.Location = New System.Drawing.Point(415, 60)
        Me.picGarvotor.Name = "picGarvotor"
        Me.picGarvotor.Size = New System.Drawing.Size(40, 40)
        Me.picGarvotor.TabIndex = 10
        Me.picGarvotor.TabStop = False
        '
        'picOeSV
        '
        Me.picOeSV.ErrorImage = Nothing
        Me.picOeSV.Image = My.Resources.Resources.OeSV
        Me.picOeSV.Location = New System.Drawing.Point(211, 60)
        Me.picOeSV.Name = "picOeSV"
        Me.picOeSV.Size = New System.Drawing.Size(40, 40)
        Me.picOeSV.TabIndex = 11
        Me.picOeSV.TabStop = False
        '
        'picSpoFoe
        '
        Me.picSpoFoe.Image = My.Resources.Resources.SpoFoe
        Me.picSpoFoe.Location = New System.Drawing.Point(349, 60)
        Me.picSpoFoe.Name = "picSpoFoe"
        Me.picSpoFoe.Size = New System.Drawing.Size(60, 40)
        Me.picSpoFoe.TabIndex = 8
        Me.picSpoFoe.TabStop = False
        '
        'picIPC
        '
        Me.picIPC.Image = My.Resources.Resources.IPC
        Me.picIPC.Location = New System.Drawing.Point(12, 20)
        Me.picIPC.Name = "picIPC"
        Me.picIPC.Size = New System.Drawing.Size(107, 80)
        Me.picIPC.TabIndex = 7
        Me.picIPC.TabStop = False
        '
        'picFIS
        '
        Me.picFIS.Image = My.Resources.Resources.FIS
        Me.picFIS.Location = New System.Drawing.Point(125, 20)
        Me.picFIS.Name = "picFIS"
        Me.picFIS.Size = New System.Drawing.Size(80, 80)
        Me.picFIS.TabIndex = 6
        Me.picFIS.TabStop = False
        '
        'frmStart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(484, 361)
        Me.Controls.Add(Me.txtHistory)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.mstStart)
        Me.MainMenuStrip = Me.mstStart
        Me.Name = "frmStart"
        Me.Text = "Start"
        Me.Panel1.ResumeLayout(False)
        Me.mstStart.ResumeLayout(False)
        Me.mstStart.PerformLayout()
        CType(Me.picDSV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSwissSki, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picGarvotor, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picOeSV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picSpoFoe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picIPC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picFIS, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents mstStart As System.Windows.Forms.MenuStrip
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents lblTitel As System.Windows.Forms.Label
    Friend WithEvents mnuRace As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCreate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuEnd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHistory As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents txtHistory As System.Windows.Forms.TextBox
    Friend WithEvents picGarvotor As System.Windows.Forms.PictureBox
    Friend WithEvents picOeSV As System.Windows.Forms.PictureBox
    Friend WithEvents picSpoFoe As System.Windows.Forms.PictureBox
    Friend WithEvents picIPC As System.Windows.Forms.PictureBox
    Friend WithEvents picFIS As System.Windows.Forms.PictureBox
    Friend WithEvents picSwissSki As System.Windows.Forms.PictureBox
    Friend WithEvents picDSV As System.Windows.Forms.PictureBox
End Class
