''' <summary>
''' Paired designs (codes 81–84) and confidence-interval sample sizes (codes 91–98), Mdl_PairedCI,
''' tried from the main window's menu with the numbers of specs/paired-ci.md.
''' </summary>
Public Class PairedCITests

    ''' <summary>
    ''' Types the "|"-separated inputs into the calculator of the menu item and checks every row from
    ''' firstRow to the end, the rows the caller writes, against the "|"-separated results.
    ''' </summary>
    Private Shared Sub Check(item As String, inputs As String, firstRow As Integer, expected As String)
        Dim result As String() = Compute(item, inputs.Split("|"c))
        Assert.Equal(expected.Split("|"c), result.Skip(firstRow).ToArray())
    End Sub

    <Theory>
    <InlineData("PairedBinaryDataToolStripMenuItem", "0.05|0.8|0.3|2|Two-sided", 6, "234")>
    <InlineData("PairedBinaryDataUsingDiscordantToolStripMenuItem", "0.05|0.8|2|Two-sided", 5, "69")>
    <InlineData("PairedOrderedCategoricalDataToolStripMenuItem", "0.05|0.9|0.5|1.2|Two-sided", 6, "63")>
    <InlineData("PairedContinuousDataToolStripMenuItem", "0.05|0.8|5|10|Two-sided", 6, "34")>
    Public Sub PairedOutcomeMenusShowTheWorkedExamples(item As String, inputs As String, firstRow As Integer, expected As String)
        Check(item, inputs, firstRow, expected)
    End Sub

    <Theory>
    <InlineData("SingleProportionLargePopulationToolStripMenuItem", "0.95|0.1|0.3", 4, "323")>
    <InlineData("SingleProportionSmallSampleToolStripMenuItem", "0.95|0.1|0.05", 4, "83")>
    <InlineData("DifferenceInProportionsIndependentGroupsToolStripMenuItem", "0.95|0.2|0.3|0.5|1", 6, "177|177|354")>
    <InlineData("OddsRatioIndependentGroupsToolStripMenuItem", "0.95|0.5|0.3|0.5|1", 6, "71|71|142")>
    <InlineData("DifferenceInProportionsMatchedGroupsToolStripMenuItem", "0.95|0.2|0.3|0.5|0.5", 6, "89")>
    <InlineData("SingleMeanToolStripMenuItem", "0.95|0.5|1", 4, "64")>
    <InlineData("DifferenceBetweenTwoMeansIndependentGroupsToolStripMenuItem", "0.95|0.5|0.8|1", 5, "80|80|160")>
    <InlineData("DifferenceBetweenTwoMeansMatchedGroupsToolStripMenuItem", "0.95|0.6|1.5", 4, "99")>
    Public Sub ConfidenceIntervalMenusShowTheWorkedExamples(item As String, inputs As String, firstRow As Integer, expected As String)
        Check(item, inputs, firstRow, expected)
    End Sub

    ''' <summary>A one-sided test puts all of α in one tail, so zα and the number of pairs fall.</summary>
    <Theory>
    <InlineData("PairedBinaryDataToolStripMenuItem", "0.05|0.8|0.3|2|One-sided", 6, "184")>
    <InlineData("PairedBinaryDataUsingDiscordantToolStripMenuItem", "0.05|0.8|2|One-sided", 5, "54")>
    <InlineData("PairedContinuousDataToolStripMenuItem", "0.05|0.8|5|10|One-sided", 6, "27")>
    Public Sub OneSidedTestsNeedFewerPairs(item As String, inputs As String, firstRow As Integer, expected As String)
        Check(item, inputs, firstRow, expected)
    End Sub

    ''' <summary>
    ''' nT = φ·nS after nS is rounded up; with φ = 1.5 AdjustMandN first makes nS even, so the t
    ''' search of code 97 steps from 68 straight to its answer.
    ''' </summary>
    <Theory>
    <InlineData("DifferenceInProportionsIndependentGroupsToolStripMenuItem", "0.95|0.2|0.3|0.5|2", 6, "129|258|387")>
    <InlineData("OddsRatioIndependentGroupsToolStripMenuItem", "0.95|0.5|0.3|0.5|2", 6, "55|110|165")>
    <InlineData("DifferenceBetweenTwoMeansIndependentGroupsToolStripMenuItem", "0.95|0.5|0.8|1.5", 5, "68|102|170")>
    Public Sub AllocationRatioSplitsTheGroups(item As String, inputs As String, firstRow As Integer, expected As String)
        Check(item, inputs, firstRow, expected)
    End Sub

    ''' <summary>
    ''' The ends of the Student-t searches: a start held at n = 2 that climbs through ν = 1, 2 and 3
    ''' (the series' shortest terms); a start that already passes; and ν = 6148, far beyond where a
    ''' Gamma-function t distribution would overflow, where t has all but reached z.
    ''' </summary>
    <Theory>
    <InlineData("SingleMeanToolStripMenuItem", "0.95|0.9|0.3", 4, "5")>
    <InlineData("DifferenceBetweenTwoMeansIndependentGroupsToolStripMenuItem", "0.95|0.5|0.8|2", 5, "60|120|180")>
    <InlineData("SingleMeanToolStripMenuItem", "0.95|0.05|1", 4, "6149")>
    Public Sub StudentTSearchEnds(item As String, inputs As String, firstRow As Integer, expected As String)
        Check(item, inputs, firstRow, expected)
    End Sub

End Class
