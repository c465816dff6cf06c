<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MDI_SS
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType([MDI_SS]))
        Me.MenuStrip = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.BinaryOutcomesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComparisonOfTwoProportionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComparisonOfTwoProportionsUsingOddsRatioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComparisonOfTwoProportionsWhenOneProportionIsKnownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrderedCategoricalOutcomesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProportionalOddsUsingGammaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProportionalOddsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NonproportionalOddsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContinuousOutcomesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TwoSampleTTestEqualVarianceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TwoSampleTTestUnequalVarianceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OneSampleTTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WilcoxonMannWhitneyUTestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WilcoxonMannWhitneyUTestNoTiesAnticipatedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RatesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComparisonOfTwoRatesPoissonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ComparisonOfTwoRatesPoissonUsingRiskRatioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PostmarketingSurveillanceNoComparisonGroupToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PostmarketingSurveillanceKnownBackgroundIncidenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PostmarketingSurveillanceComparativeStudiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PostmarketingSurveillanceMatchedCaseControlStudiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SurvivalTimeOutcomesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExponentialSurvivalUsingProportionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExponentialSurvivalUsingHRToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompetingRiskToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KnownCensoredProportionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnknownCensoredProportionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompetingRisksCausespecificToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OneCompetingRiskToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TwoCompetingRisksToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PairedBinaryOrderedCategoricalAndContinuousOutcomesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PairedBinaryDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PairedBinaryDataUsingDiscordantToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PairedOrderedCategoricalDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PairedContinuousDataToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfidenceIntervalsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SingleProportionLargePopulationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SingleProportionSmallSampleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DifferenceInProportionsIndependentGroupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OddsRatioIndependentGroupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DifferenceInProportionsMatchedGroupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SingleMeanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DifferenceBetweenTwoMeansIndependentGroupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DifferenceBetweenTwoMeansMatchedGroupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RepeatedMeasuresToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PreAndPostInterventionMeansToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PostinterventionSlopesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectedPostinterventionAssessmentsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoninferiorityAndEquivalenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoninferiorityDifferenceOfMeansIndependentGroupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsingMeansToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UsingDifferenceInMeansToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoninferiorityDifferenceOfMeansMatchedPairedGroupsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoninferiorityDifferenceOfProportionsIndependentGroupsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoninferiorityDifferenceOfProportionsMatchedPairedGroupsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.HazardRatioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NoninferiorityDifferenceOfMeansMatchedPairedGroupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DifferenceOfMeansIndependentGroupsUsingMeansToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DifferenceOfMeansIndependentGroupsUsingDifferenceInMeansToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DifferenceOfMeansMatchedPairedGroupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DifferenceOfProportionsIndependentGroupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DifferenceOfProportionsMatchedPairedGroupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClusterDesignsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NonaggregateDesignToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContinuousOutcomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BinaryOutcomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SurvivalOutcomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggregateDesignToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContinuousOutcomeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BinaryOutcomeToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.OrdinalOutcomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RateOutcomeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MatchedDesignToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CrossoverDesignToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SteppedWedgeDesignsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CrosssectionalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CrosssectionalContinuousToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CrosssectionalBinaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClosedCohortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClosedCohortContinuousToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ClosedCohortBinaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MoreThanTwoGroupsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DoseResponseDesignsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeveralComparisonsWithAReferenceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BinaryOutcomesToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContinuousEndpointToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GenomicTargetsAndDosefindingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PilotAndFeasibilityStudiesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TherapeuticExploratoryTrials1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FlemingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AHernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SimonTwostageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BayesianTwostageSingleThresholdToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BayesianTwostageDualThresholdToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CaseAndMorganEDAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CaseAndMorganETSLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BryantAndDayToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SimonWittesAndEllenbergToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TheCorrelationCoefficientToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PearsonToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PearsonUsingConfidenceIntervalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpearmanUsingConfidenceIntervaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ObserverAgreementToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BinaryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgreementOrReproducabilityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SingleObserverErrorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AgreementAndReproducabilityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InterobserverAgreementCohenKappaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContinuousToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntraclassCorrelationCoefficientConfidenceIntervalApproachToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IntraclassCorrelationCoefficientHypothesisTestingApproachToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReferenceIntervalsAndReceiverOperatingCurvesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReferenceIntervalsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NormalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NonnormalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SensitivityAndSpecificityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OneSampleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TwoSampleDesignToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TwoSampleDesignPairedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ReceiverOperatingCurvesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WindowsMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CascadeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileVerticalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TileHorizontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CloseAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArrangeIconsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StatusStrip = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip.SuspendLayout()
        Me.StatusStrip.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip
        '
        Me.MenuStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.WindowsMenu, Me.HelpMenu})
        Me.MenuStrip.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip.MdiWindowListItem = Me.WindowsMenu
        Me.MenuStrip.Name = "MenuStrip"
        Me.MenuStrip.Size = New System.Drawing.Size(1284, 24)
        Me.MenuStrip.TabIndex = 5
        Me.MenuStrip.Text = "MenuStrip"
        '
        'FileMenu
        '
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BinaryOutcomesToolStripMenuItem, Me.OrderedCategoricalOutcomesToolStripMenuItem, Me.ContinuousOutcomesToolStripMenuItem, Me.RatesToolStripMenuItem, Me.SurvivalTimeOutcomesToolStripMenuItem, Me.PairedBinaryOrderedCategoricalAndContinuousOutcomesToolStripMenuItem, Me.ConfidenceIntervalsToolStripMenuItem, Me.RepeatedMeasuresToolStripMenuItem, Me.NoninferiorityAndEquivalenceToolStripMenuItem, Me.ClusterDesignsToolStripMenuItem, Me.SteppedWedgeDesignsToolStripMenuItem, Me.MoreThanTwoGroupsToolStripMenuItem, Me.GenomicTargetsAndDosefindingToolStripMenuItem, Me.PilotAndFeasibilityStudiesToolStripMenuItem, Me.TherapeuticExploratoryTrials1ToolStripMenuItem, Me.ToolStripMenuItem2, Me.TheCorrelationCoefficientToolStripMenuItem, Me.ObserverAgreementToolStripMenuItem, Me.ReferenceIntervalsAndReceiverOperatingCurvesToolStripMenuItem, Me.ToolStripSeparator5, Me.ExitToolStripMenuItem})
        Me.FileMenu.ImageTransparentColor = System.Drawing.SystemColors.ActiveBorder
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(138, 20)
        Me.FileMenu.Text = "Sample Size Calculator"
        '
        'BinaryOutcomesToolStripMenuItem
        '
        Me.BinaryOutcomesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComparisonOfTwoProportionsToolStripMenuItem, Me.ComparisonOfTwoProportionsUsingOddsRatioToolStripMenuItem, Me.ComparisonOfTwoProportionsWhenOneProportionIsKnownToolStripMenuItem})
        Me.BinaryOutcomesToolStripMenuItem.Name = "BinaryOutcomesToolStripMenuItem"
        Me.BinaryOutcomesToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.BinaryOutcomesToolStripMenuItem.Text = "3. Binary Outcomes"
        '
        'ComparisonOfTwoProportionsToolStripMenuItem
        '
        Me.ComparisonOfTwoProportionsToolStripMenuItem.Name = "ComparisonOfTwoProportionsToolStripMenuItem"
        Me.ComparisonOfTwoProportionsToolStripMenuItem.Size = New System.Drawing.Size(406, 22)
        Me.ComparisonOfTwoProportionsToolStripMenuItem.Text = "Comparison of two proportions"
        '
        'ComparisonOfTwoProportionsUsingOddsRatioToolStripMenuItem
        '
        Me.ComparisonOfTwoProportionsUsingOddsRatioToolStripMenuItem.Name = "ComparisonOfTwoProportionsUsingOddsRatioToolStripMenuItem"
        Me.ComparisonOfTwoProportionsUsingOddsRatioToolStripMenuItem.Size = New System.Drawing.Size(406, 22)
        Me.ComparisonOfTwoProportionsUsingOddsRatioToolStripMenuItem.Text = "Comparison of two proportions using Odds Ratio"
        '
        'ComparisonOfTwoProportionsWhenOneProportionIsKnownToolStripMenuItem
        '
        Me.ComparisonOfTwoProportionsWhenOneProportionIsKnownToolStripMenuItem.Name = "ComparisonOfTwoProportionsWhenOneProportionIsKnownToolStripMenuItem"
        Me.ComparisonOfTwoProportionsWhenOneProportionIsKnownToolStripMenuItem.Size = New System.Drawing.Size(406, 22)
        Me.ComparisonOfTwoProportionsWhenOneProportionIsKnownToolStripMenuItem.Text = "Comparison of two proportions when one proportion is known"
        '
        'OrderedCategoricalOutcomesToolStripMenuItem
        '
        Me.OrderedCategoricalOutcomesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProportionalOddsUsingGammaToolStripMenuItem, Me.ProportionalOddsToolStripMenuItem, Me.NonproportionalOddsToolStripMenuItem})
        Me.OrderedCategoricalOutcomesToolStripMenuItem.Name = "OrderedCategoricalOutcomesToolStripMenuItem"
        Me.OrderedCategoricalOutcomesToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.OrderedCategoricalOutcomesToolStripMenuItem.Text = "4. Ordered categorical outcomes"
        '
        'ProportionalOddsUsingGammaToolStripMenuItem
        '
        Me.ProportionalOddsUsingGammaToolStripMenuItem.Name = "ProportionalOddsUsingGammaToolStripMenuItem"
        Me.ProportionalOddsUsingGammaToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.ProportionalOddsUsingGammaToolStripMenuItem.Text = "Proportional Odds using Gamma"
        '
        'ProportionalOddsToolStripMenuItem
        '
        Me.ProportionalOddsToolStripMenuItem.Name = "ProportionalOddsToolStripMenuItem"
        Me.ProportionalOddsToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.ProportionalOddsToolStripMenuItem.Text = "Proportional Odds"
        '
        'NonproportionalOddsToolStripMenuItem
        '
        Me.NonproportionalOddsToolStripMenuItem.Name = "NonproportionalOddsToolStripMenuItem"
        Me.NonproportionalOddsToolStripMenuItem.Size = New System.Drawing.Size(248, 22)
        Me.NonproportionalOddsToolStripMenuItem.Text = "Non-proportional Odds"
        '
        'ContinuousOutcomesToolStripMenuItem
        '
        Me.ContinuousOutcomesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TwoSampleTTestEqualVarianceToolStripMenuItem, Me.TwoSampleTTestUnequalVarianceToolStripMenuItem, Me.OneSampleTTestToolStripMenuItem, Me.WilcoxonMannWhitneyUTestToolStripMenuItem, Me.WilcoxonMannWhitneyUTestNoTiesAnticipatedToolStripMenuItem})
        Me.ContinuousOutcomesToolStripMenuItem.Name = "ContinuousOutcomesToolStripMenuItem"
        Me.ContinuousOutcomesToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.ContinuousOutcomesToolStripMenuItem.Text = "5. Continuous outcomes"
        '
        'TwoSampleTTestEqualVarianceToolStripMenuItem
        '
        Me.TwoSampleTTestEqualVarianceToolStripMenuItem.Name = "TwoSampleTTestEqualVarianceToolStripMenuItem"
        Me.TwoSampleTTestEqualVarianceToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.TwoSampleTTestEqualVarianceToolStripMenuItem.Text = "Two-Sample t-Test - Equal Variance"
        '
        'TwoSampleTTestUnequalVarianceToolStripMenuItem
        '
        Me.TwoSampleTTestUnequalVarianceToolStripMenuItem.Name = "TwoSampleTTestUnequalVarianceToolStripMenuItem"
        Me.TwoSampleTTestUnequalVarianceToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.TwoSampleTTestUnequalVarianceToolStripMenuItem.Text = "Two-Sample t-Test - Unequal Variance"
        '
        'OneSampleTTestToolStripMenuItem
        '
        Me.OneSampleTTestToolStripMenuItem.Name = "OneSampleTTestToolStripMenuItem"
        Me.OneSampleTTestToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.OneSampleTTestToolStripMenuItem.Text = "One-Sample t-Test"
        '
        'WilcoxonMannWhitneyUTestToolStripMenuItem
        '
        Me.WilcoxonMannWhitneyUTestToolStripMenuItem.Name = "WilcoxonMannWhitneyUTestToolStripMenuItem"
        Me.WilcoxonMannWhitneyUTestToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.WilcoxonMannWhitneyUTestToolStripMenuItem.Text = "Wilcoxon-Mann-Whitney U-Test"
        '
        'WilcoxonMannWhitneyUTestNoTiesAnticipatedToolStripMenuItem
        '
        Me.WilcoxonMannWhitneyUTestNoTiesAnticipatedToolStripMenuItem.Name = "WilcoxonMannWhitneyUTestNoTiesAnticipatedToolStripMenuItem"
        Me.WilcoxonMannWhitneyUTestNoTiesAnticipatedToolStripMenuItem.Size = New System.Drawing.Size(353, 22)
        Me.WilcoxonMannWhitneyUTestNoTiesAnticipatedToolStripMenuItem.Text = "Wilcoxon-Mann-Whitney U-Test - no ties anticipated"
        '
        'RatesToolStripMenuItem
        '
        Me.RatesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComparisonOfTwoRatesPoissonToolStripMenuItem, Me.ComparisonOfTwoRatesPoissonUsingRiskRatioToolStripMenuItem, Me.PostmarketingSurveillanceNoComparisonGroupToolStripMenuItem, Me.PostmarketingSurveillanceKnownBackgroundIncidenceToolStripMenuItem, Me.PostmarketingSurveillanceComparativeStudiesToolStripMenuItem, Me.PostmarketingSurveillanceMatchedCaseControlStudiesToolStripMenuItem})
        Me.RatesToolStripMenuItem.Name = "RatesToolStripMenuItem"
        Me.RatesToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.RatesToolStripMenuItem.Text = "6. Rate outcomes"
        '
        'ComparisonOfTwoRatesPoissonToolStripMenuItem
        '
        Me.ComparisonOfTwoRatesPoissonToolStripMenuItem.Name = "ComparisonOfTwoRatesPoissonToolStripMenuItem"
        Me.ComparisonOfTwoRatesPoissonToolStripMenuItem.Size = New System.Drawing.Size(393, 22)
        Me.ComparisonOfTwoRatesPoissonToolStripMenuItem.Text = "Comparison of Two Rates (Poisson)"
        '
        'ComparisonOfTwoRatesPoissonUsingRiskRatioToolStripMenuItem
        '
        Me.ComparisonOfTwoRatesPoissonUsingRiskRatioToolStripMenuItem.Name = "ComparisonOfTwoRatesPoissonUsingRiskRatioToolStripMenuItem"
        Me.ComparisonOfTwoRatesPoissonUsingRiskRatioToolStripMenuItem.Size = New System.Drawing.Size(393, 22)
        Me.ComparisonOfTwoRatesPoissonUsingRiskRatioToolStripMenuItem.Text = "Comparison of Two Rates (Poisson) using Risk Ratio"
        '
        'PostmarketingSurveillanceNoComparisonGroupToolStripMenuItem
        '
        Me.PostmarketingSurveillanceNoComparisonGroupToolStripMenuItem.Name = "PostmarketingSurveillanceNoComparisonGroupToolStripMenuItem"
        Me.PostmarketingSurveillanceNoComparisonGroupToolStripMenuItem.Size = New System.Drawing.Size(393, 22)
        Me.PostmarketingSurveillanceNoComparisonGroupToolStripMenuItem.Text = "Post-marketing surveillance - No comparison group"
        '
        'PostmarketingSurveillanceKnownBackgroundIncidenceToolStripMenuItem
        '
        Me.PostmarketingSurveillanceKnownBackgroundIncidenceToolStripMenuItem.Name = "PostmarketingSurveillanceKnownBackgroundIncidenceToolStripMenuItem"
        Me.PostmarketingSurveillanceKnownBackgroundIncidenceToolStripMenuItem.Size = New System.Drawing.Size(393, 22)
        Me.PostmarketingSurveillanceKnownBackgroundIncidenceToolStripMenuItem.Text = "Post-marketing surveillance - Known Background Incidence"
        '
        'PostmarketingSurveillanceComparativeStudiesToolStripMenuItem
        '
        Me.PostmarketingSurveillanceComparativeStudiesToolStripMenuItem.Name = "PostmarketingSurveillanceComparativeStudiesToolStripMenuItem"
        Me.PostmarketingSurveillanceComparativeStudiesToolStripMenuItem.Size = New System.Drawing.Size(393, 22)
        Me.PostmarketingSurveillanceComparativeStudiesToolStripMenuItem.Text = "Post-marketing surveillance - Comparative studies"
        '
        'PostmarketingSurveillanceMatchedCaseControlStudiesToolStripMenuItem
        '
        Me.PostmarketingSurveillanceMatchedCaseControlStudiesToolStripMenuItem.Name = "PostmarketingSurveillanceMatchedCaseControlStudiesToolStripMenuItem"
        Me.PostmarketingSurveillanceMatchedCaseControlStudiesToolStripMenuItem.Size = New System.Drawing.Size(393, 22)
        Me.PostmarketingSurveillanceMatchedCaseControlStudiesToolStripMenuItem.Text = "Post-marketing surveillance - Matched Case-Control Studies"
        '
        'SurvivalTimeOutcomesToolStripMenuItem
        '
        Me.SurvivalTimeOutcomesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExponentialSurvivalUsingProportionsToolStripMenuItem, Me.ExponentialSurvivalUsingHRToolStripMenuItem, Me.CompetingRiskToolStripMenuItem, Me.CompetingRisksCausespecificToolStripMenuItem})
        Me.SurvivalTimeOutcomesToolStripMenuItem.Name = "SurvivalTimeOutcomesToolStripMenuItem"
        Me.SurvivalTimeOutcomesToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.SurvivalTimeOutcomesToolStripMenuItem.Text = "7. Survival time outcomes"
        '
        'ExponentialSurvivalUsingProportionsToolStripMenuItem
        '
        Me.ExponentialSurvivalUsingProportionsToolStripMenuItem.Name = "ExponentialSurvivalUsingProportionsToolStripMenuItem"
        Me.ExponentialSurvivalUsingProportionsToolStripMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.ExponentialSurvivalUsingProportionsToolStripMenuItem.Text = "Exponential Survival Using Proportions"
        '
        'ExponentialSurvivalUsingHRToolStripMenuItem
        '
        Me.ExponentialSurvivalUsingHRToolStripMenuItem.Name = "ExponentialSurvivalUsingHRToolStripMenuItem"
        Me.ExponentialSurvivalUsingHRToolStripMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.ExponentialSurvivalUsingHRToolStripMenuItem.Text = "Exponential Survival Using HR"
        '
        'CompetingRiskToolStripMenuItem
        '
        Me.CompetingRiskToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KnownCensoredProportionsToolStripMenuItem, Me.UnknownCensoredProportionsToolStripMenuItem})
        Me.CompetingRiskToolStripMenuItem.Name = "CompetingRiskToolStripMenuItem"
        Me.CompetingRiskToolStripMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.CompetingRiskToolStripMenuItem.Text = "Competing Risks - Sub-distribution"
        '
        'KnownCensoredProportionsToolStripMenuItem
        '
        Me.KnownCensoredProportionsToolStripMenuItem.Name = "KnownCensoredProportionsToolStripMenuItem"
        Me.KnownCensoredProportionsToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.KnownCensoredProportionsToolStripMenuItem.Text = "Known censored proportions"
        '
        'UnknownCensoredProportionsToolStripMenuItem
        '
        Me.UnknownCensoredProportionsToolStripMenuItem.Name = "UnknownCensoredProportionsToolStripMenuItem"
        Me.UnknownCensoredProportionsToolStripMenuItem.Size = New System.Drawing.Size(241, 22)
        Me.UnknownCensoredProportionsToolStripMenuItem.Text = "Unknown censored proportions"
        '
        'CompetingRisksCausespecificToolStripMenuItem
        '
        Me.CompetingRisksCausespecificToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OneCompetingRiskToolStripMenuItem, Me.TwoCompetingRisksToolStripMenuItem})
        Me.CompetingRisksCausespecificToolStripMenuItem.Name = "CompetingRisksCausespecificToolStripMenuItem"
        Me.CompetingRisksCausespecificToolStripMenuItem.Size = New System.Drawing.Size(277, 22)
        Me.CompetingRisksCausespecificToolStripMenuItem.Text = "Competing Risks - Cause-specific "
        '
        'OneCompetingRiskToolStripMenuItem
        '
        Me.OneCompetingRiskToolStripMenuItem.Name = "OneCompetingRiskToolStripMenuItem"
        Me.OneCompetingRiskToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.OneCompetingRiskToolStripMenuItem.Text = "One competing risk"
        '
        'TwoCompetingRisksToolStripMenuItem
        '
        Me.TwoCompetingRisksToolStripMenuItem.Name = "TwoCompetingRisksToolStripMenuItem"
        Me.TwoCompetingRisksToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.TwoCompetingRisksToolStripMenuItem.Text = "Two competing risks"
        '
        'PairedBinaryOrderedCategoricalAndContinuousOutcomesToolStripMenuItem
        '
        Me.PairedBinaryOrderedCategoricalAndContinuousOutcomesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PairedBinaryDataToolStripMenuItem, Me.PairedBinaryDataUsingDiscordantToolStripMenuItem, Me.PairedOrderedCategoricalDataToolStripMenuItem, Me.PairedContinuousDataToolStripMenuItem})
        Me.PairedBinaryOrderedCategoricalAndContinuousOutcomesToolStripMenuItem.Name = "PairedBinaryOrderedCategoricalAndContinuousOutcomesToolStripMenuItem"
        Me.PairedBinaryOrderedCategoricalAndContinuousOutcomesToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.PairedBinaryOrderedCategoricalAndContinuousOutcomesToolStripMenuItem.Text = "8. Paired binary, ordered categorical and continuous outcomes"
        '
        'PairedBinaryDataToolStripMenuItem
        '
        Me.PairedBinaryDataToolStripMenuItem.Name = "PairedBinaryDataToolStripMenuItem"
        Me.PairedBinaryDataToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.PairedBinaryDataToolStripMenuItem.Text = "Paired Binary Data"
        '
        'PairedBinaryDataUsingDiscordantToolStripMenuItem
        '
        Me.PairedBinaryDataUsingDiscordantToolStripMenuItem.Name = "PairedBinaryDataUsingDiscordantToolStripMenuItem"
        Me.PairedBinaryDataUsingDiscordantToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.PairedBinaryDataUsingDiscordantToolStripMenuItem.Text = "Paired Binary Data - Using Discordant Matched Pairs"
        '
        'PairedOrderedCategoricalDataToolStripMenuItem
        '
        Me.PairedOrderedCategoricalDataToolStripMenuItem.Name = "PairedOrderedCategoricalDataToolStripMenuItem"
        Me.PairedOrderedCategoricalDataToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.PairedOrderedCategoricalDataToolStripMenuItem.Text = "Paired Ordered Categorical Data"
        '
        'PairedContinuousDataToolStripMenuItem
        '
        Me.PairedContinuousDataToolStripMenuItem.Name = "PairedContinuousDataToolStripMenuItem"
        Me.PairedContinuousDataToolStripMenuItem.Size = New System.Drawing.Size(349, 22)
        Me.PairedContinuousDataToolStripMenuItem.Text = "Paired Continuous Data"
        '
        'ConfidenceIntervalsToolStripMenuItem
        '
        Me.ConfidenceIntervalsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SingleProportionLargePopulationToolStripMenuItem, Me.SingleProportionSmallSampleToolStripMenuItem, Me.DifferenceInProportionsIndependentGroupsToolStripMenuItem, Me.OddsRatioIndependentGroupsToolStripMenuItem, Me.DifferenceInProportionsMatchedGroupsToolStripMenuItem, Me.SingleMeanToolStripMenuItem, Me.DifferenceBetweenTwoMeansIndependentGroupsToolStripMenuItem, Me.DifferenceBetweenTwoMeansMatchedGroupsToolStripMenuItem})
        Me.ConfidenceIntervalsToolStripMenuItem.Name = "ConfidenceIntervalsToolStripMenuItem"
        Me.ConfidenceIntervalsToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.ConfidenceIntervalsToolStripMenuItem.Text = "9. Confidence intervals"
        '
        'SingleProportionLargePopulationToolStripMenuItem
        '
        Me.SingleProportionLargePopulationToolStripMenuItem.Name = "SingleProportionLargePopulationToolStripMenuItem"
        Me.SingleProportionLargePopulationToolStripMenuItem.Size = New System.Drawing.Size(355, 22)
        Me.SingleProportionLargePopulationToolStripMenuItem.Text = "Single proportion - Large population"
        '
        'SingleProportionSmallSampleToolStripMenuItem
        '
        Me.SingleProportionSmallSampleToolStripMenuItem.Name = "SingleProportionSmallSampleToolStripMenuItem"
        Me.SingleProportionSmallSampleToolStripMenuItem.Size = New System.Drawing.Size(355, 22)
        Me.SingleProportionSmallSampleToolStripMenuItem.Text = "Single proportion - Small sample"
        '
        'DifferenceInProportionsIndependentGroupsToolStripMenuItem
        '
        Me.DifferenceInProportionsIndependentGroupsToolStripMenuItem.Name = "DifferenceInProportionsIndependentGroupsToolStripMenuItem"
        Me.DifferenceInProportionsIndependentGroupsToolStripMenuItem.Size = New System.Drawing.Size(355, 22)
        Me.DifferenceInProportionsIndependentGroupsToolStripMenuItem.Text = "Difference in proportions - Independent groups"
        '
        'OddsRatioIndependentGroupsToolStripMenuItem
        '
        Me.OddsRatioIndependentGroupsToolStripMenuItem.Name = "OddsRatioIndependentGroupsToolStripMenuItem"
        Me.OddsRatioIndependentGroupsToolStripMenuItem.Size = New System.Drawing.Size(355, 22)
        Me.OddsRatioIndependentGroupsToolStripMenuItem.Text = "Odds Ratio - Independent groups"
        '
        'DifferenceInProportionsMatchedGroupsToolStripMenuItem
        '
        Me.DifferenceInProportionsMatchedGroupsToolStripMenuItem.Name = "DifferenceInProportionsMatchedGroupsToolStripMenuItem"
        Me.DifferenceInProportionsMatchedGroupsToolStripMenuItem.Size = New System.Drawing.Size(355, 22)
        Me.DifferenceInProportionsMatchedGroupsToolStripMenuItem.Text = "Difference in proportions - Matched groups"
        '
        'SingleMeanToolStripMenuItem
        '
        Me.SingleMeanToolStripMenuItem.Name = "SingleMeanToolStripMenuItem"
        Me.SingleMeanToolStripMenuItem.Size = New System.Drawing.Size(355, 22)
        Me.SingleMeanToolStripMenuItem.Text = "Single mean"
        '
        'DifferenceBetweenTwoMeansIndependentGroupsToolStripMenuItem
        '
        Me.DifferenceBetweenTwoMeansIndependentGroupsToolStripMenuItem.Name = "DifferenceBetweenTwoMeansIndependentGroupsToolStripMenuItem"
        Me.DifferenceBetweenTwoMeansIndependentGroupsToolStripMenuItem.Size = New System.Drawing.Size(355, 22)
        Me.DifferenceBetweenTwoMeansIndependentGroupsToolStripMenuItem.Text = "Difference between two means - Independent groups"
        '
        'DifferenceBetweenTwoMeansMatchedGroupsToolStripMenuItem
        '
        Me.DifferenceBetweenTwoMeansMatchedGroupsToolStripMenuItem.Name = "DifferenceBetweenTwoMeansMatchedGroupsToolStripMenuItem"
        Me.DifferenceBetweenTwoMeansMatchedGroupsToolStripMenuItem.Size = New System.Drawing.Size(355, 22)
        Me.DifferenceBetweenTwoMeansMatchedGroupsToolStripMenuItem.Text = "Difference between two means - Matched groups"
        '
        'RepeatedMeasuresToolStripMenuItem
        '
        Me.RepeatedMeasuresToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreAndPostInterventionMeansToolStripMenuItem, Me.PostinterventionSlopesToolStripMenuItem, Me.SelectedPostinterventionAssessmentsToolStripMenuItem})
        Me.RepeatedMeasuresToolStripMenuItem.Name = "RepeatedMeasuresToolStripMenuItem"
        Me.RepeatedMeasuresToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.RepeatedMeasuresToolStripMenuItem.Text = "10. Repeated measures"
        '
        'PreAndPostInterventionMeansToolStripMenuItem
        '
        Me.PreAndPostInterventionMeansToolStripMenuItem.Name = "PreAndPostInterventionMeansToolStripMenuItem"
        Me.PreAndPostInterventionMeansToolStripMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.PreAndPostInterventionMeansToolStripMenuItem.Text = "Pre- and Post-intervention means"
        '
        'PostinterventionSlopesToolStripMenuItem
        '
        Me.PostinterventionSlopesToolStripMenuItem.Name = "PostinterventionSlopesToolStripMenuItem"
        Me.PostinterventionSlopesToolStripMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.PostinterventionSlopesToolStripMenuItem.Text = "Post-intervention slopes"
        '
        'SelectedPostinterventionAssessmentsToolStripMenuItem
        '
        Me.SelectedPostinterventionAssessmentsToolStripMenuItem.Name = "SelectedPostinterventionAssessmentsToolStripMenuItem"
        Me.SelectedPostinterventionAssessmentsToolStripMenuItem.Size = New System.Drawing.Size(281, 22)
        Me.SelectedPostinterventionAssessmentsToolStripMenuItem.Text = "Selected post-intervention assessments"
        '
        'NoninferiorityAndEquivalenceToolStripMenuItem
        '
        Me.NoninferiorityAndEquivalenceToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NoninferiorityDifferenceOfMeansIndependentGroupsToolStripMenuItem, Me.NoninferiorityDifferenceOfMeansMatchedPairedGroupsToolStripMenuItem})
        Me.NoninferiorityAndEquivalenceToolStripMenuItem.Name = "NoninferiorityAndEquivalenceToolStripMenuItem"
        Me.NoninferiorityAndEquivalenceToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.NoninferiorityAndEquivalenceToolStripMenuItem.Text = "11. Non-inferiority and equivalence"
        '
        'NoninferiorityDifferenceOfMeansIndependentGroupsToolStripMenuItem
        '
        Me.NoninferiorityDifferenceOfMeansIndependentGroupsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.UsingMeansToolStripMenuItem, Me.UsingDifferenceInMeansToolStripMenuItem, Me.NoninferiorityDifferenceOfMeansMatchedPairedGroupsToolStripMenuItem1, Me.NoninferiorityDifferenceOfProportionsIndependentGroupsToolStripMenuItem1, Me.NoninferiorityDifferenceOfProportionsMatchedPairedGroupsToolStripMenuItem1, Me.HazardRatioToolStripMenuItem})
        Me.NoninferiorityDifferenceOfMeansIndependentGroupsToolStripMenuItem.Name = "NoninferiorityDifferenceOfMeansIndependentGroupsToolStripMenuItem"
        Me.NoninferiorityDifferenceOfMeansIndependentGroupsToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.NoninferiorityDifferenceOfMeansIndependentGroupsToolStripMenuItem.Text = "Non-inferiority"
        '
        'UsingMeansToolStripMenuItem
        '
        Me.UsingMeansToolStripMenuItem.Name = "UsingMeansToolStripMenuItem"
        Me.UsingMeansToolStripMenuItem.Size = New System.Drawing.Size(440, 22)
        Me.UsingMeansToolStripMenuItem.Text = "Difference of Means (Independent Groups) Using means"
        '
        'UsingDifferenceInMeansToolStripMenuItem
        '
        Me.UsingDifferenceInMeansToolStripMenuItem.Name = "UsingDifferenceInMeansToolStripMenuItem"
        Me.UsingDifferenceInMeansToolStripMenuItem.Size = New System.Drawing.Size(440, 22)
        Me.UsingDifferenceInMeansToolStripMenuItem.Text = "Difference of Means (Independent Groups) Using Difference in means"
        '
        'NoninferiorityDifferenceOfMeansMatchedPairedGroupsToolStripMenuItem1
        '
        Me.NoninferiorityDifferenceOfMeansMatchedPairedGroupsToolStripMenuItem1.Name = "NoninferiorityDifferenceOfMeansMatchedPairedGroupsToolStripMenuItem1"
        Me.NoninferiorityDifferenceOfMeansMatchedPairedGroupsToolStripMenuItem1.Size = New System.Drawing.Size(440, 22)
        Me.NoninferiorityDifferenceOfMeansMatchedPairedGroupsToolStripMenuItem1.Text = "Difference of Means (Matched Paired Groups)"
        '
        'NoninferiorityDifferenceOfProportionsIndependentGroupsToolStripMenuItem1
        '
        Me.NoninferiorityDifferenceOfProportionsIndependentGroupsToolStripMenuItem1.Name = "NoninferiorityDifferenceOfProportionsIndependentGroupsToolStripMenuItem1"
        Me.NoninferiorityDifferenceOfProportionsIndependentGroupsToolStripMenuItem1.Size = New System.Drawing.Size(440, 22)
        Me.NoninferiorityDifferenceOfProportionsIndependentGroupsToolStripMenuItem1.Text = "Difference of Proportions (Independent Groups)"
        '
        'NoninferiorityDifferenceOfProportionsMatchedPairedGroupsToolStripMenuItem1
        '
        Me.NoninferiorityDifferenceOfProportionsMatchedPairedGroupsToolStripMenuItem1.Name = "NoninferiorityDifferenceOfProportionsMatchedPairedGroupsToolStripMenuItem1"
        Me.NoninferiorityDifferenceOfProportionsMatchedPairedGroupsToolStripMenuItem1.Size = New System.Drawing.Size(440, 22)
        Me.NoninferiorityDifferenceOfProportionsMatchedPairedGroupsToolStripMenuItem1.Text = "Difference of Proportions (Matched Paired Groups)"
        '
        'HazardRatioToolStripMenuItem
        '
        Me.HazardRatioToolStripMenuItem.Name = "HazardRatioToolStripMenuItem"
        Me.HazardRatioToolStripMenuItem.Size = New System.Drawing.Size(440, 22)
        Me.HazardRatioToolStripMenuItem.Text = "Hazard ratio"
        '
        'NoninferiorityDifferenceOfMeansMatchedPairedGroupsToolStripMenuItem
        '
        Me.NoninferiorityDifferenceOfMeansMatchedPairedGroupsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DifferenceOfMeansIndependentGroupsUsingMeansToolStripMenuItem, Me.DifferenceOfMeansIndependentGroupsUsingDifferenceInMeansToolStripMenuItem, Me.DifferenceOfMeansMatchedPairedGroupsToolStripMenuItem, Me.DifferenceOfProportionsIndependentGroupsToolStripMenuItem, Me.DifferenceOfProportionsMatchedPairedGroupsToolStripMenuItem})
        Me.NoninferiorityDifferenceOfMeansMatchedPairedGroupsToolStripMenuItem.Name = "NoninferiorityDifferenceOfMeansMatchedPairedGroupsToolStripMenuItem"
        Me.NoninferiorityDifferenceOfMeansMatchedPairedGroupsToolStripMenuItem.Size = New System.Drawing.Size(153, 22)
        Me.NoninferiorityDifferenceOfMeansMatchedPairedGroupsToolStripMenuItem.Text = "Equivalence"
        '
        'DifferenceOfMeansIndependentGroupsUsingMeansToolStripMenuItem
        '
        Me.DifferenceOfMeansIndependentGroupsUsingMeansToolStripMenuItem.Name = "DifferenceOfMeansIndependentGroupsUsingMeansToolStripMenuItem"
        Me.DifferenceOfMeansIndependentGroupsUsingMeansToolStripMenuItem.Size = New System.Drawing.Size(440, 22)
        Me.DifferenceOfMeansIndependentGroupsUsingMeansToolStripMenuItem.Text = "Difference of Means (Independent Groups) Using means"
        '
        'DifferenceOfMeansIndependentGroupsUsingDifferenceInMeansToolStripMenuItem
        '
        Me.DifferenceOfMeansIndependentGroupsUsingDifferenceInMeansToolStripMenuItem.Name = "DifferenceOfMeansIndependentGroupsUsingDifferenceInMeansToolStripMenuItem"
        Me.DifferenceOfMeansIndependentGroupsUsingDifferenceInMeansToolStripMenuItem.Size = New System.Drawing.Size(440, 22)
        Me.DifferenceOfMeansIndependentGroupsUsingDifferenceInMeansToolStripMenuItem.Text = "Difference of Means (Independent Groups) Using Difference in means"
        '
        'DifferenceOfMeansMatchedPairedGroupsToolStripMenuItem
        '
        Me.DifferenceOfMeansMatchedPairedGroupsToolStripMenuItem.Name = "DifferenceOfMeansMatchedPairedGroupsToolStripMenuItem"
        Me.DifferenceOfMeansMatchedPairedGroupsToolStripMenuItem.Size = New System.Drawing.Size(440, 22)
        Me.DifferenceOfMeansMatchedPairedGroupsToolStripMenuItem.Text = "Difference of Means (Matched Paired Groups)"
        '
        'DifferenceOfProportionsIndependentGroupsToolStripMenuItem
        '
        Me.DifferenceOfProportionsIndependentGroupsToolStripMenuItem.Name = "DifferenceOfProportionsIndependentGroupsToolStripMenuItem"
        Me.DifferenceOfProportionsIndependentGroupsToolStripMenuItem.Size = New System.Drawing.Size(440, 22)
        Me.DifferenceOfProportionsIndependentGroupsToolStripMenuItem.Text = "Difference of Proportions (Independent Groups)"
        '
        'DifferenceOfProportionsMatchedPairedGroupsToolStripMenuItem
        '
        Me.DifferenceOfProportionsMatchedPairedGroupsToolStripMenuItem.Name = "DifferenceOfProportionsMatchedPairedGroupsToolStripMenuItem"
        Me.DifferenceOfProportionsMatchedPairedGroupsToolStripMenuItem.Size = New System.Drawing.Size(440, 22)
        Me.DifferenceOfProportionsMatchedPairedGroupsToolStripMenuItem.Text = "Difference of Proportions (Matched Paired Groups)"
        '
        'ClusterDesignsToolStripMenuItem
        '
        Me.ClusterDesignsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NonaggregateDesignToolStripMenuItem, Me.AggregateDesignToolStripMenuItem, Me.MatchedDesignToolStripMenuItem, Me.CrossoverDesignToolStripMenuItem})
        Me.ClusterDesignsToolStripMenuItem.Name = "ClusterDesignsToolStripMenuItem"
        Me.ClusterDesignsToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.ClusterDesignsToolStripMenuItem.Text = "12. Cluster designs"
        '
        'NonaggregateDesignToolStripMenuItem
        '
        Me.NonaggregateDesignToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContinuousOutcomeToolStripMenuItem, Me.BinaryOutcomeToolStripMenuItem, Me.SurvivalOutcomeToolStripMenuItem})
        Me.NonaggregateDesignToolStripMenuItem.Name = "NonaggregateDesignToolStripMenuItem"
        Me.NonaggregateDesignToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.NonaggregateDesignToolStripMenuItem.Text = "Non-aggregate design"
        '
        'ContinuousOutcomeToolStripMenuItem
        '
        Me.ContinuousOutcomeToolStripMenuItem.Name = "ContinuousOutcomeToolStripMenuItem"
        Me.ContinuousOutcomeToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.ContinuousOutcomeToolStripMenuItem.Text = "Continuous outcome"
        '
        'BinaryOutcomeToolStripMenuItem
        '
        Me.BinaryOutcomeToolStripMenuItem.Name = "BinaryOutcomeToolStripMenuItem"
        Me.BinaryOutcomeToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.BinaryOutcomeToolStripMenuItem.Text = "Binary outcome"
        '
        'SurvivalOutcomeToolStripMenuItem
        '
        Me.SurvivalOutcomeToolStripMenuItem.Name = "SurvivalOutcomeToolStripMenuItem"
        Me.SurvivalOutcomeToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.SurvivalOutcomeToolStripMenuItem.Text = "Survival outcome"
        '
        'AggregateDesignToolStripMenuItem
        '
        Me.AggregateDesignToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ContinuousOutcomeToolStripMenuItem1, Me.BinaryOutcomeToolStripMenuItem1, Me.OrdinalOutcomeToolStripMenuItem, Me.RateOutcomeToolStripMenuItem})
        Me.AggregateDesignToolStripMenuItem.Name = "AggregateDesignToolStripMenuItem"
        Me.AggregateDesignToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.AggregateDesignToolStripMenuItem.Text = "Aggregate design"
        '
        'ContinuousOutcomeToolStripMenuItem1
        '
        Me.ContinuousOutcomeToolStripMenuItem1.Name = "ContinuousOutcomeToolStripMenuItem1"
        Me.ContinuousOutcomeToolStripMenuItem1.Size = New System.Drawing.Size(187, 22)
        Me.ContinuousOutcomeToolStripMenuItem1.Text = "Continuous outcome"
        '
        'BinaryOutcomeToolStripMenuItem1
        '
        Me.BinaryOutcomeToolStripMenuItem1.Name = "BinaryOutcomeToolStripMenuItem1"
        Me.BinaryOutcomeToolStripMenuItem1.Size = New System.Drawing.Size(187, 22)
        Me.BinaryOutcomeToolStripMenuItem1.Text = "Binary outcome"
        '
        'OrdinalOutcomeToolStripMenuItem
        '
        Me.OrdinalOutcomeToolStripMenuItem.Name = "OrdinalOutcomeToolStripMenuItem"
        Me.OrdinalOutcomeToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.OrdinalOutcomeToolStripMenuItem.Text = "Ordinal outcome"
        '
        'RateOutcomeToolStripMenuItem
        '
        Me.RateOutcomeToolStripMenuItem.Name = "RateOutcomeToolStripMenuItem"
        Me.RateOutcomeToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.RateOutcomeToolStripMenuItem.Text = "Rate outcome"
        '
        'MatchedDesignToolStripMenuItem
        '
        Me.MatchedDesignToolStripMenuItem.Name = "MatchedDesignToolStripMenuItem"
        Me.MatchedDesignToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.MatchedDesignToolStripMenuItem.Text = "Matched design"
        '
        'CrossoverDesignToolStripMenuItem
        '
        Me.CrossoverDesignToolStripMenuItem.Name = "CrossoverDesignToolStripMenuItem"
        Me.CrossoverDesignToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.CrossoverDesignToolStripMenuItem.Text = "Cross-over design"
        '
        'SteppedWedgeDesignsToolStripMenuItem
        '
        Me.SteppedWedgeDesignsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CrosssectionalToolStripMenuItem, Me.CrosssectionalContinuousToolStripMenuItem, Me.CrosssectionalBinaryToolStripMenuItem, Me.ClosedCohortToolStripMenuItem, Me.ClosedCohortContinuousToolStripMenuItem, Me.ClosedCohortBinaryToolStripMenuItem})
        Me.SteppedWedgeDesignsToolStripMenuItem.Name = "SteppedWedgeDesignsToolStripMenuItem"
        Me.SteppedWedgeDesignsToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.SteppedWedgeDesignsToolStripMenuItem.Text = "13. Stepped wedge designs"
        '
        'CrosssectionalToolStripMenuItem
        '
        Me.CrosssectionalToolStripMenuItem.Name = "CrosssectionalToolStripMenuItem"
        Me.CrosssectionalToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.CrosssectionalToolStripMenuItem.Text = "Cross-sectional"
        '
        'CrosssectionalContinuousToolStripMenuItem
        '
        Me.CrosssectionalContinuousToolStripMenuItem.Name = "CrosssectionalContinuousToolStripMenuItem"
        Me.CrosssectionalContinuousToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.CrosssectionalContinuousToolStripMenuItem.Text = "Cross-sectional (Continuous)"
        Me.CrosssectionalContinuousToolStripMenuItem.Visible = False
        '
        'CrosssectionalBinaryToolStripMenuItem
        '
        Me.CrosssectionalBinaryToolStripMenuItem.Name = "CrosssectionalBinaryToolStripMenuItem"
        Me.CrosssectionalBinaryToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.CrosssectionalBinaryToolStripMenuItem.Text = "Cross-sectional (Binary)"
        Me.CrosssectionalBinaryToolStripMenuItem.Visible = False
        '
        'ClosedCohortToolStripMenuItem
        '
        Me.ClosedCohortToolStripMenuItem.Name = "ClosedCohortToolStripMenuItem"
        Me.ClosedCohortToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.ClosedCohortToolStripMenuItem.Text = "Closed cohort"
        '
        'ClosedCohortContinuousToolStripMenuItem
        '
        Me.ClosedCohortContinuousToolStripMenuItem.Name = "ClosedCohortContinuousToolStripMenuItem"
        Me.ClosedCohortContinuousToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.ClosedCohortContinuousToolStripMenuItem.Text = "Closed cohort (Continuous)"
        Me.ClosedCohortContinuousToolStripMenuItem.Visible = False
        '
        'ClosedCohortBinaryToolStripMenuItem
        '
        Me.ClosedCohortBinaryToolStripMenuItem.Name = "ClosedCohortBinaryToolStripMenuItem"
        Me.ClosedCohortBinaryToolStripMenuItem.Size = New System.Drawing.Size(228, 22)
        Me.ClosedCohortBinaryToolStripMenuItem.Text = "Closed cohort (Binary)"
        Me.ClosedCohortBinaryToolStripMenuItem.Visible = False
        '
        'MoreThanTwoGroupsToolStripMenuItem
        '
        Me.MoreThanTwoGroupsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DoseResponseDesignsToolStripMenuItem, Me.SeveralComparisonsWithAReferenceToolStripMenuItem})
        Me.MoreThanTwoGroupsToolStripMenuItem.Name = "MoreThanTwoGroupsToolStripMenuItem"
        Me.MoreThanTwoGroupsToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.MoreThanTwoGroupsToolStripMenuItem.Text = "14. More than two groups"
        '
        'DoseResponseDesignsToolStripMenuItem
        '
        Me.DoseResponseDesignsToolStripMenuItem.Name = "DoseResponseDesignsToolStripMenuItem"
        Me.DoseResponseDesignsToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.DoseResponseDesignsToolStripMenuItem.Text = "Dose response designs"
        '
        'SeveralComparisonsWithAReferenceToolStripMenuItem
        '
        Me.SeveralComparisonsWithAReferenceToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BinaryOutcomesToolStripMenuItem1, Me.ContinuousEndpointToolStripMenuItem})
        Me.SeveralComparisonsWithAReferenceToolStripMenuItem.Name = "SeveralComparisonsWithAReferenceToolStripMenuItem"
        Me.SeveralComparisonsWithAReferenceToolStripMenuItem.Size = New System.Drawing.Size(269, 22)
        Me.SeveralComparisonsWithAReferenceToolStripMenuItem.Text = "Several comparisons with a reference"
        '
        'BinaryOutcomesToolStripMenuItem1
        '
        Me.BinaryOutcomesToolStripMenuItem1.Name = "BinaryOutcomesToolStripMenuItem1"
        Me.BinaryOutcomesToolStripMenuItem1.Size = New System.Drawing.Size(187, 22)
        Me.BinaryOutcomesToolStripMenuItem1.Text = "Binary endpoint"
        '
        'ContinuousEndpointToolStripMenuItem
        '
        Me.ContinuousEndpointToolStripMenuItem.Name = "ContinuousEndpointToolStripMenuItem"
        Me.ContinuousEndpointToolStripMenuItem.Size = New System.Drawing.Size(187, 22)
        Me.ContinuousEndpointToolStripMenuItem.Text = "Continuous endpoint"
        '
        'GenomicTargetsAndDosefindingToolStripMenuItem
        '
        Me.GenomicTargetsAndDosefindingToolStripMenuItem.Enabled = False
        Me.GenomicTargetsAndDosefindingToolStripMenuItem.Name = "GenomicTargetsAndDosefindingToolStripMenuItem"
        Me.GenomicTargetsAndDosefindingToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.GenomicTargetsAndDosefindingToolStripMenuItem.Text = "15. Genomic targets and Dose-finding"
        '
        'PilotAndFeasibilityStudiesToolStripMenuItem
        '
        Me.PilotAndFeasibilityStudiesToolStripMenuItem.Enabled = False
        Me.PilotAndFeasibilityStudiesToolStripMenuItem.Name = "PilotAndFeasibilityStudiesToolStripMenuItem"
        Me.PilotAndFeasibilityStudiesToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.PilotAndFeasibilityStudiesToolStripMenuItem.Text = "16. Pilot and feasibility studies"
        '
        'TherapeuticExploratoryTrials1ToolStripMenuItem
        '
        Me.TherapeuticExploratoryTrials1ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FlemingToolStripMenuItem, Me.AHernToolStripMenuItem, Me.SimonTwostageToolStripMenuItem, Me.BayesianTwostageSingleThresholdToolStripMenuItem, Me.BayesianTwostageDualThresholdToolStripMenuItem})
        Me.TherapeuticExploratoryTrials1ToolStripMenuItem.Name = "TherapeuticExploratoryTrials1ToolStripMenuItem"
        Me.TherapeuticExploratoryTrials1ToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.TherapeuticExploratoryTrials1ToolStripMenuItem.Text = "17. Therapeutic exploratory trials 1"
        '
        'FlemingToolStripMenuItem
        '
        Me.FlemingToolStripMenuItem.Name = "FlemingToolStripMenuItem"
        Me.FlemingToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.FlemingToolStripMenuItem.Text = "Fleming single stage"
        '
        'AHernToolStripMenuItem
        '
        Me.AHernToolStripMenuItem.Name = "AHernToolStripMenuItem"
        Me.AHernToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.AHernToolStripMenuItem.Text = "A'Hern single-stage"
        '
        'SimonTwostageToolStripMenuItem
        '
        Me.SimonTwostageToolStripMenuItem.Name = "SimonTwostageToolStripMenuItem"
        Me.SimonTwostageToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.SimonTwostageToolStripMenuItem.Text = "Simon two-stage"
        '
        'BayesianTwostageSingleThresholdToolStripMenuItem
        '
        Me.BayesianTwostageSingleThresholdToolStripMenuItem.Name = "BayesianTwostageSingleThresholdToolStripMenuItem"
        Me.BayesianTwostageSingleThresholdToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.BayesianTwostageSingleThresholdToolStripMenuItem.Text = "Bayesian two-stage single threshold"
        '
        'BayesianTwostageDualThresholdToolStripMenuItem
        '
        Me.BayesianTwostageDualThresholdToolStripMenuItem.Name = "BayesianTwostageDualThresholdToolStripMenuItem"
        Me.BayesianTwostageDualThresholdToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.BayesianTwostageDualThresholdToolStripMenuItem.Text = "Bayesian two-stage dual threshold"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CaseAndMorganEDAToolStripMenuItem, Me.CaseAndMorganETSLToolStripMenuItem, Me.BryantAndDayToolStripMenuItem, Me.SimonWittesAndEllenbergToolStripMenuItem})
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(405, 22)
        Me.ToolStripMenuItem2.Text = "18. Therapeutic exploratory trials 2"
        '
        'CaseAndMorganEDAToolStripMenuItem
        '
        Me.CaseAndMorganEDAToolStripMenuItem.Name = "CaseAndMorganEDAToolStripMenuItem"
        Me.CaseAndMorganEDAToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.CaseAndMorganEDAToolStripMenuItem.Text = "Case and Morgan - EDA"
        '
        'CaseAndMorganETSLToolStripMenuItem
        '
        Me.CaseAndMorganETSLToolStripMenuItem.Name = "CaseAndMorganETSLToolStripMenuItem"
        Me.CaseAndMorganETSLToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.CaseAndMorganETSLToolStripMenuItem.Text = "Case and Morgan - ETSL"
        '
        'BryantAndDayToolStripMenuItem
        '
        Me.BryantAndDayToolStripMenuItem.Name = "BryantAndDayToolStripMenuItem"
        Me.BryantAndDayToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.BryantAndDayToolStripMenuItem.Text = "Bryant and Day (Pending)"
        Me.BryantAndDayToolStripMenuItem.Visible = False
        '
        'SimonWittesAndEllenbergToolStripMenuItem
        '
        Me.SimonWittesAndEllenbergToolStripMenuItem.Name = "SimonWittesAndEllenbergToolStripMenuItem"
        Me.SimonWittesAndEllenbergToolStripMenuItem.Size = New System.Drawing.Size(222, 22)
        Me.SimonWittesAndEllenbergToolStripMenuItem.Text = "Simon, Wittes and Ellenberg"
        '
        'TheCorrelationCoefficientToolStripMenuItem
        '
        Me.TheCorrelationCoefficientToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PearsonToolStripMenuItem, Me.PearsonUsingConfidenceIntervalToolStripMenuItem, Me.SpearmanUsingConfidenceIntervaToolStripMenuItem})
        Me.TheCorrelationCoefficientToolStripMenuItem.Name = "TheCorrelationCoefficientToolStripMenuItem"
        Me.TheCorrelationCoefficientToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.TheCorrelationCoefficientToolStripMenuItem.Text = "19. The correlation coefficient"
        '
        'PearsonToolStripMenuItem
        '
        Me.PearsonToolStripMenuItem.Name = "PearsonToolStripMenuItem"
        Me.PearsonToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.PearsonToolStripMenuItem.Text = "Pearson or Spearman"
        '
        'PearsonUsingConfidenceIntervalToolStripMenuItem
        '
        Me.PearsonUsingConfidenceIntervalToolStripMenuItem.Name = "PearsonUsingConfidenceIntervalToolStripMenuItem"
        Me.PearsonUsingConfidenceIntervalToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.PearsonUsingConfidenceIntervalToolStripMenuItem.Text = "Pearson using confidence interval"
        '
        'SpearmanUsingConfidenceIntervaToolStripMenuItem
        '
        Me.SpearmanUsingConfidenceIntervaToolStripMenuItem.Name = "SpearmanUsingConfidenceIntervaToolStripMenuItem"
        Me.SpearmanUsingConfidenceIntervaToolStripMenuItem.Size = New System.Drawing.Size(263, 22)
        Me.SpearmanUsingConfidenceIntervaToolStripMenuItem.Text = "Spearman using confidence interval"
        '
        'ObserverAgreementToolStripMenuItem
        '
        Me.ObserverAgreementToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BinaryToolStripMenuItem, Me.ContinuousToolStripMenuItem})
        Me.ObserverAgreementToolStripMenuItem.Name = "ObserverAgreementToolStripMenuItem"
        Me.ObserverAgreementToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.ObserverAgreementToolStripMenuItem.Text = "20. Observer agreement"
        '
        'BinaryToolStripMenuItem
        '
        Me.BinaryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AgreementOrReproducabilityToolStripMenuItem, Me.SingleObserverErrorToolStripMenuItem, Me.AgreementAndReproducabilityToolStripMenuItem, Me.InterobserverAgreementCohenKappaToolStripMenuItem})
        Me.BinaryToolStripMenuItem.Name = "BinaryToolStripMenuItem"
        Me.BinaryToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.BinaryToolStripMenuItem.Text = "Binary"
        '
        'AgreementOrReproducabilityToolStripMenuItem
        '
        Me.AgreementOrReproducabilityToolStripMenuItem.Name = "AgreementOrReproducabilityToolStripMenuItem"
        Me.AgreementOrReproducabilityToolStripMenuItem.Size = New System.Drawing.Size(292, 22)
        Me.AgreementOrReproducabilityToolStripMenuItem.Text = "Agreement"
        '
        'SingleObserverErrorToolStripMenuItem
        '
        Me.SingleObserverErrorToolStripMenuItem.Name = "SingleObserverErrorToolStripMenuItem"
        Me.SingleObserverErrorToolStripMenuItem.Size = New System.Drawing.Size(292, 22)
        Me.SingleObserverErrorToolStripMenuItem.Text = "Single Observer Error"
        '
        'AgreementAndReproducabilityToolStripMenuItem
        '
        Me.AgreementAndReproducabilityToolStripMenuItem.Name = "AgreementAndReproducabilityToolStripMenuItem"
        Me.AgreementAndReproducabilityToolStripMenuItem.Size = New System.Drawing.Size(292, 22)
        Me.AgreementAndReproducabilityToolStripMenuItem.Text = "Agreement and Reproducability"
        '
        'InterobserverAgreementCohenKappaToolStripMenuItem
        '
        Me.InterobserverAgreementCohenKappaToolStripMenuItem.Name = "InterobserverAgreementCohenKappaToolStripMenuItem"
        Me.InterobserverAgreementCohenKappaToolStripMenuItem.Size = New System.Drawing.Size(292, 22)
        Me.InterobserverAgreementCohenKappaToolStripMenuItem.Text = "Inter-observer Agreement - Cohen Kappa"
        '
        'ContinuousToolStripMenuItem
        '
        Me.ContinuousToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IntraclassCorrelationCoefficientConfidenceIntervalApproachToolStripMenuItem, Me.IntraclassCorrelationCoefficientHypothesisTestingApproachToolStripMenuItem})
        Me.ContinuousToolStripMenuItem.Name = "ContinuousToolStripMenuItem"
        Me.ContinuousToolStripMenuItem.Size = New System.Drawing.Size(136, 22)
        Me.ContinuousToolStripMenuItem.Text = "Continuous"
        '
        'IntraclassCorrelationCoefficientConfidenceIntervalApproachToolStripMenuItem
        '
        Me.IntraclassCorrelationCoefficientConfidenceIntervalApproachToolStripMenuItem.Name = "IntraclassCorrelationCoefficientConfidenceIntervalApproachToolStripMenuItem"
        Me.IntraclassCorrelationCoefficientConfidenceIntervalApproachToolStripMenuItem.Size = New System.Drawing.Size(420, 22)
        Me.IntraclassCorrelationCoefficientConfidenceIntervalApproachToolStripMenuItem.Text = "Intra-class Correlation Coefficient - Confidence Interval Approach"
        '
        'IntraclassCorrelationCoefficientHypothesisTestingApproachToolStripMenuItem
        '
        Me.IntraclassCorrelationCoefficientHypothesisTestingApproachToolStripMenuItem.Name = "IntraclassCorrelationCoefficientHypothesisTestingApproachToolStripMenuItem"
        Me.IntraclassCorrelationCoefficientHypothesisTestingApproachToolStripMenuItem.Size = New System.Drawing.Size(420, 22)
        Me.IntraclassCorrelationCoefficientHypothesisTestingApproachToolStripMenuItem.Text = "Intra-class Correlation Coefficient - Hypothesis Testing Approach"
        '
        'ReferenceIntervalsAndReceiverOperatingCurvesToolStripMenuItem
        '
        Me.ReferenceIntervalsAndReceiverOperatingCurvesToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReferenceIntervalsToolStripMenuItem, Me.SensitivityAndSpecificityToolStripMenuItem, Me.ReceiverOperatingCurvesToolStripMenuItem})
        Me.ReferenceIntervalsAndReceiverOperatingCurvesToolStripMenuItem.Name = "ReferenceIntervalsAndReceiverOperatingCurvesToolStripMenuItem"
        Me.ReferenceIntervalsAndReceiverOperatingCurvesToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.ReferenceIntervalsAndReceiverOperatingCurvesToolStripMenuItem.Text = "21. Reference intervals and receiver operating curves"
        '
        'ReferenceIntervalsToolStripMenuItem
        '
        Me.ReferenceIntervalsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NormalToolStripMenuItem, Me.NonnormalToolStripMenuItem})
        Me.ReferenceIntervalsToolStripMenuItem.Name = "ReferenceIntervalsToolStripMenuItem"
        Me.ReferenceIntervalsToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.ReferenceIntervalsToolStripMenuItem.Text = "Reference Intervals"
        '
        'NormalToolStripMenuItem
        '
        Me.NormalToolStripMenuItem.Name = "NormalToolStripMenuItem"
        Me.NormalToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.NormalToolStripMenuItem.Text = "Normal Distribution"
        '
        'NonnormalToolStripMenuItem
        '
        Me.NonnormalToolStripMenuItem.Name = "NonnormalToolStripMenuItem"
        Me.NonnormalToolStripMenuItem.Size = New System.Drawing.Size(210, 22)
        Me.NonnormalToolStripMenuItem.Text = "Non-Normal  Distribution"
        '
        'SensitivityAndSpecificityToolStripMenuItem
        '
        Me.SensitivityAndSpecificityToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OneSampleToolStripMenuItem, Me.TwoSampleDesignToolStripMenuItem, Me.TwoSampleDesignPairedToolStripMenuItem})
        Me.SensitivityAndSpecificityToolStripMenuItem.Name = "SensitivityAndSpecificityToolStripMenuItem"
        Me.SensitivityAndSpecificityToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.SensitivityAndSpecificityToolStripMenuItem.Text = "Sensitivity and Specificity"
        '
        'OneSampleToolStripMenuItem
        '
        Me.OneSampleToolStripMenuItem.Name = "OneSampleToolStripMenuItem"
        Me.OneSampleToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.OneSampleToolStripMenuItem.Text = "One sample Design"
        '
        'TwoSampleDesignToolStripMenuItem
        '
        Me.TwoSampleDesignToolStripMenuItem.Name = "TwoSampleDesignToolStripMenuItem"
        Me.TwoSampleDesignToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.TwoSampleDesignToolStripMenuItem.Text = "Two sample Design - Independent"
        '
        'TwoSampleDesignPairedToolStripMenuItem
        '
        Me.TwoSampleDesignPairedToolStripMenuItem.Name = "TwoSampleDesignPairedToolStripMenuItem"
        Me.TwoSampleDesignPairedToolStripMenuItem.Size = New System.Drawing.Size(254, 22)
        Me.TwoSampleDesignPairedToolStripMenuItem.Text = "Two sample Design - Paired"
        '
        'ReceiverOperatingCurvesToolStripMenuItem
        '
        Me.ReceiverOperatingCurvesToolStripMenuItem.Name = "ReceiverOperatingCurvesToolStripMenuItem"
        Me.ReceiverOperatingCurvesToolStripMenuItem.Size = New System.Drawing.Size(213, 22)
        Me.ReceiverOperatingCurvesToolStripMenuItem.Text = "Receiver Operating Curves"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(402, 6)
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(405, 22)
        Me.ExitToolStripMenuItem.Text = "E&xit"
        '
        'WindowsMenu
        '
        Me.WindowsMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CascadeToolStripMenuItem, Me.TileVerticalToolStripMenuItem, Me.TileHorizontalToolStripMenuItem, Me.CloseAllToolStripMenuItem, Me.ArrangeIconsToolStripMenuItem})
        Me.WindowsMenu.Name = "WindowsMenu"
        Me.WindowsMenu.Size = New System.Drawing.Size(68, 20)
        Me.WindowsMenu.Text = "&Windows"
        '
        'CascadeToolStripMenuItem
        '
        Me.CascadeToolStripMenuItem.Name = "CascadeToolStripMenuItem"
        Me.CascadeToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.CascadeToolStripMenuItem.Text = "&Cascade"
        '
        'TileVerticalToolStripMenuItem
        '
        Me.TileVerticalToolStripMenuItem.Name = "TileVerticalToolStripMenuItem"
        Me.TileVerticalToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.TileVerticalToolStripMenuItem.Text = "Tile &Vertical"
        '
        'TileHorizontalToolStripMenuItem
        '
        Me.TileHorizontalToolStripMenuItem.Name = "TileHorizontalToolStripMenuItem"
        Me.TileHorizontalToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.TileHorizontalToolStripMenuItem.Text = "Tile &Horizontal"
        '
        'CloseAllToolStripMenuItem
        '
        Me.CloseAllToolStripMenuItem.Name = "CloseAllToolStripMenuItem"
        Me.CloseAllToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.CloseAllToolStripMenuItem.Text = "C&lose All"
        '
        'ArrangeIconsToolStripMenuItem
        '
        Me.ArrangeIconsToolStripMenuItem.Name = "ArrangeIconsToolStripMenuItem"
        Me.ArrangeIconsToolStripMenuItem.Size = New System.Drawing.Size(151, 22)
        Me.ArrangeIconsToolStripMenuItem.Text = "&Arrange Icons"
        '
        'HelpMenu
        '
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutToolStripMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(44, 20)
        Me.HelpMenu.Text = "&Help"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(107, 22)
        Me.AboutToolStripMenuItem.Text = "&About"
        '
        'StatusStrip
        '
        Me.StatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel})
        Me.StatusStrip.Location = New System.Drawing.Point(0, 739)
        Me.StatusStrip.Name = "StatusStrip"
        Me.StatusStrip.Size = New System.Drawing.Size(1284, 22)
        Me.StatusStrip.TabIndex = 7
        Me.StatusStrip.Text = "StatusStrip"
        '
        'ToolStripStatusLabel
        '
        Me.ToolStripStatusLabel.Name = "ToolStripStatusLabel"
        Me.ToolStripStatusLabel.Size = New System.Drawing.Size(39, 17)
        Me.ToolStripStatusLabel.Text = "Status"
        '
        'MDI_SS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1284, 761)
        Me.Controls.Add(Me.MenuStrip)
        Me.Controls.Add(Me.StatusStrip)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip
        Me.Name = "MDI_SS"
        Me.Text = "Sample Sizes for Clinical, Laboratory and Epidemiology Studies"
        Me.MenuStrip.ResumeLayout(False)
        Me.MenuStrip.PerformLayout()
        Me.StatusStrip.ResumeLayout(False)
        Me.StatusStrip.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    Friend WithEvents HelpMenu As ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ArrangeIconsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CloseAllToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WindowsMenu As ToolStripMenuItem
    Friend WithEvents CascadeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TileVerticalToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TileHorizontalToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolTip As ToolTip
    Friend WithEvents ToolStripStatusLabel As ToolStripStatusLabel
    Friend WithEvents StatusStrip As StatusStrip
    Friend WithEvents ExitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As ToolStripSeparator
    Friend WithEvents FileMenu As ToolStripMenuItem
    Friend WithEvents MenuStrip As MenuStrip
    Friend WithEvents BinaryOutcomesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OrderedCategoricalOutcomesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContinuousOutcomesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RatesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ComparisonOfTwoProportionsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ComparisonOfTwoProportionsUsingOddsRatioToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SurvivalTimeOutcomesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PairedBinaryOrderedCategoricalAndContinuousOutcomesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ConfidenceIntervalsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RepeatedMeasuresToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NoninferiorityAndEquivalenceToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ClusterDesignsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SteppedWedgeDesignsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MoreThanTwoGroupsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GenomicTargetsAndDosefindingToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PilotAndFeasibilityStudiesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TherapeuticExploratoryTrials1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents TheCorrelationCoefficientToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ObserverAgreementToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReferenceIntervalsAndReceiverOperatingCurvesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ComparisonOfTwoProportionsWhenOneProportionIsKnownToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TwoSampleTTestEqualVarianceToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TwoSampleTTestUnequalVarianceToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OneSampleTTestToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ComparisonOfTwoRatesPoissonToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ComparisonOfTwoRatesPoissonUsingRiskRatioToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PostmarketingSurveillanceNoComparisonGroupToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PostmarketingSurveillanceKnownBackgroundIncidenceToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PostmarketingSurveillanceComparativeStudiesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PostmarketingSurveillanceMatchedCaseControlStudiesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PairedBinaryDataToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PairedBinaryDataUsingDiscordantToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PairedContinuousDataToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PairedOrderedCategoricalDataToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SingleProportionLargePopulationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SingleProportionSmallSampleToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DifferenceBetweenTwoMeansIndependentGroupsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DifferenceBetweenTwoMeansMatchedGroupsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DifferenceInProportionsIndependentGroupsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DifferenceInProportionsMatchedGroupsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OddsRatioIndependentGroupsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SingleMeanToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExponentialSurvivalUsingProportionsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ExponentialSurvivalUsingHRToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CompetingRiskToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CompetingRisksCausespecificToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OneCompetingRiskToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TwoCompetingRisksToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KnownCensoredProportionsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UnknownCensoredProportionsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PearsonToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PearsonUsingConfidenceIntervalToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SpearmanUsingConfidenceIntervaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BinaryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContinuousToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IntraclassCorrelationCoefficientConfidenceIntervalApproachToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents IntraclassCorrelationCoefficientHypothesisTestingApproachToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AgreementOrReproducabilityToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AgreementAndReproducabilityToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SingleObserverErrorToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents InterobserverAgreementCohenKappaToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DoseResponseDesignsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SeveralComparisonsWithAReferenceToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BinaryOutcomesToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ContinuousEndpointToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReferenceIntervalsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NormalToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NonnormalToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SensitivityAndSpecificityToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OneSampleToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TwoSampleDesignToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TwoSampleDesignPairedToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ReceiverOperatingCurvesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FlemingToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AHernToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SimonTwostageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BayesianTwostageSingleThresholdToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BayesianTwostageDualThresholdToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CaseAndMorganEDAToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CaseAndMorganETSLToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BryantAndDayToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SimonWittesAndEllenbergToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PreAndPostInterventionMeansToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PostinterventionSlopesToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SelectedPostinterventionAssessmentsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NonaggregateDesignToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContinuousOutcomeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BinaryOutcomeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SurvivalOutcomeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AggregateDesignToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ContinuousOutcomeToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents BinaryOutcomeToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents OrdinalOutcomeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RateOutcomeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CrossoverDesignToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MatchedDesignToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CrosssectionalContinuousToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CrosssectionalBinaryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ClosedCohortContinuousToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ClosedCohortBinaryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CrosssectionalToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ClosedCohortToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NoninferiorityDifferenceOfMeansIndependentGroupsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UsingMeansToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UsingDifferenceInMeansToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NoninferiorityDifferenceOfMeansMatchedPairedGroupsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NoninferiorityDifferenceOfMeansMatchedPairedGroupsToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents NoninferiorityDifferenceOfProportionsIndependentGroupsToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents NoninferiorityDifferenceOfProportionsMatchedPairedGroupsToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents HazardRatioToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DifferenceOfMeansIndependentGroupsUsingMeansToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DifferenceOfMeansIndependentGroupsUsingDifferenceInMeansToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DifferenceOfMeansMatchedPairedGroupsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DifferenceOfProportionsIndependentGroupsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DifferenceOfProportionsMatchedPairedGroupsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WilcoxonMannWhitneyUTestToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WilcoxonMannWhitneyUTestNoTiesAnticipatedToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProportionalOddsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NonproportionalOddsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProportionalOddsUsingGammaToolStripMenuItem As ToolStripMenuItem

    Private m_ChildFormNumber As Integer
End Class
