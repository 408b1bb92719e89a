Partial Class frmTiming
    Inherits System.Windows.Forms.Form


    Friend WithEvents lblTitel As Label
    Friend WithEvents spcTim As SplitContainer
    Friend WithEvents dgvStartlist As DataGridView
    Friend WithEvents spcTimComp As SplitContainer
    Friend WithEvents lblCurrent As Label
    Friend WithEvents lblFinished As Label
    Friend WithEvents dgvFinished As DataGridView
    Friend WithEvents cboFinCompFilter As ComboBox
    Friend WithEvents lblFinCompFilter As Label
    Friend WithEvents lblCount As Label
    Friend WithEvents mstTiming As MenuStrip
    Friend WithEvents TESTToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuSave As ToolStripMenuItem
    Friend WithEvents cmsTiming As ContextMenuStrip
    Friend WithEvents tsmiPRE As ToolStripMenuItem
    Friend WithEvents tsmiSTART As ToolStripMenuItem
    Friend WithEvents tsmiDNS As ToolStripMenuItem
    Friend WithEvents tsmiDNF As ToolStripMenuItem
    Friend WithEvents tsmiDSQ As ToolStripMenuItem
    Friend WithEvents tsmiNPS As ToolStripMenuItem
    Friend WithEvents tsmiOK As ToolStripMenuItem
    Friend WithEvents mnuPreStart As ToolStripMenuItem
    Friend WithEvents RunsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuRun1 As ToolStripMenuItem
    Friend WithEvents mnuRun2 As ToolStripMenuItem
    Friend WithEvents mnuRun3 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents IntermediatesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuIntNO As ToolStripMenuItem
    Friend WithEvents mnuInt1 As ToolStripMenuItem
    Friend WithEvents mnuInt2 As ToolStripMenuItem
    Friend WithEvents mnuInt3 As ToolStripMenuItem
    Friend WithEvents lblStartlist As Label
    Friend WithEvents tsmiDNQ As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents lblPort1 As Label
    Friend WithEvents lblPort2 As Label
    Friend WithEvents lblUSB As Label
    Friend WithEvents mnuTimSet As ToolStripMenuItem
    Friend WithEvents mnuPreDns As ToolStripMenuItem
    Friend WithEvents mnuStartDnf As ToolStripMenuItem
    Friend WithEvents mnuDelRun As ToolStripMenuItem
    Friend WithEvents TimingOffineToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuR1off As ToolStripMenuItem
    Friend WithEvents mnuR2off As ToolStripMenuItem
    Friend WithEvents lblFinCategoryFilter As Label
    Friend WithEvents cboFinCategoryFilter As ComboBox
    Friend WithEvents ForerunnerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuGuideNO As ToolStripMenuItem
    Friend WithEvents mnuGuide1 As ToolStripMenuItem
    Friend WithEvents timTiming As Windows.Forms.Timer
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
End Class
