''' <summary>
''' Help > About: shows the program's name, the main window's title, and closes on OK.
''' </summary>
Public Class AboutForm

    Private Sub BTAbout_OK_Click(sender As Object, e As EventArgs) Handles BTAbout_OK.Click
        Me.Close()
    End Sub

End Class
