''' <summary>
''' Multi-group and phase II designs (menus 14, 17 and 18), through the menu items as a user runs
''' them, with the worked examples of specs/phase2.md.
''' </summary>
Public Class PhaseIITests

    ''' <summary>Types the inputs (separated by "|") and checks each "row=value" pair of the results.</summary>
    Private Shared Sub CheckRows(item As String, inputs As String, expected As String)
        Dim result() As String = Compute(item, inputs.Split("|"c))
        For Each pair As String In expected.Split(" "c)
            Dim kv() As String = pair.Split("="c)
            Assert.Equal(kv(1), result(CInt(kv(0))))
        Next
    End Sub

    <Theory>
    <InlineData("DoseResponseDesignsToolStripMenuItem", "0.05|0.8|4|5|0.25|Two-sided", "7=104")>
    <InlineData("BinaryOutcomesToolStripMenuItem1", "0.05|0.8|4|0.3|0.5", "6=170 7=98 8=464")>
    <InlineData("ContinuousEndpointToolStripMenuItem", "0.05|0.8|4|0.5", "5=117 6=67 7=318")>
    Public Sub MoreThanTwoGroupsShowTheWorkedExample(item As String, inputs As String, expected As String)
        CheckRows(item, inputs, expected)
    End Sub

    <Theory>
    <InlineData("FlemingToolStripMenuItem", "0.05|0.8|0.2|0.4", "5=10 6=29")>
    <InlineData("AHernToolStripMenuItem", "0.05|0.8|0.2|0.4", "5=12 6=35")>
    <InlineData("SimonTwostageToolStripMenuItem", "0.05|0.8|0.2|0.4", "6=3/13 7=12/43 10=4/18 11=10/33")>
    <InlineData("BayesianTwostageSingleThresholdToolStripMenuItem", "0.3|0.05|0.2|0.6|0.8|4", "8=5/13 9=25/71")>
    <InlineData("BayesianTwostageDualThresholdToolStripMenuItem", "0.2|0.3|0.05|0.2|0.7|0.8|4", "9=2/7 10=25/71")>
    Public Sub TherapeuticExploratoryTrials1ShowTheWorkedExample(item As String, inputs As String, expected As String)
        CheckRows(item, inputs, expected)
    End Sub

    <Theory>
    <InlineData("CaseAndMorganEDAToolStripMenuItem", "0.05|0.9|0.3|0.45|1|2", "7=93 9=0.079 10=1.591 11=65 12=102")>
    <InlineData("CaseAndMorganETSLToolStripMenuItem", "0.05|0.9|0.3|0.45|1|2", "7=93 9=0.637 10=1.521 11=77 12=111")>
    <InlineData("SimonWittesAndEllenbergToolStripMenuItem", "0.15|0.2|0.9|3", "5=44")>
    Public Sub TherapeuticExploratoryTrials2ShowTheWorkedExample(item As String, inputs As String, expected As String)
        CheckRows(item, inputs, expected)
    End Sub

    ''' <summary>A one-sided test at the same α needs fewer patients: 80 against 104.</summary>
    <Fact>
    Public Sub DoseResponseOneSidedNeedsFewer()
        CheckRows("DoseResponseDesignsToolStripMenuItem", "0.05|0.8|4|5|0.25|One-sided", "7=80")
    End Sub

    ''' <summary>
    ''' Ends of the Bayesian size searches: no overall size up to nSim = 90 ("C"), no stage-1 size
    ''' ("B"), λ2 not above λ1 ("A"), the original version (ε 0.05, nprior 3), whose smallest
    ''' stage 1 of 9 and stage 2 of 4 bind, and a prior worth 180 patients, where a + b of the
    ''' Beta posterior passes 171 and Γ alone would overflow.
    ''' </summary>
    <Theory>
    <InlineData("0.3|0.05|0.2|0.6|0.97|4", "C", "C")>
    <InlineData("0.3|0.05|0.2|0.99|0.995|4", "B", "B")>
    <InlineData("0.3|0.05|0.2|0.8|0.8|4", "A", "A")>
    <InlineData("0.3|0.05|0.3|0.6|0.7|3", "3/9", "7/18")>
    <InlineData("0.3|0.05|0.3|0.6|0.7|180", "11/29", "26/72")>
    Public Sub BayesianSearchEndsAndLetters(inputs As String, stage1 As String, overall As String)
        CheckRows("BayesianTwostageSingleThresholdToolStripMenuItem", inputs, "8=" & stage1 & " 9=" & overall)
    End Sub

    ''' <summary>
    ''' When πNew is not above π0, A'Hern's search runs to n = 5000 without a design, and Simon's
    ''' search, bounded by twice the A'Hern size, finds none either.
    ''' </summary>
    <Theory>
    <InlineData("AHernToolStripMenuItem", "5=0 6=0")>
    <InlineData("SimonTwostageToolStripMenuItem", "6=0/0 7=0/0 10=0/0 11=0/0")>
    Public Sub NoDesignWhenTheNewRateIsNotHigher(item As String, expected As String)
        CheckRows(item, "0.05|0.8|0.4|0.3", expected)
    End Sub

End Class
