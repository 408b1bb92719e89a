<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmEntryList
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
        Me.components = New System.ComponentModel.Container()
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.btnEntryList = New System.Windows.Forms.Button()
        Me.chkDesign = New System.Windows.Forms.CheckBox()
        Me.LabelEngine = New combit.ListLabel22.ListLabel(Me.components)
        Me.llpcPrintEntryList = New combit.ListLabel22.ListLabelPreviewControl(Me.components)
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
        Me.lblTitel.Text = "Entry List:"
        Me.lblTitel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnEntryList
        '
        Me.btnEntryList.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEntryList.ForeColor = System.Drawing.Color.Navy
        Me.btnEntryList.Location = New System.Drawing.Point(4, 36)
        Me.btnEntryList.Name = "btnEntryList"
        Me.btnEntryList.Size = New System.Drawing.Size(140, 25)
        Me.btnEntryList.TabIndex = 2
        Me.btnEntryList.Text = "Entry List"
        Me.btnEntryList.UseVisualStyleBackColor = True
        '
        'chkDesign
        '
        Me.chkDesign.AutoSize = True
        Me.chkDesign.Location = New System.Drawing.Point(4, 67)
        Me.chkDesign.Name = "chkDesign"
        Me.chkDesign.Size = New System.Drawing.Size(59, 17)
        Me.chkDesign.TabIndex = 3
        Me.chkDesign.Text = "Design"
        Me.chkDesign.UseVisualStyleBackColor = True
        '
        'llpcPrintEntryList
        '
        Me.llpcPrintEntryList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.llpcPrintEntryList.BackColor = System.Drawing.Color.White
        Me.llpcPrintEntryList.Location = New System.Drawing.Point(150, 36)
        Me.llpcPrintEntryList.Name = "llpcPrintEntryList"
        Me.llpcPrintEntryList.Size = New System.Drawing.Size(334, 427)
        Me.llpcPrintEntryList.TabIndex = 4
        '
        'frmEntryList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(484, 464)
        Me.Controls.Add(Me.llpcPrintEntryList)
        Me.Controls.Add(Me.chkDesign)
        Me.Controls.Add(Me.btnEntryList)
        Me.Controls.Add(Me.lblTitel)
        Me.Name = "frmEntryList"
        Me.Text = "Entry List"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitel As Label
    Friend WithEvents btnEntryList As Button
    Friend WithEvents chkDesign As CheckBox
    Friend WithEvents LabelEngine As combit.ListLabel22.ListLabel
    Friend WithEvents llpcPrintEntryList As combit.ListLabel22.ListLabelPreviewControl
End Class
