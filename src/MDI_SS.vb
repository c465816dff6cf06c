' Acts as the application's MDI container window. Most analysis menu items have a click handler
' that passes one fixed integer code to Show_P3Choices, which opens a new Table_SS child window
' carrying that code in its p3code property. Two ordinal-outcome items first ask for a category
' count in a DialogOrdinal box and turn that count into a code. Other handlers arrange or close
' the child windows, close the parent, open a plain numbered child, show file dialogs, or show the
' About box modally. Apart from the child counter, the handlers keep no state of their own, and
' each call builds a fresh window.
Partial Public Class MDI_SS
    Inherits System.Windows.Forms.Form

    'Start position -----------------------------------
    Private Sub ShowNewForm(ByVal sender As Object, ByVal e As EventArgs)
        ' Create a new instance of the form to be created.
        Dim ChildForm As New Form()
        ' Set the Parent Form of the Child window.
        ChildForm.MdiParent = Me
        ' The counter is raised before it is read, so the title shows the updated count. If it
        ' stood at 2, this window becomes "Window 3". Nothing in this class lowers it when a
        ' window closes, so numbers are not reused.
        m_ChildFormNumber += 1
        ' The & operator turns the Integer into its string form before appending it, so no
        ' explicit ToString is needed.
        ChildForm.Text = "Window " & m_ChildFormNumber
        ' Display the new form.
        ChildForm.Show()
    End Sub
    'Opening a file: Declare: OpenFile.
    'At the moment, the function is not used.
    Private Sub OpenFile(ByVal sender As Object, ByVal e As EventArgs)
        ' A new dialog is built on each call, so the starting folder and filter below are set
        ' again every time.
        Dim OpenFileDialog As New OpenFileDialog()
        OpenFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        ' The filter string alternates display text and pattern, separated by "|". It yields two
        ' choices, text files and all files, and the first pair is selected by default.
        OpenFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        ' Passing Me makes this form the dialog's owner, so the dialog blocks input to it until
        ' dismissed. Only an OK result goes on to read the chosen name; Cancel ends the method
        ' with nothing done.
        If (OpenFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
            Dim FileName As String
            FileName = OpenFileDialog.FileName
        End If
    End Sub
    'Saving a file: Declare: SaveAsToolStripMenuItem_Click 
    Private Sub SaveAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Mirrors OpenFile, with the same starting folder and the same two-entry filter applied to
        ' a save dialog.
        Dim SaveFileDialog As New SaveFileDialog
        SaveFileDialog.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
        SaveFileDialog.Filter = "Text Files (*.txt)|*.txt|All Files (*.*)|*.*"
        ' Only OK reads the name. SaveFileDialog by default asks before a chosen file that already
        ' exists is accepted.
        If (SaveFileDialog.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
            Dim FileName As String
            FileName = SaveFileDialog.FileName
        End If
    End Sub
    'Exit from the form : Declare: ExitToolStripMenuItem_Click 
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        'Closing the application 
        Me.Close()
    End Sub
    'Activate Cut menu : Declare CutToolStripMenuItem_Click 
    Private Sub CutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    'Activate Copy menu : Declare: CopyToolStripMenuItem_Click 
    Private Sub CopyToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    'Activate Paste menu : Declare: PasteToolStripMenuItem_Click 
    Private Sub PasteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    'Activate ToolBar menu: Declare: ToolBarToolStripMenuItem_Click
    Private Sub ToolBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    'Activate Status Bar menu : Declare: StatusBarToolStripMenuItem_Click

    Private Sub StatusBarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    'Activate Cascade menu: Declare: CascadeToolStripMenuItem_Click
    Private Sub CascadeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CascadeToolStripMenuItem.Click
        ' LayoutMdi moves only this form's MDI children and leaves the parent's own size
        ' unchanged. Cascade stacks the children, each offset from the one before.
        Me.LayoutMdi(MdiLayout.Cascade)
    End Sub
    'Activate TileVertical menu: Declare: TileVerticalToolStripMenuItem_Click 
    Private Sub TileVerticalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileVerticalToolStripMenuItem.Click
        ' Resizes the open children so that all are visible at once, tiled vertically within the
        ' parent's client area.
        Me.LayoutMdi(MdiLayout.TileVertical)
    End Sub
    'Activate TileHorizontal menu: Declare: TileHorizontalToolStripMenuItem_Click
    Private Sub TileHorizontalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileHorizontalToolStripMenuItem.Click
        ' Works like the vertical tiling handler, but uses the horizontal arrangement.
        Me.LayoutMdi(MdiLayout.TileHorizontal)
    End Sub
    'Activate ArrangeIcons menu: Declare: ArrangeIconsToolStripMenuItem_Click
    Private Sub ArrangeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArrangeIconsToolStripMenuItem.Click
        ' ArrangeIcons lines up only the minimized children. Restored or maximized windows stay
        ' where they are.
        Me.LayoutMdi(MdiLayout.ArrangeIcons)
    End Sub
    'Activate CloseAll menu: Declare: CloseAllToolStripMenuItem_Click 
    Private Sub CloseAllToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseAllToolStripMenuItem.Click
        ' Close all child forms of the parent.
        Dim ChildForm As Form
        ' MdiChildren returns an array of the current children, so closing windows inside the loop
        ' does not disturb the enumeration. If a child's own closing handler cancels, that child
        ' stays open and the loop moves on to the rest.
        For Each ChildForm In Me.MdiChildren
            ' Close raises the child's closing events exactly as if the user had closed it.
            ChildForm.Close()
        Next
    End Sub

    ''' <summary>
    ''' Shared entry point for the analysis items. Each call makes a separate Table_SS window, so
    ''' choosing the same item twice opens two independent windows. Indx is passed through
    ''' unchecked, so any value a handler supplies reaches the new window.
    ''' </summary>
    Private Sub Show_P3Choices(ByVal Indx As Integer)
        ' Create a new instance of the form to be created.
        Dim ChildForm As New Table_SS
        ' Set the Parent Form of the Child window.
        ChildForm.MdiParent = Me
        ' Display the form.
        ChildForm.p3code = Indx
        ' p3code is assigned before Show, and Show raises the form's Load event. Any Load-time
        ' code in the window therefore sees the chosen value rather than the property's default.
        ChildForm.Show()
    End Sub

#Region "Parameter #3 of Table_SS"
    'This region to show menu options in Parameter #3
    '-------------------------------------------------------------------------------------------------------------

    Private Sub ComparisonOfTwoProportionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComparisonOfTwoProportionsToolStripMenuItem.Click
        ' 31 here and 311 for the odds-ratio item are separate whole values, not a prefix and an
        ' extension. No two handlers in this class pass the same code.
        Call Show_P3Choices(31)
    End Sub

    Private Sub ComparisonOfTwoProportionsUsingOddsRatioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComparisonOfTwoProportionsUsingOddsRatioToolStripMenuItem.Click
        Call Show_P3Choices(311)
    End Sub

    Private Sub ComparisonOfTwoProportionsWhenOneProportionIsKnownToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComparisonOfTwoProportionsWhenOneProportionIsKnownToolStripMenuItem.Click
        ' Codes need not be consecutive: this item uses 33, and no handler in this class passes
        ' 32.
        Call Show_P3Choices(33)
    End Sub

    Private Sub TwoSampleTTestEqualVarianceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TwoSampleTTestEqualVarianceToolStripMenuItem.Click
        ' The five test items from here down use 51 through 55, in order.
        Call Show_P3Choices(51)
    End Sub

    Private Sub TwoSampleTTestUnequalVarianceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TwoSampleTTestUnequalVarianceToolStripMenuItem.Click
        Call Show_P3Choices(52)
    End Sub

    Private Sub OneSampleTTestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OneSampleTTestToolStripMenuItem.Click
        Call Show_P3Choices(53)
    End Sub

    Private Sub WilcoxonMannWhitneyUTestToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WilcoxonMannWhitneyUTestToolStripMenuItem.Click
        Call Show_P3Choices(54)
    End Sub

    Private Sub WilcoxonMannWhitneyUTestNoTiesAnticipatedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WilcoxonMannWhitneyUTestNoTiesAnticipatedToolStripMenuItem.Click
        Call Show_P3Choices(55)
    End Sub

    Private Sub ComparisonOfTwoRatesPoissonToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComparisonOfTwoRatesPoissonToolStripMenuItem.Click
        ' 61 and 611 follow the same shape as 31 and 311: the ratio variant repeats the base code
        ' with a trailing 1.
        Call Show_P3Choices(61)
    End Sub

    Private Sub ComparisonOfTwoRatesPoissonUsingRiskRatioToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComparisonOfTwoRatesPoissonUsingRiskRatioToolStripMenuItem.Click
        Call Show_P3Choices(611)
    End Sub

    Private Sub PostmarketingSurveillanceNoComparisonGroupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PostmarketingSurveillanceNoComparisonGroupToolStripMenuItem.Click
        ' The four surveillance items use 65 through 68, in order.
        Call Show_P3Choices(65)
    End Sub

    Private Sub PostmarketingSurveillanceKnownBackgroundIncidenceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PostmarketingSurveillanceKnownBackgroundIncidenceToolStripMenuItem.Click
        Call Show_P3Choices(66)
    End Sub

    Private Sub PostmarketingSurveillanceComparativeStudiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PostmarketingSurveillanceComparativeStudiesToolStripMenuItem.Click
        Call Show_P3Choices(67)
    End Sub

    Private Sub PostmarketingSurveillanceMatchedCaseControlStudiesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PostmarketingSurveillanceMatchedCaseControlStudiesToolStripMenuItem.Click
        Call Show_P3Choices(68)
    End Sub

    Private Sub PairedBinaryDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PairedBinaryDataToolStripMenuItem.Click
        ' The four paired-data items use 81 through 84.
        Call Show_P3Choices(81)
    End Sub

    Private Sub PairedBinaryDataUsingDiscordantToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PairedBinaryDataUsingDiscordantToolStripMenuItem.Click
        Call Show_P3Choices(82)
    End Sub

    Private Sub PairedOrderedCategoricalDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PairedOrderedCategoricalDataToolStripMenuItem.Click
        Call Show_P3Choices(83)
    End Sub

    Private Sub PairedContinuousDataToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PairedContinuousDataToolStripMenuItem.Click
        Call Show_P3Choices(84)
    End Sub

    Private Sub SingleProportionLargePopulationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SingleProportionLargePopulationToolStripMenuItem.Click
        ' Codes 91 through 98 run in sequence across the next eight items.
        Call Show_P3Choices(91)
    End Sub

    Private Sub SingleProportionSmallSampleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SingleProportionSmallSampleToolStripMenuItem.Click
        Call Show_P3Choices(92)
    End Sub

    Private Sub DifferenceInProportionsIndependentGroupsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DifferenceInProportionsIndependentGroupsToolStripMenuItem.Click
        Call Show_P3Choices(93)
    End Sub

    Private Sub OddsRatioIndependentGroupsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OddsRatioIndependentGroupsToolStripMenuItem.Click
        Call Show_P3Choices(94)
    End Sub

    Private Sub DifferenceInProportionsMatchedGroupsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DifferenceInProportionsMatchedGroupsToolStripMenuItem.Click
        Call Show_P3Choices(95)
    End Sub

    Private Sub SingleMeanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SingleMeanToolStripMenuItem.Click
        Call Show_P3Choices(96)
    End Sub

    Private Sub DifferenceBetweenTwoMeansIndependentGroupsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DifferenceBetweenTwoMeansIndependentGroupsToolStripMenuItem.Click
        Call Show_P3Choices(97)
    End Sub

    Private Sub DifferenceBetweenTwoMeansMatchedGroupsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DifferenceBetweenTwoMeansMatchedGroupsToolStripMenuItem.Click
        Call Show_P3Choices(98)
    End Sub

    Private Sub ExponentialSurvivalUsingProportionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExponentialSurvivalUsingProportionsToolStripMenuItem.Click
        Call Show_P3Choices(71)
    End Sub

    Private Sub ExponentialSurvivalUsingHRToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExponentialSurvivalUsingHRToolStripMenuItem.Click
        Call Show_P3Choices(72)
    End Sub

    Private Sub OneCompetingRiskToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OneCompetingRiskToolStripMenuItem.Click
        ' 741 and 742 appear before 731 and 732 in the file. Handler order has no effect, because
        ' each handler is tied to its item by its Handles clause.
        Call Show_P3Choices(741)
    End Sub

    Private Sub TwoCompetingRisksToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TwoCompetingRisksToolStripMenuItem.Click
        Call Show_P3Choices(742)
    End Sub

    Private Sub KnownCensoredProportionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KnownCensoredProportionsToolStripMenuItem.Click
        Call Show_P3Choices(731)
    End Sub

    Private Sub UnknownCensoredProportionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnknownCensoredProportionsToolStripMenuItem.Click
        Call Show_P3Choices(732)
    End Sub

    Private Sub PearsonToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PearsonToolStripMenuItem.Click
        ' Pearson uses 191 and 193, and Spearman uses 194; no handler in this class passes 192.
        Call Show_P3Choices(191)
    End Sub

    Private Sub PearsonUsingConfidenceIntervalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PearsonUsingConfidenceIntervalToolStripMenuItem.Click
        Call Show_P3Choices(193)
    End Sub

    Private Sub SpearmanUsingConfidenceIntervaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpearmanUsingConfidenceIntervaToolStripMenuItem.Click
        Call Show_P3Choices(194)
    End Sub

    Private Sub AgreementOrReproducabilityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgreementOrReproducabilityToolStripMenuItem.Click
        ' The agreement items use 2011, 2012, 2013 and 2015, skipping 2014.
        Call Show_P3Choices(2011)
    End Sub

    Private Sub SingleObserverErrorToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SingleObserverErrorToolStripMenuItem.Click
        Call Show_P3Choices(2012)
    End Sub

    Private Sub AgreementAndReproducabilityToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AgreementAndReproducabilityToolStripMenuItem.Click
        Call Show_P3Choices(2013)
    End Sub

    Private Sub InterobserverAgreementCohenKappaToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles InterobserverAgreementCohenKappaToolStripMenuItem.Click
        Call Show_P3Choices(2015)
    End Sub

    Private Sub IntraclassCorrelationCoefficientConfidenceIntervalApproachToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntraclassCorrelationCoefficientConfidenceIntervalApproachToolStripMenuItem.Click
        Call Show_P3Choices(2021)
    End Sub

    Private Sub IntraclassCorrelationCoefficientHypothesisTestingApproachToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IntraclassCorrelationCoefficientHypothesisTestingApproachToolStripMenuItem.Click
        Call Show_P3Choices(2022)
    End Sub

    Private Sub DoseResponseDesignsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DoseResponseDesignsToolStripMenuItem.Click
        ' The three-digit 141 sits beside the four-digit 1421 and 1422 below; each is still a
        ' distinct value.
        Call Show_P3Choices(141)
    End Sub

    Private Sub BinaryOutcomesToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BinaryOutcomesToolStripMenuItem1.Click
        Call Show_P3Choices(1421)
    End Sub

    Private Sub ContinuousEndpointToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContinuousEndpointToolStripMenuItem.Click
        Call Show_P3Choices(1422)
    End Sub

#Region "Y. Continuous response"
    '-------------------------------------------------------------------------------------------------------------

    Private Sub NormalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NormalToolStripMenuItem.Click
        ' The #Region blocks only group code in the editor and change nothing at run time, so
        ' these nested handlers behave like all the others.
        Call Show_P3Choices(2111)
    End Sub

    Private Sub NonnormalToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NonnormalToolStripMenuItem.Click
        Call Show_P3Choices(2112)
    End Sub
#End Region


#End Region


#Region "Z."

#Region "Y. Single sampling plan"

    Private Sub OneSampleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OneSampleToolStripMenuItem.Click
        ' The single and double sampling plans use 2121, 2122 and 2123.
        Call Show_P3Choices(2121)
    End Sub

#End Region

#Region "Y. Double sampling plan"

    Private Sub TwoSampleDesignToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TwoSampleDesignToolStripMenuItem.Click
        Call Show_P3Choices(2122)
    End Sub

    Private Sub TwoSampleDesignPairedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TwoSampleDesignPairedToolStripMenuItem.Click
        Call Show_P3Choices(2123)
    End Sub

#End Region

    Private Sub ReceiverOperatingCurvesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReceiverOperatingCurvesToolStripMenuItem.Click
        ' 213 has three digits and is a separate value from 2121 through 2123.
        Call Show_P3Choices(213)
    End Sub

#End Region


    Private Sub FlemingToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FlemingToolStripMenuItem.Click
        ' The five single-arm design items use 171 through 175.
        Call Show_P3Choices(171)
    End Sub

    Private Sub AHernToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AHernToolStripMenuItem.Click
        Call Show_P3Choices(172)
    End Sub

    Private Sub SimonTwostageToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimonTwostageToolStripMenuItem.Click
        Call Show_P3Choices(173)
    End Sub

    Private Sub BayesianTwostageSingleThresholdToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BayesianTwostageSingleThresholdToolStripMenuItem.Click
        Call Show_P3Choices(174)
    End Sub

    Private Sub BayesianTwostageDualThresholdToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BayesianTwostageDualThresholdToolStripMenuItem.Click
        Call Show_P3Choices(175)
    End Sub

    Private Sub CaseAndMorganEDAToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaseAndMorganEDAToolStripMenuItem.Click
        ' The four items that follow use 181 through 184.
        Call Show_P3Choices(181)
    End Sub

    Private Sub CaseAndMorganETSLToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CaseAndMorganETSLToolStripMenuItem.Click
        Call Show_P3Choices(182)
    End Sub

    Private Sub BryantAndDayToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BryantAndDayToolStripMenuItem.Click
        Call Show_P3Choices(183)
    End Sub

    Private Sub SimonWittesAndEllenbergToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SimonWittesAndEllenbergToolStripMenuItem.Click
        Call Show_P3Choices(184)
    End Sub

    Private Sub PreAndPostInterventionMeansToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreAndPostInterventionMeansToolStripMenuItem.Click
        ' The three intervention items use 101, 102 and 103.
        Call Show_P3Choices(101)
    End Sub

    Private Sub PostinterventionSlopesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PostinterventionSlopesToolStripMenuItem.Click
        Call Show_P3Choices(102)
    End Sub

    Private Sub SelectedPostinterventionAssessmentsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectedPostinterventionAssessmentsToolStripMenuItem.Click
        Call Show_P3Choices(103)
    End Sub

    Private Sub ContinuousOutcomeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContinuousOutcomeToolStripMenuItem.Click
        ' ContinuousOutcomeToolStripMenuItem and the Item1 control below are two separate menu
        ' items with separate handlers, passing 1211 and 1212.
        Call Show_P3Choices(1211)
    End Sub

    Private Sub ContinuousOutcomeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContinuousOutcomeToolStripMenuItem1.Click
        Call Show_P3Choices(1212)
    End Sub

    Private Sub BinaryOutcomeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BinaryOutcomeToolStripMenuItem.Click
        ' The same pairing of item and Item1 applies here, with 1221 and 1222.
        Call Show_P3Choices(1221)
    End Sub

    Private Sub BinaryOutcomeToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BinaryOutcomeToolStripMenuItem1.Click
        Call Show_P3Choices(1222)
    End Sub

    Private Sub OrdinalOutcomeToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OrdinalOutcomeToolStripMenuItem.Click
        ' This item passes 1232, and no handler in this class passes 1231.
        Call Show_P3Choices(1232)
    End Sub

    Private Sub RateOutcomeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RateOutcomeToolStripMenuItem.Click
        ' From here on, handlers omit Call and ByVal. Both are optional in Visual Basic, and
        ' parameters default to ByVal, so these handlers behave the same as the earlier ones.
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
        ' 1310 and 1320 end in 0 and sit ahead of their variants ending in 1 and 2.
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
        ' The largest codes here, 119111 and 119112, still sit far below the Integer limit.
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
        ' 11912 has five digits and is a separate value from the six-digit 119112 above.
        Show_P3Choices(11912)
    End Sub

    Private Sub DifferenceOfProportionsIndependentGroupsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DifferenceOfProportionsIndependentGroupsToolStripMenuItem.Click
        Show_P3Choices(11921)
    End Sub

    Private Sub DifferenceOfProportionsMatchedPairedGroupsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DifferenceOfProportionsMatchedPairedGroupsToolStripMenuItem.Click
        Show_P3Choices(11922)
    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        ' Each click creates a new About box.
        Dim dlg As New AboutForm
        ' ShowDialog is modal here but is given no owner, unlike the file dialogs, which pass Me.
        ' The handler waits until the box is closed.
        dlg.ShowDialog()
    End Sub

    Private Sub ProportionalOddsUsingGammaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProportionalOddsUsingGammaToolStripMenuItem.Click
        Show_P3Choices(41)
    End Sub

    Private Sub ProportionalOddsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProportionalOddsToolStripMenuItem.Click
        ' Each click builds a fresh DialogOrdinal, so the maximum set below applies only to this
        ' instance, not to the non-proportional dialog.
        Dim dlg As New DialogOrdinal
        dlg.Text = "Ordered Categorical Outcomes - Proportional Odds"
        ' Caps the category count at 7, matching the highest code produced below. The minimum is
        ' whatever the dialog itself defines.
        dlg.NUD_CatGrps.Maximum = 7
        ' Any result other than OK opens no window.
        If dlg.ShowDialog() = DialogResult.OK Then
            ' Convert.ToInt32 rounds a Decimal to the nearest whole number, sending halves to the
            ' even neighbour, so 4.5 would become 4.
            Dim NumCats As Integer = Convert.ToInt32(dlg.NUD_CatGrps.Value)
            ' The code is 42 followed by the count, so 5 categories give 425. A count outside 3 to
            ' 7 matches none of these tests and opens nothing. Each test compares against a
            ' different value, so at most one window opens.
            If NumCats = 3 Then Show_P3Choices(423)
            If NumCats = 4 Then Show_P3Choices(424)
            If NumCats = 5 Then Show_P3Choices(425)
            If NumCats = 6 Then Show_P3Choices(426)
            If NumCats = 7 Then Show_P3Choices(427)
        End If
    End Sub

    Private Sub NonproportionalOddsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NonproportionalOddsToolStripMenuItem.Click
        Dim dlg As New DialogOrdinal
        dlg.Text = "Ordered Categorical Outcomes - Non-proportional Odds"
        ' Caps the count at 5, lower than the proportional-odds dialog's 7.
        dlg.NUD_CatGrps.Maximum = 5
        If dlg.ShowDialog() = DialogResult.OK Then
            Dim NumCats As Integer = Convert.ToInt32(dlg.NUD_CatGrps.Value)
            ' Uses the same scheme with 43 in front: 3 gives 433, 4 gives 434 and 5 gives 435, and
            ' any other count opens no window.
            If NumCats = 3 Then Show_P3Choices(433)
            If NumCats = 4 Then Show_P3Choices(434)
            If NumCats = 5 Then Show_P3Choices(435)
            If NumCats = 6 Then Show_P3Choices(436)
        End If
    End Sub

    ''' <summary>
    ''' The body is empty, so clicking this item opens no window and changes nothing.
    ''' </summary>
    Private Sub SteppedWedgeDesignsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SteppedWedgeDesignsToolStripMenuItem.Click
    End Sub

End Class
