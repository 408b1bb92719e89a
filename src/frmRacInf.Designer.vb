<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmRacInf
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRacInf))
        Me.lblTitel = New System.Windows.Forms.Label
        Me.pnlRacInfo = New System.Windows.Forms.Panel
        Me.grpWeather = New System.Windows.Forms.GroupBox
        Me.txtTempFin = New System.Windows.Forms.TextBox
        Me.lblTempFin = New System.Windows.Forms.Label
        Me.txtTempSt = New System.Windows.Forms.TextBox
        Me.lblTempSt = New System.Windows.Forms.Label
        Me.txtSnow = New System.Windows.Forms.TextBox
        Me.lblSnow = New System.Windows.Forms.Label
        Me.txtWeather = New System.Windows.Forms.TextBox
        Me.lblWeather = New System.Windows.Forms.Label
        Me.grpTimDat = New System.Windows.Forms.GroupBox
        Me.lblCA = New System.Windows.Forms.Label
        Me.txtCA = New System.Windows.Forms.TextBox
        Me.txtCANat = New System.Windows.Forms.TextBox
        Me.txtCTPhone = New System.Windows.Forms.TextBox
        Me.lblCTPhone = New System.Windows.Forms.Label
        Me.txtCTMail = New System.Windows.Forms.TextBox
        Me.txtCTNat = New System.Windows.Forms.TextBox
        Me.lblData = New System.Windows.Forms.Label
        Me.txtData = New System.Windows.Forms.TextBox
        Me.lblTim = New System.Windows.Forms.Label
        Me.cboTim = New System.Windows.Forms.ComboBox
        Me.lblCTMail = New System.Windows.Forms.Label
        Me.lblCT = New System.Windows.Forms.Label
        Me.txtCT = New System.Windows.Forms.TextBox
        Me.grpJury = New System.Windows.Forms.GroupBox
        Me.txtSR = New System.Windows.Forms.TextBox
        Me.txtSRNat = New System.Windows.Forms.TextBox
        Me.lblSR = New System.Windows.Forms.Label
        Me.txtFR = New System.Windows.Forms.TextBox
        Me.txtFRNat = New System.Windows.Forms.TextBox
        Me.lblFR = New System.Windows.Forms.Label
        Me.txtCR = New System.Windows.Forms.TextBox
        Me.txtAR = New System.Windows.Forms.TextBox
        Me.txtRE = New System.Windows.Forms.TextBox
        Me.txtTD = New System.Windows.Forms.TextBox
        Me.txtCRNat = New System.Windows.Forms.TextBox
        Me.txtARNat = New System.Windows.Forms.TextBox
        Me.txtRENat = New System.Windows.Forms.TextBox
        Me.txtTDNat = New System.Windows.Forms.TextBox
        Me.txtTDNr = New System.Windows.Forms.TextBox
        Me.lblCR = New System.Windows.Forms.Label
        Me.lblAR = New System.Windows.Forms.Label
        Me.lblR = New System.Windows.Forms.Label
        Me.lblTD = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtCOmpetitionCode = New System.Windows.Forms.TextBox
        Me.lblCompetitionCode = New System.Windows.Forms.Label
        Me.lblCodexM = New System.Windows.Forms.Label
        Me.lblCodexL = New System.Windows.Forms.Label
        Me.txtCodexM = New System.Windows.Forms.TextBox
        Me.btnExtractRun1 = New System.Windows.Forms.Button
        Me.txtArea = New System.Windows.Forms.TextBox
        Me.cboDisc = New System.Windows.Forms.ComboBox
        Me.btnChangeDisc = New System.Windows.Forms.Button
        Me.cboRacCat = New System.Windows.Forms.ComboBox
        Me.lblRacCat = New System.Windows.Forms.Label
        Me.txtCodexL = New System.Windows.Forms.TextBox
        Me.lblCodex = New System.Windows.Forms.Label
        Me.lblDate = New System.Windows.Forms.Label
        Me.dtpDate = New System.Windows.Forms.DateTimePicker
        Me.lblArea = New System.Windows.Forms.Label
        Me.txtPlace = New System.Windows.Forms.TextBox
        Me.lblPlace = New System.Windows.Forms.Label
        Me.txtRacName2 = New System.Windows.Forms.TextBox
        Me.lblRacName = New System.Windows.Forms.Label
        Me.txtRacName1 = New System.Windows.Forms.TextBox
        Me.lblDisc = New System.Windows.Forms.Label
        Me.pnlRacInfo.SuspendLayout()
        Me.grpWeather.SuspendLayout()
        Me.grpTimDat.SuspendLayout()
        Me.grpJury.SuspendLayout()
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
        Me.lblTitel.Size = New System.Drawing.Size(687, 30)
        Me.lblTitel.TabIndex = 0
        Me.lblTitel.Text = "Race Informations:"
        Me.lblTitel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlRacInfo
        '
        Me.pnlRacInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlRacInfo.AutoScroll = True
        Me.pnlRacInfo.Controls.Add(Me.grpWeather)
        Me.pnlRacInfo.Controls.Add(Me.grpTimDat)
        Me.pnlRacInfo.Controls.Add(Me.grpJury)
        Me.pnlRacInfo.Controls.Add(Me.GroupBox1)
        Me.pnlRacInfo.Location = New System.Drawing.Point(4, 33)
        Me.pnlRacInfo.Name = "pnlRacInfo"
        Me.pnlRacInfo.Size = New System.Drawing.Size(677, 811)
        Me.pnlRacInfo.TabIndex = 2
        '
        'grpWeather
        '
        Me.grpWeather.Controls.Add(Me.txtTempFin)
        Me.grpWeather.Controls.Add(Me.lblTempFin)
        Me.grpWeather.Controls.Add(Me.txtTempSt)
        Me.grpWeather.Controls.Add(Me.lblTempSt)
        Me.grpWeather.Controls.Add(Me.txtSnow)
        Me.grpWeather.Controls.Add(Me.lblSnow)
        Me.grpWeather.Controls.Add(Me.txtWeather)
        Me.grpWeather.Controls.Add(Me.lblWeather)
        Me.grpWeather.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpWeather.Location = New System.Drawing.Point(8, 671)
        Me.grpWeather.Name = "grpWeather"
        Me.grpWeather.Size = New System.Drawing.Size(430, 130)
        Me.grpWeather.TabIndex = 3
        Me.grpWeather.TabStop = False
        Me.grpWeather.Text = "Weather Informations"
        '
        'txtTempFin
        '
        Me.txtTempFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTempFin.Location = New System.Drawing.Point(113, 97)
        Me.txtTempFin.Name = "txtTempFin"
        Me.txtTempFin.Size = New System.Drawing.Size(308, 20)
        Me.txtTempFin.TabIndex = 7
        '
        'lblTempFin
        '
        Me.lblTempFin.AutoSize = True
        Me.lblTempFin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTempFin.Location = New System.Drawing.Point(8, 100)
        Me.lblTempFin.Name = "lblTempFin"
        Me.lblTempFin.Size = New System.Drawing.Size(92, 13)
        Me.lblTempFin.TabIndex = 6
        Me.lblTempFin.Text = "Temp. at Finish [°]"
        '
        'txtTempSt
        '
        Me.txtTempSt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTempSt.Location = New System.Drawing.Point(113, 71)
        Me.txtTempSt.Name = "txtTempSt"
        Me.txtTempSt.Size = New System.Drawing.Size(308, 20)
        Me.txtTempSt.TabIndex = 5
        '
        'lblTempSt
        '
        Me.lblTempSt.AutoSize = True
        Me.lblTempSt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTempSt.Location = New System.Drawing.Point(8, 74)
        Me.lblTempSt.Name = "lblTempSt"
        Me.lblTempSt.Size = New System.Drawing.Size(87, 13)
        Me.lblTempSt.TabIndex = 4
        Me.lblTempSt.Text = "Temp. at Start [°]"
        '
        'txtSnow
        '
        Me.txtSnow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSnow.Location = New System.Drawing.Point(113, 45)
        Me.txtSnow.Name = "txtSnow"
        Me.txtSnow.Size = New System.Drawing.Size(308, 20)
        Me.txtSnow.TabIndex = 3
        '
        'lblSnow
        '
        Me.lblSnow.AutoSize = True
        Me.lblSnow.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSnow.Location = New System.Drawing.Point(8, 48)
        Me.lblSnow.Name = "lblSnow"
        Me.lblSnow.Size = New System.Drawing.Size(34, 13)
        Me.lblSnow.TabIndex = 2
        Me.lblSnow.Text = "Snow"
        '
        'txtWeather
        '
        Me.txtWeather.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtWeather.Location = New System.Drawing.Point(113, 19)
        Me.txtWeather.Name = "txtWeather"
        Me.txtWeather.Size = New System.Drawing.Size(308, 20)
        Me.txtWeather.TabIndex = 1
        '
        'lblWeather
        '
        Me.lblWeather.AutoSize = True
        Me.lblWeather.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWeather.Location = New System.Drawing.Point(8, 22)
        Me.lblWeather.Name = "lblWeather"
        Me.lblWeather.Size = New System.Drawing.Size(48, 13)
        Me.lblWeather.TabIndex = 0
        Me.lblWeather.Text = "Weather"
        '
        'grpTimDat
        '
        Me.grpTimDat.Controls.Add(Me.lblCA)
        Me.grpTimDat.Controls.Add(Me.txtCA)
        Me.grpTimDat.Controls.Add(Me.txtCANat)
        Me.grpTimDat.Controls.Add(Me.txtCTPhone)
        Me.grpTimDat.Controls.Add(Me.lblCTPhone)
        Me.grpTimDat.Controls.Add(Me.txtCTMail)
        Me.grpTimDat.Controls.Add(Me.txtCTNat)
        Me.grpTimDat.Controls.Add(Me.lblData)
        Me.grpTimDat.Controls.Add(Me.txtData)
        Me.grpTimDat.Controls.Add(Me.lblTim)
        Me.grpTimDat.Controls.Add(Me.cboTim)
        Me.grpTimDat.Controls.Add(Me.lblCTMail)
        Me.grpTimDat.Controls.Add(Me.lblCT)
        Me.grpTimDat.Controls.Add(Me.txtCT)
        Me.grpTimDat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpTimDat.Location = New System.Drawing.Point(8, 298)
        Me.grpTimDat.Name = "grpTimDat"
        Me.grpTimDat.Size = New System.Drawing.Size(430, 176)
        Me.grpTimDat.TabIndex = 1
        Me.grpTimDat.TabStop = False
        Me.grpTimDat.Text = "Timing / Data"
        '
        'lblCA
        '
        Me.lblCA.AutoSize = True
        Me.lblCA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCA.Location = New System.Drawing.Point(5, 152)
        Me.lblCA.Name = "lblCA"
        Me.lblCA.Size = New System.Drawing.Size(59, 13)
        Me.lblCA.TabIndex = 13
        Me.lblCA.Text = "Calculation"
        '
        'txtCA
        '
        Me.txtCA.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCA.Location = New System.Drawing.Point(159, 149)
        Me.txtCA.Name = "txtCA"
        Me.txtCA.Size = New System.Drawing.Size(259, 20)
        Me.txtCA.TabIndex = 12
        '
        'txtCANat
        '
        Me.txtCANat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCANat.Location = New System.Drawing.Point(110, 149)
        Me.txtCANat.Name = "txtCANat"
        Me.txtCANat.Size = New System.Drawing.Size(40, 20)
        Me.txtCANat.TabIndex = 11
        Me.txtCANat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtCTPhone
        '
        Me.txtCTPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCTPhone.Location = New System.Drawing.Point(110, 123)
        Me.txtCTPhone.Name = "txtCTPhone"
        Me.txtCTPhone.Size = New System.Drawing.Size(308, 20)
        Me.txtCTPhone.TabIndex = 10
        '
        'lblCTPhone
        '
        Me.lblCTPhone.AutoSize = True
        Me.lblCTPhone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCTPhone.Location = New System.Drawing.Point(5, 125)
        Me.lblCTPhone.Name = "lblCTPhone"
        Me.lblCTPhone.Size = New System.Drawing.Size(50, 13)
        Me.lblCTPhone.TabIndex = 9
        Me.lblCTPhone.Text = "... Phone"
        '
        'txtCTMail
        '
        Me.txtCTMail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCTMail.Location = New System.Drawing.Point(110, 97)
        Me.txtCTMail.Name = "txtCTMail"
        Me.txtCTMail.Size = New System.Drawing.Size(308, 20)
        Me.txtCTMail.TabIndex = 8
        '
        'txtCTNat
        '
        Me.txtCTNat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCTNat.Location = New System.Drawing.Point(110, 71)
        Me.txtCTNat.Name = "txtCTNat"
        Me.txtCTNat.Size = New System.Drawing.Size(40, 20)
        Me.txtCTNat.TabIndex = 5
        Me.txtCTNat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblData
        '
        Me.lblData.AutoSize = True
        Me.lblData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblData.Location = New System.Drawing.Point(5, 48)
        Me.lblData.Name = "lblData"
        Me.lblData.Size = New System.Drawing.Size(69, 13)
        Me.lblData.TabIndex = 2
        Me.lblData.Text = "Data Service"
        '
        'txtData
        '
        Me.txtData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtData.Location = New System.Drawing.Point(110, 45)
        Me.txtData.Name = "txtData"
        Me.txtData.Size = New System.Drawing.Size(308, 20)
        Me.txtData.TabIndex = 3
        Me.txtData.Text = "garvotorSportSoftware"
        '
        'lblTim
        '
        Me.lblTim.AutoSize = True
        Me.lblTim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTim.Location = New System.Drawing.Point(5, 21)
        Me.lblTim.Name = "lblTim"
        Me.lblTim.Size = New System.Drawing.Size(75, 13)
        Me.lblTim.TabIndex = 0
        Me.lblTim.Text = "Timing Device"
        '
        'cboTim
        '
        Me.cboTim.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboTim.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboTim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboTim.FormattingEnabled = True
        Me.cboTim.Location = New System.Drawing.Point(110, 18)
        Me.cboTim.Name = "cboTim"
        Me.cboTim.Size = New System.Drawing.Size(308, 21)
        Me.cboTim.TabIndex = 1
        '
        'lblCTMail
        '
        Me.lblCTMail.AutoSize = True
        Me.lblCTMail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCTMail.Location = New System.Drawing.Point(5, 99)
        Me.lblCTMail.Name = "lblCTMail"
        Me.lblCTMail.Size = New System.Drawing.Size(38, 13)
        Me.lblCTMail.TabIndex = 7
        Me.lblCTMail.Text = "... Mail"
        '
        'lblCT
        '
        Me.lblCT.AutoSize = True
        Me.lblCT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCT.Location = New System.Drawing.Point(5, 74)
        Me.lblCT.Name = "lblCT"
        Me.lblCT.Size = New System.Drawing.Size(77, 13)
        Me.lblCT.TabIndex = 4
        Me.lblCT.Text = "Chief of Timing"
        '
        'txtCT
        '
        Me.txtCT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCT.Location = New System.Drawing.Point(159, 71)
        Me.txtCT.Name = "txtCT"
        Me.txtCT.Size = New System.Drawing.Size(259, 20)
        Me.txtCT.TabIndex = 6
        '
        'grpJury
        '
        Me.grpJury.Controls.Add(Me.txtSR)
        Me.grpJury.Controls.Add(Me.txtSRNat)
        Me.grpJury.Controls.Add(Me.lblSR)
        Me.grpJury.Controls.Add(Me.txtFR)
        Me.grpJury.Controls.Add(Me.txtFRNat)
        Me.grpJury.Controls.Add(Me.lblFR)
        Me.grpJury.Controls.Add(Me.txtCR)
        Me.grpJury.Controls.Add(Me.txtAR)
        Me.grpJury.Controls.Add(Me.txtRE)
        Me.grpJury.Controls.Add(Me.txtTD)
        Me.grpJury.Controls.Add(Me.txtCRNat)
        Me.grpJury.Controls.Add(Me.txtARNat)
        Me.grpJury.Controls.Add(Me.txtRENat)
        Me.grpJury.Controls.Add(Me.txtTDNat)
        Me.grpJury.Controls.Add(Me.txtTDNr)
        Me.grpJury.Controls.Add(Me.lblCR)
        Me.grpJury.Controls.Add(Me.lblAR)
        Me.grpJury.Controls.Add(Me.lblR)
        Me.grpJury.Controls.Add(Me.lblTD)
        Me.grpJury.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpJury.Location = New System.Drawing.Point(8, 480)
        Me.grpJury.Name = "grpJury"
        Me.grpJury.Size = New System.Drawing.Size(430, 185)
        Me.grpJury.TabIndex = 2
        Me.grpJury.TabStop = False
        Me.grpJury.Text = "Jury"
        '
        'txtSR
        '
        Me.txtSR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSR.Location = New System.Drawing.Point(159, 127)
        Me.txtSR.Name = "txtSR"
        Me.txtSR.Size = New System.Drawing.Size(262, 20)
        Me.txtSR.TabIndex = 15
        '
        'txtSRNat
        '
        Me.txtSRNat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSRNat.Location = New System.Drawing.Point(113, 127)
        Me.txtSRNat.Name = "txtSRNat"
        Me.txtSRNat.Size = New System.Drawing.Size(40, 20)
        Me.txtSRNat.TabIndex = 14
        Me.txtSRNat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblSR
        '
        Me.lblSR.AutoSize = True
        Me.lblSR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSR.Location = New System.Drawing.Point(8, 130)
        Me.lblSR.Name = "lblSR"
        Me.lblSR.Size = New System.Drawing.Size(70, 13)
        Me.lblSR.TabIndex = 13
        Me.lblSR.Text = "Start Referee"
        '
        'txtFR
        '
        Me.txtFR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFR.Location = New System.Drawing.Point(159, 153)
        Me.txtFR.Name = "txtFR"
        Me.txtFR.Size = New System.Drawing.Size(262, 20)
        Me.txtFR.TabIndex = 18
        '
        'txtFRNat
        '
        Me.txtFRNat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFRNat.Location = New System.Drawing.Point(113, 153)
        Me.txtFRNat.Name = "txtFRNat"
        Me.txtFRNat.Size = New System.Drawing.Size(40, 20)
        Me.txtFRNat.TabIndex = 17
        Me.txtFRNat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblFR
        '
        Me.lblFR.AutoSize = True
        Me.lblFR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFR.Location = New System.Drawing.Point(8, 156)
        Me.lblFR.Name = "lblFR"
        Me.lblFR.Size = New System.Drawing.Size(75, 13)
        Me.lblFR.TabIndex = 16
        Me.lblFR.Text = "Finish Referee"
        '
        'txtCR
        '
        Me.txtCR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCR.Location = New System.Drawing.Point(159, 45)
        Me.txtCR.Name = "txtCR"
        Me.txtCR.Size = New System.Drawing.Size(262, 20)
        Me.txtCR.TabIndex = 6
        '
        'txtAR
        '
        Me.txtAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAR.Location = New System.Drawing.Point(159, 101)
        Me.txtAR.Name = "txtAR"
        Me.txtAR.Size = New System.Drawing.Size(262, 20)
        Me.txtAR.TabIndex = 12
        '
        'txtRE
        '
        Me.txtRE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRE.Location = New System.Drawing.Point(159, 73)
        Me.txtRE.Name = "txtRE"
        Me.txtRE.Size = New System.Drawing.Size(262, 20)
        Me.txtRE.TabIndex = 9
        '
        'txtTD
        '
        Me.txtTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTD.Location = New System.Drawing.Point(205, 19)
        Me.txtTD.Name = "txtTD"
        Me.txtTD.Size = New System.Drawing.Size(216, 20)
        Me.txtTD.TabIndex = 3
        '
        'txtCRNat
        '
        Me.txtCRNat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCRNat.Location = New System.Drawing.Point(113, 45)
        Me.txtCRNat.Name = "txtCRNat"
        Me.txtCRNat.Size = New System.Drawing.Size(40, 20)
        Me.txtCRNat.TabIndex = 5
        Me.txtCRNat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtARNat
        '
        Me.txtARNat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtARNat.Location = New System.Drawing.Point(113, 101)
        Me.txtARNat.Name = "txtARNat"
        Me.txtARNat.Size = New System.Drawing.Size(40, 20)
        Me.txtARNat.TabIndex = 11
        Me.txtARNat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRENat
        '
        Me.txtRENat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRENat.Location = New System.Drawing.Point(113, 73)
        Me.txtRENat.Name = "txtRENat"
        Me.txtRENat.Size = New System.Drawing.Size(40, 20)
        Me.txtRENat.TabIndex = 8
        Me.txtRENat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTDNat
        '
        Me.txtTDNat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTDNat.Location = New System.Drawing.Point(113, 19)
        Me.txtTDNat.Name = "txtTDNat"
        Me.txtTDNat.Size = New System.Drawing.Size(40, 20)
        Me.txtTDNat.TabIndex = 1
        Me.txtTDNat.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtTDNr
        '
        Me.txtTDNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTDNr.Location = New System.Drawing.Point(159, 19)
        Me.txtTDNr.Name = "txtTDNr"
        Me.txtTDNr.Size = New System.Drawing.Size(40, 20)
        Me.txtTDNr.TabIndex = 2
        Me.txtTDNr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblCR
        '
        Me.lblCR.AutoSize = True
        Me.lblCR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCR.Location = New System.Drawing.Point(8, 48)
        Me.lblCR.Name = "lblCR"
        Me.lblCR.Size = New System.Drawing.Size(72, 13)
        Me.lblCR.TabIndex = 4
        Me.lblCR.Text = "Chief of Race"
        '
        'lblAR
        '
        Me.lblAR.AutoSize = True
        Me.lblAR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAR.Location = New System.Drawing.Point(8, 104)
        Me.lblAR.Name = "lblAR"
        Me.lblAR.Size = New System.Drawing.Size(90, 13)
        Me.lblAR.TabIndex = 10
        Me.lblAR.Text = "Assistent Referee"
        '
        'lblR
        '
        Me.lblR.AutoSize = True
        Me.lblR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblR.Location = New System.Drawing.Point(8, 76)
        Me.lblR.Name = "lblR"
        Me.lblR.Size = New System.Drawing.Size(45, 13)
        Me.lblR.TabIndex = 7
        Me.lblR.Text = "Referee"
        '
        'lblTD
        '
        Me.lblTD.AutoSize = True
        Me.lblTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTD.Location = New System.Drawing.Point(8, 22)
        Me.lblTD.Name = "lblTD"
        Me.lblTD.Size = New System.Drawing.Size(100, 13)
        Me.lblTD.TabIndex = 0
        Me.lblTD.Text = "Technical Delegate"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.txtCOmpetitionCode)
        Me.GroupBox1.Controls.Add(Me.lblCompetitionCode)
        Me.GroupBox1.Controls.Add(Me.lblCodexM)
        Me.GroupBox1.Controls.Add(Me.lblCodexL)
        Me.GroupBox1.Controls.Add(Me.txtCodexM)
        Me.GroupBox1.Controls.Add(Me.btnExtractRun1)
        Me.GroupBox1.Controls.Add(Me.txtArea)
        Me.GroupBox1.Controls.Add(Me.cboDisc)
        Me.GroupBox1.Controls.Add(Me.btnChangeDisc)
        Me.GroupBox1.Controls.Add(Me.cboRacCat)
        Me.GroupBox1.Controls.Add(Me.lblRacCat)
        Me.GroupBox1.Controls.Add(Me.txtCodexL)
        Me.GroupBox1.Controls.Add(Me.lblCodex)
        Me.GroupBox1.Controls.Add(Me.lblDate)
        Me.GroupBox1.Controls.Add(Me.dtpDate)
        Me.GroupBox1.Controls.Add(Me.lblArea)
        Me.GroupBox1.Controls.Add(Me.txtPlace)
        Me.GroupBox1.Controls.Add(Me.lblPlace)
        Me.GroupBox1.Controls.Add(Me.txtRacName2)
        Me.GroupBox1.Controls.Add(Me.lblRacName)
        Me.GroupBox1.Controls.Add(Me.txtRacName1)
        Me.GroupBox1.Controls.Add(Me.lblDisc)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(8, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(430, 285)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "General Informations"
        '
        'txtCOmpetitionCode
        '
        Me.txtCOmpetitionCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCOmpetitionCode.Location = New System.Drawing.Point(113, 234)
        Me.txtCOmpetitionCode.Name = "txtCOmpetitionCode"
        Me.txtCOmpetitionCode.Size = New System.Drawing.Size(308, 20)
        Me.txtCOmpetitionCode.TabIndex = 25
        '
        'lblCompetitionCode
        '
        Me.lblCompetitionCode.AutoSize = True
        Me.lblCompetitionCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompetitionCode.Location = New System.Drawing.Point(8, 236)
        Me.lblCompetitionCode.Name = "lblCompetitionCode"
        Me.lblCompetitionCode.Size = New System.Drawing.Size(90, 13)
        Me.lblCompetitionCode.TabIndex = 24
        Me.lblCompetitionCode.Text = "Competition Code"
        '
        'lblCodexM
        '
        Me.lblCodexM.AutoSize = True
        Me.lblCodexM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodexM.Location = New System.Drawing.Point(299, 211)
        Me.lblCodexM.Name = "lblCodexM"
        Me.lblCodexM.Size = New System.Drawing.Size(19, 13)
        Me.lblCodexM.TabIndex = 23
        Me.lblCodexM.Text = "M:"
        '
        'lblCodexL
        '
        Me.lblCodexL.AutoSize = True
        Me.lblCodexL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodexL.Location = New System.Drawing.Point(113, 211)
        Me.lblCodexL.Name = "lblCodexL"
        Me.lblCodexL.Size = New System.Drawing.Size(16, 13)
        Me.lblCodexL.TabIndex = 22
        Me.lblCodexL.Text = "L:"
        '
        'txtCodexM
        '
        Me.txtCodexM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodexM.Location = New System.Drawing.Point(321, 208)
        Me.txtCodexM.Name = "txtCodexM"
        Me.txtCodexM.Size = New System.Drawing.Size(100, 20)
        Me.txtCodexM.TabIndex = 21
        '
        'btnExtractRun1
        '
        Me.btnExtractRun1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnExtractRun1.Location = New System.Drawing.Point(219, 19)
        Me.btnExtractRun1.Name = "btnExtractRun1"
        Me.btnExtractRun1.Size = New System.Drawing.Size(100, 26)
        Me.btnExtractRun1.TabIndex = 20
        Me.btnExtractRun1.Text = "Extract Run 1"
        Me.btnExtractRun1.UseVisualStyleBackColor = True
        '
        'txtArea
        '
        Me.txtArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtArea.Location = New System.Drawing.Point(113, 155)
        Me.txtArea.Name = "txtArea"
        Me.txtArea.Size = New System.Drawing.Size(308, 20)
        Me.txtArea.TabIndex = 15
        '
        'cboDisc
        '
        Me.cboDisc.Font = New System.Drawing.Font("Arial Black", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboDisc.FormattingEnabled = True
        Me.cboDisc.Items.AddRange(New Object() {"DH", "SG", "SC", "GS", "SL"})
        Me.cboDisc.Location = New System.Drawing.Point(346, 19)
        Me.cboDisc.Name = "cboDisc"
        Me.cboDisc.Size = New System.Drawing.Size(75, 26)
        Me.cboDisc.TabIndex = 2
        '
        'btnChangeDisc
        '
        Me.btnChangeDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnChangeDisc.Location = New System.Drawing.Point(113, 19)
        Me.btnChangeDisc.Name = "btnChangeDisc"
        Me.btnChangeDisc.Size = New System.Drawing.Size(100, 26)
        Me.btnChangeDisc.TabIndex = 1
        Me.btnChangeDisc.Text = "Change Discipline"
        Me.btnChangeDisc.UseVisualStyleBackColor = True
        '
        'cboRacCat
        '
        Me.cboRacCat.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.cboRacCat.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cboRacCat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboRacCat.FormattingEnabled = True
        Me.cboRacCat.Location = New System.Drawing.Point(113, 50)
        Me.cboRacCat.MaxDropDownItems = 9
        Me.cboRacCat.Name = "cboRacCat"
        Me.cboRacCat.Size = New System.Drawing.Size(308, 21)
        Me.cboRacCat.TabIndex = 8
        '
        'lblRacCat
        '
        Me.lblRacCat.AutoSize = True
        Me.lblRacCat.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRacCat.Location = New System.Drawing.Point(8, 53)
        Me.lblRacCat.Name = "lblRacCat"
        Me.lblRacCat.Size = New System.Drawing.Size(78, 13)
        Me.lblRacCat.TabIndex = 7
        Me.lblRacCat.Text = "Race-Category"
        '
        'txtCodexL
        '
        Me.txtCodexL.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCodexL.Location = New System.Drawing.Point(135, 208)
        Me.txtCodexL.Name = "txtCodexL"
        Me.txtCodexL.Size = New System.Drawing.Size(100, 20)
        Me.txtCodexL.TabIndex = 19
        '
        'lblCodex
        '
        Me.lblCodex.AutoSize = True
        Me.lblCodex.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCodex.Location = New System.Drawing.Point(8, 211)
        Me.lblCodex.Name = "lblCodex"
        Me.lblCodex.Size = New System.Drawing.Size(66, 13)
        Me.lblCodex.TabIndex = 18
        Me.lblCodex.Text = "Race-Codex"
        '
        'lblDate
        '
        Me.lblDate.AutoSize = True
        Me.lblDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDate.Location = New System.Drawing.Point(8, 184)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(71, 13)
        Me.lblDate.TabIndex = 16
        Me.lblDate.Text = "Date of Race"
        '
        'dtpDate
        '
        Me.dtpDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtpDate.Location = New System.Drawing.Point(113, 181)
        Me.dtpDate.Name = "dtpDate"
        Me.dtpDate.Size = New System.Drawing.Size(308, 20)
        Me.dtpDate.TabIndex = 17
        '
        'lblArea
        '
        Me.lblArea.AutoSize = True
        Me.lblArea.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblArea.Location = New System.Drawing.Point(8, 158)
        Me.lblArea.Name = "lblArea"
        Me.lblArea.Size = New System.Drawing.Size(79, 13)
        Me.lblArea.TabIndex = 14
        Me.lblArea.Text = "Nation of Race"
        '
        'txtPlace
        '
        Me.txtPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPlace.Location = New System.Drawing.Point(113, 129)
        Me.txtPlace.Name = "txtPlace"
        Me.txtPlace.Size = New System.Drawing.Size(308, 20)
        Me.txtPlace.TabIndex = 13
        '
        'lblPlace
        '
        Me.lblPlace.AutoSize = True
        Me.lblPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPlace.Location = New System.Drawing.Point(8, 131)
        Me.lblPlace.Name = "lblPlace"
        Me.lblPlace.Size = New System.Drawing.Size(75, 13)
        Me.lblPlace.TabIndex = 12
        Me.lblPlace.Text = "Place of Race"
        '
        'txtRacName2
        '
        Me.txtRacName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRacName2.Location = New System.Drawing.Point(113, 103)
        Me.txtRacName2.Name = "txtRacName2"
        Me.txtRacName2.Size = New System.Drawing.Size(308, 20)
        Me.txtRacName2.TabIndex = 11
        '
        'lblRacName
        '
        Me.lblRacName.AutoSize = True
        Me.lblRacName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRacName.Location = New System.Drawing.Point(8, 79)
        Me.lblRacName.Name = "lblRacName"
        Me.lblRacName.Size = New System.Drawing.Size(76, 13)
        Me.lblRacName.TabIndex = 9
        Me.lblRacName.Text = "Name of Race"
        '
        'txtRacName1
        '
        Me.txtRacName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRacName1.Location = New System.Drawing.Point(113, 76)
        Me.txtRacName1.Name = "txtRacName1"
        Me.txtRacName1.Size = New System.Drawing.Size(308, 20)
        Me.txtRacName1.TabIndex = 10
        '
        'lblDisc
        '
        Me.lblDisc.AutoSize = True
        Me.lblDisc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDisc.Location = New System.Drawing.Point(8, 25)
        Me.lblDisc.Name = "lblDisc"
        Me.lblDisc.Size = New System.Drawing.Size(62, 13)
        Me.lblDisc.TabIndex = 0
        Me.lblDisc.Text = "Discipline"
        '
        'frmRacInf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(684, 846)
        Me.Controls.Add(Me.lblTitel)
        Me.Controls.Add(Me.pnlRacInfo)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmRacInf"
        Me.Text = "Race Info"
        Me.pnlRacInfo.ResumeLayout(False)
        Me.grpWeather.ResumeLayout(False)
        Me.grpWeather.PerformLayout()
        Me.grpTimDat.ResumeLayout(False)
        Me.grpTimDat.PerformLayout()
        Me.grpJury.ResumeLayout(False)
        Me.grpJury.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitel As System.Windows.Forms.Label
    Friend WithEvents pnlRacInfo As System.Windows.Forms.Panel
    Friend WithEvents grpWeather As System.Windows.Forms.GroupBox
    Friend WithEvents txtTempFin As System.Windows.Forms.TextBox
    Friend WithEvents lblTempFin As System.Windows.Forms.Label
    Friend WithEvents txtTempSt As System.Windows.Forms.TextBox
    Friend WithEvents lblTempSt As System.Windows.Forms.Label
    Friend WithEvents txtSnow As System.Windows.Forms.TextBox
    Friend WithEvents lblSnow As System.Windows.Forms.Label
    Friend WithEvents txtWeather As System.Windows.Forms.TextBox
    Friend WithEvents lblWeather As System.Windows.Forms.Label
    Friend WithEvents grpTimDat As System.Windows.Forms.GroupBox
    Friend WithEvents lblData As System.Windows.Forms.Label
    Friend WithEvents txtData As System.Windows.Forms.TextBox
    Friend WithEvents lblTim As System.Windows.Forms.Label
    Friend WithEvents cboTim As System.Windows.Forms.ComboBox
    Friend WithEvents lblCTMail As System.Windows.Forms.Label
    Friend WithEvents grpJury As System.Windows.Forms.GroupBox
    Friend WithEvents txtCRNat As System.Windows.Forms.TextBox
    Friend WithEvents txtARNat As System.Windows.Forms.TextBox
    Friend WithEvents txtRENat As System.Windows.Forms.TextBox
    Friend WithEvents txtTDNat As System.Windows.Forms.TextBox
    Friend WithEvents txtTDNr As System.Windows.Forms.TextBox
    Friend WithEvents lblCR As System.Windows.Forms.Label
    Friend WithEvents lblAR As System.Windows.Forms.Label
    Friend WithEvents lblR As System.Windows.Forms.Label
    Friend WithEvents lblTD As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cboDisc As System.Windows.Forms.ComboBox
    Friend WithEvents btnChangeDisc As System.Windows.Forms.Button
    Friend WithEvents cboRacCat As System.Windows.Forms.ComboBox
    Friend WithEvents lblRacCat As System.Windows.Forms.Label
    Friend WithEvents txtCodexL As System.Windows.Forms.TextBox
    Friend WithEvents lblCodex As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents dtpDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblArea As System.Windows.Forms.Label
    Friend WithEvents txtPlace As System.Windows.Forms.TextBox
    Friend WithEvents lblPlace As System.Windows.Forms.Label
    Friend WithEvents txtRacName2 As System.Windows.Forms.TextBox
    Friend WithEvents lblRacName As System.Windows.Forms.Label
    Friend WithEvents txtRacName1 As System.Windows.Forms.TextBox
    Friend WithEvents lblDisc As System.Windows.Forms.Label
    Friend WithEvents txtArea As System.Windows.Forms.TextBox
    Friend WithEvents txtCR As System.Windows.Forms.TextBox
    Friend WithEvents txtAR As System.Windows.Forms.TextBox
    Friend WithEvents txtRE As System.Windows.Forms.TextBox
    Friend WithEvents txtTD As System.Windows.Forms.TextBox
    Friend WithEvents lblCT As System.Windows.Forms.Label
    Friend WithEvents txtCT As System.Windows.Forms.TextBox
    Friend WithEvents txtCTPhone As System.Windows.Forms.TextBox
    Friend WithEvents lblCTPhone As System.Windows.Forms.Label
    Friend WithEvents txtCTMail As System.Windows.Forms.TextBox
    Friend WithEvents txtCTNat As System.Windows.Forms.TextBox
    Friend WithEvents txtSR As System.Windows.Forms.TextBox
    Friend WithEvents txtSRNat As System.Windows.Forms.TextBox
    Friend WithEvents lblSR As System.Windows.Forms.Label
    Friend WithEvents txtFR As System.Windows.Forms.TextBox
    Friend WithEvents txtFRNat As System.Windows.Forms.TextBox
    Friend WithEvents lblFR As System.Windows.Forms.Label
    Friend WithEvents btnExtractRun1 As System.Windows.Forms.Button
    Friend WithEvents lblCA As System.Windows.Forms.Label
    Friend WithEvents txtCA As System.Windows.Forms.TextBox
    Friend WithEvents txtCANat As System.Windows.Forms.TextBox
    Friend WithEvents lblCodexM As System.Windows.Forms.Label
    Friend WithEvents lblCodexL As System.Windows.Forms.Label
    Friend WithEvents txtCodexM As System.Windows.Forms.TextBox
    Friend WithEvents txtCOmpetitionCode As System.Windows.Forms.TextBox
    Friend WithEvents lblCompetitionCode As System.Windows.Forms.Label
End Class
