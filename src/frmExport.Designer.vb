<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExport
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExport))
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.pgbExport = New System.Windows.Forms.ProgressBar()
        Me.ilstExport = New System.Windows.Forms.ImageList(Me.components)
        Me.chkTraining = New System.Windows.Forms.CheckBox()
        Me.nudTrainingNr = New System.Windows.Forms.NumericUpDown()
        Me.lblFileName = New System.Windows.Forms.Label()
        Me.btnExportAll = New System.Windows.Forms.Button()
        Me.btnExportSdmsXml = New System.Windows.Forms.Button()
        CType(Me.nudTrainingNr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitel
        '
        Me.lblTitel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTitel.BackColor = System.Drawing.Color.Navy
        Me.lblTitel.Font = New System.Drawing.Font("Arial Black", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitel.ForeColor = System.Drawing.Color.White
        Me.lblTitel.Location = New System.Drawing.Point(0, 0)
        Me.lblTitel.Name = "lblTitel"
        Me.lblTitel.Size = New System.Drawing.Size(537, 30)
        Me.lblTitel.TabIndex = 0
        Me.lblTitel.Text = "Export:"
        Me.lblTitel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pgbExport
        '
        Me.pgbExport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pgbExport.ForeColor = System.Drawing.Color.Navy
        Me.pgbExport.Location = New System.Drawing.Point(9, 435)
        Me.pgbExport.Margin = New System.Windows.Forms.Padding(2)
        Me.pgbExport.Name = "pgbExport"
        Me.pgbExport.Size = New System.Drawing.Size(516, 16)
        Me.pgbExport.TabIndex = 15
        Me.pgbExport.Visible = False
        '
        'ilstExport
        '
        Me.ilstExport.ImageStream = CType(resources.GetObject("ilstExport.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilstExport.TransparentColor = System.Drawing.Color.Transparent
        Me.ilstExport.Images.SetKeyName(0, "IPC.jpg")
        Me.ilstExport.Images.SetKeyName(1, "IPC.png")
        '
        'chkTraining
        '
        Me.chkTraining.AutoSize = True
        Me.chkTraining.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTraining.Location = New System.Drawing.Point(9, 89)
        Me.chkTraining.Name = "chkTraining"
        Me.chkTraining.Size = New System.Drawing.Size(141, 22)
        Me.chkTraining.TabIndex = 16
        Me.chkTraining.Text = "Export as training"
        Me.chkTraining.UseVisualStyleBackColor = True
        Me.chkTraining.Visible = False
        '
        'nudTrainingNr
        '
        Me.nudTrainingNr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.nudTrainingNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.nudTrainingNr.Location = New System.Drawing.Point(277, 88)
        Me.nudTrainingNr.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.nudTrainingNr.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTrainingNr.Name = "nudTrainingNr"
        Me.nudTrainingNr.Size = New System.Drawing.Size(107, 24)
        Me.nudTrainingNr.TabIndex = 17
        Me.nudTrainingNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudTrainingNr.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudTrainingNr.Visible = False
        '
        'lblFileName
        '
        Me.lblFileName.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFileName.BackColor = System.Drawing.Color.Navy
        Me.lblFileName.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFileName.ForeColor = System.Drawing.Color.White
        Me.lblFileName.Location = New System.Drawing.Point(272, 5)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(250, 23)
        Me.lblFileName.TabIndex = 26
        Me.lblFileName.Text = "FileName"
        Me.lblFileName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnExportAll
        '
        Me.btnExportAll.BackColor = System.Drawing.Color.White
        Me.btnExportAll.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnExportAll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExportAll.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btnExportAll.FlatAppearance.BorderSize = 2
        Me.btnExportAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportAll.ForeColor = System.Drawing.Color.Navy
        Me.btnExportAll.Location = New System.Drawing.Point(9, 118)
        Me.btnExportAll.Name = "btnExportAll"
        Me.btnExportAll.Size = New System.Drawing.Size(375, 50)
        Me.btnExportAll.TabIndex = 27
        Me.btnExportAll.Text = "Export all data's (*.csv)"
        Me.btnExportAll.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExportAll.UseVisualStyleBackColor = False
        '
        'btnExportSdmsXml
        '
        Me.btnExportSdmsXml.BackColor = System.Drawing.Color.White
        Me.btnExportSdmsXml.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.btnExportSdmsXml.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnExportSdmsXml.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExportSdmsXml.ForeColor = System.Drawing.Color.Navy
        Me.btnExportSdmsXml.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExportSdmsXml.ImageKey = "IPC.png"
        Me.btnExportSdmsXml.ImageList = Me.ilstExport
        Me.btnExportSdmsXml.Location = New System.Drawing.Point(9, 33)
        Me.btnExportSdmsXml.Name = "btnExportSdmsXml"
        Me.btnExportSdmsXml.Size = New System.Drawing.Size(375, 50)
        Me.btnExportSdmsXml.TabIndex = 3
        Me.btnExportSdmsXml.Text = "Create SDMS Result-File (*.xml)"
        Me.btnExportSdmsXml.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExportSdmsXml.UseVisualStyleBackColor = False
        '
        'frmExport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(534, 461)
        Me.Controls.Add(Me.btnExportAll)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.nudTrainingNr)
        Me.Controls.Add(Me.chkTraining)
        Me.Controls.Add(Me.btnExportSdmsXml)
        Me.Controls.Add(Me.pgbExport)
        Me.Controls.Add(Me.lblTitel)
        Me.Name = "frmExport"
        Me.Text = "frmExport"
        CType(Me.nudTrainingNr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitel As Label
    Friend WithEvents pgbExport As ProgressBar
    Friend WithEvents btnExportSdmsXml As Button
    Friend WithEvents ilstExport As ImageList
    Friend WithEvents chkTraining As CheckBox
    Friend WithEvents nudTrainingNr As NumericUpDown
    Friend WithEvents lblFileName As Label
    Friend WithEvents btnExportAll As Button
End Class
