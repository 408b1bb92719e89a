<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBIBs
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.tbcBIBs = New System.Windows.Forms.TabControl()
        Me.tabBIB = New System.Windows.Forms.TabPage()
        Me.pnlInsertBIBs = New System.Windows.Forms.Panel()
        Me.btnInsertBIBs = New System.Windows.Forms.Button()
        Me.txtNumber = New System.Windows.Forms.TextBox()
        Me.lblNumber = New System.Windows.Forms.Label()
        Me.txtStart = New System.Windows.Forms.TextBox()
        Me.lblStart = New System.Windows.Forms.Label()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.cboName = New System.Windows.Forms.ComboBox()
        Me.txtCompID = New System.Windows.Forms.TextBox()
        Me.txtBIB = New System.Windows.Forms.TextBox()
        Me.tlpBIBs = New System.Windows.Forms.TableLayoutPanel()
        Me.btnDelete = New System.Windows.Forms.Button()
        Me.btnInsert = New System.Windows.Forms.Button()
        Me.btnDraw = New System.Windows.Forms.Button()
        Me.grbDrawnBIBs = New System.Windows.Forms.GroupBox()
        Me.dgvBIBs = New System.Windows.Forms.DataGridView()
        Me.lblLimit = New System.Windows.Forms.Label()
        Me.txtLimit = New System.Windows.Forms.TextBox()
        Me.lblFstBIB = New System.Windows.Forms.Label()
        Me.txtFstBIB = New System.Windows.Forms.TextBox()
        Me.grbDrawMethod = New System.Windows.Forms.GroupBox()
        Me.rbtDrawMnl = New System.Windows.Forms.RadioButton()
        Me.rbtDrawRnd = New System.Windows.Forms.RadioButton()
        Me.tabStartOrder2 = New System.Windows.Forms.TabPage()
        Me.btnPrepareRun2 = New System.Windows.Forms.Button()
        Me.txtCompReverse2 = New System.Windows.Forms.TextBox()
        Me.lblCompReverse2 = New System.Windows.Forms.Label()
        Me.txtCompLimit2 = New System.Windows.Forms.TextBox()
        Me.lblCompLimit2 = New System.Windows.Forms.Label()
        Me.grpStartOrder2 = New System.Windows.Forms.GroupBox()
        Me.dgvStartOrder2 = New System.Windows.Forms.DataGridView()
        Me.tabStartOrder3 = New System.Windows.Forms.TabPage()
        Me.btnPrepareRun3 = New System.Windows.Forms.Button()
        Me.txtCompReverse3 = New System.Windows.Forms.TextBox()
        Me.lblCompReverse3 = New System.Windows.Forms.Label()
        Me.txtCompLimit3 = New System.Windows.Forms.TextBox()
        Me.lblCompLimit3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblInfoRun3 = New System.Windows.Forms.Label()
        Me.dgvStartOrder3 = New System.Windows.Forms.DataGridView()
        Me.tbcBIBs.SuspendLayout()
        Me.tabBIB.SuspendLayout()
        Me.pnlInsertBIBs.SuspendLayout()
        Me.tlpBIBs.SuspendLayout()
        Me.grbDrawnBIBs.SuspendLayout()
        CType(Me.dgvBIBs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grbDrawMethod.SuspendLayout()
        Me.tabStartOrder2.SuspendLayout()
        Me.grpStartOrder2.SuspendLayout()
        CType(Me.dgvStartOrder2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabStartOrder3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvStartOrder3, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblTitel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTitel.Name = "lblTitel"
        Me.lblTitel.Size = New System.Drawing.Size(779, 37)
        Me.lblTitel.TabIndex = 1
        Me.lblTitel.Text = "BIB's / Start Order:"
        Me.lblTitel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbcBIBs
        '
        Me.tbcBIBs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbcBIBs.Appearance = System.Windows.Forms.TabAppearance.Buttons
        Me.tbcBIBs.Controls.Add(Me.tabBIB)
        Me.tbcBIBs.Controls.Add(Me.tabStartOrder2)
        Me.tbcBIBs.Controls.Add(Me.tabStartOrder3)
        Me.tbcBIBs.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbcBIBs.HotTrack = True
        Me.tbcBIBs.ItemSize = New System.Drawing.Size(150, 25)
        Me.tbcBIBs.Location = New System.Drawing.Point(5, 41)
        Me.tbcBIBs.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tbcBIBs.Name = "tbcBIBs"
        Me.tbcBIBs.SelectedIndex = 0
        Me.tbcBIBs.Size = New System.Drawing.Size(773, 529)
        Me.tbcBIBs.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tbcBIBs.TabIndex = 1
        '
        'tabBIB
        '
        Me.tabBIB.BackColor = System.Drawing.Color.White
        Me.tabBIB.Controls.Add(Me.pnlInsertBIBs)
        Me.tabBIB.Controls.Add(Me.btnEdit)
        Me.tabBIB.Controls.Add(Me.btnOK)
        Me.tabBIB.Controls.Add(Me.cboName)
        Me.tabBIB.Controls.Add(Me.txtCompID)
        Me.tabBIB.Controls.Add(Me.txtBIB)
        Me.tabBIB.Controls.Add(Me.tlpBIBs)
        Me.tabBIB.Controls.Add(Me.grbDrawnBIBs)
        Me.tabBIB.Controls.Add(Me.lblLimit)
        Me.tabBIB.Controls.Add(Me.txtLimit)
        Me.tabBIB.Controls.Add(Me.lblFstBIB)
        Me.tabBIB.Controls.Add(Me.txtFstBIB)
        Me.tabBIB.Controls.Add(Me.grbDrawMethod)
        Me.tabBIB.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabBIB.ForeColor = System.Drawing.Color.Navy
        Me.tabBIB.Location = New System.Drawing.Point(4, 29)
        Me.tabBIB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tabBIB.Name = "tabBIB"
        Me.tabBIB.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tabBIB.Size = New System.Drawing.Size(765, 496)
        Me.tabBIB.TabIndex = 0
        Me.tabBIB.Text = "BIB's"
        '
        'pnlInsertBIBs
        '
        Me.pnlInsertBIBs.Controls.Add(Me.btnInsertBIBs)
        Me.pnlInsertBIBs.Controls.Add(Me.txtNumber)
        Me.pnlInsertBIBs.Controls.Add(Me.lblNumber)
        Me.pnlInsertBIBs.Controls.Add(Me.txtStart)
        Me.pnlInsertBIBs.Controls.Add(Me.lblStart)
        Me.pnlInsertBIBs.Location = New System.Drawing.Point(8, 135)
        Me.pnlInsertBIBs.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.pnlInsertBIBs.Name = "pnlInsertBIBs"
        Me.pnlInsertBIBs.Size = New System.Drawing.Size(491, 43)
        Me.pnlInsertBIBs.TabIndex = 14
        Me.pnlInsertBIBs.Visible = False
        '
        'btnInsertBIBs
        '
        Me.btnInsertBIBs.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btnInsertBIBs.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnInsertBIBs.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnInsertBIBs.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInsertBIBs.ImageKey = "(Keine)"
        Me.btnInsertBIBs.Location = New System.Drawing.Point(424, 7)
        Me.btnInsertBIBs.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnInsertBIBs.Name = "btnInsertBIBs"
        Me.btnInsertBIBs.Size = New System.Drawing.Size(67, 28)
        Me.btnInsertBIBs.TabIndex = 15
        Me.btnInsertBIBs.Text = "OK"
        Me.btnInsertBIBs.UseVisualStyleBackColor = True
        '
        'txtNumber
        '
        Me.txtNumber.Location = New System.Drawing.Point(240, 9)
        Me.txtNumber.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Size = New System.Drawing.Size(99, 27)
        Me.txtNumber.TabIndex = 10
        Me.txtNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblNumber
        '
        Me.lblNumber.AutoSize = True
        Me.lblNumber.Location = New System.Drawing.Point(171, 12)
        Me.lblNumber.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblNumber.Name = "lblNumber"
        Me.lblNumber.Size = New System.Drawing.Size(52, 19)
        Me.lblNumber.TabIndex = 14
        Me.lblNumber.Text = "Count"
        '
        'txtStart
        '
        Me.txtStart.Location = New System.Drawing.Point(63, 9)
        Me.txtStart.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtStart.Name = "txtStart"
        Me.txtStart.Size = New System.Drawing.Size(99, 27)
        Me.txtStart.TabIndex = 8
        Me.txtStart.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblStart
        '
        Me.lblStart.AutoSize = True
        Me.lblStart.Location = New System.Drawing.Point(4, 12)
        Me.lblStart.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStart.Name = "lblStart"
        Me.lblStart.Size = New System.Drawing.Size(43, 19)
        Me.lblStart.TabIndex = 13
        Me.lblStart.Text = "Start"
        '
        'btnEdit
        '
        Me.btnEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEdit.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btnEdit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnEdit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnEdit.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.Location = New System.Drawing.Point(619, 144)
        Me.btnEdit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(133, 28)
        Me.btnEdit.TabIndex = 11
        Me.btnEdit.Text = "Edit BIB's"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btnOK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnOK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnOK.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnOK.Location = New System.Drawing.Point(432, 144)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(67, 28)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'cboName
        '
        Me.cboName.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboName.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboName.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboName.FormattingEnabled = True
        Me.cboName.Location = New System.Drawing.Point(157, 144)
        Me.cboName.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.cboName.Name = "cboName"
        Me.cboName.Size = New System.Drawing.Size(265, 25)
        Me.cboName.TabIndex = 8
        '
        'txtCompID
        '
        Me.txtCompID.Location = New System.Drawing.Point(83, 144)
        Me.txtCompID.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtCompID.Name = "txtCompID"
        Me.txtCompID.Size = New System.Drawing.Size(65, 27)
        Me.txtCompID.TabIndex = 7
        Me.txtCompID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtBIB
        '
        Me.txtBIB.Location = New System.Drawing.Point(8, 144)
        Me.txtBIB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtBIB.Name = "txtBIB"
        Me.txtBIB.Size = New System.Drawing.Size(65, 27)
        Me.txtBIB.TabIndex = 6
        Me.txtBIB.Text = "1"
        Me.txtBIB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'tlpBIBs
        '
        Me.tlpBIBs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tlpBIBs.ColumnCount = 3
        Me.tlpBIBs.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpBIBs.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 0.0!))
        Me.tlpBIBs.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpBIBs.Controls.Add(Me.btnDelete, 2, 0)
        Me.tlpBIBs.Controls.Add(Me.btnInsert, 1, 0)
        Me.tlpBIBs.Controls.Add(Me.btnDraw, 0, 0)
        Me.tlpBIBs.Location = New System.Drawing.Point(8, 76)
        Me.tlpBIBs.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tlpBIBs.Name = "tlpBIBs"
        Me.tlpBIBs.RowCount = 1
        Me.tlpBIBs.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpBIBs.Size = New System.Drawing.Size(744, 49)
        Me.tlpBIBs.TabIndex = 5
        '
        'btnDelete
        '
        Me.btnDelete.BackColor = System.Drawing.Color.White
        Me.btnDelete.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDelete.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btnDelete.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnDelete.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnDelete.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDelete.ForeColor = System.Drawing.Color.Navy
        Me.btnDelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDelete.ImageKey = "(Keine)"
        Me.btnDelete.Location = New System.Drawing.Point(376, 4)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(364, 41)
        Me.btnDelete.TabIndex = 2
        Me.btnDelete.Text = "Delete all BIB's"
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'btnInsert
        '
        Me.btnInsert.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnInsert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnInsert.ForeColor = System.Drawing.Color.Navy
        Me.btnInsert.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnInsert.Location = New System.Drawing.Point(376, 4)
        Me.btnInsert.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.Size = New System.Drawing.Size(1, 41)
        Me.btnInsert.TabIndex = 1
        Me.btnInsert.Text = "Insert BIB's"
        Me.btnInsert.UseVisualStyleBackColor = True
        '
        'btnDraw
        '
        Me.btnDraw.BackColor = System.Drawing.Color.White
        Me.btnDraw.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnDraw.FlatAppearance.BorderColor = System.Drawing.Color.Navy
        Me.btnDraw.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnDraw.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnDraw.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDraw.ForeColor = System.Drawing.Color.Navy
        Me.btnDraw.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDraw.ImageKey = "(Keine)"
        Me.btnDraw.Location = New System.Drawing.Point(4, 4)
        Me.btnDraw.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnDraw.Name = "btnDraw"
        Me.btnDraw.Size = New System.Drawing.Size(364, 41)
        Me.btnDraw.TabIndex = 0
        Me.btnDraw.Text = "Draw BIB's"
        Me.btnDraw.UseVisualStyleBackColor = True
        '
        'grbDrawnBIBs
        '
        Me.grbDrawnBIBs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbDrawnBIBs.Controls.Add(Me.dgvBIBs)
        Me.grbDrawnBIBs.Location = New System.Drawing.Point(8, 181)
        Me.grbDrawnBIBs.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grbDrawnBIBs.Name = "grbDrawnBIBs"
        Me.grbDrawnBIBs.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grbDrawnBIBs.Size = New System.Drawing.Size(744, 299)
        Me.grbDrawnBIBs.TabIndex = 10
        Me.grbDrawnBIBs.TabStop = False
        Me.grbDrawnBIBs.Text = "Drawn BIB's"
        '
        'dgvBIBs
        '
        Me.dgvBIBs.BackgroundColor = System.Drawing.Color.White
        Me.dgvBIBs.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvBIBs.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dgvBIBs.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvBIBs.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgvBIBs.ColumnHeadersHeight = 4
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvBIBs.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvBIBs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvBIBs.Location = New System.Drawing.Point(4, 24)
        Me.dgvBIBs.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvBIBs.MultiSelect = False
        Me.dgvBIBs.Name = "dgvBIBs"
        Me.dgvBIBs.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvBIBs.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgvBIBs.RowHeadersVisible = False
        Me.dgvBIBs.Size = New System.Drawing.Size(736, 271)
        Me.dgvBIBs.TabIndex = 0
        '
        'lblLimit
        '
        Me.lblLimit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLimit.AutoSize = True
        Me.lblLimit.Location = New System.Drawing.Point(373, 37)
        Me.lblLimit.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblLimit.Name = "lblLimit"
        Me.lblLimit.Size = New System.Drawing.Size(121, 19)
        Me.lblLimit.TabIndex = 1
        Me.lblLimit.Text = "Best group limit"
        '
        'txtLimit
        '
        Me.txtLimit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLimit.Location = New System.Drawing.Point(521, 33)
        Me.txtLimit.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtLimit.Name = "txtLimit"
        Me.txtLimit.Size = New System.Drawing.Size(65, 27)
        Me.txtLimit.TabIndex = 2
        Me.txtLimit.Text = "15"
        Me.txtLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblFstBIB
        '
        Me.lblFstBIB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFstBIB.AutoSize = True
        Me.lblFstBIB.Location = New System.Drawing.Point(596, 37)
        Me.lblFstBIB.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFstBIB.Name = "lblFstBIB"
        Me.lblFstBIB.Size = New System.Drawing.Size(73, 19)
        Me.lblFstBIB.TabIndex = 3
        Me.lblFstBIB.Text = "First BIB"
        '
        'txtFstBIB
        '
        Me.txtFstBIB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFstBIB.Location = New System.Drawing.Point(685, 33)
        Me.txtFstBIB.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtFstBIB.Name = "txtFstBIB"
        Me.txtFstBIB.Size = New System.Drawing.Size(65, 27)
        Me.txtFstBIB.TabIndex = 4
        Me.txtFstBIB.Text = "1"
        Me.txtFstBIB.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'grbDrawMethod
        '
        Me.grbDrawMethod.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbDrawMethod.Controls.Add(Me.rbtDrawMnl)
        Me.grbDrawMethod.Controls.Add(Me.rbtDrawRnd)
        Me.grbDrawMethod.Location = New System.Drawing.Point(8, 7)
        Me.grbDrawMethod.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grbDrawMethod.Name = "grbDrawMethod"
        Me.grbDrawMethod.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grbDrawMethod.Size = New System.Drawing.Size(333, 62)
        Me.grbDrawMethod.TabIndex = 0
        Me.grbDrawMethod.TabStop = False
        Me.grbDrawMethod.Text = "Method of draw"
        '
        'rbtDrawMnl
        '
        Me.rbtDrawMnl.AutoSize = True
        Me.rbtDrawMnl.Location = New System.Drawing.Point(184, 27)
        Me.rbtDrawMnl.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbtDrawMnl.Name = "rbtDrawMnl"
        Me.rbtDrawMnl.Size = New System.Drawing.Size(122, 23)
        Me.rbtDrawMnl.TabIndex = 1
        Me.rbtDrawMnl.Text = "manual draw"
        Me.rbtDrawMnl.UseVisualStyleBackColor = True
        '
        'rbtDrawRnd
        '
        Me.rbtDrawRnd.AutoSize = True
        Me.rbtDrawRnd.Checked = True
        Me.rbtDrawRnd.Location = New System.Drawing.Point(8, 27)
        Me.rbtDrawRnd.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.rbtDrawRnd.Name = "rbtDrawRnd"
        Me.rbtDrawRnd.Size = New System.Drawing.Size(125, 23)
        Me.rbtDrawRnd.TabIndex = 0
        Me.rbtDrawRnd.TabStop = True
        Me.rbtDrawRnd.Text = "random draw"
        Me.rbtDrawRnd.UseVisualStyleBackColor = True
        '
        'tabStartOrder2
        '
        Me.tabStartOrder2.BackColor = System.Drawing.Color.White
        Me.tabStartOrder2.Controls.Add(Me.btnPrepareRun2)
        Me.tabStartOrder2.Controls.Add(Me.txtCompReverse2)
        Me.tabStartOrder2.Controls.Add(Me.lblCompReverse2)
        Me.tabStartOrder2.Controls.Add(Me.txtCompLimit2)
        Me.tabStartOrder2.Controls.Add(Me.lblCompLimit2)
        Me.tabStartOrder2.Controls.Add(Me.grpStartOrder2)
        Me.tabStartOrder2.Location = New System.Drawing.Point(4, 29)
        Me.tabStartOrder2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tabStartOrder2.Name = "tabStartOrder2"
        Me.tabStartOrder2.Size = New System.Drawing.Size(765, 496)
        Me.tabStartOrder2.TabIndex = 1
        Me.tabStartOrder2.Text = "Start Order 2nd Run"
        '
        'btnPrepareRun2
        '
        Me.btnPrepareRun2.Location = New System.Drawing.Point(327, 15)
        Me.btnPrepareRun2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnPrepareRun2.Name = "btnPrepareRun2"
        Me.btnPrepareRun2.Size = New System.Drawing.Size(167, 59)
        Me.btnPrepareRun2.TabIndex = 16
        Me.btnPrepareRun2.Text = "Prepare 2nd Run"
        Me.btnPrepareRun2.UseVisualStyleBackColor = True
        '
        'txtCompReverse2
        '
        Me.txtCompReverse2.Location = New System.Drawing.Point(252, 48)
        Me.txtCompReverse2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtCompReverse2.Name = "txtCompReverse2"
        Me.txtCompReverse2.Size = New System.Drawing.Size(65, 25)
        Me.txtCompReverse2.TabIndex = 15
        Me.txtCompReverse2.Text = "15"
        Me.txtCompReverse2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCompReverse2
        '
        Me.lblCompReverse2.AutoSize = True
        Me.lblCompReverse2.Location = New System.Drawing.Point(5, 52)
        Me.lblCompReverse2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCompReverse2.Name = "lblCompReverse2"
        Me.lblCompReverse2.Size = New System.Drawing.Size(199, 17)
        Me.lblCompReverse2.TabIndex = 14
        Me.lblCompReverse2.Text = "Reverse competitor 2nd Run:"
        '
        'txtCompLimit2
        '
        Me.txtCompLimit2.Location = New System.Drawing.Point(252, 15)
        Me.txtCompLimit2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtCompLimit2.Name = "txtCompLimit2"
        Me.txtCompLimit2.Size = New System.Drawing.Size(65, 25)
        Me.txtCompLimit2.TabIndex = 13
        Me.txtCompLimit2.Text = "300"
        Me.txtCompLimit2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCompLimit2
        '
        Me.lblCompLimit2.AutoSize = True
        Me.lblCompLimit2.Location = New System.Drawing.Point(5, 18)
        Me.lblCompLimit2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCompLimit2.Name = "lblCompLimit2"
        Me.lblCompLimit2.Size = New System.Drawing.Size(210, 17)
        Me.lblCompLimit2.TabIndex = 12
        Me.lblCompLimit2.Text = "Competitor-Limitation 2nd Run:"
        '
        'grpStartOrder2
        '
        Me.grpStartOrder2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpStartOrder2.Controls.Add(Me.dgvStartOrder2)
        Me.grpStartOrder2.Location = New System.Drawing.Point(4, 81)
        Me.grpStartOrder2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpStartOrder2.Name = "grpStartOrder2"
        Me.grpStartOrder2.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grpStartOrder2.Size = New System.Drawing.Size(755, 404)
        Me.grpStartOrder2.TabIndex = 11
        Me.grpStartOrder2.TabStop = False
        Me.grpStartOrder2.Text = "Start Order 2nd Run"
        '
        'dgvStartOrder2
        '
        Me.dgvStartOrder2.BackgroundColor = System.Drawing.Color.White
        Me.dgvStartOrder2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvStartOrder2.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dgvStartOrder2.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvStartOrder2.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.dgvStartOrder2.ColumnHeadersHeight = 4
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvStartOrder2.DefaultCellStyle = DataGridViewCellStyle5
        Me.dgvStartOrder2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvStartOrder2.Location = New System.Drawing.Point(4, 22)
        Me.dgvStartOrder2.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvStartOrder2.MultiSelect = False
        Me.dgvStartOrder2.Name = "dgvStartOrder2"
        Me.dgvStartOrder2.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvStartOrder2.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgvStartOrder2.RowHeadersVisible = False
        Me.dgvStartOrder2.Size = New System.Drawing.Size(747, 378)
        Me.dgvStartOrder2.TabIndex = 0
        '
        'tabStartOrder3
        '
        Me.tabStartOrder3.BackColor = System.Drawing.Color.White
        Me.tabStartOrder3.Controls.Add(Me.btnPrepareRun3)
        Me.tabStartOrder3.Controls.Add(Me.txtCompReverse3)
        Me.tabStartOrder3.Controls.Add(Me.lblCompReverse3)
        Me.tabStartOrder3.Controls.Add(Me.txtCompLimit3)
        Me.tabStartOrder3.Controls.Add(Me.lblCompLimit3)
        Me.tabStartOrder3.Controls.Add(Me.GroupBox1)
        Me.tabStartOrder3.Location = New System.Drawing.Point(4, 29)
        Me.tabStartOrder3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tabStartOrder3.Name = "tabStartOrder3"
        Me.tabStartOrder3.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.tabStartOrder3.Size = New System.Drawing.Size(765, 496)
        Me.tabStartOrder3.TabIndex = 2
        Me.tabStartOrder3.Text = "Start Order 3rd Run"
        '
        'btnPrepareRun3
        '
        Me.btnPrepareRun3.Enabled = False
        Me.btnPrepareRun3.Location = New System.Drawing.Point(327, 15)
        Me.btnPrepareRun3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.btnPrepareRun3.Name = "btnPrepareRun3"
        Me.btnPrepareRun3.Size = New System.Drawing.Size(167, 59)
        Me.btnPrepareRun3.TabIndex = 22
        Me.btnPrepareRun3.Text = "Prepare 3rd Run"
        Me.btnPrepareRun3.UseVisualStyleBackColor = True
        '
        'txtCompReverse3
        '
        Me.txtCompReverse3.Enabled = False
        Me.txtCompReverse3.Location = New System.Drawing.Point(252, 48)
        Me.txtCompReverse3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtCompReverse3.Name = "txtCompReverse3"
        Me.txtCompReverse3.Size = New System.Drawing.Size(65, 25)
        Me.txtCompReverse3.TabIndex = 21
        Me.txtCompReverse3.Text = "15"
        Me.txtCompReverse3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCompReverse3
        '
        Me.lblCompReverse3.AutoSize = True
        Me.lblCompReverse3.Enabled = False
        Me.lblCompReverse3.Location = New System.Drawing.Point(5, 52)
        Me.lblCompReverse3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCompReverse3.Name = "lblCompReverse3"
        Me.lblCompReverse3.Size = New System.Drawing.Size(196, 17)
        Me.lblCompReverse3.TabIndex = 20
        Me.lblCompReverse3.Text = "Reverse competitor 3rd Run:"
        '
        'txtCompLimit3
        '
        Me.txtCompLimit3.Enabled = False
        Me.txtCompLimit3.Location = New System.Drawing.Point(252, 15)
        Me.txtCompLimit3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txtCompLimit3.Name = "txtCompLimit3"
        Me.txtCompLimit3.Size = New System.Drawing.Size(65, 25)
        Me.txtCompLimit3.TabIndex = 19
        Me.txtCompLimit3.Text = "300"
        Me.txtCompLimit3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCompLimit3
        '
        Me.lblCompLimit3.AutoSize = True
        Me.lblCompLimit3.Enabled = False
        Me.lblCompLimit3.Location = New System.Drawing.Point(5, 18)
        Me.lblCompLimit3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblCompLimit3.Name = "lblCompLimit3"
        Me.lblCompLimit3.Size = New System.Drawing.Size(207, 17)
        Me.lblCompLimit3.TabIndex = 18
        Me.lblCompLimit3.Text = "Competitor-Limitation 3rd Run:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lblInfoRun3)
        Me.GroupBox1.Controls.Add(Me.dgvStartOrder3)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(4, 81)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.GroupBox1.Size = New System.Drawing.Size(755, 404)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Start Order 3rd Run"
        '
        'lblInfoRun3
        '
        Me.lblInfoRun3.AutoSize = True
        Me.lblInfoRun3.Font = New System.Drawing.Font("Arial", 14.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfoRun3.ForeColor = System.Drawing.Color.Gray
        Me.lblInfoRun3.Location = New System.Drawing.Point(8, 62)
        Me.lblInfoRun3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblInfoRun3.Name = "lblInfoRun3"
        Me.lblInfoRun3.Size = New System.Drawing.Size(288, 29)
        Me.lblInfoRun3.TabIndex = 22
        Me.lblInfoRun3.Text = "3rd Run not supported !"
        '
        'dgvStartOrder3
        '
        Me.dgvStartOrder3.BackgroundColor = System.Drawing.Color.White
        Me.dgvStartOrder3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgvStartOrder3.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.SingleHorizontal
        Me.dgvStartOrder3.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvStartOrder3.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.dgvStartOrder3.ColumnHeadersHeight = 4
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle8.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvStartOrder3.DefaultCellStyle = DataGridViewCellStyle8
        Me.dgvStartOrder3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgvStartOrder3.Location = New System.Drawing.Point(4, 22)
        Me.dgvStartOrder3.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.dgvStartOrder3.MultiSelect = False
        Me.dgvStartOrder3.Name = "dgvStartOrder3"
        Me.dgvStartOrder3.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvStartOrder3.RowHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.dgvStartOrder3.RowHeadersVisible = False
        Me.dgvStartOrder3.Size = New System.Drawing.Size(747, 378)
        Me.dgvStartOrder3.TabIndex = 0
        '
        'frmBIBs
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(779, 571)
        Me.Controls.Add(Me.tbcBIBs)
        Me.Controls.Add(Me.lblTitel)
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frmBIBs"
        Me.Text = "BIB's / Start Order"
        Me.tbcBIBs.ResumeLayout(False)
        Me.tabBIB.ResumeLayout(False)
        Me.tabBIB.PerformLayout()
        Me.pnlInsertBIBs.ResumeLayout(False)
        Me.pnlInsertBIBs.PerformLayout()
        Me.tlpBIBs.ResumeLayout(False)
        Me.grbDrawnBIBs.ResumeLayout(False)
        CType(Me.dgvBIBs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grbDrawMethod.ResumeLayout(False)
        Me.grbDrawMethod.PerformLayout()
        Me.tabStartOrder2.ResumeLayout(False)
        Me.tabStartOrder2.PerformLayout()
        Me.grpStartOrder2.ResumeLayout(False)
        CType(Me.dgvStartOrder2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabStartOrder3.ResumeLayout(False)
        Me.tabStartOrder3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgvStartOrder3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitel As System.Windows.Forms.Label
    Friend WithEvents tbcBIBs As System.Windows.Forms.TabControl
    Friend WithEvents tabBIB As System.Windows.Forms.TabPage
    Friend WithEvents tabStartOrder2 As System.Windows.Forms.TabPage
    Friend WithEvents grbDrawMethod As System.Windows.Forms.GroupBox
    Friend WithEvents rbtDrawMnl As System.Windows.Forms.RadioButton
    Friend WithEvents rbtDrawRnd As System.Windows.Forms.RadioButton
    Friend WithEvents lblLimit As System.Windows.Forms.Label
    Friend WithEvents txtLimit As System.Windows.Forms.TextBox
    Friend WithEvents lblFstBIB As System.Windows.Forms.Label
    Friend WithEvents txtFstBIB As System.Windows.Forms.TextBox
    Friend WithEvents grbDrawnBIBs As System.Windows.Forms.GroupBox
    Friend WithEvents btnDraw As System.Windows.Forms.Button
    Friend WithEvents dgvBIBs As System.Windows.Forms.DataGridView
    Friend WithEvents btnInsert As System.Windows.Forms.Button
    Friend WithEvents tlpBIBs As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents txtBIB As System.Windows.Forms.TextBox
    Friend WithEvents txtCompID As System.Windows.Forms.TextBox
    Friend WithEvents cboName As System.Windows.Forms.ComboBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents tabStartOrder3 As System.Windows.Forms.TabPage
    Friend WithEvents grpStartOrder2 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvStartOrder2 As System.Windows.Forms.DataGridView
    Friend WithEvents btnPrepareRun2 As System.Windows.Forms.Button
    Friend WithEvents txtCompReverse2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCompReverse2 As System.Windows.Forms.Label
    Friend WithEvents txtCompLimit2 As System.Windows.Forms.TextBox
    Friend WithEvents lblCompLimit2 As System.Windows.Forms.Label
    Friend WithEvents btnPrepareRun3 As System.Windows.Forms.Button
    Friend WithEvents txtCompReverse3 As System.Windows.Forms.TextBox
    Friend WithEvents lblCompReverse3 As System.Windows.Forms.Label
    Friend WithEvents txtCompLimit3 As System.Windows.Forms.TextBox
    Friend WithEvents lblCompLimit3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvStartOrder3 As System.Windows.Forms.DataGridView
    Friend WithEvents lblInfoRun3 As System.Windows.Forms.Label
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents pnlInsertBIBs As System.Windows.Forms.Panel
    Friend WithEvents btnInsertBIBs As System.Windows.Forms.Button
    Friend WithEvents txtNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblNumber As System.Windows.Forms.Label
    Friend WithEvents txtStart As System.Windows.Forms.TextBox
    Friend WithEvents lblStart As System.Windows.Forms.Label
End Class
