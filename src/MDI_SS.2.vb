Partial Public Class MDI_SS
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every menu handler only forwards a fixed code to Show_P3Choices, and that number alone
    ''' decides which calculation opens, so each menu item's code must stay distinct.
    ''' </summary>
    Private Sub RateOutcomeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RateOutcomeToolStripMenuItem.Click
        Show_P3Choices(1242)
    End Sub

    Private Sub SurvivalOutcomeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SurvivalOutcomeToolStripMenuItem.Click
        Show_P3Choices(1251)
    End Sub

    Private Sub MatchedDesignToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MatchedDesignToolStripMenuItem.Click
        Show_P3Choices(126)
    End Sub

    Private Sub CrossoverDesignToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CrossoverDesignToolStripMenuItem.Click
        Show_P3Choices(127)
    End Sub

    Private Sub CrosssectionalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CrosssectionalToolStripMenuItem.Click
        Show_P3Choices(1310)
    End Sub

    Private Sub CrosssectionalContinuousToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CrosssectionalContinuousToolStripMenuItem.Click
        Show_P3Choices(1311)
    End Sub

    Private Sub CrosssectionalBinaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CrosssectionalBinaryToolStripMenuItem.Click
        Show_P3Choices(1312)
    End Sub

    Private Sub ClosedCohortToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClosedCohortToolStripMenuItem.Click
        Show_P3Choices(1320)
    End Sub

    Private Sub ClosedCohortContinuousToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClosedCohortContinuousToolStripMenuItem.Click
        Show_P3Choices(1321)
    End Sub

    Private Sub ClosedCohortBinaryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClosedCohortBinaryToolStripMenuItem.Click
        Show_P3Choices(1322)
    End Sub

    Private Sub UsingMeansToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UsingMeansToolStripMenuItem.Click
        Show_P3Choices(11111)
    End Sub

    Private Sub UsingDifferenceInMeansToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UsingDifferenceInMeansToolStripMenuItem.Click
        Show_P3Choices(11112)
    End Sub

    Private Sub NoninferiorityDifferenceOfMeansMatchedPairedGroupsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles NoninferiorityDifferenceOfMeansMatchedPairedGroupsToolStripMenuItem1.Click
        Show_P3Choices(1112)
    End Sub

    Private Sub NoninferiorityDifferenceOfProportionsIndependentGroupsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles NoninferiorityDifferenceOfProportionsIndependentGroupsToolStripMenuItem1.Click
        Show_P3Choices(1121)
    End Sub

    Private Sub NoninferiorityDifferenceOfProportionsMatchedPairedGroupsToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles NoninferiorityDifferenceOfProportionsMatchedPairedGroupsToolStripMenuItem1.Click
        Show_P3Choices(1122)
    End Sub

    Private Sub HazardRatioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles HazardRatioToolStripMenuItem.Click
        Show_P3Choices(1131)
    End Sub

    Private Sub DifferenceOfMeansIndependentGroupsUsingMeansToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DifferenceOfMeansIndependentGroupsUsingMeansToolStripMenuItem.Click
        Show_P3Choices(119111)
    End Sub

    Private Sub DifferenceOfMeansIndependentGroupsUsingDifferenceInMeansToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DifferenceOfMeansIndependentGroupsUsingDifferenceInMeansToolStripMenuItem.Click
        Show_P3Choices(119112)
    End Sub

    Private Sub DifferenceOfMeansMatchedPairedGroupsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DifferenceOfMeansMatchedPairedGroupsToolStripMenuItem.Click
        Show_P3Choices(11912)
    End Sub

    Private Sub DifferenceOfProportionsIndependentGroupsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DifferenceOfProportionsIndependentGroupsToolStripMenuItem.Click
        Show_P3Choices(11921)
    End Sub

    Private Sub DifferenceOfProportionsMatchedPairedGroupsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DifferenceOfProportionsMatchedPairedGroupsToolStripMenuItem.Click
        Show_P3Choices(11922)
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        ' ShowDialog makes the About box modal, so the main window ignores input until it is
        ' closed.
        Dim g As New AboutForm
        g.ShowDialog()
    End Sub

    ''' <summary>
    ''' The gamma variant skips the category-count dialog and passes one code regardless of how many
    ''' categories there are.
    ''' </summary>
    Private Sub ProportionalOddsUsingGammaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProportionalOddsUsingGammaToolStripMenuItem.Click
        Show_P3Choices(41)
    End Sub

    Private Sub ProportionalOddsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProportionalOddsToolStripMenuItem.Click
        Dim g As New DialogOrdinal
        g.Text = "Ordered Categorical Outcomes - Proportional Odds"
        ' Maximum must be set before ShowDialog so the spinner limits the proportional-odds count
        ' to 7 categories.
        g.NUD_CatGrps.Maximum = 7
        Dim res As DialogResult = g.ShowDialog()
        If res = DialogResult.OK Then
            ' Convert.ToInt32 rounds the spinner's Decimal value to the nearest whole number
            ' before it is matched against the counts below.
            Dim NumCats As Integer = Convert.ToInt32(g.NUD_CatGrps.Value)
            ' Only counts of 3 to 7 open a calculation; any other value, and a cancelled dialog,
            ' leave the window unchanged.
            If NumCats = 3 Then Show_P3Choices(423)
            If NumCats = 4 Then Show_P3Choices(424)
            If NumCats = 5 Then Show_P3Choices(425)
            If NumCats = 6 Then Show_P3Choices(426)
            If NumCats = 7 Then Show_P3Choices(427)
        End If
    End Sub

    Private Sub NonproportionalOddsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NonproportionalOddsToolStripMenuItem.Click
        Dim g As New DialogOrdinal
        g.Text = "Ordered Categorical Outcomes - Non-proportional Odds"
        ' The non-proportional-odds dialog caps the count lower, at 5, and the cap is set before
        ' the dialog is shown.
        g.NUD_CatGrps.Maximum = 5
        Dim res As DialogResult = g.ShowDialog()
        If res = DialogResult.OK Then
            Dim NumCats As Integer = Convert.ToInt32(g.NUD_CatGrps.Value)
            ' Each count maps to its own code, so adding a category count means adding both a
            ' branch here and a raised Maximum above.
            If NumCats = 3 Then Show_P3Choices(433)
            If NumCats = 4 Then Show_P3Choices(434)
            If NumCats = 5 Then Show_P3Choices(435)
            If NumCats = 6 Then Show_P3Choices(436)
        End If
    End Sub

    Private Sub SteppedWedgeDesignsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SteppedWedgeDesignsToolStripMenuItem.Click
    End Sub

End Class
