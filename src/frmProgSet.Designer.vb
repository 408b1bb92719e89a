<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmProgSet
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
        Me.pgdSettings = New System.Windows.Forms.PropertyGrid()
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
        Me.lblTitel.Text = "Program settings:"
        Me.lblTitel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pgdSettings
        '
        Me.pgdSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pgdSettings.Location = New System.Drawing.Point(0, 30)
        Me.pgdSettings.Name = "pgdSettings"
        Me.pgdSettings.PropertySort = System.Windows.Forms.PropertySort.Alphabetical
        Me.pgdSettings.Size = New System.Drawing.Size(484, 434)
        Me.pgdSettings.TabIndex = 2
        '
        'frmProgSet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(484, 464)
        Me.Controls.Add(Me.pgdSettings)
        Me.Controls.Add(Me.lblTitel)
        Me.Name = "frmProgSet"
        Me.Text = "Program settings"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblTitel As Label
    Friend WithEvents pgdSettings As PropertyGrid
End Class
