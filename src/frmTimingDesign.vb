Partial Class frmTiming
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTiming))
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.spcTim = New System.Windows.Forms.SplitContainer()
        Me.dgvStartlist = New System.Windows.Forms.DataGridView()
        Me.lblStartlist = New System.Windows.Forms.Label()
        Me.spcTimComp = New System.Windows.Forms.SplitContainer()
        Me.spcCurrent = New System.Windows.Forms.SplitContainer()
        Me.dgvCurrent = New System.Windows.Forms.DataGridView()
        Me.lblClass = New System.Windows.Forms.Label()
        Me.lblNPC = New System.Windows.Forms.Label()
        Me.lblName = New System.Windows.Forms.Label()
        Me.lblBIB = New System.Windows.Forms.Label()
        Me.lblRunTime = New System.Windows.Forms.Label()
        Me.lblCurrent = New System.Windows.Forms.Label()
        Me.lblFinCategoryFilter = New System.Windows.Forms.Label()
        Me.cboFinCategoryFilter = New System.Windows.Forms.ComboBox()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.lblFinCompFilter = New System.Windows.Forms.Label()
        Me.dgvFinished = New System.Windows.Forms.DataGridView()
        Me.cboFinCompFilter = New System.Windows.Forms.ComboBox()
        Me.lblFinished = New System.Windows.Forms.Label()
        Me.mstTiming = New System.Windows.Forms.MenuStrip()
        Me.TESTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSave = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuPreStart = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuPreDns = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuStartDnf = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDelRun = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuTimSet = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRuntimeBreak = New System.Windows.Forms.ToolStripTextBox()
        Me.RunsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRun1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRun2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRun3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntermediatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuIntNO = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInt1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInt2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuInt3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimingOffineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuR1off = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuR2off = New System.Windows.Forms.ToolStripMenuItem()
        Me.ForerunnerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGuideNO = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuGuide1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuGuideAuto = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsTiming = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.tsmiDNS = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDNF = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDSQ = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiNPS = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiSTART = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiPRE = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiDNQ = New System.Windows.Forms.ToolStripMenuItem()
        Me.tsmiOK = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblPort1 = New System.Windows.Forms.Label()
        Me.ilstTiming = New System.Windows.Forms.ImageList(Me.components)
        Me.lblPort2 = New System.Windows.Forms.Label()
        Me.lblUSB = New System.Windows.Forms.Label()
        Me.timTiming = New System.Windows.Forms.Timer(Me.components)
        Me.lblSB = New System.Windows.Forms.Label()
        Me.spSB = New System.IO.Ports.SerialPort(Me.components)
        Me.timBreak = New System.Windows.Forms.Timer(Me.components)
        CType(Me.spcTim, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spcTim.Panel1.SuspendLayout()
        Me.spcTim.Panel2.SuspendLayout()
        Me.spcTim.SuspendLayout()
        CType(Me.dgvStartlist, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.spcTimComp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spcTimComp.Panel1.SuspendLayout()
        Me.spcTimComp.Panel2.SuspendLayout()
        Me.spcTimComp.SuspendLayout()
        CType(Me.spcCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spcCurrent.Panel1.SuspendLayout()
        Me.spcCurrent.Panel2.SuspendLayout()
        Me.spcCurrent.SuspendLayout()
        CType(Me.dgvCurrent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvFinished, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mstTiming.SuspendLayout()
        Me.cmsTiming.SuspendLayout()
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
        Me.lblTitel.Size = New System.Drawing.Size(784, 30)
        Me.lblTitel.TabIndex = 0
        Me.lblTitel.Text = "Timing:"
        Me.lblTitel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'spcTim
        '
        Me.spcTim.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.spcTim.Location = New System.Drawing.Point(0, 57)
        Me.spcTim.Name = "spcTim"
        '
        'spcTim.Panel1
        '
        Me.spcTim.Panel1.Controls.Add(Me.dgvStartlist)
        Me.spcTim.Panel1.Controls.Add(Me.lblStartlist)
        '
        'spcTim.Panel2
        '
        Me.spcTim.Panel2.Controls.Add(Me.spcTimComp)
        Me.spcTim.Size = New System.Drawing.Size(784, 404)
        Me.spcTim.SplitterDistance = 188
        Me.spcTim.TabIndex = 2
        '
        'dgvStartlist
        '
        Me.dgvStartlist.AllowUserToAddRows = False
        Me.dgvStartlist.AllowUserToDeleteRows = False
        Me.dgvStartlist.BackgroundColor = System.Drawing.Color.White
        Me.dgvStartlist.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvStartlist.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvStartlist.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvStartlist.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvStartlist.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvStartlist.Location = New System.Drawing.Point(0, 20)
        Me.dgvStartlist.MultiSelect = False
        Me.dgvStartlist.Name = "dgvStartlist"
        Me.dgvStartlist.Size = New System.Drawing.Size(188, 384)
        Me.dgvStartlist.TabIndex = 1
        '
        'lblStartlist
        '
        Me.lblStartlist.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblStartlist.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStartlist.Location = New System.Drawing.Point(0, 0)
        Me.lblStartlist.Name = "lblStartlist"
        Me.lblStartlist.Size = New System.Drawing.Size(188, 20)
        Me.lblStartlist.TabIndex = 0
        Me.lblStartlist.Text = "Startlist:"
        '
        'spcTimComp
        '
        Me.spcTimComp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spcTimComp.Location = New System.Drawing.Point(0, 0)
        Me.spcTimComp.Name = "spcTimComp"
        Me.spcTimComp.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'spcTimComp.Panel1
        '
        Me.spcTimComp.Panel1.Controls.Add(Me.spcCurrent)
        Me.spcTimComp.Panel1.Controls.Add(Me.lblCurrent)
        '
        'spcTimComp.Panel2
        '
        Me.spcTimComp.Panel2.Controls.Add(Me.lblFinCategoryFilter)
        Me.spcTimComp.Panel2.Controls.Add(Me.cboFinCategoryFilter)
        Me.spcTimComp.Panel2.Controls.Add(Me.lblCount)
        Me.spcTimComp.Panel2.Controls.Add(Me.lblFinCompFilter)
        Me.spcTimComp.Panel2.Controls.Add(Me.dgvFinished)
        Me.spcTimComp.Panel2.Controls.Add(Me.cboFinCompFilter)
        Me.spcTimComp.Panel2.Controls.Add(Me.lblFinished)
        Me.spcTimComp.Size = New System.Drawing.Size(592, 404)
        Me.spcTimComp.SplitterDistance = 133
        Me.spcTimComp.TabIndex = 0
        '
        'spcCurrent
        '
        Me.spcCurrent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.spcCurrent.Location = New System.Drawing.Point(0, 20)
        Me.spcCurrent.Name = "spcCurrent"
        '
        'spcCurrent.Panel1
        '
        Me.spcCurrent.Panel1.Controls.Add(Me.dgvCurrent)
        '
        'spcCurrent.Panel2
        '
        Me.spcCurrent.Panel2.BackColor = System.Drawing.Color.LightBlue
        Me.spcCurrent.Panel2.Controls.Add(Me.lblClass)
        Me.spcCurrent.Panel2.Controls.Add(Me.lblNPC)
        Me.spcCurrent.Panel2.Controls.Add(Me.lblName)
        Me.spcCurrent.Panel2.Controls.Add(Me.lblBIB)
        Me.spcCurrent.Panel2.Controls.Add(Me.lblRunTime)
        Me.spcCurrent.Size = New System.Drawing.Size(592, 113)
        Me.spcCurrent.SplitterDistance = 356
        Me.spcCurrent.TabIndex = 3
        '
        'dgvCurrent
        '
        Me.dgvCurrent.AllowUserToAddRows = False
        Me.dgvCurrent.AllowUserToDeleteRows = False
        Me.dgvCurrent.BackgroundColor = System.Drawing.Color.White
        Me.dgvCurrent.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvCurrent.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvCurrent.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvCurrent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvCurrent.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvCurrent.Location = New System.Drawing.Point(0, 0)
        Me.dgvCurrent.MultiSelect = False
        Me.dgvCurrent.Name = "dgvCurrent"
        Me.dgvCurrent.Size = New System.Drawing.Size(356, 113)
        Me.dgvCurrent.TabIndex = 2
        '
        'lblClass
        '
        Me.lblClass.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblClass.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblClass.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClass.Location = New System.Drawing.Point(49, 32)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.Size = New System.Drawing.Size(173, 23)
        Me.lblClass.TabIndex = 7
        Me.lblClass.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNPC
        '
        Me.lblNPC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblNPC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNPC.Location = New System.Drawing.Point(3, 32)
        Me.lblNPC.Name = "lblNPC"
        Me.lblNPC.Size = New System.Drawing.Size(40, 23)
        Me.lblNPC.TabIndex = 6
        Me.lblNPC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblName
        '
        Me.lblName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName.Location = New System.Drawing.Point(49, 5)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(173, 23)
        Me.lblName.TabIndex = 5
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBIB
        '
        Me.lblBIB.AccessibleRole = System.Windows.Forms.AccessibleRole.TitleBar
        Me.lblBIB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBIB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBIB.Location = New System.Drawing.Point(3, 5)
        Me.lblBIB.Name = "lblBIB"
        Me.lblBIB.Size = New System.Drawing.Size(40, 23)
        Me.lblBIB.TabIndex = 4
        Me.lblBIB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRunTime
        '
        Me.lblRunTime.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRunTime.BackColor = System.Drawing.Color.Black
        Me.lblRunTime.Font = New System.Drawing.Font("Auto Digital", 24.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRunTime.ForeColor = System.Drawing.Color.Cyan
        Me.lblRunTime.Location = New System.Drawing.Point(3, 60)
        Me.lblRunTime.Name = "lblRunTime"
        Me.lblRunTime.Size = New System.Drawing.Size(221, 40)
        Me.lblRunTime.TabIndex = 3
        Me.lblRunTime.Text = "00:00.00"
        Me.lblRunTime.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblCurrent
        '
        Me.lblCurrent.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblCurrent.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrent.Location = New System.Drawing.Point(0, 0)
        Me.lblCurrent.Name = "lblCurrent"
        Me.lblCurrent.Size = New System.Drawing.Size(592, 20)
        Me.lblCurrent.TabIndex = 0
        Me.lblCurrent.Text = "Current Competitors:"
        '
        'lblFinCategoryFilter
        '
        Me.lblFinCategoryFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFinCategoryFilter.AutoSize = True
        Me.lblFinCategoryFilter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinCategoryFilter.Location = New System.Drawing.Point(182, 2)
        Me.lblFinCategoryFilter.Name = "lblFinCategoryFilter"
        Me.lblFinCategoryFilter.Size = New System.Drawing.Size(59, 15)
        Me.lblFinCategoryFilter.TabIndex = 6
        Me.lblFinCategoryFilter.Text = "Category:"
        '
        'cboFinCategoryFilter
        '
        Me.cboFinCategoryFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFinCategoryFilter.BackColor = System.Drawing.SystemColors.Window
        Me.cboFinCategoryFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFinCategoryFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboFinCategoryFilter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFinCategoryFilter.FormattingEnabled = True
        Me.cboFinCategoryFilter.Location = New System.Drawing.Point(247, -3)
        Me.cboFinCategoryFilter.MaxDropDownItems = 15
        Me.cboFinCategoryFilter.Name = "cboFinCategoryFilter"
        Me.cboFinCategoryFilter.Size = New System.Drawing.Size(175, 23)
        Me.cboFinCategoryFilter.TabIndex = 5
        '
        'lblCount
        '
        Me.lblCount.AutoSize = True
        Me.lblCount.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCount.Location = New System.Drawing.Point(298, 1)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(0, 15)
        Me.lblCount.TabIndex = 4
        '
        'lblFinCompFilter
        '
        Me.lblFinCompFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFinCompFilter.AutoSize = True
        Me.lblFinCompFilter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinCompFilter.Location = New System.Drawing.Point(428, 2)
        Me.lblFinCompFilter.Name = "lblFinCompFilter"
        Me.lblFinCompFilter.Size = New System.Drawing.Size(37, 15)
        Me.lblFinCompFilter.TabIndex = 3
        Me.lblFinCompFilter.Text = "Filter:"
        '
        'dgvFinished
        '
        Me.dgvFinished.AllowUserToAddRows = False
        Me.dgvFinished.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        Me.dgvFinished.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvFinished.BackgroundColor = System.Drawing.Color.White
        Me.dgvFinished.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvFinished.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvFinished.DefaultCellStyle = DataGridViewCellStyle4
        Me.dgvFinished.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvFinished.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgvFinished.Location = New System.Drawing.Point(0, 20)
        Me.dgvFinished.MultiSelect = False
        Me.dgvFinished.Name = "dgvFinished"
        Me.dgvFinished.Size = New System.Drawing.Size(592, 247)
        Me.dgvFinished.TabIndex = 1
        '
        'cboFinCompFilter
        '
        Me.cboFinCompFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFinCompFilter.BackColor = System.Drawing.SystemColors.Window
        Me.cboFinCompFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFinCompFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboFinCompFilter.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboFinCompFilter.FormattingEnabled = True
        Me.cboFinCompFilter.Location = New System.Drawing.Point(467, -3)
        Me.cboFinCompFilter.Name = "cboFinCompFilter"
        Me.cboFinCompFilter.Size = New System.Drawing.Size(125, 23)
        Me.cboFinCompFilter.TabIndex = 2
        '
        'lblFinished
        '
        Me.lblFinished.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblFinished.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFinished.Location = New System.Drawing.Point(0, 0)
        Me.lblFinished.Name = "lblFinished"
        Me.lblFinished.Size = New System.Drawing.Size(592, 20)
        Me.lblFinished.TabIndex = 0
        Me.lblFinished.Text = "Finished Competitors:"
        '
        'mstTiming
        '
        Me.mstTiming.AutoSize = False
        Me.mstTiming.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mstTiming.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TESTToolStripMenuItem, Me.RunsToolStripMenuItem, Me.IntermediatesToolStripMenuItem, Me.TimingOffineToolStripMenuItem, Me.ForerunnerToolStripMenuItem})
        Me.mstTiming.Location = New System.Drawing.Point(0, 30)
        Me.mstTiming.Name = "mstTiming"
        Me.mstTiming.Size = New System.Drawing.Size(784, 24)
        Me.mstTiming.TabIndex = 4
        Me.mstTiming.Text = "MenuStrip1"
        '
        'TESTToolStripMenuItem
        '
        Me.TESTToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSave, Me.ToolStripSeparator1, Me.mnuPreStart, Me.mnuPreDns, Me.mnuStartDnf, Me.mnuDelRun, Me.ToolStripSeparator2, Me.mnuTimSet})
        Me.TESTToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.TESTToolStripMenuItem.Name = "TESTToolStripMenuItem"
        Me.TESTToolStripMenuItem.Size = New System.Drawing.Size(59, 20)
        Me.TESTToolStripMenuItem.Text = "General"
        '
        'mnuSave
        '
        Me.mnuSave.ForeColor = System.Drawing.Color.Navy
        Me.mnuSave.Name = "mnuSave"
        Me.mnuSave.Size = New System.Drawing.Size(188, 22)
        Me.mnuSave.Text = "Save"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(185, 6)
        '
        'mnuPreStart
        '
        Me.mnuPreStart.ForeColor = System.Drawing.Color.Navy
        Me.mnuPreStart.Name = "mnuPreStart"
        Me.mnuPreStart.Size = New System.Drawing.Size(188, 22)
        Me.mnuPreStart.Text = "Set ""PRE"" to ""START"""
        '
        'mnuPreDns
        '
        Me.mnuPreDns.ForeColor = System.Drawing.Color.Navy
        Me.mnuPreDns.Name = "mnuPreDns"
        Me.mnuPreDns.Size = New System.Drawing.Size(188, 22)
        Me.mnuPreDns.Text = "Set ""PRE"" to ""DNS"""
        '
        'mnuStartDnf
        '
        Me.mnuStartDnf.ForeColor = System.Drawing.Color.Navy
        Me.mnuStartDnf.Name = "mnuStartDnf"
        Me.mnuStartDnf.Size = New System.Drawing.Size(188, 22)
        Me.mnuStartDnf.Text = "Set ""START"" to ""DNF"""
        '
        'mnuDelRun
        '
        Me.mnuDelRun.ForeColor = System.Drawing.Color.Navy
        Me.mnuDelRun.Name = "mnuDelRun"
        Me.mnuDelRun.Size = New System.Drawing.Size(188, 22)
        Me.mnuDelRun.Text = "Delete run (Set ""PRE"")"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(185, 6)
        '
        'mnuTimSet
        '
        Me.mnuTimSet.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRuntimeBreak})
        Me.mnuTimSet.ForeColor = System.Drawing.Color.Navy
        Me.mnuTimSet.Name = "mnuTimSet"
        Me.mnuTimSet.Size = New System.Drawing.Size(188, 22)
        Me.mnuTimSet.Text = "Timing Settings"
        '
        'mnuRuntimeBreak
        '
        Me.mnuRuntimeBreak.Name = "mnuRuntimeBreak"
        Me.mnuRuntimeBreak.Size = New System.Drawing.Size(100, 23)
        '
        'RunsToolStripMenuItem
        '
        Me.RunsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRun1, Me.mnuRun2, Me.mnuRun3})
        Me.RunsToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.RunsToolStripMenuItem.Name = "RunsToolStripMenuItem"
        Me.RunsToolStripMenuItem.Size = New System.Drawing.Size(45, 20)
        Me.RunsToolStripMenuItem.Text = "Runs"
        '
        'mnuRun1
        '
        Me.mnuRun1.CheckOnClick = True
        Me.mnuRun1.ForeColor = System.Drawing.Color.Navy
        Me.mnuRun1.Name = "mnuRun1"
        Me.mnuRun1.Size = New System.Drawing.Size(180, 22)
        Me.mnuRun1.Text = "1. Run"
        '
        'mnuRun2
        '
        Me.mnuRun2.CheckOnClick = True
        Me.mnuRun2.ForeColor = System.Drawing.Color.Navy
        Me.mnuRun2.Name = "mnuRun2"
        Me.mnuRun2.Size = New System.Drawing.Size(180, 22)
        Me.mnuRun2.Text = "2. Run"
        '
        'mnuRun3
        '
        Me.mnuRun3.CheckOnClick = True
        Me.mnuRun3.ForeColor = System.Drawing.Color.Navy
        Me.mnuRun3.Name = "mnuRun3"
        Me.mnuRun3.Size = New System.Drawing.Size(180, 22)
        Me.mnuRun3.Text = "3. Run"
        '
        'IntermediatesToolStripMenuItem
        '
        Me.IntermediatesToolStripMenuItem.CheckOnClick = True
        Me.IntermediatesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuIntNO, Me.mnuInt1, Me.mnuInt2, Me.mnuInt3})
        Me.IntermediatesToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.IntermediatesToolStripMenuItem.Name = "IntermediatesToolStripMenuItem"
        Me.IntermediatesToolStripMenuItem.Size = New System.Drawing.Size(91, 20)
        Me.IntermediatesToolStripMenuItem.Text = "Intermediates"
        '
        'mnuIntNO
        '
        Me.mnuIntNO.CheckOnClick = True
        Me.mnuIntNO.ForeColor = System.Drawing.Color.Navy
        Me.mnuIntNO.Name = "mnuIntNO"
        Me.mnuIntNO.Size = New System.Drawing.Size(112, 22)
        Me.mnuIntNO.Text = "Int. NO"
        '
        'mnuInt1
        '
        Me.mnuInt1.CheckOnClick = True
        Me.mnuInt1.ForeColor = System.Drawing.Color.Navy
        Me.mnuInt1.Name = "mnuInt1"
        Me.mnuInt1.Size = New System.Drawing.Size(112, 22)
        Me.mnuInt1.Text = "Int. 1"
        '
        'mnuInt2
        '
        Me.mnuInt2.CheckOnClick = True
        Me.mnuInt2.ForeColor = System.Drawing.Color.Navy
        Me.mnuInt2.Name = "mnuInt2"
        Me.mnuInt2.Size = New System.Drawing.Size(112, 22)
        Me.mnuInt2.Text = "Int. 2"
        '
        'mnuInt3
        '
        Me.mnuInt3.CheckOnClick = True
        Me.mnuInt3.ForeColor = System.Drawing.Color.Navy
        Me.mnuInt3.Name = "mnuInt3"
        Me.mnuInt3.Size = New System.Drawing.Size(112, 22)
        Me.mnuInt3.Text = "Int. 3"
        '
        'TimingOffineToolStripMenuItem
        '
        Me.TimingOffineToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuR1off, Me.mnuR2off})
        Me.TimingOffineToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.TimingOffineToolStripMenuItem.Name = "TimingOffineToolStripMenuItem"
        Me.TimingOffineToolStripMenuItem.Size = New System.Drawing.Size(92, 20)
        Me.TimingOffineToolStripMenuItem.Text = "Offine Timing"
        Me.TimingOffineToolStripMenuItem.Visible = False
        '
        'mnuR1off
        '
        Me.mnuR1off.ForeColor = System.Drawing.Color.Navy
        Me.mnuR1off.Name = "mnuR1off"
        Me.mnuR1off.Size = New System.Drawing.Size(197, 22)
        Me.mnuR1off.Text = "Run 1 <- Memory Time"
        Me.mnuR1off.Visible = False
        '
        'mnuR2off
        '
        Me.mnuR2off.ForeColor = System.Drawing.Color.Navy
        Me.mnuR2off.Name = "mnuR2off"
        Me.mnuR2off.Size = New System.Drawing.Size(197, 22)
        Me.mnuR2off.Text = "Run 2 <- Run Time"
        Me.mnuR2off.Visible = False
        '
        'ForerunnerToolStripMenuItem
        '
        Me.ForerunnerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuGuideNO, Me.mnuGuide1, Me.ToolStripSeparator3, Me.mnuGuideAuto})
        Me.ForerunnerToolStripMenuItem.ForeColor = System.Drawing.Color.Navy
        Me.ForerunnerToolStripMenuItem.Name = "ForerunnerToolStripMenuItem"
        Me.ForerunnerToolStripMenuItem.Size = New System.Drawing.Size(55, 20)
        Me.ForerunnerToolStripMenuItem.Text = "Guides"
        '
        'mnuGuideNO
        '
        Me.mnuGuideNO.CheckOnClick = True
        Me.mnuGuideNO.ForeColor = System.Drawing.Color.Navy
        Me.mnuGuideNO.Name = "mnuGuideNO"
        Me.mnuGuideNO.Size = New System.Drawing.Size(130, 22)
        Me.mnuGuideNO.Text = "Guide NO"
        '
        'mnuGuide1
        '
        Me.mnuGuide1.CheckOnClick = True
        Me.mnuGuide1.ForeColor = System.Drawing.Color.Navy
        Me.mnuGuide1.Name = "mnuGuide1"
        Me.mnuGuide1.Size = New System.Drawing.Size(130, 22)
        Me.mnuGuide1.Text = "Guide 1st"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(127, 6)
        '
        'mnuGuideAuto
        '
        Me.mnuGuideAuto.CheckOnClick = True
        Me.mnuGuideAuto.ForeColor = System.Drawing.Color.Navy
        Me.mnuGuideAuto.Name = "mnuGuideAuto"
        Me.mnuGuideAuto.Size = New System.Drawing.Size(130, 22)
        Me.mnuGuideAuto.Text = "Automatic"
        '
        'cmsTiming
        '
        Me.cmsTiming.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmsTiming.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsmiDNS, Me.tsmiDNF, Me.tsmiDSQ, Me.tsmiNPS, Me.tsmiSTART, Me.tsmiPRE, Me.tsmiDNQ, Me.tsmiOK})
        Me.cmsTiming.Name = "cmsTiming"
        Me.cmsTiming.Size = New System.Drawing.Size(106, 180)
        '
        'tsmiDNS
        '
        Me.tsmiDNS.Name = "tsmiDNS"
        Me.tsmiDNS.Size = New System.Drawing.Size(105, 22)
        Me.tsmiDNS.Text = "DNS"
        '
        'tsmiDNF
        '
        Me.tsmiDNF.Name = "tsmiDNF"
        Me.tsmiDNF.Size = New System.Drawing.Size(105, 22)
        Me.tsmiDNF.Text = "DNF"
        '
        'tsmiDSQ
        '
        Me.tsmiDSQ.Name = "tsmiDSQ"
        Me.tsmiDSQ.Size = New System.Drawing.Size(105, 22)
        Me.tsmiDSQ.Text = "DSQ"
        '
        'tsmiNPS
        '
        Me.tsmiNPS.Name = "tsmiNPS"
        Me.tsmiNPS.Size = New System.Drawing.Size(105, 22)
        Me.tsmiNPS.Text = "NPS"
        '
        'tsmiSTART
        '
        Me.tsmiSTART.Name = "tsmiSTART"
        Me.tsmiSTART.Size = New System.Drawing.Size(105, 22)
        Me.tsmiSTART.Text = "START"
        '
        'tsmiPRE
        '
        Me.tsmiPRE.Name = "tsmiPRE"
        Me.tsmiPRE.Size = New System.Drawing.Size(105, 22)
        Me.tsmiPRE.Text = "PRE"
        '
        'tsmiDNQ
        '
        Me.tsmiDNQ.Name = "tsmiDNQ"
        Me.tsmiDNQ.Size = New System.Drawing.Size(105, 22)
        Me.tsmiDNQ.Text = "DNQ"
        '
        'tsmiOK
        '
        Me.tsmiOK.Name = "tsmiOK"
        Me.tsmiOK.Size = New System.Drawing.Size(105, 22)
        Me.tsmiOK.Text = "OK"
        '
        'lblPort1
        '
        Me.lblPort1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPort1.BackColor = System.Drawing.Color.IndianRed
        Me.lblPort1.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPort1.ImageKey = "(Keine)"
        Me.lblPort1.ImageList = Me.ilstTiming
        Me.lblPort1.Location = New System.Drawing.Point(547, 30)
        Me.lblPort1.Name = "lblPort1"
        Me.lblPort1.Size = New System.Drawing.Size(75, 24)
        Me.lblPort1.TabIndex = 5
        Me.lblPort1.Text = "Port 1"
        Me.lblPort1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ilstTiming
        '
        Me.ilstTiming.ImageStream = CType(resources.GetObject("ilstTiming.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilstTiming.TransparentColor = System.Drawing.Color.Transparent
        Me.ilstTiming.Images.SetKeyName(0, "btnPort1Off.png")
        '
        'lblPort2
        '
        Me.lblPort2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblPort2.BackColor = System.Drawing.Color.IndianRed
        Me.lblPort2.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPort2.Location = New System.Drawing.Point(628, 30)
        Me.lblPort2.Name = "lblPort2"
        Me.lblPort2.Size = New System.Drawing.Size(75, 24)
        Me.lblPort2.TabIndex = 6
        Me.lblPort2.Text = "Port 2"
        Me.lblPort2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblUSB
        '
        Me.lblUSB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUSB.BackColor = System.Drawing.Color.IndianRed
        Me.lblUSB.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUSB.Location = New System.Drawing.Point(709, 30)
        Me.lblUSB.Name = "lblUSB"
        Me.lblUSB.Size = New System.Drawing.Size(75, 24)
        Me.lblUSB.TabIndex = 7
        Me.lblUSB.Text = "USB"
        Me.lblUSB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSB
        '
        Me.lblSB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSB.BackColor = System.Drawing.Color.IndianRed
        Me.lblSB.Font = New System.Drawing.Font("Arial Narrow", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSB.ImageKey = "(Keine)"
        Me.lblSB.ImageList = Me.ilstTiming
        Me.lblSB.Location = New System.Drawing.Point(466, 30)
        Me.lblSB.Name = "lblSB"
        Me.lblSB.Size = New System.Drawing.Size(75, 24)
        Me.lblSB.TabIndex = 8
        Me.lblSB.Text = "SB"
        Me.lblSB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'timBreak
        '
        Me.timBreak.Interval = 1000
        '
        'frmTiming
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(784, 461)
        Me.Controls.Add(Me.lblSB)
        Me.Controls.Add(Me.lblUSB)
        Me.Controls.Add(Me.lblPort2)
        Me.Controls.Add(Me.lblPort1)
        Me.Controls.Add(Me.mstTiming)
        Me.Controls.Add(Me.spcTim)
        Me.Controls.Add(Me.lblTitel)
        Me.Name = "frmTiming"
        Me.Text = "Timing:"
        Me.spcTim.Panel1.ResumeLayout(False)
        Me.spcTim.Panel2.ResumeLayout(False)
        CType(Me.spcTim, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcTim.ResumeLayout(False)
        CType(Me.dgvStartlist, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcTimComp.Panel1.ResumeLayout(False)
        Me.spcTimComp.Panel2.ResumeLayout(False)
        Me.spcTimComp.Panel2.PerformLayout()
        CType(Me.spcTimComp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcTimComp.ResumeLayout(False)
        Me.spcCurrent.Panel1.ResumeLayout(False)
        Me.spcCurrent.Panel2.ResumeLayout(False)
        CType(Me.spcCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcCurrent.ResumeLayout(False)
        CType(Me.dgvCurrent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvFinished, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mstTiming.ResumeLayout(False)
        Me.mstTiming.PerformLayout()
        Me.cmsTiming.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
