''' <summary>Menu 7, survival time outcomes: codes 71, 72, 731, 732, 741 and 742, through the main window's menu.</summary>
Public Class SurvivalTests

    ''' <summary>Types the space-separated inputs into the calculator the menu item opens; returns the four result rows E, nS, nT, N.</summary>
    Private Shared Function Results(item As String, inputs As String) As String
        Dim rows As String() = Compute(item, inputs.Split(" "c))
        Return String.Join(" ", rows.Skip(rows.Length - 4))
    End Function

    <Theory>
    <InlineData("ExponentialSurvivalUsingProportionsToolStripMenuItem", "0.05 0.8 0.5 0.65 1 Two-sided", "145 170 170 340")>
    <InlineData("ExponentialSurvivalUsingHRToolStripMenuItem", "0.05 0.8 0.5 0.6 1 Two-sided", "126 150 150 300")>
    <InlineData("KnownCensoredProportionsToolStripMenuItem", "0.05 0.8 0.7 0.4 0.3 0.2 0.2 1 Two-sided", "247 441 441 882")>
    <InlineData("UnknownCensoredProportionsToolStripMenuItem", "0.05 0.8 0.7 0.35 5 3 4 1 Two-sided", "247 329 329 658")>
    <InlineData("OneCompetingRiskToolStripMenuItem", "0.05 0.8 0.7 0.4 0.3 0.2 0.2 5 3 4 1 Two-sided", "247 335 335 670")>
    <InlineData("TwoCompetingRisksToolStripMenuItem", "0.05 0.8 0.7 0.4 0.3 0.15 0.15 0.1 0.1 5 3 4 1 Two-sided", "247 336 336 672")>
    Public Sub MenuItemShowsTheWorkedExample(item As String, inputs As String, expected As String)
        Assert.Equal(expected, Results(item, inputs))
    End Sub

    <Fact>
    Public Sub OneSidedNeedsFewerEventsThanTwoSided()
        Assert.Equal("114 134 134 268", Results("ExponentialSurvivalUsingProportionsToolStripMenuItem", "0.05 0.8 0.5 0.65 1 One-sided"))
    End Sub

    ''' <summary>
    ''' φ = 2 puts twice as many patients in the test group. Freedman's events keep when the groups are
    ''' swapped (πS and πT exchanged, φ = 1/2), and so do the group sizes, exchanged.
    ''' </summary>
    <Theory>
    <InlineData("ExponentialSurvivalUsingProportionsToolStripMenuItem", "0.05 0.8 0.5 0.65 2 Two-sided", "138 115 230 345")>
    <InlineData("ExponentialSurvivalUsingProportionsToolStripMenuItem", "0.05 0.8 0.65 0.5 0.5 Two-sided", "138 230 115 345")>
    <InlineData("KnownCensoredProportionsToolStripMenuItem", "0.05 0.8 0.7 0.4 0.3 0.2 0.2 2 Two-sided", "278 348 695 1043")>
    <InlineData("TwoCompetingRisksToolStripMenuItem", "0.05 0.8 0.7 0.4 0.3 0.15 0.15 0.1 0.1 5 3 4 2 Two-sided", "278 265 529 794")>
    Public Sub AllocationRatioSplitsTheGroups(item As String, inputs As String, expected As String)
        Assert.Equal(expected, Results(item, inputs))
    End Sub

    ''' <summary>
    ''' The events rest on the hazard ratio alone; more censoring or longer follow-up changes only the
    ''' probability of an observed main event, and so only the patients.
    ''' </summary>
    <Theory>
    <InlineData("KnownCensoredProportionsToolStripMenuItem", "0.05 0.8 0.7 0.4 0.3 0.4 0.4 1 Two-sided", "247 588 588 1176")>
    <InlineData("UnknownCensoredProportionsToolStripMenuItem", "0.05 0.8 0.7 0.35 5 3 8 1 Two-sided", "247 222 222 444")>
    <InlineData("OneCompetingRiskToolStripMenuItem", "0.05 0.8 0.7 0.4 0.3 0.2 0.2 5 3 8 1 Two-sided", "247 251 251 502")>
    Public Sub ObservedEventProbabilityMovesPatientsNotEvents(item As String, inputs As String, expected As String)
        Assert.Equal(expected, Results(item, inputs))
    End Sub

End Class
