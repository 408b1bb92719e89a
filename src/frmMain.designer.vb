<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ilstMain = New System.Windows.Forms.ImageList(Me.components)
        Me.lblTime = New System.Windows.Forms.ToolStripStatusLabel()
        Me.sstMain = New System.Windows.Forms.StatusStrip()
        Me.lblSeperator1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblPort1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblSeperator2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblPort2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblSeperator3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblUSB = New System.Windows.Forms.ToolStripStatusLabel()
        Me.lblStatusInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.btnHandTimes = New System.Windows.Forms.Button()
        Me.btnExport = New System.Windows.Forms.Button()
        Me.btnCalculation = New System.Windows.Forms.Button()
        Me.btnResultList = New System.Windows.Forms.Button()
        Me.btnStartList = New System.Windows.Forms.Button()
        Me.btnEntryList = New System.Windows.Forms.Button()
        Me.lblOutput = New System.Windows.Forms.Label()
        Me.btnTiming = New System.Windows.Forms.Button()
        Me.lblTiming = New System.Windows.Forms.Label()
        Me.btnBIBs = New System.Windows.Forms.Button()
        Me.btnComp = New System.Windows.Forms.Button()
        Me.btnRuns = New System.Windows.Forms.Button()
        Me.btnRacInf = New System.Windows.Forms.Button()
        Me.lblRacDat = New System.Windows.Forms.Label()
        Me.btnPrgSet = New System.Windows.Forms.Button()
        Me.btnMainMenu = New System.Windows.Forms.Button()
        Me.lblProgram = New System.Windows.Forms.Label()
        Me.timMain = New System.Windows.Forms.Timer(Me.components)
        Me.spPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.spPort2 = New System.IO.Ports.SerialPort(Me.components)
        Me.ToolStripSplitButton1 = New System.Windows.Forms.ToolStripSplitButton()
        Me.sstMain.SuspendLayout()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'ilstMain
        '
        Me.ilstMain.ImageStream = CType(resources.GetObject("ilstMain.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilstMain.TransparentColor = System.Drawing.Color.Transparent
        Me.ilstMain.Images.SetKeyName(0, "Settings.png")
        Me.ilstMain.Images.SetKeyName(1, "BIBs.png")
        Me.ilstMain.Images.SetKeyName(2, "Alarm.png")
        Me.ilstMain.Images.SetKeyName(3, "Competitors.png")
        Me.ilstMain.Images.SetKeyName(4, "RaceInfos.png")
        Me.ilstMain.Images.SetKeyName(5, "MainMenu.png")
        Me.ilstMain.Images.SetKeyName(6, "Runs.png")
        Me.ilstMain.Images.SetKeyName(7, "Timing.png")
        Me.ilstMain.Images.SetKeyName(8, "PrintEntry.png")
        Me.ilstMain.Images.SetKeyName(9, "PrintResult.png")
        Me.ilstMain.Images.SetKeyName(10, "PrintStart.png")
        Me.ilstMain.Images.SetKeyName(11, "Calculation.png")
        Me.ilstMain.Images.SetKeyName(12, "Export.png")
        Me.ilstMain.Images.SetKeyName(13, "HandTimes.png")
        '
        'lblTime
        '
        Me.lblTime.AutoSize = False
        Me.lblTime.BackColor = System.Drawing.Color.Black
        Me.lblTime.Font = New System.Drawing.Font("Auto Digital", 16.2!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTime.ForeColor = System.Drawing.Color.Cyan
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.lblTime.Size = New System.Drawing.Size(150, 28)
        Me.lblTime.Text = "00:00:00.0"
        '
        'sstMain
        '
        Me.sstMain.BackColor = System.Drawing.Color.LightBlue
        Me.sstMain.ImageScalingSize = New System.Drawing.Size(20, 30)
        Me.sstMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblTime, Me.lblSeperator1, Me.lblPort1, Me.lblSeperator2, Me.lblPort2, Me.lblSeperator3, Me.lblUSB, Me.lblStatusInfo})
        Me.sstMain.Location = New System.Drawing.Point(0, 728)
        Me.sstMain.Name = "sstMain"
        Me.sstMain.Size = New System.Drawing.Size(784, 33)
        Me.sstMain.TabIndex = 0
        Me.sstMain.Text = "StatusStrip1"
        '
        'lblSeperator1
        '
        Me.lblSeperator1.AutoSize = False
        Me.lblSeperator1.Name = "lblSeperator1"
        Me.lblSeperator1.Size = New System.Drawing.Size(5, 28)
        '
        'lblPort1
        '
        Me.lblPort1.AutoSize = False
        Me.lblPort1.BackColor = System.Drawing.Color.IndianRed
        Me.lblPort1.DoubleClickEnabled = True
        Me.lblPort1.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblPort1.ForeColor = System.Drawing.Color.White
        Me.lblPort1.Name = "lblPort1"
        Me.lblPort1.Size = New System.Drawing.Size(75, 28)
        Me.lblPort1.Text = "Port 1"
        Me.lblPort1.Visible = False
        '
        'lblSeperator2
        '
        Me.lblSeperator2.AutoSize = False
        Me.lblSeperator2.Name = "lblSeperator2"
        Me.lblSeperator2.Size = New System.Drawing.Size(5, 28)
        '
        'lblPort2
        '
        Me.lblPort2.AutoSize = False
        Me.lblPort2.BackColor = System.Drawing.Color.IndianRed
        Me.lblPort2.DoubleClickEnabled = True
        Me.lblPort2.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblPort2.ForeColor = System.Drawing.Color.White
        Me.lblPort2.Name = "lblPort2"
        Me.lblPort2.Size = New System.Drawing.Size(75, 28)
        Me.lblPort2.Text = "Port 2"
        Me.lblPort2.Visible = False
        '
        'lblSeperator3
        '
        Me.lblSeperator3.AutoSize = False
        Me.lblSeperator3.Name = "lblSeperator3"
        Me.lblSeperator3.Size = New System.Drawing.Size(1, 28)
        '
        'lblUSB
        '
        Me.lblUSB.AutoSize = False
        Me.lblUSB.BackColor = System.Drawing.Color.IndianRed
        Me.lblUSB.DoubleClickEnabled = True
        Me.lblUSB.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblUSB.ForeColor = System.Drawing.Color.White
        Me.lblUSB.Name = "lblUSB"
        Me.lblUSB.Size = New System.Drawing.Size(75, 28)
        Me.lblUSB.Text = "USB"
        Me.lblUSB.Visible = False
        '
        'lblStatusInfo
        '
        Me.lblStatusInfo.AutoSize = False
        Me.lblStatusInfo.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatusInfo.ForeColor = System.Drawing.Color.Navy
        Me.lblStatusInfo.Name = "lblStatusInfo"
        Me.lblStatusInfo.Overflow = System.Windows.Forms.ToolStripItemOverflow.Never
        Me.lblStatusInfo.Size = New System.Drawing.Size(608, 28)
        Me.lblStatusInfo.Spring = True
        Me.lblStatusInfo.Tag = ""
        Me.lblStatusInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.btnHandTimes)
        Me.pnlMain.Controls.Add(Me.btnExport)
        Me.pnlMain.Controls.Add(Me.btnCalculation)
        Me.pnlMain.Controls.Add(Me.btnResultList)
        Me.pnlMain.Controls.Add(Me.btnStartList)
        Me.pnlMain.Controls.Add(Me.btnEntryList)
        Me.pnlMain.Controls.Add(Me.lblOutput)
        Me.pnlMain.Controls.Add(Me.btnTiming)
        Me.pnlMain.Controls.Add(Me.lblTiming)
        Me.pnlMain.Controls.Add(Me.btnBIBs)
        Me.pnlMain.Controls.Add(Me.btnComp)
        Me.pnlMain.Controls.Add(Me.btnRuns)
        Me.pnlMain.Controls.Add(Me.btnRacInf)
        Me.pnlMain.Controls.Add(Me.lblRacDat)
        Me.pnlMain.Controls.Add(Me.btnPrgSet)
        Me.pnlMain.Controls.Add(Me.btnMainMenu)
        Me.pnlMain.Controls.Add(Me.lblProgram)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnlMain.Enabled = False
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(150, 728)
        Me.pnlMain.TabIndex = 1
        '
        'btnHandTimes
        '
        Me.btnHandTimes.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHandTimes.BackColor = System.Drawing.Color.White
        Me.btnHandTimes.FlatAppearance.BorderSize = 0
        Me.btnHandTimes.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnHandTimes.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.btnHandTimes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHandTimes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnHandTimes.ImageKey = "HandTimes.png"
        Me.btnHandTimes.ImageList = Me.ilstMain
        Me.btnHandTimes.Location = New System.Drawing.Point(3, 266)
        Me.btnHandTimes.Name = "btnHandTimes"
        Me.btnHandTimes.Size = New System.Drawing.Size(144, 25)
        Me.btnHandTimes.TabIndex = 19
        Me.btnHandTimes.Text = "Hand Times"
        Me.btnHandTimes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnHandTimes.UseVisualStyleBackColor = False
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.BackColor = System.Drawing.Color.White
        Me.btnExport.FlatAppearance.BorderSize = 0
        Me.btnExport.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnExport.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExport.ImageIndex = 12
        Me.btnExport.ImageList = Me.ilstMain
        Me.btnExport.Location = New System.Drawing.Point(3, 422)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(144, 25)
        Me.btnExport.TabIndex = 18
        Me.btnExport.Text = "Export"
        Me.btnExport.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnExport.UseVisualStyleBackColor = False
        '
        'btnCalculation
        '
        Me.btnCalculation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCalculation.BackColor = System.Drawing.Color.White
        Me.btnCalculation.FlatAppearance.BorderSize = 0
        Me.btnCalculation.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCalculation.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.btnCalculation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCalculation.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCalculation.ImageKey = "Calculation.png"
        Me.btnCalculation.ImageList = Me.ilstMain
        Me.btnCalculation.Location = New System.Drawing.Point(3, 292)
        Me.btnCalculation.Name = "btnCalculation"
        Me.btnCalculation.Size = New System.Drawing.Size(144, 25)
        Me.btnCalculation.TabIndex = 17
        Me.btnCalculation.Text = "Calculation"
        Me.btnCalculation.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnCalculation.UseVisualStyleBackColor = False
        '
        'btnResultList
        '
        Me.btnResultList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnResultList.BackColor = System.Drawing.Color.White
        Me.btnResultList.FlatAppearance.BorderSize = 0
        Me.btnResultList.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnResultList.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.btnResultList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnResultList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnResultList.ImageKey = "PrintResult.png"
        Me.btnResultList.ImageList = Me.ilstMain
        Me.btnResultList.Location = New System.Drawing.Point(3, 396)
        Me.btnResultList.Name = "btnResultList"
        Me.btnResultList.Size = New System.Drawing.Size(144, 25)
        Me.btnResultList.TabIndex = 14
        Me.btnResultList.Text = "Result List"
        Me.btnResultList.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnResultList.UseVisualStyleBackColor = False
        '
        'btnStartList
        '
        Me.btnStartList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStartList.BackColor = System.Drawing.Color.White
        Me.btnStartList.FlatAppearance.BorderSize = 0
        Me.btnStartList.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnStartList.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.btnStartList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnStartList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStartList.ImageKey = "PrintStart.png"
        Me.btnStartList.ImageList = Me.ilstMain
        Me.btnStartList.Location = New System.Drawing.Point(3, 370)
        Me.btnStartList.Name = "btnStartList"
        Me.btnStartList.Size = New System.Drawing.Size(144, 25)
        Me.btnStartList.TabIndex = 13
        Me.btnStartList.Text = "Start List"
        Me.btnStartList.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStartList.UseVisualStyleBackColor = False
        '
        'btnEntryList
        '
        Me.btnEntryList.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEntryList.BackColor = System.Drawing.Color.White
        Me.btnEntryList.FlatAppearance.BorderSize = 0
        Me.btnEntryList.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnEntryList.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.btnEntryList.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEntryList.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEntryList.ImageKey = "PrintEntry.png"
        Me.btnEntryList.ImageList = Me.ilstMain
        Me.btnEntryList.Location = New System.Drawing.Point(3, 344)
        Me.btnEntryList.Name = "btnEntryList"
        Me.btnEntryList.Size = New System.Drawing.Size(144, 25)
        Me.btnEntryList.TabIndex = 12
        Me.btnEntryList.Text = "Entry List"
        Me.btnEntryList.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnEntryList.UseVisualStyleBackColor = False
        '
        'lblOutput
        '
        Me.lblOutput.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblOutput.BackColor = System.Drawing.Color.Navy
        Me.lblOutput.Font = New System.Drawing.Font("Arial Black", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutput.ForeColor = System.Drawing.Color.White
        Me.lblOutput.Location = New System.Drawing.Point(3, 318)
        Me.lblOutput.Name = "lblOutput"
        Me.lblOutput.Size = New System.Drawing.Size(144, 22)
        Me.lblOutput.TabIndex = 11
        Me.lblOutput.Text = "Output"
        Me.lblOutput.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnTiming
        '
        Me.btnTiming.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTiming.BackColor = System.Drawing.Color.White
        Me.btnTiming.FlatAppearance.BorderSize = 0
        Me.btnTiming.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnTiming.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.btnTiming.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTiming.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTiming.ImageKey = "Timing.png"
        Me.btnTiming.ImageList = Me.ilstMain
        Me.btnTiming.Location = New System.Drawing.Point(3, 240)
        Me.btnTiming.Name = "btnTiming"
        Me.btnTiming.Size = New System.Drawing.Size(144, 25)
        Me.btnTiming.TabIndex = 10
        Me.btnTiming.Text = "Timing"
        Me.btnTiming.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnTiming.UseVisualStyleBackColor = False
        '
        'lblTiming
        '
        Me.lblTiming.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTiming.BackColor = System.Drawing.Color.Navy
        Me.lblTiming.Font = New System.Drawing.Font("Arial Black", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTiming.ForeColor = System.Drawing.Color.White
        Me.lblTiming.Location = New System.Drawing.Point(3, 214)
        Me.lblTiming.Name = "lblTiming"
        Me.lblTiming.Size = New System.Drawing.Size(144, 22)
        Me.lblTiming.TabIndex = 9
        Me.lblTiming.Text = "Timing"
        Me.lblTiming.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBIBs
        '
        Me.btnBIBs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBIBs.BackColor = System.Drawing.Color.White
        Me.btnBIBs.FlatAppearance.BorderSize = 0
        Me.btnBIBs.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnBIBs.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.btnBIBs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBIBs.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBIBs.ImageKey = "BIBs.png"
        Me.btnBIBs.ImageList = Me.ilstMain
        Me.btnBIBs.Location = New System.Drawing.Point(3, 188)
        Me.btnBIBs.Name = "btnBIBs"
        Me.btnBIBs.Size = New System.Drawing.Size(144, 25)
        Me.btnBIBs.TabIndex = 8
        Me.btnBIBs.Text = "BIB's / Start Order"
        Me.btnBIBs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnBIBs.UseVisualStyleBackColor = False
        '
        'btnComp
        '
        Me.btnComp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnComp.BackColor = System.Drawing.Color.White
        Me.btnComp.FlatAppearance.BorderSize = 0
        Me.btnComp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnComp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.btnComp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnComp.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnComp.ImageKey = "Competitors.png"
        Me.btnComp.ImageList = Me.ilstMain
        Me.btnComp.Location = New System.Drawing.Point(3, 162)
        Me.btnComp.Name = "btnComp"
        Me.btnComp.Size = New System.Drawing.Size(144, 25)
        Me.btnComp.TabIndex = 7
        Me.btnComp.Text = "Competitors"
        Me.btnComp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnComp.UseVisualStyleBackColor = False
        '
        'btnRuns
        '
        Me.btnRuns.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRuns.BackColor = System.Drawing.Color.White
        Me.btnRuns.FlatAppearance.BorderSize = 0
        Me.btnRuns.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnRuns.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.btnRuns.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRuns.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRuns.ImageKey = "Runs.png"
        Me.btnRuns.ImageList = Me.ilstMain
        Me.btnRuns.Location = New System.Drawing.Point(3, 136)
        Me.btnRuns.Name = "btnRuns"
        Me.btnRuns.Size = New System.Drawing.Size(144, 25)
        Me.btnRuns.TabIndex = 6
        Me.btnRuns.Text = "Runs"
        Me.btnRuns.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRuns.UseVisualStyleBackColor = False
        '
        'btnRacInf
        '
        Me.btnRacInf.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRacInf.BackColor = System.Drawing.Color.White
        Me.btnRacInf.FlatAppearance.BorderSize = 0
        Me.btnRacInf.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnRacInf.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.btnRacInf.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnRacInf.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRacInf.ImageKey = "RaceInfos.png"
        Me.btnRacInf.ImageList = Me.ilstMain
        Me.btnRacInf.Location = New System.Drawing.Point(3, 110)
        Me.btnRacInf.Name = "btnRacInf"
        Me.btnRacInf.Size = New System.Drawing.Size(144, 25)
        Me.btnRacInf.TabIndex = 5
        Me.btnRacInf.Text = "Race Info's"
        Me.btnRacInf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnRacInf.UseVisualStyleBackColor = False
        '
        'lblRacDat
        '
        Me.lblRacDat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRacDat.BackColor = System.Drawing.Color.Navy
        Me.lblRacDat.Font = New System.Drawing.Font("Arial Black", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRacDat.ForeColor = System.Drawing.Color.White
        Me.lblRacDat.Location = New System.Drawing.Point(3, 84)
        Me.lblRacDat.Name = "lblRacDat"
        Me.lblRacDat.Size = New System.Drawing.Size(144, 22)
        Me.lblRacDat.TabIndex = 4
        Me.lblRacDat.Text = "Race Data"
        Me.lblRacDat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPrgSet
        '
        Me.btnPrgSet.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrgSet.BackColor = System.Drawing.Color.White
        Me.btnPrgSet.FlatAppearance.BorderSize = 0
        Me.btnPrgSet.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnPrgSet.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.btnPrgSet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrgSet.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPrgSet.ImageKey = "Settings.png"
        Me.btnPrgSet.ImageList = Me.ilstMain
        Me.btnPrgSet.Location = New System.Drawing.Point(3, 55)
        Me.btnPrgSet.Name = "btnPrgSet"
        Me.btnPrgSet.Size = New System.Drawing.Size(144, 25)
        Me.btnPrgSet.TabIndex = 2
        Me.btnPrgSet.Text = "Program Settings"
        Me.btnPrgSet.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnPrgSet.UseVisualStyleBackColor = False
        '
        'btnMainMenu
        '
        Me.btnMainMenu.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMainMenu.BackColor = System.Drawing.Color.White
        Me.btnMainMenu.FlatAppearance.BorderSize = 0
        Me.btnMainMenu.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnMainMenu.FlatAppearance.MouseOverBackColor = System.Drawing.Color.LightBlue
        Me.btnMainMenu.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMainMenu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMainMenu.ImageKey = "MainMenu.png"
        Me.btnMainMenu.ImageList = Me.ilstMain
        Me.btnMainMenu.Location = New System.Drawing.Point(3, 30)
        Me.btnMainMenu.Name = "btnMainMenu"
        Me.btnMainMenu.Size = New System.Drawing.Size(144, 25)
        Me.btnMainMenu.TabIndex = 1
        Me.btnMainMenu.Text = "Main Menu"
        Me.btnMainMenu.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnMainMenu.UseVisualStyleBackColor = False
        '
        'lblProgram
        '
        Me.lblProgram.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblProgram.BackColor = System.Drawing.Color.Navy
        Me.lblProgram.Font = New System.Drawing.Font("Arial Black", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProgram.ForeColor = System.Drawing.Color.White
        Me.lblProgram.Location = New System.Drawing.Point(3, 4)
        Me.lblProgram.Name = "lblProgram"
        Me.lblProgram.Size = New System.Drawing.Size(144, 22)
        Me.lblProgram.TabIndex = 0
        Me.lblProgram.Text = "Program"
        Me.lblProgram.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ToolStripSplitButton1
        '
        Me.ToolStripSplitButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripSplitButton1.Image = CType(resources.GetObject("ToolStripSplitButton1.Image"), System.Drawing.Image)
        Me.ToolStripSplitButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripSplitButton1.Name = "ToolStripSplitButton1"
        Me.ToolStripSplitButton1.Size = New System.Drawing.Size(36, 33)
        Me.ToolStripSplitButton1.Text = "ToolStripSplitButton1"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(784, 761)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.sstMain)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MinimumSize = New System.Drawing.Size(800, 758)
        Me.Name = "frmMain"
        Me.Text = "SpoResPAR"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.sstMain.ResumeLayout(False)
        Me.sstMain.PerformLayout()
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents sstMain As System.Windows.Forms.StatusStrip
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents lblProgram As System.Windows.Forms.Label
    Friend WithEvents btnMainMenu As System.Windows.Forms.Button
    Friend WithEvents btnPrgSet As System.Windows.Forms.Button
    Friend WithEvents lblRacDat As System.Windows.Forms.Label
    Friend WithEvents btnComp As System.Windows.Forms.Button
    Friend WithEvents btnRuns As System.Windows.Forms.Button
    Friend WithEvents btnRacInf As System.Windows.Forms.Button
    Friend WithEvents timMain As System.Windows.Forms.Timer
    Friend WithEvents lblTime As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ilstMain As System.Windows.Forms.ImageList
    Friend WithEvents lblStatusInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents btnBIBs As System.Windows.Forms.Button
    Friend WithEvents btnTiming As System.Windows.Forms.Button
    Friend WithEvents lblTiming As System.Windows.Forms.Label
    Friend WithEvents btnEntryList As System.Windows.Forms.Button
    Friend WithEvents lblOutput As System.Windows.Forms.Label
    Friend WithEvents btnStartList As System.Windows.Forms.Button
    Friend WithEvents btnResultList As System.Windows.Forms.Button
    Friend WithEvents btnCalculation As System.Windows.Forms.Button
    Friend WithEvents lblPort1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblPort2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblUSB As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripSplitButton1 As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents lblSeperator1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblSeperator2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblSeperator3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents spPort1 As System.IO.Ports.SerialPort
    Friend WithEvents spPort2 As System.IO.Ports.SerialPort
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnHandTimes As System.Windows.Forms.Button

End Class
