''' <summary>
''' Asks for the number of ordered categories. The caller sets NUD_CatGrps.Maximum before
''' ShowDialog and reads NUD_CatGrps.Value only when the result is OK.
''' </summary>
Public Class DialogOrdinal

    Private Sub BTOrd_OK_Click(sender As Object, e As EventArgs) Handles BTOrd_OK.Click
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub BTOrd_Cancel_Click(sender As Object, e As EventArgs) Handles BTOrd_Cancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

End Class
