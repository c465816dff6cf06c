''' <summary>
''' Correlation, observer agreement, reference intervals, sensitivity and ROC (Mdl_Agreement), run
''' through the main window's menu with the worked examples of the spec.
''' </summary>
Public Class AgreementTests

    ''' <summary>Types the space-separated inputs into the menu item's calculator and checks its last result rows.</summary>
    Private Shared Sub Check(item As String, inputs As String, expected As String)
        Dim result As String() = Compute(item, inputs.Split(" "c))
        Dim want As String() = expected.Split(" "c)
        Assert.Equal(want, result.Skip(result.Length - want.Length).ToArray())
    End Sub

    <Theory>
    <InlineData("PearsonToolStripMenuItem", "0.05 0.80 0.30 Two-sided", "85")>
    <InlineData("PearsonUsingConfidenceIntervalToolStripMenuItem", "0.95 0.20 0.50", "219")>
    <InlineData("SpearmanUsingConfidenceIntervaToolStripMenuItem", "0.95 0.20 0.50", "246")>
    <InlineData("IntraclassCorrelationCoefficientConfidenceIntervalApproachToolStripMenuItem", "0.95 0.20 0.80 3", "36")>
    <InlineData("IntraclassCorrelationCoefficientHypothesisTestingApproachToolStripMenuItem", "0.05 0.80 0.60 0.80 3 One-sided", "27")>
    Public Sub CorrelationMenusGiveTheWorkedExamples(item As String, inputs As String, expected As String)
        Check(item, inputs, expected)
    End Sub

    <Theory>
    <InlineData("AgreementOrReproducabilityToolStripMenuItem", "0.95 0.10 0.20", "246")>
    <InlineData("SingleObserverErrorToolStripMenuItem", "0.95 0.10 0.10", "89")>
    <InlineData("AgreementAndReproducabilityToolStripMenuItem", "0.95 0.10 0.10 0.10 0.30", "294 197 45")>
    <InlineData("InterobserverAgreementCohenKappaToolStripMenuItem", "0.95 0.20 0.30 0.60", "296")>
    Public Sub ObserverAgreementMenusGiveTheWorkedExamples(item As String, inputs As String, expected As String)
        Check(item, inputs, expected)
    End Sub

    <Theory>
    <InlineData("NormalToolStripMenuItem", "0.95 0.90 0.10", "206")>
    <InlineData("NonnormalToolStripMenuItem", "0.95 0.90 0.10", "503")>
    Public Sub ReferenceIntervalMenusGiveTheWorkedExamples(item As String, inputs As String, expected As String)
        Check(item, inputs, expected)
    End Sub

    <Theory>
    <InlineData("OneSampleToolStripMenuItem", "0.05 0.80 0.70 0.80 0.20 One-sided", "633")>
    <InlineData("TwoSampleDesignToolStripMenuItem", "0.05 0.80 0.70 0.80 0.20 1 Two-sided", "2932")>
    <InlineData("TwoSampleDesignPairedToolStripMenuItem", "0.05 0.80 0.70 0.80 0.20 Two-sided", "1480")>
    <InlineData("ReceiverOperatingCurvesToolStripMenuItem", "0.95 0.10 0.20 0.80 1", "184")>
    Public Sub SensitivityAndRocMenusGiveTheWorkedExamples(item As String, inputs As String, expected As String)
        Check(item, inputs, expected)
    End Sub

    ''' <summary>
    ''' The other side than the worked example: the caller's nSided of 1 for 191 and 2123, of 2 for
    ''' 2022, and for 2121 the caller's halving of α on "Two-sided".
    ''' </summary>
    <Theory>
    <InlineData("PearsonToolStripMenuItem", "0.05 0.80 0.30 One-sided", "68")>
    <InlineData("IntraclassCorrelationCoefficientHypothesisTestingApproachToolStripMenuItem", "0.05 0.80 0.60 0.80 3 Two-sided", "33")>
    <InlineData("TwoSampleDesignPairedToolStripMenuItem", "0.05 0.80 0.70 0.80 0.20 One-sided", "1165")>
    <InlineData("OneSampleToolStripMenuItem", "0.05 0.80 0.70 0.80 0.20 Two-sided", "792")>
    Public Sub OneSidedAndTwoSidedDiffer(item As String, inputs As String, expected As String)
        Check(item, inputs, expected)
    End Sub

    ''' <summary>A ratio other than 1 splits the groups unevenly: 1079 + 2158 for 2122, 84 + 168 for 213.</summary>
    <Theory>
    <InlineData("TwoSampleDesignToolStripMenuItem", "0.05 0.80 0.70 0.80 0.20 2 Two-sided", "3237")>
    <InlineData("ReceiverOperatingCurvesToolStripMenuItem", "0.95 0.10 0.20 0.80 2", "252")>
    Public Sub RatioOtherThanOneSplitsTheGroups(item As String, inputs As String, expected As String)
        Check(item, inputs, expected)
    End Sub

    ''' <summary>When repeats are efficient the fewest readings lie inside nξ … Neq, not at nξ (nξ = 117).</summary>
    <Fact>
    Public Sub AgreeReprodFindsAnInteriorOptimum()
        Check("AgreementAndReproducabilityToolStripMenuItem", "0.95 0.10 0.20 0.10 0.40", "220 163 161")
    End Sub

    ''' <summary>
    ''' The ends of Li and Fine's two searches: lfN is the first crossing of the conditional power and
    ''' NT the first N whose unconditional power reaches it. SePlan below SeKnown tests the lower tail.
    ''' </summary>
    <Theory>
    <InlineData(0.7F, 0.8F, 119, 633, 0.80004)>
    <InlineData(0.8F, 0.7F, 116, 616, 0.80024)>
    Public Sub LiFineSearchesEndAtTheFirstCrossing(seKnown As Single, sePlan As Single, lfN As Integer, nt As Integer, lfPower As Double)
        Dim gotNT, gotN As Long, gotPower As Double
        LiFine_1sample_Mtd0(0.05F, 0.8F, seKnown, sePlan, 0.2F, gotNT, gotPower, gotN)
        Assert.Equal({CLng(lfN), nt}, {gotN, gotNT})
        Assert.Equal(lfPower, gotPower, 5)
    End Sub

End Class
