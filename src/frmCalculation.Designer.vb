<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCalculation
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
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.btnRacePointsCalculation = New System.Windows.Forms.Button()
        Me.txtFValue = New System.Windows.Forms.TextBox()
        Me.lblFValue = New System.Windows.Forms.Label()
        Me.tbcCalculation = New System.Windows.Forms.TabControl()
        Me.tbpRacePoints = New System.Windows.Forms.TabPage()
        Me.grbGender = New System.Windows.Forms.GroupBox()
        Me.rbtRM = New System.Windows.Forms.RadioButton()
        Me.rbtRW = New System.Windows.Forms.RadioButton()
        Me.dgvRacePoints = New System.Windows.Forms.DataGridView()
        Me.tbpPenalty = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbtPM = New System.Windows.Forms.RadioButton()
        Me.rbtPW = New System.Windows.Forms.RadioButton()
        Me.dgvPenCalc = New System.Windows.Forms.DataGridView()
        Me.lblPenaltyApplied = New System.Windows.Forms.Label()
        Me.txtPenaltyApplied = New System.Windows.Forms.Label()
        Me.lblPenaltyCalculated = New System.Windows.Forms.Label()
        Me.txtPenaltyCalculated = New System.Windows.Forms.Label()
        Me.lblRacePoints = New System.Windows.Forms.Label()
        Me.txtRacePoints = New System.Windows.Forms.Label()
        Me.lblBest5Finish = New System.Windows.Forms.Label()
        Me.txtBest5Finish = New System.Windows.Forms.Label()
        Me.lblBest5Start = New System.Windows.Forms.Label()
        Me.txtBest5Start = New System.Windows.Forms.Label()
        Me.lblPointsMax = New System.Windows.Forms.Label()
        Me.txtPointsMax = New System.Windows.Forms.TextBox()
        Me.lblZValue = New System.Windows.Forms.Label()
        Me.txtZValue = New System.Windows.Forms.TextBox()
        Me.lblAdder = New System.Windows.Forms.Label()
        Me.txtAdder = New System.Windows.Forms.TextBox()
        Me.lblPenaltyMax = New System.Windows.Forms.Label()
        Me.txtPenaltyMax = New System.Windows.Forms.TextBox()
        Me.lblPenaltyMin = New System.Windows.Forms.Label()
        Me.txtPenaltyMin = New System.Windows.Forms.TextBox()
        Me.btnPenaltyCalculation = New System.Windows.Forms.Button()
        Me.tbpCupPoints = New System.Windows.Forms.TabPage()
        Me.txtMaxPercent = New System.Windows.Forms.TextBox()
        Me.chkMaxPercent = New System.Windows.Forms.CheckBox()
        Me.tlpCalcCupPts = New System.Windows.Forms.TableLayoutPanel()
        Me.lblSI = New System.Windows.Forms.Label()
        Me.lblST = New System.Windows.Forms.Label()
        Me.dgvCupPtsVI = New System.Windows.Forms.DataGridView()
        Me.dgvCupPtsST = New System.Windows.Forms.DataGridView()
        Me.dgvCupPtsSI = New System.Windows.Forms.DataGridView()
        Me.lblVI = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.rbtCM = New System.Windows.Forms.RadioButton()
        Me.rbtCW = New System.Windows.Forms.RadioButton()
        Me.btnCupPointsCalculation = New System.Windows.Forms.Button()
        Me.tbcCalculation.SuspendLayout()
        Me.tbpRacePoints.SuspendLayout()
        Me.grbGender.SuspendLayout()
        CType(Me.dgvRacePoints, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpPenalty.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgvPenCalc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpCupPoints.SuspendLayout()
        Me.tlpCalcCupPts.SuspendLayout()
        CType(Me.dgvCupPtsVI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCupPtsST, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvCupPtsSI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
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
        Me.lblTitel.Size = New System.Drawing.Size(584, 30)
        Me.lblTitel.TabIndex = 1
        Me.lblTitel.Text = "Calculation:"
        Me.lblTitel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnRacePointsCalculation
        '
        Me.btnRacePointsCalculation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRacePointsCalculation.BackColor = System.Drawing.Color.White
        Me.btnRacePointsCalculation.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btnRacePointsCalculation.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnRacePointsCalculation.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnRacePointsCalculation.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRacePointsCalculation.ForeColor = System.Drawing.Color.Navy
        Me.btnRacePointsCalculation.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRacePointsCalculation.ImageKey = "BibsDraw.png"
        Me.btnRacePointsCalculation.Location = New System.Drawing.Point(250, 6)
        Me.btnRacePointsCalculation.Name = "btnRacePointsCalculation"
        Me.btnRacePointsCalculation.Size = New System.Drawing.Size(321, 34)
        Me.btnRacePointsCalculation.TabIndex = 3
        Me.btnRacePointsCalculation.Text = "Race-Point Calculation"
        Me.btnRacePointsCalculation.UseVisualStyleBackColor = True
        '
        'txtFValue
        '
        Me.txtFValue.Location = New System.Drawing.Point(169, 13)
        Me.txtFValue.Name = "txtFValue"
        Me.txtFValue.Size = New System.Drawing.Size(75, 22)
        Me.txtFValue.TabIndex = 2
        Me.txtFValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblFValue
        '
        Me.lblFValue.AutoSize = True
        Me.lblFValue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFValue.Location = New System.Drawing.Point(112, 16)
        Me.lblFValue.Name = "lblFValue"
        Me.lblFValue.Size = New System.Drawing.Size(51, 15)
        Me.lblFValue.TabIndex = 1
        Me.lblFValue.Text = "F-Value:"
        '
        'tbcCalculation
        '
        Me.tbcCalculation.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbcCalculation.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.tbcCalculation.Controls.Add(Me.tbpRacePoints)
        Me.tbcCalculation.Controls.Add(Me.tbpPenalty)
        Me.tbcCalculation.Controls.Add(Me.tbpCupPoints)
        Me.tbcCalculation.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbcCalculation.HotTrack = True
        Me.tbcCalculation.ItemSize = New System.Drawing.Size(125, 24)
        Me.tbcCalculation.Location = New System.Drawing.Point(-2, 33)
        Me.tbcCalculation.Name = "tbcCalculation"
        Me.tbcCalculation.SelectedIndex = 0
        Me.tbcCalculation.Size = New System.Drawing.Size(586, 430)
        Me.tbcCalculation.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tbcCalculation.TabIndex = 24
        '
        'tbpRacePoints
        '
        Me.tbpRacePoints.BackColor = System.Drawing.Color.White
        Me.tbpRacePoints.Controls.Add(Me.grbGender)
        Me.tbpRacePoints.Controls.Add(Me.dgvRacePoints)
        Me.tbpRacePoints.Controls.Add(Me.btnRacePointsCalculation)
        Me.tbpRacePoints.Controls.Add(Me.txtFValue)
        Me.tbpRacePoints.Controls.Add(Me.lblFValue)
        Me.tbpRacePoints.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbpRacePoints.Location = New System.Drawing.Point(4, 28)
        Me.tbpRacePoints.Name = "tbpRacePoints"
        Me.tbpRacePoints.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpRacePoints.Size = New System.Drawing.Size(578, 398)
        Me.tbpRacePoints.TabIndex = 0
        Me.tbpRacePoints.Text = "Race Points"
        '
        'grbGender
        '
        Me.grbGender.Controls.Add(Me.rbtRM)
        Me.grbGender.Controls.Add(Me.rbtRW)
        Me.grbGender.Location = New System.Drawing.Point(8, 6)
        Me.grbGender.Name = "grbGender"
        Me.grbGender.Size = New System.Drawing.Size(99, 34)
        Me.grbGender.TabIndex = 0
        Me.grbGender.TabStop = False
        '
        'rbtRM
        '
        Me.rbtRM.AutoSize = True
        Me.rbtRM.Location = New System.Drawing.Point(55, 10)
        Me.rbtRM.Name = "rbtRM"
        Me.rbtRM.Size = New System.Drawing.Size(37, 20)
        Me.rbtRM.TabIndex = 1
        Me.rbtRM.Text = "M"
        Me.rbtRM.UseVisualStyleBackColor = True
        '
        'rbtRW
        '
        Me.rbtRW.AutoSize = True
        Me.rbtRW.Checked = True
        Me.rbtRW.Location = New System.Drawing.Point(10, 10)
        Me.rbtRW.Name = "rbtRW"
        Me.rbtRW.Size = New System.Drawing.Size(39, 20)
        Me.rbtRW.TabIndex = 0
        Me.rbtRW.TabStop = True
        Me.rbtRW.Text = "W"
        Me.rbtRW.UseVisualStyleBackColor = True
        '
        'dgvRacePoints
        '
        Me.dgvRacePoints.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvRacePoints.BackgroundColor = System.Drawing.Color.White
        Me.dgvRacePoints.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRacePoints.GridColor = System.Drawing.Color.White
        Me.dgvRacePoints.Location = New System.Drawing.Point(8, 46)
        Me.dgvRacePoints.Name = "dgvRacePoints"
        Me.dgvRacePoints.Size = New System.Drawing.Size(563, 349)
        Me.dgvRacePoints.TabIndex = 4
        '
        'tbpPenalty
        '
        Me.tbpPenalty.BackColor = System.Drawing.Color.White
        Me.tbpPenalty.Controls.Add(Me.GroupBox2)
        Me.tbpPenalty.Controls.Add(Me.dgvPenCalc)
        Me.tbpPenalty.Controls.Add(Me.lblPenaltyApplied)
        Me.tbpPenalty.Controls.Add(Me.txtPenaltyApplied)
        Me.tbpPenalty.Controls.Add(Me.lblPenaltyCalculated)
        Me.tbpPenalty.Controls.Add(Me.txtPenaltyCalculated)
        Me.tbpPenalty.Controls.Add(Me.lblRacePoints)
        Me.tbpPenalty.Controls.Add(Me.txtRacePoints)
        Me.tbpPenalty.Controls.Add(Me.lblBest5Finish)
        Me.tbpPenalty.Controls.Add(Me.txtBest5Finish)
        Me.tbpPenalty.Controls.Add(Me.lblBest5Start)
        Me.tbpPenalty.Controls.Add(Me.txtBest5Start)
        Me.tbpPenalty.Controls.Add(Me.lblPointsMax)
        Me.tbpPenalty.Controls.Add(Me.txtPointsMax)
        Me.tbpPenalty.Controls.Add(Me.lblZValue)
        Me.tbpPenalty.Controls.Add(Me.txtZValue)
        Me.tbpPenalty.Controls.Add(Me.lblAdder)
        Me.tbpPenalty.Controls.Add(Me.txtAdder)
        Me.tbpPenalty.Controls.Add(Me.lblPenaltyMax)
        Me.tbpPenalty.Controls.Add(Me.txtPenaltyMax)
        Me.tbpPenalty.Controls.Add(Me.lblPenaltyMin)
        Me.tbpPenalty.Controls.Add(Me.txtPenaltyMin)
        Me.tbpPenalty.Controls.Add(Me.btnPenaltyCalculation)
        Me.tbpPenalty.Location = New System.Drawing.Point(4, 28)
        Me.tbpPenalty.Name = "tbpPenalty"
        Me.tbpPenalty.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpPenalty.Size = New System.Drawing.Size(578, 398)
        Me.tbpPenalty.TabIndex = 1
        Me.tbpPenalty.Text = "Penalty"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbtPM)
        Me.GroupBox2.Controls.Add(Me.rbtPW)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(99, 34)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'rbtPM
        '
        Me.rbtPM.AutoSize = True
        Me.rbtPM.Location = New System.Drawing.Point(55, 10)
        Me.rbtPM.Name = "rbtPM"
        Me.rbtPM.Size = New System.Drawing.Size(37, 20)
        Me.rbtPM.TabIndex = 1
        Me.rbtPM.Text = "M"
        Me.rbtPM.UseVisualStyleBackColor = True
        '
        'rbtPW
        '
        Me.rbtPW.AutoSize = True
        Me.rbtPW.Checked = True
        Me.rbtPW.Location = New System.Drawing.Point(10, 10)
        Me.rbtPW.Name = "rbtPW"
        Me.rbtPW.Size = New System.Drawing.Size(39, 20)
        Me.rbtPW.TabIndex = 0
        Me.rbtPW.TabStop = True
        Me.rbtPW.Text = "W"
        Me.rbtPW.UseVisualStyleBackColor = True
        '
        'dgvPenCalc
        '
        Me.dgvPenCalc.AllowUserToAddRows = False
        Me.dgvPenCalc.AllowUserToDeleteRows = False
        Me.dgvPenCalc.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvPenCalc.BackgroundColor = System.Drawing.Color.White
        Me.dgvPenCalc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvPenCalc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvPenCalc.Location = New System.Drawing.Point(14, 336)
        Me.dgvPenCalc.Name = "dgvPenCalc"
        Me.dgvPenCalc.ReadOnly = True
        Me.dgvPenCalc.Size = New System.Drawing.Size(555, 61)
        Me.dgvPenCalc.TabIndex = 22
        '
        'lblPenaltyApplied
        '
        Me.lblPenaltyApplied.AutoSize = True
        Me.lblPenaltyApplied.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPenaltyApplied.Location = New System.Drawing.Point(10, 293)
        Me.lblPenaltyApplied.Name = "lblPenaltyApplied"
        Me.lblPenaltyApplied.Size = New System.Drawing.Size(430, 19)
        Me.lblPenaltyApplied.TabIndex = 20
        Me.lblPenaltyApplied.Text = "Penalty applied ..........................................................................."
        '
        'txtPenaltyApplied
        '
        Me.txtPenaltyApplied.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPenaltyApplied.Font = New System.Drawing.Font("Arial Black", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenaltyApplied.ForeColor = System.Drawing.Color.Maroon
        Me.txtPenaltyApplied.Location = New System.Drawing.Point(469, 280)
        Me.txtPenaltyApplied.Name = "txtPenaltyApplied"
        Me.txtPenaltyApplied.Size = New System.Drawing.Size(100, 40)
        Me.txtPenaltyApplied.TabIndex = 21
        Me.txtPenaltyApplied.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPenaltyCalculated
        '
        Me.lblPenaltyCalculated.AutoSize = True
        Me.lblPenaltyCalculated.Location = New System.Drawing.Point(10, 248)
        Me.lblPenaltyCalculated.Name = "lblPenaltyCalculated"
        Me.lblPenaltyCalculated.Size = New System.Drawing.Size(435, 16)
        Me.lblPenaltyCalculated.TabIndex = 18
        Me.lblPenaltyCalculated.Text = "Penalty calculated ...................................................... [(A + B - C) : 10]"
        '
        'txtPenaltyCalculated
        '
        Me.txtPenaltyCalculated.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPenaltyCalculated.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPenaltyCalculated.Location = New System.Drawing.Point(469, 240)
        Me.txtPenaltyCalculated.Name = "txtPenaltyCalculated"
        Me.txtPenaltyCalculated.Size = New System.Drawing.Size(100, 30)
        Me.txtPenaltyCalculated.TabIndex = 19
        Me.txtPenaltyCalculated.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRacePoints
        '
        Me.lblRacePoints.AutoSize = True
        Me.lblRacePoints.Location = New System.Drawing.Point(10, 208)
        Me.lblRacePoints.Name = "lblRacePoints"
        Me.lblRacePoints.Size = New System.Drawing.Size(435, 16)
        Me.lblRacePoints.TabIndex = 16
        Me.lblRacePoints.Text = "Race-Points of corresponding competitors ........................................ [C]"
        '
        'txtRacePoints
        '
        Me.txtRacePoints.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtRacePoints.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRacePoints.Location = New System.Drawing.Point(469, 200)
        Me.txtRacePoints.Name = "txtRacePoints"
        Me.txtRacePoints.Size = New System.Drawing.Size(100, 30)
        Me.txtRacePoints.TabIndex = 17
        Me.txtRacePoints.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBest5Finish
        '
        Me.lblBest5Finish.AutoSize = True
        Me.lblBest5Finish.Location = New System.Drawing.Point(10, 168)
        Me.lblBest5Finish.Name = "lblBest5Finish"
        Me.lblBest5Finish.Size = New System.Drawing.Size(434, 16)
        Me.lblBest5Finish.TabIndex = 14
        Me.lblBest5Finish.Text = "WPAS-Points of best 5 at finish in top 10 ......................................... [A]"
        '
        'txtBest5Finish
        '
        Me.txtBest5Finish.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBest5Finish.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBest5Finish.Location = New System.Drawing.Point(469, 160)
        Me.txtBest5Finish.Name = "txtBest5Finish"
        Me.txtBest5Finish.Size = New System.Drawing.Size(100, 30)
        Me.txtBest5Finish.TabIndex = 15
        Me.txtBest5Finish.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBest5Start
        '
        Me.lblBest5Start.AutoSize = True
        Me.lblBest5Start.Location = New System.Drawing.Point(10, 130)
        Me.lblBest5Start.Name = "lblBest5Start"
        Me.lblBest5Start.Size = New System.Drawing.Size(436, 16)
        Me.lblBest5Start.TabIndex = 12
        Me.lblBest5Start.Text = "WPAS-Points of best 5 at start ........................................................ [B]"
        '
        'txtBest5Start
        '
        Me.txtBest5Start.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBest5Start.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBest5Start.Location = New System.Drawing.Point(469, 120)
        Me.txtBest5Start.Name = "txtBest5Start"
        Me.txtBest5Start.Size = New System.Drawing.Size(100, 30)
        Me.txtBest5Start.TabIndex = 13
        Me.txtBest5Start.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPointsMax
        '
        Me.lblPointsMax.AutoSize = True
        Me.lblPointsMax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPointsMax.Location = New System.Drawing.Point(122, 22)
        Me.lblPointsMax.Name = "lblPointsMax"
        Me.lblPointsMax.Size = New System.Drawing.Size(97, 15)
        Me.lblPointsMax.TabIndex = 1
        Me.lblPointsMax.Text = "Maximal Points:"
        '
        'txtPointsMax
        '
        Me.txtPointsMax.Location = New System.Drawing.Point(225, 18)
        Me.txtPointsMax.Name = "txtPointsMax"
        Me.txtPointsMax.Size = New System.Drawing.Size(50, 22)
        Me.txtPointsMax.TabIndex = 2
        Me.txtPointsMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblZValue
        '
        Me.lblZValue.AutoSize = True
        Me.lblZValue.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblZValue.Location = New System.Drawing.Point(461, 36)
        Me.lblZValue.Name = "lblZValue"
        Me.lblZValue.Size = New System.Drawing.Size(52, 15)
        Me.lblZValue.TabIndex = 8
        Me.lblZValue.Text = "Z-Value:"
        '
        'txtZValue
        '
        Me.txtZValue.Location = New System.Drawing.Point(519, 32)
        Me.txtZValue.Name = "txtZValue"
        Me.txtZValue.Size = New System.Drawing.Size(50, 22)
        Me.txtZValue.TabIndex = 10
        Me.txtZValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAdder
        '
        Me.lblAdder.AutoSize = True
        Me.lblAdder.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdder.Location = New System.Drawing.Point(461, 10)
        Me.lblAdder.Name = "lblAdder"
        Me.lblAdder.Size = New System.Drawing.Size(44, 15)
        Me.lblAdder.TabIndex = 7
        Me.lblAdder.Text = "Adder:"
        '
        'txtAdder
        '
        Me.txtAdder.Location = New System.Drawing.Point(519, 6)
        Me.txtAdder.Name = "txtAdder"
        Me.txtAdder.Size = New System.Drawing.Size(50, 22)
        Me.txtAdder.TabIndex = 9
        Me.txtAdder.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPenaltyMax
        '
        Me.lblPenaltyMax.AutoSize = True
        Me.lblPenaltyMax.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPenaltyMax.Location = New System.Drawing.Point(281, 36)
        Me.lblPenaltyMax.Name = "lblPenaltyMax"
        Me.lblPenaltyMax.Size = New System.Drawing.Size(103, 15)
        Me.lblPenaltyMax.TabIndex = 4
        Me.lblPenaltyMax.Text = "Maximal Penalty:"
        '
        'txtPenaltyMax
        '
        Me.txtPenaltyMax.Location = New System.Drawing.Point(390, 32)
        Me.txtPenaltyMax.Name = "txtPenaltyMax"
        Me.txtPenaltyMax.Size = New System.Drawing.Size(50, 22)
        Me.txtPenaltyMax.TabIndex = 6
        Me.txtPenaltyMax.Text = "999,00"
        Me.txtPenaltyMax.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblPenaltyMin
        '
        Me.lblPenaltyMin.AutoSize = True
        Me.lblPenaltyMin.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPenaltyMin.Location = New System.Drawing.Point(281, 10)
        Me.lblPenaltyMin.Name = "lblPenaltyMin"
        Me.lblPenaltyMin.Size = New System.Drawing.Size(99, 15)
        Me.lblPenaltyMin.TabIndex = 3
        Me.lblPenaltyMin.Text = "Minimal Penalty:"
        '
        'txtPenaltyMin
        '
        Me.txtPenaltyMin.Location = New System.Drawing.Point(390, 6)
        Me.txtPenaltyMin.Name = "txtPenaltyMin"
        Me.txtPenaltyMin.Size = New System.Drawing.Size(50, 22)
        Me.txtPenaltyMin.TabIndex = 5
        Me.txtPenaltyMin.Text = "0,00"
        Me.txtPenaltyMin.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnPenaltyCalculation
        '
        Me.btnPenaltyCalculation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPenaltyCalculation.BackColor = System.Drawing.Color.White
        Me.btnPenaltyCalculation.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btnPenaltyCalculation.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnPenaltyCalculation.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnPenaltyCalculation.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPenaltyCalculation.ForeColor = System.Drawing.Color.Navy
        Me.btnPenaltyCalculation.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPenaltyCalculation.ImageKey = "BibsDraw.png"
        Me.btnPenaltyCalculation.Location = New System.Drawing.Point(9, 62)
        Me.btnPenaltyCalculation.Name = "btnPenaltyCalculation"
        Me.btnPenaltyCalculation.Size = New System.Drawing.Size(561, 34)
        Me.btnPenaltyCalculation.TabIndex = 11
        Me.btnPenaltyCalculation.Text = "Penalty Calculation"
        Me.btnPenaltyCalculation.UseVisualStyleBackColor = True
        '
        'tbpCupPoints
        '
        Me.tbpCupPoints.BackColor = System.Drawing.Color.White
        Me.tbpCupPoints.Controls.Add(Me.txtMaxPercent)
        Me.tbpCupPoints.Controls.Add(Me.chkMaxPercent)
        Me.tbpCupPoints.Controls.Add(Me.tlpCalcCupPts)
        Me.tbpCupPoints.Controls.Add(Me.GroupBox1)
        Me.tbpCupPoints.Controls.Add(Me.btnCupPointsCalculation)
        Me.tbpCupPoints.Location = New System.Drawing.Point(4, 28)
        Me.tbpCupPoints.Name = "tbpCupPoints"
        Me.tbpCupPoints.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpCupPoints.Size = New System.Drawing.Size(578, 398)
        Me.tbpCupPoints.TabIndex = 2
        Me.tbpCupPoints.Text = "Cup Points"
        '
        'txtMaxPercent
        '
        Me.txtMaxPercent.Location = New System.Drawing.Point(291, 12)
        Me.txtMaxPercent.Name = "txtMaxPercent"
        Me.txtMaxPercent.Size = New System.Drawing.Size(40, 22)
        Me.txtMaxPercent.TabIndex = 45
        Me.txtMaxPercent.Text = "15"
        Me.txtMaxPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'chkMaxPercent
        '
        Me.chkMaxPercent.AutoSize = True
        Me.chkMaxPercent.Checked = True
        Me.chkMaxPercent.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMaxPercent.Location = New System.Drawing.Point(113, 14)
        Me.chkMaxPercent.Name = "chkMaxPercent"
        Me.chkMaxPercent.Size = New System.Drawing.Size(172, 20)
        Me.chkMaxPercent.TabIndex = 44
        Me.chkMaxPercent.Text = "use maximum delay [%]:"
        Me.chkMaxPercent.UseVisualStyleBackColor = True
        '
        'tlpCalcCupPts
        '
        Me.tlpCalcCupPts.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpCalcCupPts.AutoScroll = True
        Me.tlpCalcCupPts.ColumnCount = 2
        Me.tlpCalcCupPts.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlpCalcCupPts.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpCalcCupPts.Controls.Add(Me.lblSI, 0, 2)
        Me.tlpCalcCupPts.Controls.Add(Me.lblST, 0, 1)
        Me.tlpCalcCupPts.Controls.Add(Me.dgvCupPtsVI, 1, 0)
        Me.tlpCalcCupPts.Controls.Add(Me.dgvCupPtsST, 1, 1)
        Me.tlpCalcCupPts.Controls.Add(Me.dgvCupPtsSI, 1, 2)
        Me.tlpCalcCupPts.Controls.Add(Me.lblVI, 0, 0)
        Me.tlpCalcCupPts.Location = New System.Drawing.Point(8, 46)
        Me.tlpCalcCupPts.Name = "tlpCalcCupPts"
        Me.tlpCalcCupPts.RowCount = 3
        Me.tlpCalcCupPts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 20.0!))
        Me.tlpCalcCupPts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.tlpCalcCupPts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 40.0!))
        Me.tlpCalcCupPts.Size = New System.Drawing.Size(562, 349)
        Me.tlpCalcCupPts.TabIndex = 43
        '
        'lblSI
        '
        Me.lblSI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblSI.Font = New System.Drawing.Font("Arial Black", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSI.Location = New System.Drawing.Point(3, 208)
        Me.lblSI.Name = "lblSI"
        Me.lblSI.Size = New System.Drawing.Size(54, 141)
        Me.lblSI.TabIndex = 4
        Me.lblSI.Text = "SI"
        Me.lblSI.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblST
        '
        Me.lblST.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblST.Font = New System.Drawing.Font("Arial Black", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblST.Location = New System.Drawing.Point(3, 69)
        Me.lblST.Name = "lblST"
        Me.lblST.Size = New System.Drawing.Size(54, 139)
        Me.lblST.TabIndex = 2
        Me.lblST.Text = "ST"
        Me.lblST.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'dgvCupPtsVI
        '
        Me.dgvCupPtsVI.BackgroundColor = System.Drawing.Color.White
        Me.dgvCupPtsVI.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCupPtsVI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvCupPtsVI.GridColor = System.Drawing.Color.White
        Me.dgvCupPtsVI.Location = New System.Drawing.Point(63, 3)
        Me.dgvCupPtsVI.Name = "dgvCupPtsVI"
        Me.dgvCupPtsVI.Size = New System.Drawing.Size(496, 63)
        Me.dgvCupPtsVI.TabIndex = 1
        '
        'dgvCupPtsST
        '
        Me.dgvCupPtsST.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvCupPtsST.BackgroundColor = System.Drawing.Color.White
        Me.dgvCupPtsST.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCupPtsST.GridColor = System.Drawing.Color.White
        Me.dgvCupPtsST.Location = New System.Drawing.Point(63, 72)
        Me.dgvCupPtsST.Name = "dgvCupPtsST"
        Me.dgvCupPtsST.Size = New System.Drawing.Size(496, 133)
        Me.dgvCupPtsST.TabIndex = 3
        '
        'dgvCupPtsSI
        '
        Me.dgvCupPtsSI.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvCupPtsSI.BackgroundColor = System.Drawing.Color.White
        Me.dgvCupPtsSI.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvCupPtsSI.GridColor = System.Drawing.Color.White
        Me.dgvCupPtsSI.Location = New System.Drawing.Point(63, 211)
        Me.dgvCupPtsSI.Name = "dgvCupPtsSI"
        Me.dgvCupPtsSI.Size = New System.Drawing.Size(496, 135)
        Me.dgvCupPtsSI.TabIndex = 5
        '
        'lblVI
        '
        Me.lblVI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblVI.Font = New System.Drawing.Font("Arial Black", 16.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVI.Location = New System.Drawing.Point(3, 0)
        Me.lblVI.Name = "lblVI"
        Me.lblVI.Size = New System.Drawing.Size(54, 69)
        Me.lblVI.TabIndex = 0
        Me.lblVI.Text = "VI"
        Me.lblVI.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rbtCM)
        Me.GroupBox1.Controls.Add(Me.rbtCW)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(99, 34)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'rbtCM
        '
        Me.rbtCM.AutoSize = True
        Me.rbtCM.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtCM.Location = New System.Drawing.Point(55, 10)
        Me.rbtCM.Name = "rbtCM"
        Me.rbtCM.Size = New System.Drawing.Size(37, 20)
        Me.rbtCM.TabIndex = 1
        Me.rbtCM.Text = "M"
        Me.rbtCM.UseVisualStyleBackColor = True
        '
        'rbtCW
        '
        Me.rbtCW.AutoSize = True
        Me.rbtCW.Checked = True
        Me.rbtCW.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbtCW.Location = New System.Drawing.Point(10, 10)
        Me.rbtCW.Name = "rbtCW"
        Me.rbtCW.Size = New System.Drawing.Size(39, 20)
        Me.rbtCW.TabIndex = 0
        Me.rbtCW.TabStop = True
        Me.rbtCW.Text = "W"
        Me.rbtCW.UseVisualStyleBackColor = True
        '
        'btnCupPointsCalculation
        '
        Me.btnCupPointsCalculation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCupPointsCalculation.BackColor = System.Drawing.Color.White
        Me.btnCupPointsCalculation.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btnCupPointsCalculation.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCupPointsCalculation.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCupPointsCalculation.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCupPointsCalculation.ForeColor = System.Drawing.Color.Navy
        Me.btnCupPointsCalculation.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCupPointsCalculation.ImageKey = "BibsDraw.png"
        Me.btnCupPointsCalculation.Location = New System.Drawing.Point(367, 6)
        Me.btnCupPointsCalculation.Name = "btnCupPointsCalculation"
        Me.btnCupPointsCalculation.Size = New System.Drawing.Size(200, 34)
        Me.btnCupPointsCalculation.TabIndex = 1
        Me.btnCupPointsCalculation.Text = "Cup-Point Calculation"
        Me.btnCupPointsCalculation.UseVisualStyleBackColor = True
        '
        'frmCalculation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(584, 461)
        Me.Controls.Add(Me.tbcCalculation)
        Me.Controls.Add(Me.lblTitel)
        Me.Name = "frmCalculation"
        Me.Text = "Calculation"
        Me.tbcCalculation.ResumeLayout(False)
        Me.tbpRacePoints.ResumeLayout(False)
        Me.tbpRacePoints.PerformLayout()
        Me.grbGender.ResumeLayout(False)
        Me.grbGender.PerformLayout()
        CType(Me.dgvRacePoints, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpPenalty.ResumeLayout(False)
        Me.tbpPenalty.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.dgvPenCalc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpCupPoints.ResumeLayout(False)
        Me.tbpCupPoints.PerformLayout()
        Me.tlpCalcCupPts.ResumeLayout(False)
        CType(Me.dgvCupPtsVI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvCupPtsST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvCupPtsSI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitel As System.Windows.Forms.Label
    Friend WithEvents btnRacePointsCalculation As System.Windows.Forms.Button
    Friend WithEvents txtFValue As System.Windows.Forms.TextBox
    Friend WithEvents lblFValue As System.Windows.Forms.Label
    Friend WithEvents tbcCalculation As System.Windows.Forms.TabControl
    Friend WithEvents tbpRacePoints As System.Windows.Forms.TabPage
    Friend WithEvents tbpPenalty As System.Windows.Forms.TabPage
    Friend WithEvents dgvRacePoints As System.Windows.Forms.DataGridView
    Friend WithEvents lblPointsMax As System.Windows.Forms.Label
    Friend WithEvents txtPointsMax As System.Windows.Forms.TextBox
    Friend WithEvents lblZValue As System.Windows.Forms.Label
    Friend WithEvents txtZValue As System.Windows.Forms.TextBox
    Friend WithEvents lblAdder As System.Windows.Forms.Label
    Friend WithEvents txtAdder As System.Windows.Forms.TextBox
    Friend WithEvents lblPenaltyMax As System.Windows.Forms.Label
    Friend WithEvents txtPenaltyMax As System.Windows.Forms.TextBox
    Friend WithEvents lblPenaltyMin As System.Windows.Forms.Label
    Friend WithEvents txtPenaltyMin As System.Windows.Forms.TextBox
    Friend WithEvents btnPenaltyCalculation As System.Windows.Forms.Button
    Friend WithEvents lblPenaltyApplied As System.Windows.Forms.Label
    Friend WithEvents txtPenaltyApplied As System.Windows.Forms.Label
    Friend WithEvents lblPenaltyCalculated As System.Windows.Forms.Label
    Friend WithEvents txtPenaltyCalculated As System.Windows.Forms.Label
    Friend WithEvents lblRacePoints As System.Windows.Forms.Label
    Friend WithEvents txtRacePoints As System.Windows.Forms.Label
    Friend WithEvents lblBest5Finish As System.Windows.Forms.Label
    Friend WithEvents txtBest5Finish As System.Windows.Forms.Label
    Friend WithEvents lblBest5Start As System.Windows.Forms.Label
    Friend WithEvents txtBest5Start As System.Windows.Forms.Label
    Friend WithEvents dgvPenCalc As System.Windows.Forms.DataGridView
    Friend WithEvents grbGender As System.Windows.Forms.GroupBox
    Friend WithEvents rbtRM As System.Windows.Forms.RadioButton
    Friend WithEvents rbtRW As System.Windows.Forms.RadioButton
    Friend WithEvents tbpCupPoints As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtCM As System.Windows.Forms.RadioButton
    Friend WithEvents rbtCW As System.Windows.Forms.RadioButton
    Friend WithEvents dgvCupPtsVI As System.Windows.Forms.DataGridView
    Friend WithEvents btnCupPointsCalculation As System.Windows.Forms.Button
    Friend WithEvents tlpCalcCupPts As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents dgvCupPtsSI As System.Windows.Forms.DataGridView
    Friend WithEvents dgvCupPtsST As System.Windows.Forms.DataGridView
    Friend WithEvents lblSI As System.Windows.Forms.Label
    Friend WithEvents lblST As System.Windows.Forms.Label
    Friend WithEvents lblVI As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbtPM As System.Windows.Forms.RadioButton
    Friend WithEvents rbtPW As System.Windows.Forms.RadioButton
    Friend WithEvents txtMaxPercent As System.Windows.Forms.TextBox
    Friend WithEvents chkMaxPercent As System.Windows.Forms.CheckBox
End Class
