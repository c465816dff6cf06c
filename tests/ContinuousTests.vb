''' <summary>
''' Continuous outcomes, Poisson rates and post-marketing surveillance (codes 51-55, 61, 611, 65-68),
''' each opened from its menu item with the spec's inputs typed into option column 1.
''' </summary>
Public Class ContinuousTests

    ''' <summary>Types the ';'-separated inputs and checks the results read from firstRow down.</summary>
    Private Shared Sub Check(item As String, inputs As String, firstRow As Integer, expected As String)
        Dim shown As String() = Compute(item & "ToolStripMenuItem", inputs.Split(";"c))
        Dim want As String() = expected.Split(" "c)
        Assert.Equal(want, shown.Skip(firstRow).Take(want.Length).ToArray())
    End Sub

    <Theory>
    <InlineData("TwoSampleTTestEqualVariance", "0.05;0.8;5;10;1;Two-sided", 7, "64 64 128")>
    <InlineData("TwoSampleTTestUnequalVariance", "0.05;0.8;5;10;2;1;Two-sided", 8, "96 96 192")>
    <InlineData("OneSampleTTest", "0.05;0.8;5;10;Two-sided", 6, "34")>
    <InlineData("WilcoxonMannWhitneyUTest", "0.05;0.8;5;10;1;Two-sided", 7, "69 69 138")>
    <InlineData("WilcoxonMannWhitneyUTestNoTiesAnticipated", "0.05;0.8;0.65;1;Two-sided", 6, "59 59 118")>
    Public Sub ContinuousOutcomesShowTheWorkedExamples(item As String, inputs As String, firstRow As Integer, expected As String)
        Check(item, inputs, firstRow, expected)
    End Sub

    <Theory>
    <InlineData("ComparisonOfTwoRatesPoisson", "0.05;0.8;0.1;0.15;1;Two-sided", 8, "785 785 1570")>
    <InlineData("ComparisonOfTwoRatesPoissonUsingRiskRatio", "0.05;0.8;0.1;1.5;1;Two-sided", 8, "785 785 1570")>
    <InlineData("PostmarketingSurveillanceNoComparisonGroup", "0.001;3;0.95", 4, "6296")>
    <InlineData("PostmarketingSurveillanceKnownBackgroundIncidence", "0.05;0.8;0.01;0.005;Two-sided", 6, "3578")>
    <InlineData("PostmarketingSurveillanceComparativeStudies", "0.05;0.8;0.01;0.005;1;Two-sided", 8, "7849 7849 15698")>
    <InlineData("PostmarketingSurveillanceMatchedCaseControlStudies", "0.05;0.8;0.1;0.1;1;Two-sided", 8, "202 202 404")>
    Public Sub RatesAndSurveillanceShowTheWorkedExamples(item As String, inputs As String, firstRow As Integer, expected As String)
        Check(item, inputs, firstRow, expected)
    End Sub

    ''' <summary>
    ''' One-sided α; φ, k and m other than 1 splitting the groups (controls in row 8, cases in row 9);
    ''' t quantiles by bisection below ν = 30; the t search held at its floor n = 2; Welch df held at
    ''' 1 while nT = φ·nS ≤ 1; and the Poisson bracket that needs no doubling (1-γ = 0.5, r = 1: μ = ln 2).
    ''' </summary>
    <Theory>
    <InlineData("TwoSampleTTestEqualVariance", "0.05;0.8;5;10;1;One-sided", 7, "51 51 102")>
    <InlineData("TwoSampleTTestEqualVariance", "0.05;0.8;5;10;2;Two-sided", 7, "48 96 144")>
    <InlineData("PostmarketingSurveillanceComparativeStudies", "0.05;0.8;0.01;0.005;2;Two-sided", 8, "11450 5725 17175")>
    <InlineData("PostmarketingSurveillanceMatchedCaseControlStudies", "0.05;0.8;0.1;0.1;3;Two-sided", 8, "405 135 540")>
    <InlineData("OneSampleTTest", "0.05;0.8;10;10;Two-sided", 6, "10")>
    <InlineData("OneSampleTTest", "0.05;0.8;100;10;Two-sided", 6, "2")>
    <InlineData("TwoSampleTTestUnequalVariance", "0.05;0.8;100;10;1;0.1;Two-sided", 8, "19 2 21")>
    <InlineData("PostmarketingSurveillanceNoComparisonGroup", "0.001;1;0.5", 4, "694")>
    Public Sub RulesTheResultsRestOn(item As String, inputs As String, firstRow As Integer, expected As String)
        Check(item, inputs, firstRow, expected)
    End Sub

End Class
