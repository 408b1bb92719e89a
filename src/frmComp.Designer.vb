<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmComp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmComp))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.ilstComp = New System.Windows.Forms.ImageList(Me.components)
        Me.mnuComp = New System.Windows.Forms.MenuStrip()
        Me.mnuImp = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuForm = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFormatLstUpper = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFormatLstNormal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFormatFstUpper = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuFormatFstNormal = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUpdate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUpdatePts = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUpdateFactDH = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUpdateFactSG = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUpdateFactGS = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuUpdateFactSL = New System.Windows.Forms.ToolStripMenuItem()
        Me.ofdCompImp = New System.Windows.Forms.OpenFileDialog()
        Me.spcComp = New System.Windows.Forms.SplitContainer()
        Me.dgvComp = New System.Windows.Forms.DataGridView()
        Me.btnImp = New System.Windows.Forms.Button()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.txtImp = New System.Windows.Forms.TextBox()
        Me.txtSel = New System.Windows.Forms.TextBox()
        Me.lblImp = New System.Windows.Forms.Label()
        Me.lblSel = New System.Windows.Forms.Label()
        Me.txtPtsVers = New System.Windows.Forms.TextBox()
        Me.lblPtsVers = New System.Windows.Forms.Label()
        Me.dgvImport = New System.Windows.Forms.DataGridView()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.cboSearchKind = New System.Windows.Forms.ComboBox()
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.lblNumComp = New System.Windows.Forms.Label()
        Me.txtNumComp = New System.Windows.Forms.TextBox()
        Me.mnuComp.SuspendLayout()
        CType(Me.spcComp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.spcComp.Panel1.SuspendLayout()
        Me.spcComp.Panel2.SuspendLayout()
        Me.spcComp.SuspendLayout()
        CType(Me.dgvComp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgvImport, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitel
        '
        Me.lblTitel.BackColor = System.Drawing.Color.Navy
        Me.lblTitel.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitel.Font = New System.Drawing.Font("Arial Black", 11.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitel.ForeColor = System.Drawing.Color.White
        Me.lblTitel.ImageKey = "(Keine)"
        Me.lblTitel.ImageList = Me.ilstComp
        Me.lblTitel.Location = New System.Drawing.Point(0, 0)
        Me.lblTitel.Name = "lblTitel"
        Me.lblTitel.Size = New System.Drawing.Size(484, 30)
        Me.lblTitel.TabIndex = 0
        Me.lblTitel.Text = "Competitors:"
        Me.lblTitel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ilstComp
        '
        Me.ilstComp.ImageStream = CType(resources.GetObject("ilstComp.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilstComp.TransparentColor = System.Drawing.Color.Transparent
        Me.ilstComp.Images.SetKeyName(0, "UserImport.png")
        '
        'mnuComp
        '
        Me.mnuComp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.mnuComp.AutoSize = False
        Me.mnuComp.Dock = System.Windows.Forms.DockStyle.None
        Me.mnuComp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mnuComp.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.mnuComp.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuImp, Me.mnuForm, Me.mnuUpdate})
        Me.mnuComp.Location = New System.Drawing.Point(4, 33)
        Me.mnuComp.Name = "mnuComp"
        Me.mnuComp.Size = New System.Drawing.Size(886, 24)
        Me.mnuComp.TabIndex = 2
        Me.mnuComp.Text = "Functions"
        '
        'mnuImp
        '
        Me.mnuImp.ForeColor = System.Drawing.Color.Navy
        Me.mnuImp.Name = "mnuImp"
        Me.mnuImp.Size = New System.Drawing.Size(54, 20)
        Me.mnuImp.Text = "Import"
        '
        'mnuForm
        '
        Me.mnuForm.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFormatLstUpper, Me.mnuFormatLstNormal, Me.mnuFormatFstUpper, Me.mnuFormatFstNormal})
        Me.mnuForm.ForeColor = System.Drawing.Color.Navy
        Me.mnuForm.Name = "mnuForm"
        Me.mnuForm.Size = New System.Drawing.Size(58, 20)
        Me.mnuForm.Text = "Format"
        '
        'mnuFormatLstUpper
        '
        Me.mnuFormatLstUpper.ForeColor = System.Drawing.Color.Navy
        Me.mnuFormatLstUpper.Name = "mnuFormatLstUpper"
        Me.mnuFormatLstUpper.Size = New System.Drawing.Size(225, 22)
        Me.mnuFormatLstUpper.Text = "Lastname to upper casing"
        '
        'mnuFormatLstNormal
        '
        Me.mnuFormatLstNormal.ForeColor = System.Drawing.Color.Navy
        Me.mnuFormatLstNormal.Name = "mnuFormatLstNormal"
        Me.mnuFormatLstNormal.Size = New System.Drawing.Size(225, 22)
        Me.mnuFormatLstNormal.Text = "Lastname to normal casing"
        '
        'mnuFormatFstUpper
        '
        Me.mnuFormatFstUpper.ForeColor = System.Drawing.Color.Navy
        Me.mnuFormatFstUpper.Name = "mnuFormatFstUpper"
        Me.mnuFormatFstUpper.Size = New System.Drawing.Size(225, 22)
        Me.mnuFormatFstUpper.Text = "Firstname to upper casing"
        '
        'mnuFormatFstNormal
        '
        Me.mnuFormatFstNormal.ForeColor = System.Drawing.Color.Navy
        Me.mnuFormatFstNormal.Name = "mnuFormatFstNormal"
        Me.mnuFormatFstNormal.Size = New System.Drawing.Size(225, 22)
        Me.mnuFormatFstNormal.Text = "Firstname to normal casing"
        '
        'mnuUpdate
        '
        Me.mnuUpdate.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuUpdatePts, Me.mnuUpdateFactDH, Me.mnuUpdateFactSG, Me.mnuUpdateFactGS, Me.mnuUpdateFactSL})
        Me.mnuUpdate.ForeColor = System.Drawing.Color.Navy
        Me.mnuUpdate.Name = "mnuUpdate"
        Me.mnuUpdate.Size = New System.Drawing.Size(59, 20)
        Me.mnuUpdate.Text = "Update"
        '
        'mnuUpdatePts
        '
        Me.mnuUpdatePts.ForeColor = System.Drawing.Color.Navy
        Me.mnuUpdatePts.Name = "mnuUpdatePts"
        Me.mnuUpdatePts.Size = New System.Drawing.Size(180, 22)
        Me.mnuUpdatePts.Text = "... all points"
        '
        'mnuUpdateFactDH
        '
        Me.mnuUpdateFactDH.ForeColor = System.Drawing.Color.Navy
        Me.mnuUpdateFactDH.Name = "mnuUpdateFactDH"
        Me.mnuUpdateFactDH.Size = New System.Drawing.Size(180, 22)
        Me.mnuUpdateFactDH.Text = "... factor's DH"
        '
        'mnuUpdateFactSG
        '
        Me.mnuUpdateFactSG.ForeColor = System.Drawing.Color.Navy
        Me.mnuUpdateFactSG.Name = "mnuUpdateFactSG"
        Me.mnuUpdateFactSG.Size = New System.Drawing.Size(180, 22)
        Me.mnuUpdateFactSG.Text = "... factor's SG"
        '
        'mnuUpdateFactGS
        '
        Me.mnuUpdateFactGS.ForeColor = System.Drawing.Color.Navy
        Me.mnuUpdateFactGS.Name = "mnuUpdateFactGS"
        Me.mnuUpdateFactGS.Size = New System.Drawing.Size(180, 22)
        Me.mnuUpdateFactGS.Text = "... factor's GS"
        '
        'mnuUpdateFactSL
        '
        Me.mnuUpdateFactSL.ForeColor = System.Drawing.Color.Navy
        Me.mnuUpdateFactSL.Name = "mnuUpdateFactSL"
        Me.mnuUpdateFactSL.Size = New System.Drawing.Size(180, 22)
        Me.mnuUpdateFactSL.Text = "... factor's SL"
        '
        'ofdCompImp
        '
        Me.ofdCompImp.FileName = "OpenFileDialog1"
        '
        'spcComp
        '
        Me.spcComp.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.spcComp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.spcComp.Cursor = System.Windows.Forms.Cursors.Default
        Me.spcComp.Location = New System.Drawing.Point(4, 60)
        Me.spcComp.Name = "spcComp"
        Me.spcComp.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'spcComp.Panel1
        '
        Me.spcComp.Panel1.Controls.Add(Me.dgvComp)
        Me.spcComp.Panel1MinSize = 100
        '
        'spcComp.Panel2
        '
        Me.spcComp.Panel2.BackColor = System.Drawing.Color.White
        Me.spcComp.Panel2.Controls.Add(Me.btnImp)
        Me.spcComp.Panel2.Controls.Add(Me.btnSearch)
        Me.spcComp.Panel2.Controls.Add(Me.txtImp)
        Me.spcComp.Panel2.Controls.Add(Me.txtSel)
        Me.spcComp.Panel2.Controls.Add(Me.lblImp)
        Me.spcComp.Panel2.Controls.Add(Me.lblSel)
        Me.spcComp.Panel2.Controls.Add(Me.txtPtsVers)
        Me.spcComp.Panel2.Controls.Add(Me.lblPtsVers)
        Me.spcComp.Panel2.Controls.Add(Me.dgvImport)
        Me.spcComp.Panel2.Controls.Add(Me.txtSearch)
        Me.spcComp.Panel2.Controls.Add(Me.cboSearchKind)
        Me.spcComp.Panel2.Controls.Add(Me.lblFilter)
        Me.spcComp.Panel2MinSize = 100
        Me.spcComp.Size = New System.Drawing.Size(480, 401)
        Me.spcComp.SplitterDistance = 246
        Me.spcComp.SplitterWidth = 5
        Me.spcComp.TabIndex = 5
        '
        'dgvComp
        '
        Me.dgvComp.AllowUserToOrderColumns = True
        Me.dgvComp.BackgroundColor = System.Drawing.Color.White
        Me.dgvComp.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvComp.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvComp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvComp.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvComp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvComp.Location = New System.Drawing.Point(0, 0)
        Me.dgvComp.Name = "dgvComp"
        Me.dgvComp.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvComp.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvComp.RowHeadersWidth = 25
        Me.dgvComp.Size = New System.Drawing.Size(478, 244)
        Me.dgvComp.TabIndex = 0
        '
        'btnImp
        '
        Me.btnImp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImp.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnImp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnImp.ForeColor = System.Drawing.Color.Navy
        Me.btnImp.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnImp.ImageKey = "UserImport.png"
        Me.btnImp.ImageList = Me.ilstComp
        Me.btnImp.Location = New System.Drawing.Point(420, 41)
        Me.btnImp.Name = "btnImp"
        Me.btnImp.Size = New System.Drawing.Size(55, 101)
        Me.btnImp.TabIndex = 7
        Me.btnImp.Text = "Import"
        Me.btnImp.UseVisualStyleBackColor = True
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.ForeColor = System.Drawing.Color.Navy
        Me.btnSearch.Location = New System.Drawing.Point(420, 8)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(55, 29)
        Me.btnSearch.TabIndex = 3
        Me.btnSearch.Text = ">>>"
        Me.btnSearch.UseVisualStyleBackColor = True
        '
        'txtImp
        '
        Me.txtImp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtImp.BackColor = System.Drawing.Color.White
        Me.txtImp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtImp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtImp.Location = New System.Drawing.Point(66, 129)
        Me.txtImp.Name = "txtImp"
        Me.txtImp.ReadOnly = True
        Me.txtImp.Size = New System.Drawing.Size(116, 13)
        Me.txtImp.TabIndex = 11
        Me.txtImp.TabStop = False
        Me.txtImp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSel
        '
        Me.txtSel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSel.BackColor = System.Drawing.Color.White
        Me.txtSel.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSel.Location = New System.Drawing.Point(66, 113)
        Me.txtSel.Name = "txtSel"
        Me.txtSel.ReadOnly = True
        Me.txtSel.Size = New System.Drawing.Size(116, 13)
        Me.txtSel.TabIndex = 9
        Me.txtSel.TabStop = False
        Me.txtSel.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblImp
        '
        Me.lblImp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblImp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblImp.Location = New System.Drawing.Point(4, 129)
        Me.lblImp.Name = "lblImp"
        Me.lblImp.Size = New System.Drawing.Size(60, 13)
        Me.lblImp.TabIndex = 10
        Me.lblImp.Text = "Imported:"
        Me.lblImp.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSel
        '
        Me.lblSel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblSel.Location = New System.Drawing.Point(4, 113)
        Me.lblSel.Name = "lblSel"
        Me.lblSel.Size = New System.Drawing.Size(60, 13)
        Me.lblSel.TabIndex = 8
        Me.lblSel.Text = "Selected:"
        Me.lblSel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPtsVers
        '
        Me.txtPtsVers.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtPtsVers.BackColor = System.Drawing.Color.White
        Me.txtPtsVers.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPtsVers.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPtsVers.Location = New System.Drawing.Point(3, 54)
        Me.txtPtsVers.Multiline = True
        Me.txtPtsVers.Name = "txtPtsVers"
        Me.txtPtsVers.ReadOnly = True
        Me.txtPtsVers.Size = New System.Drawing.Size(179, 53)
        Me.txtPtsVers.TabIndex = 5
        Me.txtPtsVers.TabStop = False
        Me.txtPtsVers.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblPtsVers
        '
        Me.lblPtsVers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.lblPtsVers.Location = New System.Drawing.Point(4, 38)
        Me.lblPtsVers.Name = "lblPtsVers"
        Me.lblPtsVers.Size = New System.Drawing.Size(179, 13)
        Me.lblPtsVers.TabIndex = 4
        Me.lblPtsVers.Text = "Last imported XML-File"
        Me.lblPtsVers.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgvImport
        '
        Me.dgvImport.AllowUserToAddRows = False
        Me.dgvImport.AllowUserToDeleteRows = False
        Me.dgvImport.AllowUserToOrderColumns = True
        Me.dgvImport.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvImport.BackgroundColor = System.Drawing.Color.White
        Me.dgvImport.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvImport.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvImport.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvImport.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvImport.Location = New System.Drawing.Point(188, 41)
        Me.dgvImport.Name = "dgvImport"
        Me.dgvImport.ReadOnly = True
        Me.dgvImport.RowHeadersWidth = 25
        Me.dgvImport.RowTemplate.Height = 20
        Me.dgvImport.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvImport.Size = New System.Drawing.Size(226, 101)
        Me.dgvImport.TabIndex = 6
        Me.dgvImport.TabStop = False
        '
        'txtSearch
        '
        Me.txtSearch.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSearch.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(188, 6)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(226, 29)
        Me.txtSearch.TabIndex = 2
        Me.txtSearch.Text = "*"
        '
        'cboSearchKind
        '
        Me.cboSearchKind.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSearchKind.FormattingEnabled = True
        Me.cboSearchKind.Items.AddRange(New Object() {"IPC-Code", "Last-Name", "NPC"})
        Me.cboSearchKind.Location = New System.Drawing.Point(68, 6)
        Me.cboSearchKind.Name = "cboSearchKind"
        Me.cboSearchKind.Size = New System.Drawing.Size(116, 30)
        Me.cboSearchKind.TabIndex = 1
        Me.cboSearchKind.Text = "Last-Name"
        '
        'lblFilter
        '
        Me.lblFilter.AutoSize = True
        Me.lblFilter.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilter.Location = New System.Drawing.Point(4, 7)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(57, 22)
        Me.lblFilter.TabIndex = 0
        Me.lblFilter.Text = "Filter:"
        '
        'lblNumComp
        '
        Me.lblNumComp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNumComp.BackColor = System.Drawing.SystemColors.Window
        Me.lblNumComp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumComp.Location = New System.Drawing.Point(304, 39)
        Me.lblNumComp.Name = "lblNumComp"
        Me.lblNumComp.Size = New System.Drawing.Size(140, 15)
        Me.lblNumComp.TabIndex = 3
        Me.lblNumComp.Text = "Number of Competitors:"
        '
        'txtNumComp
        '
        Me.txtNumComp.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNumComp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNumComp.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNumComp.Location = New System.Drawing.Point(450, 39)
        Me.txtNumComp.Name = "txtNumComp"
        Me.txtNumComp.Size = New System.Drawing.Size(30, 14)
        Me.txtNumComp.TabIndex = 4
        Me.txtNumComp.Text = "5555"
        Me.txtNumComp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmComp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(484, 462)
        Me.Controls.Add(Me.txtNumComp)
        Me.Controls.Add(Me.lblNumComp)
        Me.Controls.Add(Me.spcComp)
        Me.Controls.Add(Me.lblTitel)
        Me.Controls.Add(Me.mnuComp)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.MainMenuStrip = Me.mnuComp
        Me.Name = "frmComp"
        Me.Text = "Competitors"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.mnuComp.ResumeLayout(False)
        Me.mnuComp.PerformLayout()
        Me.spcComp.Panel1.ResumeLayout(False)
        Me.spcComp.Panel2.ResumeLayout(False)
        Me.spcComp.Panel2.PerformLayout()
        CType(Me.spcComp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.spcComp.ResumeLayout(False)
        CType(Me.dgvComp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgvImport, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitel As System.Windows.Forms.Label
    Friend WithEvents mnuImp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuForm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFormatLstUpper As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuComp As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFormatLstNormal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFormatFstNormal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFormatFstUpper As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ofdCompImp As System.Windows.Forms.OpenFileDialog
    Friend WithEvents spcComp As System.Windows.Forms.SplitContainer
    Friend WithEvents dgvComp As System.Windows.Forms.DataGridView
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents cboSearchKind As System.Windows.Forms.ComboBox
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents dgvImport As System.Windows.Forms.DataGridView
    Friend WithEvents lblPtsVers As System.Windows.Forms.Label
    Friend WithEvents txtPtsVers As System.Windows.Forms.TextBox
    Friend WithEvents txtSel As System.Windows.Forms.TextBox
    Friend WithEvents lblImp As System.Windows.Forms.Label
    Friend WithEvents lblSel As System.Windows.Forms.Label
    Friend WithEvents txtImp As System.Windows.Forms.TextBox
    Friend WithEvents lblNumComp As System.Windows.Forms.Label
    Friend WithEvents txtNumComp As System.Windows.Forms.TextBox
    Friend WithEvents mnuUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUpdatePts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ilstComp As System.Windows.Forms.ImageList
    Friend WithEvents mnuUpdateFactDH As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUpdateFactSG As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUpdateFactGS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuUpdateFactSL As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents btnImp As Button
End Class
