<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AboutForm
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
        Me.LBAbout_Name = New System.Windows.Forms.Label()
        Me.BTAbout_OK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'LBAbout_Name
        '
        Me.LBAbout_Name.Location = New System.Drawing.Point(12, 20)
        Me.LBAbout_Name.Name = "LBAbout_Name"
        Me.LBAbout_Name.Size = New System.Drawing.Size(360, 40)
        Me.LBAbout_Name.TabIndex = 0
        Me.LBAbout_Name.Text = "Sample Sizes for Clinical, Laboratory and Epidemiology Studies"
        Me.LBAbout_Name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BTAbout_OK
        '
        Me.BTAbout_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.BTAbout_OK.Location = New System.Drawing.Point(155, 75)
        Me.BTAbout_OK.Name = "BTAbout_OK"
        Me.BTAbout_OK.Size = New System.Drawing.Size(75, 23)
        Me.BTAbout_OK.TabIndex = 1
        Me.BTAbout_OK.Text = "OK"
        Me.BTAbout_OK.UseVisualStyleBackColor = True
        '
        'AboutForm
        '
        Me.AcceptButton = Me.BTAbout_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(384, 111)
        Me.Controls.Add(Me.BTAbout_OK)
        Me.Controls.Add(Me.LBAbout_Name)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AboutForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents LBAbout_Name As System.Windows.Forms.Label
    Friend WithEvents BTAbout_OK As System.Windows.Forms.Button
End Class
