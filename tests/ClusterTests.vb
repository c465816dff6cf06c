''' <summary>
''' Cluster designs (menu 12) and stepped-wedge designs (menu 13), each opened from its menu item with
''' the spec's worked-example inputs typed into option column 1. Inputs are space-separated grid rows;
''' expected holds every result row from row first to the last row.
''' </summary>
Public Class ClusterTests

    Private Shared Sub Check(item As String, inputs As String, first As Integer, expected As String)
        Dim result As String() = Compute(item, inputs.Split(" "c))
        Assert.Equal(expected.Split(" "c), result.Skip(first).ToArray())
    End Sub

    <Theory>
    <InlineData("ContinuousOutcomeToolStripMenuItem", "0.05 0.8 5 10 0.05 20 1 Two-sided", 9, "123 123 246")>
    <InlineData("ContinuousOutcomeToolStripMenuItem1", "0.05 0.8 5 10 0.05 20 1 Two-sided", 9, "7 7 14")>
    <InlineData("BinaryOutcomeToolStripMenuItem", "0.05 0.8 0.1 0.477 0.02 30 1 Two-sided", 9, "565 565 1130")>
    <InlineData("BinaryOutcomeToolStripMenuItem1", "0.05 0.8 0.1 0.477 0.02 30 1 Two-sided", 9, "19 19 38")>
    <InlineData("OrdinalOutcomeToolStripMenuItem", "0.05 0.8 2 0.9375 0.05 10 1 Two-sided", 9, "152 152 304")>
    <InlineData("RateOutcomeToolStripMenuItem", "0.05 0.8 0.05 0.03 0.25 0.25 2 100 1 Two-sided", 11, "14 14 28")>
    <InlineData("SurvivalOutcomeToolStripMenuItem", "0.05 0.8 0.5 0.65 0.02 20 1 Two-sided", 9, "234 234 468")>
    <InlineData("MatchedDesignToolStripMenuItem", "0.05 0.8 5 10 0.05 20 Two-sided", 8, "7")>
    <InlineData("CrossoverDesignToolStripMenuItem", "0.05 0.8 5 10 0.02 0.05 10 Two-sided", 9, "8")>
    Public Sub ClusterDesignsShowTheWorkedExamples(item As String, inputs As String, first As Integer, expected As String)
        Check(item, inputs, first, expected)
    End Sub

    <Theory>
    <InlineData("CrosssectionalToolStripMenuItem", "200 0.05 0.8 4 1 4 2 10", 9, "0.2759 1.9632 1.4500 2.8467 570 12")>
    <InlineData("ClosedCohortToolStripMenuItem", "200 0.05 0.8 0.5 4 1 4 2 10", 10, "0.6034 0.2454 1.4500 0.3558 72")>
    Public Sub SteppedWedgeDesignsShowTheWorkedExamples(item As String, inputs As String, first As Integer, expected As String)
        Check(item, inputs, first, expected)
    End Sub

    ''' <summary>
    ''' z(1 - α) replaces z(1 - α/2). The rate calculator reads its side from row 9, the drop-down,
    ''' so its one-sided choice is seen (11 clusters per arm instead of the example's 14).
    ''' </summary>
    <Theory>
    <InlineData("ContinuousOutcomeToolStripMenuItem", "0.05 0.8 5 10 0.05 20 1 One-sided", 9, "97 97 194")>
    <InlineData("RateOutcomeToolStripMenuItem", "0.05 0.8 0.05 0.03 0.25 0.25 2 100 1 One-sided", 11, "11 11 22")>
    Public Sub OneSidedNeedsFewerThanTwoSided(item As String, inputs As String, first As Integer, expected As String)
        Check(item, inputs, first, expected)
    End Sub

    ''' <summary>
    ''' φ = 2 gives twice the test-group count; with φ = 1.5 the raw 102.03 rounds to an odd 103,
    ''' which is raised to 104 so that 1.5 × 104 = 156 is whole.
    ''' </summary>
    <Theory>
    <InlineData("BinaryOutcomeToolStripMenuItem1", "0.05 0.8 0.1 0.477 0.02 30 2 Two-sided", 9, "15 30 45")>
    <InlineData("ContinuousOutcomeToolStripMenuItem", "0.05 0.8 5 10 0.05 20 1.5 Two-sided", 9, "104 156 260")>
    Public Sub AllocationRatioSplitsTheGroups(item As String, inputs As String, first As Integer, expected As String)
        Check(item, inputs, first, expected)
    End Sub

    ''' <summary>
    ''' Arms and steps need not match. With A = 2 arms, no run-in and S = 1 step, the second arm never
    ''' switches: a one-period parallel design, whose DE_SWD is exactly 1. With A = 2 and S = 3 after
    ''' one run-in period, both arms are treated in the last period (DE_SWD 3.4115, as a direct GLS
    ''' fit of the same layout also gives).
    ''' </summary>
    <Theory>
    <InlineData("150 0.05 0.8 2 0 1 2 10", "0.2759 1.0000 1.4500 1.4500 218 22")>
    <InlineData("200 0.05 0.8 2 1 3 2 10", "0.2759 3.4115 1.4500 4.9467 990 25")>
    Public Sub SteppedWedgeArmsAndStepsNeedNotMatch(inputs As String, expected As String)
        Check("CrosssectionalToolStripMenuItem", inputs, 9, expected)
    End Sub

    ''' <summary>
    ''' The rate calculator's guide describes the cv and FU inputs (rows 4 to 6) one at a time, and
    ''' gives its result rows the cluster-count text alone.
    ''' </summary>
    <Theory>
    <InlineData(4, "coefficient of variation for the standard group")>
    <InlineData(5, "coefficient of variation for the test group")>
    <InlineData(6, "maximum duration of follow-up")>
    <InlineData(11, "minimum number of clusters required for the study")>
    Public Sub RateOutcomeGuideFitsTheSelectedRow(row As Integer, text As String)
        Using main As New MDI_SS()
            Dim calc As Table_SS = OpenCalculator(main, "RateOutcomeToolStripMenuItem")
            calc.DGOption.CurrentCell = calc.DGOption.Rows(row).Cells(1)
            Dim guide As String = calc.RTBp3_Guide.Text
            Assert.Contains(text, guide)
            ' At most one input description: the result rows had all three before the cluster text.
            Assert.InRange(guide.Split({"Refers to"}, StringSplitOptions.None).Length - 1, 0, 1)
            main.Close()
        End Using
    End Sub

End Class
