<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Table_SS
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.RTBp3_Label = New System.Windows.Forms.Label()
        Me.Tp3_ed = New System.Windows.Forms.TextBox()
        Me.RTBp3_Guide = New System.Windows.Forms.RichTextBox()
        Me.CBp3_edit = New System.Windows.Forms.ComboBox()
        Me.CBp3_SA = New System.Windows.Forms.ComboBox()
        Me.DGOption = New System.Windows.Forms.DataGridView()
        Me.Parameters = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BTp3_Print = New System.Windows.Forms.Button()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.DGOption, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RTBp3_Label
        '
        Me.RTBp3_Label.AutoSize = True
        Me.RTBp3_Label.Location = New System.Drawing.Point(455, 291)
        Me.RTBp3_Label.Name = "RTBp3_Label"
        Me.RTBp3_Label.Size = New System.Drawing.Size(73, 13)
        Me.RTBp3_Label.TabIndex = 1
        Me.RTBp3_Label.Text = "RTBp3_Label"
        Me.RTBp3_Label.Visible = False
        '
        'Tp3_ed
        '
        Me.Tp3_ed.Location = New System.Drawing.Point(312, 283)
        Me.Tp3_ed.Name = "Tp3_ed"
        Me.Tp3_ed.Size = New System.Drawing.Size(121, 20)
        Me.Tp3_ed.TabIndex = 2
        Me.Tp3_ed.Text = "Tp3_ed"
        Me.Tp3_ed.Visible = False
        '
        'RTBp3_Guide
        '
        Me.RTBp3_Guide.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RTBp3_Guide.Location = New System.Drawing.Point(12, 427)
        Me.RTBp3_Guide.Name = "RTBp3_Guide"
        Me.RTBp3_Guide.Size = New System.Drawing.Size(960, 123)
        Me.RTBp3_Guide.TabIndex = 3
        Me.RTBp3_Guide.Text = "RTBp3_Guide"
        '
        'CBp3_edit
        '
        Me.CBp3_edit.FormattingEnabled = True
        Me.CBp3_edit.Location = New System.Drawing.Point(553, 283)
        Me.CBp3_edit.Name = "CBp3_edit"
        Me.CBp3_edit.Size = New System.Drawing.Size(121, 21)
        Me.CBp3_edit.TabIndex = 4
        Me.CBp3_edit.Text = "CBp3_edit"
        Me.CBp3_edit.Visible = False
        '
        'CBp3_SA
        '
        Me.CBp3_SA.FormattingEnabled = True
        Me.CBp3_SA.Location = New System.Drawing.Point(689, 283)
        Me.CBp3_SA.Name = "CBp3_SA"
        Me.CBp3_SA.Size = New System.Drawing.Size(121, 21)
        Me.CBp3_SA.TabIndex = 5
        Me.CBp3_SA.Text = "CBp3_SA"
        Me.CBp3_SA.Visible = False
        '
        'DGOption
        '
        Me.DGOption.AllowUserToAddRows = False
        Me.DGOption.AllowUserToDeleteRows = False
        Me.DGOption.AllowUserToResizeColumns = False
        Me.DGOption.AllowUserToResizeRows = False
        Me.DGOption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DGOption.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGOption.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Parameters})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DGOption.DefaultCellStyle = DataGridViewCellStyle1
        Me.DGOption.Location = New System.Drawing.Point(12, 12)
        Me.DGOption.Name = "DGOption"
        Me.DGOption.RowHeadersVisible = False
        Me.DGOption.Size = New System.Drawing.Size(960, 388)
        Me.DGOption.TabIndex = 6
        '
        'Parameters
        '
        Me.Parameters.HeaderText = "Parameters"
        Me.Parameters.Name = "Parameters"
        Me.Parameters.ReadOnly = True
        Me.Parameters.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Parameters.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'BTp3_Print
        '
        Me.BTp3_Print.Location = New System.Drawing.Point(411, 520)
        Me.BTp3_Print.Name = "BTp3_Print"
        Me.BTp3_Print.Size = New System.Drawing.Size(75, 23)
        Me.BTp3_Print.TabIndex = 7
        Me.BTp3_Print.Text = "Print"
        Me.BTp3_Print.UseVisualStyleBackColor = True
        Me.BTp3_Print.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(112, 408)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(236, 15)
        Me.LinkLabel1.TabIndex = 10
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "https://samplesize-author-pages.example"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 408)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(500, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Visit our webpage at                                                                               for R software codes and updates"
        '
        'Table_SS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(984, 562)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.BTp3_Print)
        Me.Controls.Add(Me.CBp3_SA)
        Me.Controls.Add(Me.CBp3_edit)
        Me.Controls.Add(Me.RTBp3_Guide)
        Me.Controls.Add(Me.Tp3_ed)
        Me.Controls.Add(Me.RTBp3_Label)
        Me.Controls.Add(Me.DGOption)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "Table_SS"
        Me.Text = "Table_SS"
        CType(Me.DGOption, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RTBp3_Label As System.Windows.Forms.Label
    Friend WithEvents Tp3_ed As System.Windows.Forms.TextBox
    Friend WithEvents RTBp3_Guide As System.Windows.Forms.RichTextBox
    Friend WithEvents CBp3_edit As System.Windows.Forms.ComboBox
    Friend WithEvents CBp3_SA As System.Windows.Forms.ComboBox
    Friend WithEvents DGOption As DataGridView
    Friend WithEvents BTp3_Print As Button
    Friend WithEvents Parameters As DataGridViewTextBoxColumn
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents Label1 As Label
End Class
