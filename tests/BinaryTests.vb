''' <summary>
''' Binary and ordered categorical outcomes (codes 31, 311, 33, 41, 423–427, 433–435), run through the
''' main window's menu with the worked examples and checks of specs/binary-ordinal.md.
''' </summary>
Public Class BinaryTests

    ''' <summary>
    ''' Clicks the menu item, answers the category-count dialog with cats when cats > 0, types the
    ''' space-separated inputs and returns the rows below them joined by spaces, "_" for an empty row.
    ''' </summary>
    Private Shared Function Results(item As String, cats As Integer, inputs As String) As String
        If cats > 0 Then
            WhenShown(Of DialogOrdinal)(Sub(d)
                                            d.NUD_CatGrps.Value = cats
                                            d.BTOrd_OK.PerformClick()
                                        End Sub)
        End If
        Dim typed() As String = inputs.Split(" "c)
        Return String.Join(" ", Compute(item, typed).Skip(typed.Length).Select(Function(s) If(String.IsNullOrEmpty(s), "_", s)))
    End Function

    <Theory>
    <InlineData("ComparisonOfTwoProportionsToolStripMenuItem", "0.05 0.8 0.3 0.45 2 Two-sided", "_ _ 123 246 369 _ _ 133 266 399")>
    <InlineData("ComparisonOfTwoProportionsUsingOddsRatioToolStripMenuItem", "0.05 0.9 0.2 2.5 1 Two-sided", "_ _ 126 126 252 _ _ 137 137 274")>
    <InlineData("ComparisonOfTwoProportionsWhenOneProportionIsKnownToolStripMenuItem", "0.05 0.8 0.3 0.45 Two-sided", "_ 78")>
    Public Sub BinaryOutcomeShowsTheWorkedExample(item As String, inputs As String, expected As String)
        Assert.Equal(expected, Results(item, 0, inputs))
    End Sub

    <Theory>
    <InlineData("ProportionalOddsUsingGammaToolStripMenuItem", 0, "0.05 0.8 2 0.85 1 Two-sided", "_ 116 116 232")>
    <InlineData("ProportionalOddsToolStripMenuItem", 3, "0.05 0.8 2 0.2 0.5 0.3 1 Two-sided", "_ 116 116 232")>
    <InlineData("ProportionalOddsToolStripMenuItem", 4, "0.05 0.8 2 0.1 0.3 0.4 0.2 1 Two-sided", "_ 109 109 218")>
    <InlineData("ProportionalOddsToolStripMenuItem", 5, "0.05 0.8 2 0.1 0.2 0.3 0.25 0.15 1 Two-sided", "_ 104 104 208")>
    <InlineData("ProportionalOddsToolStripMenuItem", 6, "0.05 0.8 2 0.05 0.1 0.2 0.3 0.2 0.15 1 Two-sided", "_ 103 103 206")>
    <InlineData("ProportionalOddsToolStripMenuItem", 7, "0.05 0.8 2 0.05 0.1 0.15 0.3 0.2 0.1 0.1 1 Two-sided", "_ 103 103 206")>
    <InlineData("NonproportionalOddsToolStripMenuItem", 3, "0.05 0.8 0.2 0.5 0.3 0.35 0.45 0.2 1 Two-sided", "_ 131 131 262")>
    <InlineData("NonproportionalOddsToolStripMenuItem", 4, "0.05 0.8 0.1 0.3 0.4 0.2 0.2 0.35 0.3 0.15 1 Two-sided", "_ 157 157 314")>
    <InlineData("NonproportionalOddsToolStripMenuItem", 5, "0.05 0.8 0.1 0.2 0.3 0.25 0.15 0.2 0.25 0.25 0.2 0.1 1 Two-sided", "_ 154 154 308")>
    Public Sub OrderedCategoricalOutcomeShowsTheWorkedExample(item As String, cats As Integer, inputs As String, expected As String)
        Assert.Equal(expected, Results(item, cats, inputs))
    End Sub

    ''' <summary>One-sided takes zα = Z(1 - α): 163 per group two-sided becomes 128, and N = 78 becomes 62.</summary>
    <Theory>
    <InlineData("ComparisonOfTwoProportionsToolStripMenuItem", "0.05 0.8 0.3 0.45 1 One-sided", "_ _ 128 128 256 _ _ 141 141 282")>
    <InlineData("ComparisonOfTwoProportionsWhenOneProportionIsKnownToolStripMenuItem", "0.05 0.8 0.3 0.45 One-sided", "_ 62")>
    Public Sub OneSidedTestNeedsFewerSubjects(item As String, inputs As String, expected As String)
        Assert.Equal(expected, Results(item, 0, inputs))
    End Sub

    ''' <summary>
    ''' φ 1.5 rounds nS up and AdjustMandN raises the odd 115 of the corrected size to 116; φ 2 in the
    ''' Wilcoxon–Mann–Whitney formula weights the pooled distribution and ComputeMN splits N* = 295.38
    ''' into 99 and 198.
    ''' </summary>
    <Theory>
    <InlineData("ComparisonOfTwoProportionsUsingOddsRatioToolStripMenuItem", 0, "0.05 0.9 0.2 2.5 1.5 Two-sided", "_ _ 106 159 265 _ _ 116 174 290")>
    <InlineData("NonproportionalOddsToolStripMenuItem", 3, "0.05 0.8 0.2 0.5 0.3 0.35 0.45 0.2 2 Two-sided", "_ 99 198 297")>
    Public Sub AllocationRatioSplitsTheGroups(item As String, cats As Integer, inputs As String, expected As String)
        Assert.Equal(expected, Results(item, cats, inputs))
    End Sub

End Class
