<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DialogOrdinal
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.LBOrd_CatGrps = New System.Windows.Forms.Label()
        Me.NUD_CatGrps = New System.Windows.Forms.NumericUpDown()
        Me.BTOrd_OK = New System.Windows.Forms.Button()
        Me.BTOrd_Cancel = New System.Windows.Forms.Button()
        CType(Me.NUD_CatGrps, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LBOrd_CatGrps
        '
        Me.LBOrd_CatGrps.AutoSize = True
        Me.LBOrd_CatGrps.Location = New System.Drawing.Point(12, 22)
        Me.LBOrd_CatGrps.Name = "LBOrd_CatGrps"
        Me.LBOrd_CatGrps.Size = New System.Drawing.Size(150, 13)
        Me.LBOrd_CatGrps.TabIndex = 0
        Me.LBOrd_CatGrps.Text = "Number of ordered categories"
        '
        'NUD_CatGrps
        '
        Me.NUD_CatGrps.Location = New System.Drawing.Point(190, 20)
        Me.NUD_CatGrps.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.NUD_CatGrps.Name = "NUD_CatGrps"
        Me.NUD_CatGrps.Size = New System.Drawing.Size(60, 20)
        Me.NUD_CatGrps.TabIndex = 1
        Me.NUD_CatGrps.Value = New Decimal(New Integer() {3, 0, 0, 0})
        '
        'BTOrd_OK
        '
        Me.BTOrd_OK.Location = New System.Drawing.Point(94, 60)
        Me.BTOrd_OK.Name = "BTOrd_OK"
        Me.BTOrd_OK.Size = New System.Drawing.Size(75, 23)
        Me.BTOrd_OK.TabIndex = 2
        Me.BTOrd_OK.Text = "OK"
        Me.BTOrd_OK.UseVisualStyleBackColor = True
        '
        'BTOrd_Cancel
        '
        Me.BTOrd_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.BTOrd_Cancel.Location = New System.Drawing.Point(175, 60)
        Me.BTOrd_Cancel.Name = "BTOrd_Cancel"
        Me.BTOrd_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.BTOrd_Cancel.TabIndex = 3
        Me.BTOrd_Cancel.Text = "Cancel"
        Me.BTOrd_Cancel.UseVisualStyleBackColor = True
        '
        'DialogOrdinal
        '
        Me.AcceptButton = Me.BTOrd_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.BTOrd_Cancel
        Me.ClientSize = New System.Drawing.Size(264, 96)
        Me.Controls.Add(Me.BTOrd_Cancel)
        Me.Controls.Add(Me.BTOrd_OK)
        Me.Controls.Add(Me.NUD_CatGrps)
        Me.Controls.Add(Me.LBOrd_CatGrps)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DialogOrdinal"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "DialogOrdinal"
        CType(Me.NUD_CatGrps, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LBOrd_CatGrps As System.Windows.Forms.Label
    Friend WithEvents NUD_CatGrps As System.Windows.Forms.NumericUpDown
    Friend WithEvents BTOrd_OK As System.Windows.Forms.Button
    Friend WithEvents BTOrd_Cancel As System.Windows.Forms.Button
End Class
