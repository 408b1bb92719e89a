<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmResultList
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
        Me.components = New System.ComponentModel.Container()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.btnRL1RunWM = New System.Windows.Forms.Button()
        Me.btnRLOfficial = New System.Windows.Forms.Button()
        Me.chkDesign = New System.Windows.Forms.CheckBox()
        Me.btnRLPenaltyCalculation = New System.Windows.Forms.Button()
        Me.btnRL2Run = New System.Windows.Forms.Button()
        Me.btnRL3Run = New System.Windows.Forms.Button()
        Me.btnRLAnalysis2 = New System.Windows.Forms.Button()
        Me.btnRLAnalysis1 = New System.Windows.Forms.Button()
        Me.btnRLCustomized = New System.Windows.Forms.Button()
        Me.LabelEngine = New combit.ListLabel22.ListLabel(Me.components)
        Me.llpcPrintResultList = New combit.ListLabel22.ListLabelPreviewControl(Me.components)
        Me.grbGender = New System.Windows.Forms.GroupBox()
        Me.rbtM = New System.Windows.Forms.RadioButton()
        Me.rbtW = New System.Windows.Forms.RadioButton()
        Me.rbtAll = New System.Windows.Forms.RadioButton()
        Me.btnRLRealTime1 = New System.Windows.Forms.Button()
        Me.btnRLRealTime2 = New System.Windows.Forms.Button()
        Me.grbGender.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitel
        '
        Me.lblTitel.BackColor = System.Drawing.Color.Navy
        Me.lblTitel.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitel.Font = New System.Drawing.Font("Arial Black", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitel.ForeColor = System.Drawing.Color.White
        Me.lblTitel.Location = New System.Drawing.Point(0, 0)
        Me.lblTitel.Name = "lblTitel"
        Me.lblTitel.Size = New System.Drawing.Size(484, 30)
        Me.lblTitel.TabIndex = 1
        Me.lblTitel.Text = "Result List:"
        Me.lblTitel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRL1RunWM
        '
        Me.btnRL1RunWM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRL1RunWM.ForeColor = System.Drawing.Color.Navy
        Me.btnRL1RunWM.Location = New System.Drawing.Point(4, 65)
        Me.btnRL1RunWM.Name = "btnRL1RunWM"
        Me.btnRL1RunWM.Size = New System.Drawing.Size(140, 25)
        Me.btnRL1RunWM.TabIndex = 18
        Me.btnRL1RunWM.Text = "... 1st Run"
        Me.btnRL1RunWM.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRL1RunWM.UseVisualStyleBackColor = True
        '
        'btnRLOfficial
        '
        Me.btnRLOfficial.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRLOfficial.ForeColor = System.Drawing.Color.Navy
        Me.btnRLOfficial.Location = New System.Drawing.Point(4, 158)
        Me.btnRLOfficial.Name = "btnRLOfficial"
        Me.btnRLOfficial.Size = New System.Drawing.Size(140, 25)
        Me.btnRLOfficial.TabIndex = 19
        Me.btnRLOfficial.Text = "... Official"
        Me.btnRLOfficial.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRLOfficial.UseVisualStyleBackColor = True
        '
        'chkDesign
        '
        Me.chkDesign.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkDesign.AutoSize = True
        Me.chkDesign.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDesign.ForeColor = System.Drawing.Color.Navy
        Me.chkDesign.Location = New System.Drawing.Point(4, 444)
        Me.chkDesign.Name = "chkDesign"
        Me.chkDesign.Size = New System.Drawing.Size(65, 19)
        Me.chkDesign.TabIndex = 20
        Me.chkDesign.Text = "Design"
        Me.chkDesign.UseVisualStyleBackColor = True
        '
        'btnRLPenaltyCalculation
        '
        Me.btnRLPenaltyCalculation.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRLPenaltyCalculation.ForeColor = System.Drawing.Color.Navy
        Me.btnRLPenaltyCalculation.Location = New System.Drawing.Point(4, 189)
        Me.btnRLPenaltyCalculation.Name = "btnRLPenaltyCalculation"
        Me.btnRLPenaltyCalculation.Size = New System.Drawing.Size(140, 25)
        Me.btnRLPenaltyCalculation.TabIndex = 21
        Me.btnRLPenaltyCalculation.Text = "Penalty Calculation"
        Me.btnRLPenaltyCalculation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRLPenaltyCalculation.UseVisualStyleBackColor = True
        '
        'btnRL2Run
        '
        Me.btnRL2Run.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRL2Run.ForeColor = System.Drawing.Color.Navy
        Me.btnRL2Run.Location = New System.Drawing.Point(4, 96)
        Me.btnRL2Run.Name = "btnRL2Run"
        Me.btnRL2Run.Size = New System.Drawing.Size(140, 25)
        Me.btnRL2Run.TabIndex = 27
        Me.btnRL2Run.Text = "... 2nd Run"
        Me.btnRL2Run.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRL2Run.UseVisualStyleBackColor = True
        '
        'btnRL3Run
        '
        Me.btnRL3Run.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRL3Run.ForeColor = System.Drawing.Color.Navy
        Me.btnRL3Run.Location = New System.Drawing.Point(4, 127)
        Me.btnRL3Run.Name = "btnRL3Run"
        Me.btnRL3Run.Size = New System.Drawing.Size(140, 25)
        Me.btnRL3Run.TabIndex = 28
        Me.btnRL3Run.Text = "... 3rd Run"
        Me.btnRL3Run.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRL3Run.UseVisualStyleBackColor = True
        Me.btnRL3Run.Visible = False
        '
        'btnRLAnalysis2
        '
        Me.btnRLAnalysis2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRLAnalysis2.ForeColor = System.Drawing.Color.Navy
        Me.btnRLAnalysis2.Location = New System.Drawing.Point(4, 251)
        Me.btnRLAnalysis2.Name = "btnRLAnalysis2"
        Me.btnRLAnalysis2.Size = New System.Drawing.Size(140, 25)
        Me.btnRLAnalysis2.TabIndex = 29
        Me.btnRLAnalysis2.Text = "Analysis 2"
        Me.btnRLAnalysis2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRLAnalysis2.UseVisualStyleBackColor = True
        Me.btnRLAnalysis2.Visible = False
        '
        'btnRLAnalysis1
        '
        Me.btnRLAnalysis1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRLAnalysis1.ForeColor = System.Drawing.Color.Navy
        Me.btnRLAnalysis1.Location = New System.Drawing.Point(4, 220)
        Me.btnRLAnalysis1.Name = "btnRLAnalysis1"
        Me.btnRLAnalysis1.Size = New System.Drawing.Size(140, 25)
        Me.btnRLAnalysis1.TabIndex = 30
        Me.btnRLAnalysis1.Text = "Analysis 1"
        Me.btnRLAnalysis1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRLAnalysis1.UseVisualStyleBackColor = True
        Me.btnRLAnalysis1.Visible = False
        '
        'btnRLCustomized
        '
        Me.btnRLCustomized.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRLCustomized.Enabled = False
        Me.btnRLCustomized.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRLCustomized.ForeColor = System.Drawing.Color.Navy
        Me.btnRLCustomized.Location = New System.Drawing.Point(4, 413)
        Me.btnRLCustomized.Name = "btnRLCustomized"
        Me.btnRLCustomized.Size = New System.Drawing.Size(140, 25)
        Me.btnRLCustomized.TabIndex = 31
        Me.btnRLCustomized.Text = "... customized"
        Me.btnRLCustomized.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRLCustomized.UseVisualStyleBackColor = True
        '
        'LabelEngine
        '
        Me.LabelEngine.AutoDestination = combit.ListLabel22.LlPrintMode.Preview
        Me.LabelEngine.AutoPrinterSettingsStream = Nothing
        Me.LabelEngine.AutoProjectStream = Nothing
        Me.LabelEngine.AutoShowSelectFile = False
        Me.LabelEngine.DrilldownAvailable = True
        Me.LabelEngine.EMFResolution = 100
        Me.LabelEngine.FileRepository = Nothing
        Me.LabelEngine.LicensingInfo = "YOUR_LICENSING_INFO"
        Me.LabelEngine.LockNextChar = ChrW(8288)
        Me.LabelEngine.MaxRTFVersion = 65280
        Me.LabelEngine.NewDataBindingMode = True
        Me.LabelEngine.PhantomSpace = ChrW(8203)
        Me.LabelEngine.PreviewControl = Nothing
        Me.LabelEngine.Unit = CType(5, combit.ListLabel22.LlUnits)
        Me.LabelEngine.UseHardwareCopiesForLabels = False
        Me.LabelEngine.UseTableSchemaForDesignMode = False
        '
        'llpcPrintResultList
        '
        Me.llpcPrintResultList.AllowRbuttonUsage = True
        Me.llpcPrintResultList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.llpcPrintResultList.BackColor = System.Drawing.Color.White
        Me.llpcPrintResultList.CurrentPage = 0
        Me.llpcPrintResultList.ForceReadOnly = False
        Me.llpcPrintResultList.Location = New System.Drawing.Point(150, 29)
        Me.llpcPrintResultList.Name = "llpcPrintResultList"
        Me.llpcPrintResultList.Size = New System.Drawing.Size(334, 434)
        Me.llpcPrintResultList.SlideshowMode = False
        Me.llpcPrintResultList.TabIndex = 32
        Me.llpcPrintResultList.Text = "Result List"
        Me.llpcPrintResultList.ToolbarButtons.Exit = CType(1, combit.ListLabel22.LlButtonState)
        Me.llpcPrintResultList.ToolbarButtons.GotoFirst = CType(1, combit.ListLabel22.LlButtonState)
        Me.llpcPrintResultList.ToolbarButtons.GotoLast = CType(1, combit.ListLabel22.LlButtonState)
        Me.llpcPrintResultList.ToolbarButtons.GotoNext = CType(1, combit.ListLabel22.LlButtonState)
        Me.llpcPrintResultList.ToolbarButtons.GotoPrev = CType(1, combit.ListLabel22.LlButtonState)
        Me.llpcPrintResultList.ToolbarButtons.MouseModeMove = CType(1, combit.ListLabel22.LlButtonState)
        Me.llpcPrintResultList.ToolbarButtons.MouseModeZoom = CType(1, combit.ListLabel22.LlButtonState)
        Me.llpcPrintResultList.ToolbarButtons.NextFile = CType(1, combit.ListLabel22.LlButtonState)
        Me.llpcPrintResultList.ToolbarButtons.PageRange = CType(1, combit.ListLabel22.LlButtonState)
        Me.llpcPrintResultList.ToolbarButtons.PreviousFile = CType(1, combit.ListLabel22.LlButtonState)
        Me.llpcPrintResultList.ToolbarButtons.PrintAllPages = CType(1, combit.ListLabel22.LlButtonState)
        Me.llpcPrintResultList.ToolbarButtons.PrintCurrentPage = CType(1, combit.ListLabel22.LlButtonState)
        Me.llpcPrintResultList.ToolbarButtons.PrintToFax = CType(1, combit.ListLabel22.LlButtonState)
        Me.llpcPrintResultList.ToolbarButtons.SaveAs = CType(1, combit.ListLabel22.LlButtonState)
        Me.llpcPrintResultList.ToolbarButtons.SearchNext = CType(1, combit.ListLabel22.LlButtonState)
        Me.llpcPrintResultList.ToolbarButtons.SearchOptions = CType(1, combit.ListLabel22.LlButtonState)
        Me.llpcPrintResultList.ToolbarButtons.SearchStart = CType(1, combit.ListLabel22.LlButtonState)
        Me.llpcPrintResultList.ToolbarButtons.SearchText = CType(1, combit.ListLabel22.LlButtonState)
        Me.llpcPrintResultList.ToolbarButtons.SendTo = CType(1, combit.ListLabel22.LlButtonState)
        Me.llpcPrintResultList.ToolbarButtons.SlideshowMode = CType(1, combit.ListLabel22.LlButtonState)
        Me.llpcPrintResultList.ToolbarButtons.ZoomCombo = CType(1, combit.ListLabel22.LlButtonState)
        Me.llpcPrintResultList.ToolbarButtons.ZoomReset = CType(1, combit.ListLabel22.LlButtonState)
        Me.llpcPrintResultList.ToolbarButtons.ZoomRevert = CType(1, combit.ListLabel22.LlButtonState)
        Me.llpcPrintResultList.ToolbarButtons.ZoomTimes2 = CType(1, combit.ListLabel22.LlButtonState)
        '
        'grbGender
        '
        Me.grbGender.Controls.Add(Me.rbtM)
        Me.grbGender.Controls.Add(Me.rbtW)
        Me.grbGender.Controls.Add(Me.rbtAll)
        Me.grbGender.Location = New System.Drawing.Point(4, 29)
        Me.grbGender.Name = "grbGender"
        Me.grbGender.Size = New System.Drawing.Size(140, 30)
        Me.grbGender.TabIndex = 37
        Me.grbGender.TabStop = False
        '
        'rbtM
        '
        Me.rbtM.AutoSize = True
        Me.rbtM.Location = New System.Drawing.Point(92, 9)
        Me.rbtM.Name = "rbtM"
        Me.rbtM.Size = New System.Drawing.Size(34, 17)
        Me.rbtM.TabIndex = 2
        Me.rbtM.Text = "M"
        Me.rbtM.UseVisualStyleBackColor = True
        '
        'rbtW
        '
        Me.rbtW.AutoSize = True
        Me.rbtW.Location = New System.Drawing.Point(50, 9)
        Me.rbtW.Name = "rbtW"
        Me.rbtW.Size = New System.Drawing.Size(36, 17)
        Me.rbtW.TabIndex = 1
        Me.rbtW.Text = "W"
        Me.rbtW.UseVisualStyleBackColor = True
        '
        'rbtAll
        '
        Me.rbtAll.AutoSize = True
        Me.rbtAll.Checked = True
        Me.rbtAll.Location = New System.Drawing.Point(8, 9)
        Me.rbtAll.Name = "rbtAll"
        Me.rbtAll.Size = New System.Drawing.Size(36, 17)
        Me.rbtAll.TabIndex = 0
        Me.rbtAll.TabStop = True
        Me.rbtAll.Text = "All"
        Me.rbtAll.UseVisualStyleBackColor = True
        '
        'btnRLRealTime1
        '
        Me.btnRLRealTime1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRLRealTime1.ForeColor = System.Drawing.Color.Navy
        Me.btnRLRealTime1.Location = New System.Drawing.Point(4, 282)
        Me.btnRLRealTime1.Name = "btnRLRealTime1"
        Me.btnRLRealTime1.Size = New System.Drawing.Size(140, 25)
        Me.btnRLRealTime1.TabIndex = 38
        Me.btnRLRealTime1.Text = "Real Times 1st Run"
        Me.btnRLRealTime1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRLRealTime1.UseVisualStyleBackColor = True
        '
        'btnRLRealTime2
        '
        Me.btnRLRealTime2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRLRealTime2.ForeColor = System.Drawing.Color.Navy
        Me.btnRLRealTime2.Location = New System.Drawing.Point(4, 313)
        Me.btnRLRealTime2.Name = "btnRLRealTime2"
        Me.btnRLRealTime2.Size = New System.Drawing.Size(140, 25)
        Me.btnRLRealTime2.TabIndex = 39
        Me.btnRLRealTime2.Text = "Real Times 2nd Run"
        Me.btnRLRealTime2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRLRealTime2.UseVisualStyleBackColor = True
        '
        'frmResultList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(484, 464)
        Me.Controls.Add(Me.btnRLRealTime2)
        Me.Controls.Add(Me.btnRLRealTime1)
        Me.Controls.Add(Me.grbGender)
        Me.Controls.Add(Me.llpcPrintResultList)
        Me.Controls.Add(Me.btnRLCustomized)
        Me.Controls.Add(Me.btnRLAnalysis1)
        Me.Controls.Add(Me.btnRLAnalysis2)
        Me.Controls.Add(Me.btnRL3Run)
        Me.Controls.Add(Me.btnRL2Run)
        Me.Controls.Add(Me.btnRLPenaltyCalculation)
        Me.Controls.Add(Me.chkDesign)
        Me.Controls.Add(Me.btnRLOfficial)
        Me.Controls.Add(Me.btnRL1RunWM)
        Me.Controls.Add(Me.lblTitel)
        Me.Name = "frmResultList"
        Me.Text = "Result List"
        Me.grbGender.ResumeLayout(False)
        Me.grbGender.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitel As Label
    Friend WithEvents btnRL1RunWM As Button
    Friend WithEvents btnRLOfficial As Button
    Friend WithEvents chkDesign As CheckBox
    Friend WithEvents btnRLPenaltyCalculation As Button
    Friend WithEvents btnRL2Run As Button
    Friend WithEvents btnRL3Run As Button
    Friend WithEvents btnRLAnalysis2 As Button
    Friend WithEvents btnRLAnalysis1 As Button
    Friend WithEvents btnRLCustomized As Button
    Friend WithEvents LabelEngine As combit.ListLabel22.ListLabel
    Friend WithEvents llpcPrintResultList As combit.ListLabel22.ListLabelPreviewControl
    Friend WithEvents grbGender As GroupBox
    Friend WithEvents rbtM As RadioButton
    Friend WithEvents rbtW As RadioButton
    Friend WithEvents rbtAll As RadioButton
    Friend WithEvents btnRLRealTime1 As Button
    Friend WithEvents btnRLRealTime2 As Button
End Class
