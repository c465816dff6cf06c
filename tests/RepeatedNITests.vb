''' <summary>
''' Repeated measures (codes 101-103), non-inferiority (111xx, 1112, 112x, 1131) and equivalence (119xx):
''' each menu item with the worked example of specs/repeated-ni.md typed in, and the rules the results rest on.
''' </summary>
Public Class RepeatedNITests

    ''' <summary>Types the "|"-separated inputs into the calculator the menu item opens and returns the
    ''' result rows, which follow the blank row after the inputs.</summary>
    Private Shared Function Results(item As String, inputs As String) As String()
        Dim typed() As String = inputs.Split("|"c)
        Return Compute(item, typed).Skip(typed.Length + 1).ToArray()
    End Function

    <Theory>
    <InlineData("PreAndPostInterventionMeansToolStripMenuItem", "0.05|0.9|5|10|1|3|0.6|1|Two-sided", "32|32|64")>
    <InlineData("PostinterventionSlopesToolStripMenuItem", "0.05|0.9|0.5|4|0.5|5|1|Two-sided", "135|135|270")>
    <InlineData("SelectedPostinterventionAssessmentsToolStripMenuItem", "0.05|0.8|5|10|0.6|1|Two-sided", "38|38|76")>
    Public Sub RepeatedMeasuresShowTheWorkedExamples(item As String, inputs As String, expected As String)
        Assert.Equal(expected.Split("|"c), Results(item, inputs))
    End Sub

    <Theory>
    <InlineData("UsingMeansToolStripMenuItem", "0.05|0.2|20|19|6|3|1", "112|112|224")>
    <InlineData("UsingDifferenceInMeansToolStripMenuItem", "0.05|0.2|0.2|0.5|2", "104|208|312")>
    <InlineData("NoninferiorityDifferenceOfMeansMatchedPairedGroupsToolStripMenuItem1", "0.05|0.2|0.1|0.4", "69")>
    <InlineData("NoninferiorityDifferenceOfProportionsIndependentGroupsToolStripMenuItem1", "0.025|0.2|0.8|0.8|0.1|1", "252|252|504")>
    <InlineData("NoninferiorityDifferenceOfProportionsMatchedPairedGroupsToolStripMenuItem1", "0.05|0.2|0.8|0.8|0.7|0.1", "124")>
    <InlineData("HazardRatioToolStripMenuItem", "0.05|0.2|1.3|0.9|0.2|2|3|0.05|1", "189|189|378")>
    Public Sub NonInferiorityShowsTheWorkedExamples(item As String, inputs As String, expected As String)
        Assert.Equal(expected.Split("|"c), Results(item, inputs))
    End Sub

    ''' <summary>The caller halves the two-sided errors and calls the non-inferiority routine.</summary>
    <Theory>
    <InlineData("DifferenceOfMeansIndependentGroupsUsingMeansToolStripMenuItem", "0.05|0.2|20|19|6|3|1", "190|190|380")>
    <InlineData("DifferenceOfMeansIndependentGroupsUsingDifferenceInMeansToolStripMenuItem", "0.05|0.2|0|0.5|1", "85|85|170")>
    <InlineData("DifferenceOfMeansMatchedPairedGroupsToolStripMenuItem", "0.05|0.2|0|0.4", "66")>
    <InlineData("DifferenceOfProportionsIndependentGroupsToolStripMenuItem", "0.05|0.2|0.8|0.8|0.1|1", "337|337|674")>
    <InlineData("DifferenceOfProportionsMatchedPairedGroupsToolStripMenuItem", "0.05|0.2|0.8|0.8|0.7|0.1", "211")>
    Public Sub EquivalenceShowsTheWorkedExamples(item As String, inputs As String, expected As String)
        Assert.Equal(expected.Split("|"c), Results(item, inputs))
    End Sub

    ''' <summary>One-sided alpha; phi = 2 with AdjustMandN (nT = 2 nS) and with ComputeMN (each group
    ''' rounded up, N above the ceiling of N*); phi = 1.5; phi dividing only the test-group variance.</summary>
    <Theory>
    <InlineData("PreAndPostInterventionMeansToolStripMenuItem", "0.05|0.9|5|10|1|3|0.6|2|One-sided", "20|40|60")>
    <InlineData("SelectedPostinterventionAssessmentsToolStripMenuItem", "0.05|0.8|5|10|0.6|1.5|Two-sided", "32|48|80")>
    <InlineData("NoninferiorityDifferenceOfProportionsIndependentGroupsToolStripMenuItem1", "0.025|0.2|0.8|0.75|0.15|2", "200|400|600")>
    <InlineData("HazardRatioToolStripMenuItem", "0.05|0.2|1.3|0.9|0.2|2|3|0.05|2", "144|287|431")>
    Public Sub SidednessAndAllocationRatioSplitTheGroups(item As String, inputs As String, expected As String)
        Assert.Equal(expected.Split("|"c), Results(item, inputs))
    End Sub

    ''' <summary>Inputs the grid refuses (0 for a "Number" or "duration" row) but the formulas define:
    ''' no baseline (v = 0) gives the POST-only multiplier (1 + (w-1) rho)/w, and no entry period
    ''' (a = 0) gives P = lambda/(lambda + xi) (1 - exp(-(lambda + xi) f)).</summary>
    <Fact>
    Public Sub ZeroBaselinesAndZeroEntryPeriodTakeTheirOwnFormula()
        Dim n1, n2, nt As Long
        Prepost_Means(0.05F, 0.1F, 5, 10, 0, 3, 0.6F, 1, 2, n1, n2, nt)
        Assert.Equal({62L, 62L, 124L}, {n1, n2, nt})
        ' E = 182.887, P(lambdaS) = 0.422107, P(lambdaT) = 0.390071, N* = 450.362.
        NI_HR(0.05F, 0.2F, 1.3F, 0.9F, 0.2F, 0, 3, 0.05F, 1, n1, n2, nt)
        Assert.Equal({226L, 226L, 452L}, {n1, n2, nt})
    End Sub

End Class
