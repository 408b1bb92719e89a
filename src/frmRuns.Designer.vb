<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmRuns
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.chkRun2 = New System.Windows.Forms.CheckBox()
        Me.chkRun3 = New System.Windows.Forms.CheckBox()
        Me.dgvRuns = New System.Windows.Forms.DataGridView()
        CType(Me.dgvRuns, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblTitel.Text = "Runs:"
        Me.lblTitel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkRun2
        '
        Me.chkRun2.AutoSize = True
        Me.chkRun2.Location = New System.Drawing.Point(8, 38)
        Me.chkRun2.Name = "chkRun2"
        Me.chkRun2.Size = New System.Drawing.Size(66, 17)
        Me.chkRun2.TabIndex = 2
        Me.chkRun2.Text = "2nd Run"
        Me.chkRun2.UseVisualStyleBackColor = True
        '
        'chkRun3
        '
        Me.chkRun3.AutoSize = True
        Me.chkRun3.Location = New System.Drawing.Point(100, 38)
        Me.chkRun3.Name = "chkRun3"
        Me.chkRun3.Size = New System.Drawing.Size(63, 17)
        Me.chkRun3.TabIndex = 3
        Me.chkRun3.Text = "3rd Run"
        Me.chkRun3.UseVisualStyleBackColor = True
        '
        'dgvRuns
        '
        Me.dgvRuns.AllowUserToAddRows = False
        Me.dgvRuns.AllowUserToDeleteRows = False
        Me.dgvRuns.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvRuns.Location = New System.Drawing.Point(0, 64)
        Me.dgvRuns.Name = "dgvRuns"
        Me.dgvRuns.Size = New System.Drawing.Size(484, 400)
        Me.dgvRuns.TabIndex = 4
        '
        'frmRuns
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(484, 464)
        Me.Controls.Add(Me.dgvRuns)
        Me.Controls.Add(Me.chkRun3)
        Me.Controls.Add(Me.chkRun2)
        Me.Controls.Add(Me.lblTitel)
        Me.Name = "frmRuns"
        Me.Text = "Runs"
        CType(Me.dgvRuns, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitel As Label
    Friend WithEvents chkRun2 As CheckBox
    Friend WithEvents chkRun3 As CheckBox
    Friend WithEvents dgvRuns As DataGridView
End Class
