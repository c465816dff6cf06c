''' <summary>
''' Maps a numeric design code to the labels and four integer settings for one sample-size
''' calculation screen, and hands both back to the caller through ByRef arrays. A single Select Case
''' in Para_Collection picks the case, and each case builds a new label array and a new integer
''' array together. The label array starts with a title, then lists the input labels, then an empty
''' string, then the output labels, with more empty strings splitting the outputs into groups. The
''' third and fourth integers follow that label layout, so any edit to a case's labels needs a
''' matching edit to its integers. Nothing is kept between calls.
''' </summary>
Module Mdl_P3Main
    ''' <summary>
    ''' Fills PLst and PVbl for the code in p3choice by pointing both ByRef parameters at newly
    ''' built arrays, so the caller's variables get fresh arrays rather than changed copies of the
    ''' old ones. In every case below, PVbl(2) equals the number of labels between the title at
    ''' PLst(0) and the first empty string. PVbl(3) is that count minus one when the last input is
    ''' the one-sided or two-sided choice, and -9 otherwise, so the sidedness label sits at
    ''' PLst(PVbl(3) + 1). PVbl(0) and PVbl(1) are set separately for each case and are not derived
    ''' from the labels here.
    ''' </summary>
    Public Sub Para_Collection(p3choice As Integer, ByRef PLst As String(), ByRef PVbl As Integer())

        ' There is no Case Else, so a code that matches no case leaves PLst and PVbl exactly as
        ' the caller passed them, whether that is an earlier pair of arrays or Nothing.
        Select Case p3choice
            Case 31   'Comparison of Two Proportions
                ' The outputs form two groups, each opened by a heading label and separated by an
                ' empty string, so PLst holds 17 entries: the title, six inputs, a blank, the χ2
                ' heading with three sizes, a blank, and the Fisher heading with three sizes.
                PLst = New String() {"Comparison of Two Proportions",
                                     "Significance level, α", "Power, 1-β", "Standard group proportion, πS", "Test group proportion, πT",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Sample Size, χ2 Test", "Standard group, nS", "Test group, nT", "Total, N", "",
                                     "Sample Size, Fisher’s Exact Test", "Standard group, nS", "Test group, nT", "Total, N"}
                ' Six inputs sit at PLst(1) to PLst(6) before the blank at PLst(7), giving 6. The
                ' sidedness choice is PLst(6), the sixth input, so the fourth value is 6 - 1 = 5,
                ' and PLst(5 + 1) finds it.
                PVbl = {17, 180, 6, 5}

            Case 311   'Comparison of Two Proportions using Odds Ratio
                ' This layout matches code 31 except that the fourth input is an odds ratio
                ' instead of a test group proportion, so the input count, blank positions and
                ' output groups are unchanged.
                PLst = New String() {"Comparison of Two Proportions using Odds Ratio",
                                     "Significance level, α", "Power, 1-β", "Standard group proportion, πS",
                                     "Odds Ratio, OR", "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Sample Size, χ2 Test", "Standard group, nS", "Test group, nT", "Total, N", "",
                                     "Sample Size, Fisher’s Exact Test", "Standard group, nS", "Test group, nT", "Total, N"}
                ' All four integers match code 31 because the label layout is the same: six inputs
                ' with sidedness last and two three-line output groups.
                PVbl = {17, 180, 6, 5}

            Case 33   'Comparison of Two Proportions when One Proportion is Known
                PLst = New String() {"Comparison of Two Proportions when One Proportion is Known",
                                     "Significance level, α", "Power, 1-β", "Known group proportion, πKnown", "Test group proportion, πT",
                                     "One-sided or Two-sided", "", "Sample Size, N"}
                ' With no allocation ratio there are only five inputs. Sidedness is the fifth,
                ' which gives 5 and 4, and a single sample size label follows the blank at
                ' PLst(6).
                PVbl = {14, 180, 5, 4}

            Case 41   'Proportional Odds - Using Gamma
                PLst = New String() {"Proportional Odds - Using Gamma",
                                     "Significance level, α", "Power, 1-β", "Planned Odds Ratio, OR_Plan", "Gamma, Γ",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total, N"}
                ' Six inputs end with sidedness, which gives 6 and 5. The three sample size
                ' outputs follow the blank at PLst(7) and have no heading label.
                PVbl = {5, 180, 6, 5}

            ' Codes 423 to 427 differ only in how many standard group proportions they list, and
            ' the last digit of each code equals that count. Each adds one label and raises the
            ' third and fourth integers by one over the code before it.
            Case 423   'Proportional Odds (3 ordered categories)
                PLst = New String() {"Proportional Odds (3 ordered categories)",
                                     "Significance level, α", "Power, 1-β", "Planned Odds Ratio, OR_Plan",
                                     "Standard group proportion 1, πS1", "Standard group proportion 2, πS2",
                                     "Standard group proportion 3, πS3",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total, N"}
                ' Three category proportions join the five shared inputs (α, power, odds ratio,
                ' allocation and sidedness), making eight. Sidedness is the eighth input, so the
                ' fourth value is 7.
                PVbl = {5, 180, 8, 7}

            Case 424   'Proportional Odds (4 ordered categories)
                PLst = New String() {"Proportional Odds (4 ordered categories)",
                                     "Significance level, α", "Power, 1-β", "Planned Odds Ratio, OR_Plan",
                                     "Standard group proportion 1, πS1", "Standard group proportion 2, πS2", "Standard group proportion 3, πS3", "Standard group proportion 4, πS4",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total, N"}
                ' Four proportions raise the input count to 3 + 4 + 2 = 9, and sidedness moves to
                ' the ninth place, which gives 8.
                PVbl = {5, 180, 9, 8}

            Case 425   'Proportional Odds (5 ordered categories)
                PLst = New String() {"Proportional Odds (5 ordered categories)",
                                     "Significance level, α", "Power, 1-β", "Planned Odds Ratio, OR_Plan",
                                     "Standard group proportion 1, πS1", "Standard group proportion 2, πS2", "Standard group proportion 3, πS3", "Standard group proportion 4, πS4", "Standard group proportion 5, πS5",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total, N"}
                ' Five proportions give 3 + 5 + 2 = 10 inputs, so the fourth value is 9 and the
                ' sidedness label is PLst(10).
                PVbl = {5, 180, 10, 9}

            Case 426   'Proportional Odds (6 ordered categories)
                PLst = New String() {"Proportional Odds (6 ordered categories)",
                                     "Significance level, α", "Power, 1-β", "Planned Odds Ratio, OR_Plan",
                                     "Standard group proportion 1, πS1", "Standard group proportion 2, πS2", "Standard group proportion 3, πS3", "Standard group proportion 4, πS4", "Standard group proportion 5, πS5", "Standard group proportion 6, πS6",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total, N"}
                ' Six proportions give 3 + 6 + 2 = 11 inputs, so the fourth value is 10.
                PVbl = {5, 180, 11, 10}

            Case 427   'Proportional Odds (7 ordered categories)
                PLst = New String() {"Proportional Odds (7 ordered categories)",
                                     "Significance level, α", "Power, 1-β", "Planned Odds Ratio, OR_Plan",
                                     "Standard group proportion 1, πS1", "Standard group proportion 2, πS2", "Standard group proportion 3, πS3", "Standard group proportion 4, πS4", "Standard group proportion 5, πS5", "Standard group proportion 6, πS6",
                                     "Standard group proportion 7, πS7",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total, N"}
                ' Seven proportions give 3 + 7 + 2 = 12 inputs, so the fourth value is 11 and the
                ' blank separator sits at PLst(13).
                PVbl = {17, 180, 12, 11}

            ' Codes 433 to 435 list a standard and a test group proportion for each category, with
            ' no odds ratio input. The last digit gives the category count, and each extra
            ' category adds two inputs.
            Case 433   'Non-Proportional Odds (3 ordered categories)
                PLst = New String() {"Non-Proportional Odds (3 ordered categories)",
                                     "Significance level, α", "Power, 1-β",
                                     "Standard group proportion 1, πS1", "Standard group proportion 2, πS2", "Standard group proportion 3, πS3",
                                     "Test group proportion 1, πT1", "Test group proportion 2, πT2", "Test group proportion 3, πT3",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total, N"}
                ' Two leading inputs, three standard and three test proportions, then allocation
                ' and sidedness give 2 + 6 + 2 = 10 inputs, so the integers are 10 and 9.
                PVbl = {5, 180, 10, 9}

            Case 434   'Non-Proportional Odds (4 ordered categories)
                PLst = New String() {"Non-Proportional Odds (4 ordered categories)",
                                     "Significance level, α", "Power, 1-β",
                                     "Standard group proportion 1, πS1", "Standard group proportion 2, πS2", "Standard group proportion 3, πS3", "Standard group proportion 4, πS4",
                                     "Test group proportion 1, πT1", "Test group proportion 2, πT2", "Test group proportion 3, πT3", "Test group proportion 4, πT4",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total, N"}
                ' Four categories double to eight proportion inputs, which gives 2 + 8 + 2 = 12
                ' inputs and a fourth value of 11.
                PVbl = {5, 180, 12, 11}

            Case 435   'Non-Proportional Odds (5 ordered categories)
                PLst = New String() {"Non-Proportional Odds (5 ordered categories)",
                                     "Significance level, α", "Power, 1-β",
                                     "Standard group proportion 1, πS1", "Standard group proportion 2, πS2", "Standard group proportion 3, πS3", "Standard group proportion 4, πS4", "Standard group proportion 5, πS5",
                                     "Test group proportion 1, πT1", "Test group proportion 2, πT2", "Test group proportion 3, πT3", "Test group proportion 4, πT4", "Test group proportion 5, πT5",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total, N"}
                ' Five categories give 2 + 10 + 2 = 14 inputs and a fourth value of 13, the
                ' longest input list among codes 423 to 435.
                PVbl = {5, 180, 14, 13}

            Case 51   'Two-Sample t-Test - Equal Variance
                PLst = New String() {"Two-Sample t-Test - Equal Variance",
                                     "Significance level, α", "Power, 1-β", "Difference in Means, δ", "Standard Deviation, σ",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total, N"}
                ' Six inputs with sidedness last give 6 and 5. The outputs list nS, nT and then
                ' the total, with no heading label.
                PVbl = {5, 140, 6, 5}

            Case 52   'Two-Sample t-Test - Unequal Variances
                PLst = New String() {"Two-Sample t-Test - Unequal Variances",
                                     "Significance level, α", "Power, 1-β", "Difference in Means, δ", "Standard Deviation of standard group, σS",
                                     "Variances' ratio, τ",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total, N"}
                ' The extra variance ratio input, placed before allocation, raises the count to 7
                ' and puts sidedness at index 6.
                PVbl = {6, 210, 7, 6}

            Case 53   'One-Sample t-Test
                PLst = New String() {"One-Sample t-Test",
                                     "Significance level, α", "Power, 1-β", "Difference in Means, δ", "Standard Deviation, σ",
                                     "One-sided or Two-sided", "",
                                     "Sample Size, N"}
                ' The one-sample test has no allocation ratio, so it has five inputs (which gives
                ' 5 and 4) and a single output label.
                PVbl = {4, 140, 5, 4}

            Case 54   'Wilcoxon-Mann-Whitney U-Test
                PLst = New String() {"Wilcoxon-Mann-Whitney U-Test",
                                     "Significance level, α", "Power, 1-β", "Difference in Means, δ", "Standard Deviation, σ",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total, N"}
                ' The input labels and all four integers match code 51; only the title differs.
                PVbl = {5, 140, 6, 5}

            Case 55   'Wilcoxon-Mann-Whitney U-Test - no ties anticipated
                PLst = New String() {"Wilcoxon-Mann-Whitney U-Test - no ties anticipated",
                                     "Significance level, α", "Power, 1-β", "Probability, P",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total, N"}
                ' One probability input replaces δ and σ, which leaves five inputs, so the
                ' integers are 5 and 4.
                PVbl = {4, 140, 5, 4}

            Case 61   'Comparison of Two Rates (Poisson)
                PLst = New String() {"Comparison of Two Rates (Poisson)",
                                     "Significance level, α", "Power, 1-β", "Standard group rate, λS", "Test group rate, λT",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Exposure in per-person unit", "Standard group, PUS", "Test group, PUT", "Total, PU"}
                ' The outputs are exposures rather than subject counts. A heading label at PLst(8)
                ' comes right after the blank at PLst(7) and is followed by three exposure labels.
                PVbl = {14, 140, 6, 5}

            Case 611   'Comparison of Two Rates (Poisson) using Risk Ratio
                PLst = New String() {"Comparison of Two Rates (Poisson) using Risk Ratio",
                                     "Significance level, α", "Power, 1-β", "Standard group rate, λS",
                                     "Risk ratio, RR",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Exposure in per-person unit", "Standard group, PUS", "Test group, PUT", "Total, PU"}
                ' A risk ratio replaces the test group rate, which keeps six inputs and the same
                ' integers as code 61.
                PVbl = {14, 140, 6, 5}

            Case 65   'Post-marketing surveillance - No comparison group
                PLst = New String() {"Post-marketing surveillance - No comparison group",
                                     "Anticipated Incidence, λ", "Number of reactions, r", "Probability of success, 1-gamma",
                                     "",
                                     "Sample Size, N"}
                ' There are three inputs and no sidedness choice, so the fourth value is -9. No
                ' significance level or power label is listed for this code.
                PVbl = {3, 180, 3, -9}

            Case 66   'Post-marketing surveillance - Known Background Incidence
                PLst = New String() {"Post-marketing surveillance - Known Background Incidence",
                                     "Significance level, α", "Power, 1-β", "Background Incidence, λBack", "Additional Incidence, εPlan",
                                     "One-sided or Two-sided", "",
                                     "Sample Size, N"}
                ' Five inputs with sidedness fifth give 5 and 4, and one sample size output
                ' follows the blank.
                PVbl = {4, 180, 5, 4}

            Case 67   'Post-marketing surveillance - Comparative studies
                PLst = New String() {"Post-marketing surveillance - Comparative studies",
                                     "Significance level, α", "Power, 1-β", "Anticipated Background Incidence, λC", "Additional Incidence, εPlan",
                                     "Control-treated Ratio, k",
                                     "One-sided or Two-sided", "",
                                     "Sample Size", "Number of controls, nC", "Number of cases, nT", "Total Sample Size, N"}
                ' Six inputs with sidedness sixth give 6 and 5. A heading label opens the
                ' controls, cases and total outputs.
                PVbl = {4, 200, 6, 5}

            Case 68   'Post-marketing surveillance - Matched Case-Control Studies
                PLst = New String() {"Post-marketing surveillance - Matched Case-Control Studies",
                                     "Significance level, α", "Power, 1-β", "Anticipated Background Incidence, λC", "Additional Incidence, εPlan",
                                     "Control-treated Ratio, m",
                                     "One-sided or Two-sided", "",
                                     "Sample Size", "Number of controls, nControls", "Number of cases, nCases", "Total Sample Size, N"}
                ' The integers are identical to code 67. The ratio input is labelled m, and the
                ' outputs name controls and cases under the same heading pattern.
                PVbl = {4, 200, 6, 5}

            Case 71   'Exponential Survival - Using Proportions
                PLst = New String() {"Exponential Survival - Using Proportions",
                                     "Significance level, α", "Power, 1-β",
                                     "Standard group proportion, πS", "Test group proportion, πT",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Total Number of Events, E", "Standard group, nS", "Test group, nT", "Total Sample Size, N"}
                ' The outputs start with the total event count E before the three sample sizes.
                ' Six inputs give 6 and 5.
                PVbl = {5, 180, 6, 5}

            Case 72   'Exponential Survival - Using HR
                PLst = New String() {"Exponential Survival - Using HR",
                                     "Significance level, α", "Power, 1-β",
                                     "Standard group proportion, πS", "Hazard ratio, HR_Plan",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Total Number of Events, E", "Standard group, nS", "Test group, nT", "Total Sample Size, N"}
                ' A hazard ratio replaces the test group proportion, and the count and integers
                ' match code 71.
                PVbl = {5, 180, 6, 5}

            Case 731   'Competing Risks - Sub-distribution with known censored proportions
                PLst = New String() {"Competing Risks - Sub-distribution with known censored proportions",
                                     "Significance level, α", "Power, 1-β",
                                     "Hazard ratio, subHR_Plan",
                                     "Cumulative Incidence for main event in standard group, CMImainS", "Cumulative Incidence for main event in test group, CMImainT",
                                     "Proportion of censored observations in standard group, cS", "Proportion of censored observations in test group, cT",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Total Number of Events, E", "Standard group, nS", "Test group, nT", "Total Sample Size, N"}
                ' Three shared inputs, two cumulative incidences, two censored proportions, and
                ' allocation plus sidedness give 3 + 2 + 2 + 2 = 9 inputs, so the integers are 9
                ' and 8.
                PVbl = {5, 330, 9, 8}

            Case 732   'Competing Risks - Sub-distribution with unknown censored proportions
                PLst = New String() {"Competing Risks - Sub-distribution with unknown censored proportions",
                                     "Significance level, α", "Power, 1-β",
                                     "Hazard ratio, subHR_Plan",
                                     "Cumulative Incidence for main event, CMImain",
                                     "Time point of CMImain",
                                     "Time period of accrual, a",
                                     "Time period of follow up, f",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Total Number of Events, E", "Standard group, nS", "Test group, nT", "Total Sample Size, N"}
                ' Timing inputs replace the censored proportions, but the count stays at 9: three
                ' shared inputs, one incidence, its time point, accrual, follow up, allocation and
                ' sidedness.
                PVbl = {5, 250, 9, 8}

            Case 741   'Competing Risks - Cause-specific (one competing risk)
                PLst = New String() {"Competing Risks - Cause-specific (one competing risk)",
                                     "Significance level, α", "Power, 1-β",
                                     "Hazard ratio, csHR_Plan",
                                     "Cumulative Incidence for main event in Standard group, CMImainS", "Cumulative Incidence for main event in Test group, CMImainT", "Cumulative Incidence for competing event in Standard group, CMIcrS", "Cumulative Incidence for competing event in Test group, CMIcrT",
                                     "Time point of CMI, t",
                                     "Time period of accrual, a",
                                     "Time period of follow up, f",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Total Number of Events, E", "Standard group, nS", "Test group, nT", "Total Sample Size, N"}
                ' Four incidences plus three time inputs give 3 + 4 + 3 + 2 = 12 inputs, so the
                ' fourth value is 11.
                PVbl = {5, 350, 12, 11}

            Case 742   'Competing Risks - Cause-specific (two competing risk)
                PLst = New String() {"Competing Risks - Cause-specific (two competing risk)",
                                     "Significance level, α", "Power, 1-β",
                                     "Hazard ratio, csHR_Plan",
                                     "Cumulative Incidence for main event in Standard group, CMImainS", "Cumulative Incidence for main event in Test group, CMImainT", "Cumulative Incidence for competing event 1 in Standard group, CMIcr1S", "Cumulative Incidence for competing event 1 in Test group, CMIcr1T", "Cumulative Incidence for competing event 2 in Standard group, CMIcr2S", "Cumulative Incidence for competing event 2 in Test group, CMIcr2T",
                                     "Time point of CMI, t",
                                     "Time period of accrual, a",
                                     "Time period of follow up, f",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Total Number of Events, E", "Standard group, nS", "Test group, nT", "Total Sample Size, N"}
                ' Six incidences, covering the main event and two competing events in each group,
                ' give 3 + 6 + 3 + 2 = 14 inputs and a fourth value of 13.
                PVbl = {5, 360, 14, 13}

            Case 81   'Paired Binary Data
                PLst = New String() {"Paired Binary Data",
                                     "Significance level, α", "Power, 1-β",
                                     "Anticipated Proportion of Discordant Pairs, πD",
                                     "Anticipated Odds Ratio, ψ", "One-sided or Two-sided", "",
                                     "Number of Matched Pairs, N_Pairs"}
                ' Five inputs ending in sidedness give 5 and 4, with one output for the number of
                ' matched pairs.
                PVbl = {4, 230, 5, 4}

            Case 82   'Paired Binary Data - Using Discordant Matched Pairs Method
                PLst = New String() {"Paired Binary Data - Using Discordant Matched Pairs Method",
                                     "Significance level, α", "Power, 1-β",
                                     "Anticipated Odds Ratio, ψ", "One-sided or Two-sided", "",
                                     "Number of Discordant Pairs"}
                ' Without the discordant proportion input, four inputs remain, so the integers are
                ' 4 and 3.
                PVbl = {6, 200, 4, 3}

            Case 83   'Paired Ordered Categorical Data
                PLst = New String() {"Paired Ordered Categorical Data",
                                     "Significance level, α", "Power, 1-β",
                                     "Anticipated effect size, ηplan", "Standard Deviation, σDis",
                                     "One-sided or Two-sided", "",
                                     "Number of Matched Pairs, N_Pairs"}
                ' Five inputs with sidedness last give 5 and 4.
                PVbl = {4, 200, 5, 4}

            Case 84   'Paired Continuous Data
                PLst = New String() {"Paired Continuous Data",
                                     "Significance level, α", "Power, 1-β",
                                     "Anticipated Difference in Means, δ", "Standard Deviation, σ",
                                     "One-sided or Two-sided", "",
                                     "Number of Matched Pairs, N_Pairs"}
                ' The integers and layout match code 83; only the effect and deviation labels
                ' differ.
                PVbl = {4, 200, 5, 4}

            ' Codes 91 to 98 are confidence interval cases. Their first input names the interval
            ' required instead of α and power, and none lists a sidedness choice, so each fourth
            ' value is -9.
            Case 91  'Single Proportion - large population
                PLst = New String() {"Single Proportion - Large Population",
                                     "Confidence Interval Required", "Width of Interval, ωPlan", "Proportion, πPlan",
                                     "",
                                     "Sample Size"}
                ' Three inputs give 3 and -9, and a single output follows the blank at PLst(4).
                PVbl = {3, 180, 3, -9}

            Case 92  'Single Proportion - small sample
                PLst = New String() {"Single Proportion - Small Sample",
                                     "Confidence Interval Required", "Width of Interval, ωPlan", "Proportion, πPlan",
                                     "",
                                     "Sample Size"}
                ' The labels and integers match code 91; only the title differs.
                PVbl = {3, 180, 3, -9}

            Case 93  'Difference in Proportions - Independent Groups
                PLst = New String() {"Difference in Proportions - Independent Groups",
                                     "Confidence Interval Required", "Width of Interval", "Standard group proportion, πS", "Test group proportion, πT",
                                     "Allocation ratio, φ", "",
                                     "Standard group, nS", "Test group, nT", "Total Sample Size, N"}
                ' Five inputs, with the allocation ratio last, give 5. The three group size
                ' outputs follow the blank at PLst(6).
                PVbl = {8, 180, 5, -9}

            Case 94 'Odds Ratio - Independent Groups
                PLst = New String() {"Odds Ratio - Independent Groups",
                                     "Confidence Interval Required", "Proportion of the OR, ε", "Standard group proportion, πS", "Test group proportion, πT",
                                     "Allocation ratio, φ", "",
                                     "Standard group, nS", "Test group, nT", "Total Sample Size, N"}
                ' Five inputs as in code 93, but the second input is a proportion of the odds
                ' ratio rather than a width.
                PVbl = {5, 180, 5, -9}

            Case 95  'Difference in Proportions - Matched Groups
                PLst = New String() {"Difference in Proportions - Matched Groups",
                                     "Confidence Interval Required", "Width of Interval", "Standard group proportion, πS", "Test group proportion, πT", "Correlation Coefficient , ρ",
                                     "",
                                     "Sample Size, N_Pairs"}
                ' A correlation input takes the place that allocation fills in code 93, which
                ' gives five inputs and a single pairs output.
                PVbl = {7, 180, 5, -9}

            Case 96  'Single mean
                PLst = New String() {"Single Mean",
                                     "Confidence Interval Required", "Width of Interval, ωPlan", "Anticipated Population Standard Deviation, σPlan",
                                     "",
                                     "Sample Size"}
                ' Three inputs give 3 and -9.
                PVbl = {3, 250, 3, -9}

            Case 97  'Difference between two means - Independent Groups
                PLst = New String() {"Difference Between Two Means - Independent Groups",
                                     "Confidence Interval Required", "Width of Interval, ωPlan", "Anticipated Population Standard Deviation, σPlan",
                                     "Allocation ratio, φ", "",
                                     "Standard group, nS", "Test group, nT", "Total Sample Size, N"}
                ' Four inputs, ending with the allocation ratio, and three group size outputs.
                PVbl = {4, 250, 4, -9}

            Case 98  'Difference between two means - Matched Groups
                PLst = New String() {"Difference Between Two Means - Matched Groups",
                                     "Confidence Interval Required", "Width of Interval, ωPlan", "Anticipated Population Standard Deviation, σPair",
                                     "",
                                     "Sample Size, N Pairs"}
                ' Three inputs with a single pairs output.
                PVbl = {5, 250, 3, -9}

            Case 101  'Pre- and Post-intervention Means
                PLst = New String() {"Pre- and Post-intervention means",
                                     "Significance level, α", "Power, 1-β", "Difference in Means, δPlan",
                                     "Standard Deviation, σPlan",
                                     "Number of pre-intervention assessments, v",
                                     "Number of post-intervention assessments, w",
                                     "Correlation, ρ",
                                     "Allocation ratio, φ",
                                     "One-sided or Two-sided", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total, N"}
                ' Nine inputs (α, power, δ, σ, v, w, ρ, φ and sidedness) give 9 and 8.
                PVbl = {5, 220, 9, 8}

            Case 102  'Post-intervention slopes
                PLst = New String() {"Post-intervention slopes",
                                     "Significance level, α", "Power, 1-β", "Difference in slopes, δPlan",
                                     "Standard Deviation, σPlan",
                                     "Correlation, ρ", "Dt^2",
                                     "Allocation ratio, φ",
                                     "One-sided or Two-sided", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total, N"}
                ' Eight inputs, with Dt^2 listed after ρ, give 8 and 7.
                PVbl = {5, 150, 8, 7}

            Case 103  'Selected post-intervention assessments
                PLst = New String() {"Selected post-intervention assessments",
                                     "Significance level, α", "Power, 1-β", "Difference in Means, δPlan",
                                     "Standard Deviation, σPlan", "Design effect, Rweight",
                                     "Allocation ratio, φ",
                                     "One-sided or Two-sided", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total, N"}
                ' Seven inputs, with the design effect before allocation, give 7 and 6.
                PVbl = {5, 150, 7, 6}

            Case 11111  'Non-inferiority - Difference of Means (Independent Groups) - Using means
                PLst = New String() {"Non-inferiority - Difference of Means (Independent Groups) - Using means",
                                     "One-sided Type I error, α", "One-sided Type II error, β", "Standard group mean, μS", "Test group mean, μT", "Standard Deviation, σ", "Non-inferiority limit, η",
                                     "Allocation ratio, φ", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total, N"}
                ' Seven inputs, from α through to the allocation ratio, give 7.
                PVbl = {5, 180, 7, -9}

            Case 11112  'Non-inferiority - Difference of Means (Independent Groups) - Using difference in means
                PLst = New String() {"Non-inferiority - Difference of Means (Independent Groups) - Using difference in means",
                                     "One-sided Type I error, α", "One-sided Type II error, β", "Standardised difference in means, Δ", "Standardised non-inferiority limit, ε",
                                     "Allocation ratio, φ", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total Sample Size, N"}
                ' Standardised inputs shorten the list to five: two errors, Δ, ε and allocation.
                PVbl = {5, 200, 5, -9}

            Case 1112  'Non-inferiority - Difference of Means (Paired)
                PLst = New String() {"Non-inferiority - Difference of Means (Matched Paired Groups)",
                                     "One-sided Type I error, α", "One-sided Type II error, β", "Standardised difference in means, Δ", "Standardised non-inferiority limit, ε",
                                     "",
                                     "Sample Size, Npairs"}
                ' The paired design has no allocation input, which leaves four inputs and a single
                ' Npairs output.
                PVbl = {4, 200, 4, -9}

            Case 1121 'Non-inferiority - Difference of Proportions (Independent Groups)
                PLst = New String() {"Non-inferiority - Difference of Proportions (Independent Groups)",
                                     "One-sided Type I error, α", "One-sided Type II error, β", "Standard group proportion, πS", "Test group proportion, πT", "Non-inferiority limit, η",
                                     "Allocation ratio, φ", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total Sample Size, N"}
                ' Six inputs: two errors, two proportions, the limit and allocation.
                PVbl = {6, 180, 6, -9}

            Case 1122 'Non-inferiority - Difference of Proportions (Paired)
                PLst = New String() {"Non-inferiority - Difference of Proportions (Matched Paired Groups)",
                                     "One-sided Type I error, α", "One-sided Type II error, β", "Standard group proportion, πS", "Test group proportion, πT", "Proportion of positives, π11", "Non-inferiority limit, η",
                                     "",
                                     "Sample Size, Npairs"}
                ' Six inputs, with π11 and the limit in the places that the limit and allocation
                ' fill for code 1121.
                PVbl = {6, 180, 6, -9}

            Case 1131 'Non-inferiority - Hazard ratio
                PLst = New String() {"Non-inferiority – Hazard ratio",
                                   "One-sided Type I error, α", "One-sided Type II error, β", "Hazard ratio, HR Θ0", "Hazard ratio, HR Θ1", "Hazard rate in standard group, λS", "Anticipated duration of patient entry, a", "Follow up duration after recruitment closure, f", "Censoring rate, ξ",
                                   "Allocation ratio, φ", "",
                                   "Sample Size, nS", "Sample Size, nT", "Total Sample Size, N"}
                ' Nine inputs cover two hazard ratios, a standard group rate, entry and follow-up
                ' durations, censoring and allocation.
                PVbl = {9, 250, 9, -9}

            ' The equivalence codes repeat the non-inferiority codes 11111, 11112, 1112, 1121 and
            ' 1122 label for label, apart from the titles and the two-sided error labels, and they
            ' carry the same four integers.
            Case 119111  'Equivalence - Difference of Means (Independent Groups) - Using means
                PLst = New String() {"Equivalence - Difference of Means (Independent Groups) - Using means",
                                     "Two-sided Type I error, α", "Two-sided Type II error, β", "Standard group mean, μS", "Test group mean, μT", "Standard Deviation, σ", "Non-inferiority limit, η",
                                     "Allocation ratio, φ", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total, N"}
                ' Seven inputs, matching code 11111.
                PVbl = {5, 180, 7, -9}

            Case 119112  'Equivalence - Difference of Means (Independent Groups) - Using difference in means
                PLst = New String() {"Equivalence - Difference of Means (Independent Groups) - Using difference in means",
                                     "Two-sided Type I error, α", "Two-sided Type II error, β", "Standardised difference in means, Δ", "Standardised non-inferiority limit, ε",
                                     "Allocation ratio, φ", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total Sample Size, N"}
                ' Five inputs, matching code 11112.
                PVbl = {5, 200, 5, -9}

            Case 11912  'Equivalence - Difference of Means (Paired)
                PLst = New String() {"Equivalence - Difference of Means (Matched Paired Groups)",
                                     "Two-sided Type I error, α", "Two-sided Type II error, β", "Standardised difference in means, Δ", "Standardised non-inferiority limit, ε",
                                     "",
                                     "Sample Size, Npairs"}
                ' Four inputs, matching code 1112.
                PVbl = {4, 200, 4, -9}

            Case 11921  'Equivalence - Difference of Proportions (Independent Groups)
                PLst = New String() {"Equivalence - Difference of Proportions (Independent Groups)",
                                     "Two-sided Type I error, α", "Two-sided Type II error, β", "Standard group proportion, πS", "Test group proportion, πT", "Non-inferiority limit, η",
                                     "Allocation ratio, φ", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total Sample Size, N"}
                ' Six inputs, matching code 1121.
                PVbl = {6, 180, 6, -9}

            Case 11922  'Equivalence - Difference of Proportions (Paired)
                PLst = New String() {"Equivalence - Difference of Proportions (Matched Paired Groups)",
                                     "Two-sided Type I error, α", "Two-sided Type II error, β", "Standard group proportion, πS", "Test group proportion, πT", "Proportion of positives, π11", "Non-inferiority limit, η",
                                     "",
                                     "Sample Size, Npairs"}
                ' Six inputs, matching code 1122.
                PVbl = {6, 180, 6, -9}

            Case 1211  'Non-aggregate design - Continuous outcome
                PLst = New String() {"Non-aggregate design - Continuous outcome",
                                     "Significance level, α", "Power, 1-β", "Anticipated effect size, δPlan", "Standard Deviation, σPlan", "Intra-cluster correlation, ρ", "Cluster size, m",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total, N"}
                ' Eight inputs with sidedness eighth give 8 and 7. The outputs are individual
                ' sample sizes labelled nS, nT and N.
                PVbl = {5, 150, 8, 7}

            Case 1212  'Aggregate design - Continuous outcome
                PLst = New String() {"Aggregate design - Continuous outcome",
                                     "Significance level, α", "Power, 1-β", "Anticipated effect size, δPlan", "Standard Deviation, σTotal", "Intra-cluster correlation, ρ", "Cluster size, m",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Sample Size, kS", "Sample Size, kT", "Total, K"}
                ' The inputs and integers are the same as code 1211, but the outputs are labelled
                ' kS, kT and K instead of nS, nT and N.
                PVbl = {5, 150, 8, 7}

            Case 1221  'Non-aggregate design - Binary outcome
                PLst = New String() {"Non-aggregate design - Binary outcome",
                                     "Significance level, α", "Power, 1-β", "Anticipated effect size, δPlan", "Standard Deviation, σPlan", "Intra-cluster correlation, ρBinary", "Cluster size, m",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total, N"}
                ' Eight inputs as in code 1211, with a binary intra-cluster correlation label,
                ' give 8 and 7.
                PVbl = {5, 160, 8, 7}

            Case 1222  'Aggregate design - Binary outcome
                PLst = New String() {"Aggregate design - Binary outcome",
                                     "Significance level, α", "Power, 1-β", "Anticipated effect size, δPlan", "Standard Deviation, σTotal", "Intra-cluster correlation, ρBinary", "Cluster size, m",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Sample Size, kS", "Sample Size, kT", "Total, K"}
                ' The inputs and integers match code 1221, with k-labelled outputs as in code
                ' 1212.
                PVbl = {5, 160, 8, 7}

            Case 1232  'Non-aggregate design - Ordinal outcome
                PLst = New String() {"Non-aggregate design - Ordinal outcome",
                                     "Significance level, α", "Power, 1-β", "Anticipated effect size, OR_Plan", "Gamma, Γ", "Intra-cluster correlation, ρ", "Cluster size, m",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total, N"}
                ' Eight inputs, with an odds ratio and Γ in place of δ and σ, give 8 and 7.
                PVbl = {5, 180, 8, 7}

            Case 1242  'Aggregate design - Rate outcome
                PLst = New String() {"Aggregate design - Rate outcome",
                                    "Significance level, α", "Power, 1-β", "Standard group rate, λS", "Test group rate, λT", "Coefficient of variation, cv(λS)", "Coefficient of variation, cv(λT)", "Maximum Follow up duration, FU", "Cluster size, m",
                                    "Allocation ratio, φ", "One-sided or Two-sided", "",
                                    "Sample Size, kS", "Sample Size, kT", "Total, K"}
                ' Ten inputs: two rates, two coefficients of variation, follow-up and cluster size
                ' join α, power, allocation and sidedness, which gives 10 and 9.
                PVbl = {5, 180, 10, 9}

            Case 1251  'Non-aggregate design - Survival outcome
                PLst = New String() {"Non-aggregate design - Survival outcome",
                                     "Significance level, α", "Power, 1-β", "Proportion alive in standard group, γS", "Proportion alive in test group, γT", "Intra-cluster correlation, ρ", "Cluster size, m",
                                     "Allocation ratio, φ", "One-sided or Two-sided", "",
                                     "Sample Size, nS", "Sample Size, nT", "Total, N"}
                ' Eight inputs, with two alive proportions in place of δ and σ, give 8 and 7.
                PVbl = {5, 200, 8, 7}

            Case 126 'Matched design
                PLst = New String() {"Matched Design",
                                       "Significance level, α", "Power, 1-β", "Anticipated effect size, δPlan", "Standard Deviation, σPlan", "Intra-cluster correlation, ρ", "Cluster size, m",
                                       "One-sided or Two-sided", "",
                                       "Sample Size, Kpairs"}
                ' The matched design has no allocation ratio, so it has seven inputs (7 and 6) and
                ' a single Kpairs output.
                PVbl = {5, 160, 7, 6}

            Case 127 'Cross-over design
                PLst = New String() {"Cross-over Design",
                                     "Significance level, α", "Power, 1-β", "Anticipated effect size, δPlan", "Standard Deviation, σPlan", "Correlation (between), η", "Correlation (within), ω", "Cluster size, m",
                                     "One-sided or Two-sided", "",
                                     "Sample Size, Kcross"}
                ' Two correlations replace the single ρ, which gives eight inputs (8 and 7) and
                ' one output.
                PVbl = {5, 160, 8, 7}

            ' Codes 1310 and 1320 start their inputs with a sample size N0 and ask for no α, power
            ' or sidedness, so the fourth value is -9. Their outputs list design effect terms
            ' before the totals.
            Case 1310 'Stepped wedge designs – Cross-sectional
                PLst = New String() {"Stepped wedge designs – Cross-sectional",
                                     "Sample Size, N0", "Intra-cluster correlation, ρ", "Cluster auto-correlation, ω ", "Number of study arms, A", "Number of run-in periods, b", "Number of post randomisation steps, S", "Number of clusters allocated at each step, g", "Number of subject per cell, m",
                                     "", "r_CS", "DE_SWD_CS", "DE_Cluster_CS", "DE_Full", "Total Sample Size, N_SWD", "Total number of clusters, K_SWD"}
                ' Eight inputs, from N0 to m, give 8. Six output labels follow the blank at
                ' PLst(9).
                PVbl = {5, 220, 8, -9}

            ' Codes 1311, 1312, 1321 and 1322 drop N0 from the design inputs of 1310 or 1320 and
            ' add α, power, two effect inputs, allocation and sidedness. The last digit 1 pairs
            ' with δ and σ, and 2 with two proportions.
            Case 1311 'Stepped wedge designs – Cross-sectional (Continuous)
                PLst = New String() {"Stepped wedge designs – Cross-sectional (Continuous)",
                                     "Significance level, α", "Power, 1-β", "Anticipated effect size, δPlan", "Standard Deviation, σPlan", "Allocation ratio, φ", "Intra-cluster correlation, ρ", "Cluster auto-correlation, ω ", "Number of study arms, A", "Number of run-in periods, b", "Number of post randomisation steps, S", "Number of clusters allocated at each step, g", "Number of subject per cell, m",
                                     "One-sided or Two-sided", "",
                                     "DE_Full", "Total Sample Size, Nswd", "Total Cluster Size, Kswd"}
                ' Thirteen inputs with sidedness last give 13 and 12, and three outputs follow the
                ' blank.
                PVbl = {5, 210, 13, 12}

            Case 1312 'Stepped wedge designs – Cross-sectional (Binary)
                PLst = New String() {"Stepped wedge designs – Cross-sectional (Binary)",
                                     "Significance level, α", "Power, 1-β", "Standard group proportion, nS", "Test group proportion, nT", "Allocation ratio, φ", "Intra-cluster correlation, ρ", "Cluster auto-correlation, ω ", "Number of study arms, A", "Number of run-in periods, b", "Number of post randomisation steps, S", "Number of clusters allocated at each step, g", "Number of subject per cell, m",
                                     "One-sided or Two-sided", "",
                                     "DE_Full", "Total Sample Size, Nswd", "Total Cluster Size, Kswd"}
                ' The labels follow code 1311, with two proportion inputs in place of δ and σ, so
                ' the integers are the same 13 and 12.
                PVbl = {5, 210, 13, 12}

            Case 1320 'Stepped wedge designs – Closed cohort
                PLst = New String() {"Stepped wedge designs – Closed cohort",
                                     "Sample Size, N0", "Intra-cluster correlation, ρ", "Cluster auto-correlation, ω", "Individual auto-correlation, π", "Number of study arms, A", "Number of run-in periods, b", "Number of post randomisation steps, S", "Number of clusters allocated at each step, g", "Number of subject per cell, m",
                                     "", "r_CC", "DE_SWD_CC", "DE_Cluster_CC", "DE_Full_CC", "Total Sample Size, N_SWD"}

                ' Nine inputs, one more than code 1310 for the individual auto-correlation π, give
                ' 9 and -9.
                PVbl = {5, 220, 9, -9}

            Case 1321 'Stepped wedge designs – Closed cohort (Continuous)
                PLst = New String() {"Stepped wedge designs – Closed cohort (Continuous)",
                                     "Significance level, α", "Power, 1-β", "Anticipated effect size, δPlan", "Standard Deviation, σPlan", "Allocation ratio, φ", "Intra-cluster correlation, ρ", "Cluster auto-correlation, ω", "Individual auto-correlation, π", "Number of study arms, A", "Number of run-in periods, b", "Number of post randomisation steps, S", "Number of clusters allocated at each step, g", "Number of subject per cell, m",
                                     "One-sided or Two-sided", "",
                                     "DE_Full", "Total Sample Size, Nswd"}
                ' Fourteen inputs, one more than code 1311 for π, give 14 and 13. The outputs stop
                ' at the total sample size, with no cluster total.
                PVbl = {5, 210, 14, 13}

            Case 1322 'Stepped wedge designs – Closed cohort (Binary)
                PLst = New String() {"Stepped wedge designs – Closed cohort (Binary)",
                                     "Significance level, α", "Power, 1-β", "Standard group proportion, nS", "Test group proportion, nT", "Allocation ratio, φ", "Intra-cluster correlation, ρ", "Cluster auto-correlation, ω ", "Individual auto-correlation, π", "Number of study arms, A", "Number of run-in periods, b", "Number of post randomisation steps, S", "Number of clusters allocated at each step, g", "Number of subject per cell, m",
                                     "One-sided or Two-sided", "",
                                     "DE_Full", "Total Sample Size, Nswd"}
                ' The same count as code 1321 gives 14 and 13.
                PVbl = {5, 210, 14, 13}

            Case 141 'Dose response design
                PLst = New String() {"Dose Response Design",
                                     "Significance level, α", "Power, 1-β", "Number of groups, g", "D", "Ratio, βPlan/σPlan",
                                     "One-sided or Two-sided", "",
                                     "Total Sample Size, N"}
                ' Six inputs with sidedness last give 6 and 5, with a single total output.
                PVbl = {3, 150, 6, 5}

            Case 1421 'Several comparison with a Reference - Binary
                PLst = New String() {"Several comparison with a Reference - Binary",
                                   "Significance level, α", "Power, 1-β", "Number of groups, g", "Proportion in Reference group, πRef", "Proportion that gives the minimimum difference, πMin",
                                   "",
                                   "Sample Size for reference group, mRef", "Sample Size comparator group, m", "Sample Size, Ntotal"}
                ' Five inputs with no sidedness give 5 and -9, and three outputs cover the
                ' reference, comparator and total sizes.
                PVbl = {3, 260, 5, -9}

            Case 1422 'Several comparison with a reference - continuous
                PLst = New String() {"Several comparison with a Reference - Continuous",
                                   "Significance level, α", "Power, 1-β", "Number of groups, g", "Ratio, Δ",
                                   "",
                                   "Sample Size for reference group, mRef", "Sample Size comparator group, m", "Sample Size, Ntotal"}
                ' A single ratio replaces the two proportions, which gives four inputs.
                PVbl = {3, 200, 4, -9}

            Case 171 'Fleming's Single Stage Phase II Design
                PLst = New String() {"Fleming's Single Stage Phase II Design",
                                     "Significance level, α", "Power, 1-β", "First Proportion, π0", "Second Proportion, πNew",
                                     "",
                                     "Min No. of Successes, C_Fleming", "Sample Size, N_Fleming"}
                ' Four inputs and two outputs, with the minimum number of successes listed before
                ' the sample size.
                PVbl = {3, 180, 4, -9}

            Case 172 'A'Hern's Single Stage Phase II Design
                PLst = New String() {"A'Hern's Single Stage Phase II Design",
                                     "Significance level, α", "Power, 1-β", "First Proportion, π0", "Second Proportion, πNew",
                                     "",
                                     "Min No. of Successes, C_A'Hern", "Sample Size, N_A'Hern"}
                ' The integers and layout match code 171.
                PVbl = {3, 180, 4, -9}

            Case 173 'Simon's Two Stage Phase II Design
                ' A second blank separates the two output groups. Each group opens with a heading
                ' and carries two ratio labels, so PLst has 13 entries in all.
                PLst = New String() {"Simon's Two Stage Phase II Design",
                                      "Significance level, α", "Power, 1-β", "First Proportion, π0", "Second Proportion, πNew",
                                      "",
                                      "Optimal Design", "r_1/n_1", "R/N", "",
                                      "Minimax Design", "r_1/n_1", "R/N"}
                ' Four inputs give 4 and -9.
                PVbl = {3, 150, 4, -9}

            Case 174 'Traditional Bayesian Two Stage Phase II Design - STD
                PLst = New String() {"Traditional Bayesian Two Stage Phase II Design - STD",
                                     "Target Response Rate, πNew", "Epsilon, ε", "Anticipated Response Rate, πPrior", "First Proportion, λ1", "Second Proportion, λ2", "Prior Sample Size, nprior",
                                     "",
                                     "Cutoff/Sample Size", "Stage 1", "Overall"}
                ' Six inputs with no α or power give 6 and -9. The outputs are a heading followed
                ' by two stage labels.
                PVbl = {5, 180, 6, -9}

            Case 175 'Traditional Bayesian Two Stage Phase II Design - DTD
                PLst = New String() {"Traditional Bayesian Two Stage Phase II Design - DTD",
                                     "Lower Target Response Rate, π0", "Target Response Rate, πNew", "Epsilon, ε", "Anticipated Response Rate, πPrior", "First Proportion, λ1", "Second Proportion, λ2", "Prior Sample Size, nprior",
                                     "",
                                     "Cutoff/Sample Size", "Stage 1", "Overall"}
                ' An extra lower target rate at the front gives seven inputs.
                PVbl = {6, 180, 7, -9}

            Case 181 'Case and Morgan Two Stage Phase II Design - EDA
                ' The outputs hold two blanks: the single-stage size sits alone after the first
                ' blank, and C1, C2 and the two stage sizes follow the second.
                PLst = New String() {"Case and Morgan Two Stage Phase II Design - EDA",
                                     "Significance level, α", "Power, 1-β",
                                     "S0(T) under H_0",
                                     "SA(T) under H_A",
                                     "Survival time of interest, T (years)",
                                     "Anticipated recruitment period (years)",
                                     "",
                                     "A'Hern Single Stage Sample Size, N_A'Hern",
                                     "",
                                     "C1",
                                     "C2",
                                     "First Stage Sample Size, n_CM1",
                                     "Total Sample Size, N"}
                ' Six inputs give 6 and -9.
                PVbl = {5, 220, 6, -9}

            Case 182 'Case and Morgan Two Stage Phase II Design - ETSL
                PLst = New String() {"Case and Morgan Two Stage Phase II Design - ETSL",
                                     "Significance level, α", "Power, 1-β",
                                     "S0(T) under H_0",
                                     "SA(T) under H_A",
                                     "Survival time of interest, T (years)",
                                     "Anticipated recruitment period (years)",
                                     "",
                                     "A'Hern Single Stage Sample Size, N_A'Hern",
                                     "",
                                     "C1",
                                     "C2",
                                     "First Stage Sample Size, n_CM1",
                                     "Total Sample Size, N"}
                ' The labels and integers match code 181 apart from the title.
                PVbl = {5, 220, 6, -9}

            Case 183 'Bryant and Day Two Stage Phase II Design Procedure
                ' Two significance levels, power and two pairs of proportions make seven inputs. A
                ' blank splits the outputs into a first-stage group and an overall group.
                PLst = New String() {"Bryant and Day Two Stage Phase II Design Procedure",
                                     "Significance level, αR", "Significance level, αT", "Power, 1-β",
                                     "First Proportion, πR0", "Second Proportion, πRNew",
                                     "First Proportion, πT0", "Second Proportion, πTNew",
                                     "",
                                     "First Stage Cutoff for Response, C_R1",
                                     "First Stage Cutoff for Toxity, C_T1",
                                     "First Stage Sample Size, N_1",
                                     "",
                                     "Cutoff for Response, C_R",
                                     "Cutoff for Toxity, C_T",
                                     "Total Sample Size, N"}
                ' Seven inputs with no sidedness give 7 and -9.
                PVbl = {16, 200, 7, -9}

            Case 184 'SWE (Simon, Wittes and Ellenberg) Randomized Phase II Procedure
                PLst = New String() {"SWE (Simon, Wittes and Ellenberg) Randomized Phase II Procedure",
                                     "Differences in response rate, D", "Smallest response rate, p", "Probability of correct selection",
                                     "Number of treatment groups, g",
                                     "",
                                     "No of patients/treatment group"}
                ' Four inputs and a single per-group output give 4 and -9.
                PVbl = {3, 180, 4, -9}

            Case 191 'Correlation coefficient
                PLst = New String() {"Correlation Coefficient",
                                     "Significance level, α", "Power, 1-β",
                                     "Correlation Coefficient, ρPlan",
                                     "One-sided or Two-sided", "",
                                     "Sample Size, N"}
                ' Four inputs with sidedness fourth give 4 and 3.
                PVbl = {3, 150, 4, 3}

            Case 193 'Correlation coefficient - Pearson
                PLst = New String() {"Correlation Coefficient - Pearson using confidence interval",
                                     "Confidence Interval Required", "Width of Interval, ωPlan",
                                     "Correlation Coefficient, ρPlan",
                                     "", "Sample Size, N"}
                ' Three inputs with no sidedness give 3 and -9.
                PVbl = {3, 150, 3, -9}

            Case 194 'Correlation coefficient - Spearman
                PLst = New String() {"Correlation Coefficient - Spearman using confidence interval",
                                     "Confidence Interval Required", "Width of Interval, ωPlan",
                                     "Correlation Coefficient, ρPlan",
                                     "", "Sample Size, N"}
                ' The labels and integers match code 193 apart from the title.
                PVbl = {3, 150, 3, -9}

            Case 2011 'Agreement or reproducibility
                PLst = New String() {"Agreement or Reproducability",
                                     "Confidence Interval Required", "Width of Interval, Wdis", "Probability of disagreement, πDis",
                                     "",
                                     "Sample Size, mSpecimens"}
                ' Three inputs and one output give 3 and -9.
                PVbl = {5, 180, 3, -9}

            Case 2012 'Single observer error
                PLst = New String() {"Single Observer Error",
                                     "Confidence Interval Required", "Width of Interval, Wξ", "Error Probability, ξ",
                                     "", "Sample Size, mRepeat"}
                ' Three inputs give the same third and fourth values as code 2011.
                PVbl = {5, 150, 3, -9}

            Case 2013 'Agreement and reproducibility
                ' The outputs start with the heading Sample Size, followed by three value labels:
                ' N, Neq and mopt.
                PLst = New String() {"Agreement and Reproducibility",
                                     "Confidence Interval Required", "Width of Interval, Wξ", "Error Probability, ξ", "Width of Interval, WΘ", "Disagreement Probability, Θdis",
                                     "",
                                     "Sample Size", "N", "Neq", "mopt"}
                ' Five inputs: two widths and two probabilities after the interval required.
                PVbl = {4, 160, 5, -9}

            Case 2015 'Inter-observer agreement
                PLst = New String() {"Inter-observer Agreement - Confidence Interval Approach",
                                     "Confidence Interval Required", "Width of Interval, Wκ", "Proportion of Disagreement, πDis", "Cohen's Kappa, κ",
                                     "", "Sample Size, mκ"}
                ' Four inputs give 4 and -9.
                PVbl = {4, 180, 4, -9}

            Case 2021 'Intra-class correlation coefficient
                PLst = New String() {"Intra-class Correlation Coefficient - Confidence Interval Approach",
                                     "Confidence Interval Required", "Width of Interval, Wρ", "Intra-class Correlation Coefficient, ρPlan", "Number of raters per subject, k",
                                     "", "Sample Size, mSpecimen"}
                ' Four inputs, ending with the number of raters per subject.
                PVbl = {4, 200, 4, -9}

            Case 2022 'Intra-class correlation coefficient
                PLst = New String() {"Intra-class Correlation Coefficient - Hypothesis Testing Approach",
                                     "Significance level, α", "Power, 1-β", "Minimal Inter-observer reliability, ρ0", "Anticipated Inter-observer reliability, ρ1", "Number of raters per subject, k",
                                     "One-sided or Two-sided", "",
                                     "Sample Size, mSpecimen"}
                ' The hypothesis-testing variant has six inputs with sidedness last, so the
                ' integers are 6 and 5.
                PVbl = {4, 200, 6, 5}

            Case 2111 'Reference intervals – Normal
                PLst = New String() {"Reference Intervals - Normal Distribution",
                                     "Reference Interval Required", "Confidence Interval of the estimated cut-points", "Ratio of WCut to WRef, ρPlan",
                                     "", "Sample Size, N"}
                ' Three inputs, where the first names the reference interval rather than a
                ' confidence level.
                PVbl = {5, 230, 3, -9}

            Case 2112 'Reference intervals - Non-normal
                PLst = New String() {"Reference Intervals - Non-Normal Distribution",
                                     "Reference Interval Required", "Confidence Interval of the estimated cut-points", "Ratio of WCut to WRef, ρPlan",
                                     "", "Sample Size, N_Rank"}
                ' The inputs and integers match code 2111; only the title and output label differ.
                PVbl = {5, 230, 3, -9}

            Case 2121 'Sensitivity (One-sample)
                PLst = New String() {"Sensitivity - One sample design",
                                     "Significance level, α", "Power, 1-β",
                                     "First Sensitivity, SeKnown",
                                     "Second Sensitivity, SePlan",
                                     "Disease prevalence rate, πDisease",
                                     "One-sided or Two-sided", "",
                                     "Sample Size, Nsubjects"}
                ' Six inputs with sidedness sixth give 6 and 5.
                PVbl = {5, 180, 6, 5}

            Case 2122 'Sensitivity (Two-sample, independent)
                PLst = New String() {"Sensitivity - Two sample design (Independent)",
                                     "Significance level, α", "Power, 1-β", "First Sensitivity, SeA", "Second Sensitivity, SeB", "Disease prevalence rate, πDisease", "Allocation ratio, φ",
                                     "One-sided or Two-sided", "",
                                     "Sample Size, Nsubjects"}
                ' Allocation adds a seventh input, which gives 7 and 6.
                PVbl = {5, 180, 7, 6}

            Case 2123 'Sensitivity (Two-sample, paired)
                PLst = New String() {"Sensitivity - Two sample design (Paired)",
                                     "Significance level, α", "Power, 1-β", "First Sensitivity, SeA", "Second Sensitivity, SeB", "Disease prevalence rate, πDisease",
                                     "One-sided or Two-sided", "",
                                     "Sample Size, Nsubjects"}
                ' The paired design has no allocation input, which gives 6 and 5.
                PVbl = {5, 180, 6, 5}

            Case 213 'ROC - Single Marker
                PLst = New String() {"ROC - Single Marker",
                                     "Confidence Interval Required", "Width of Interval, ω", "False Positive rate, FPR", "True Positive rate, TPR",
                                     "Ratio of Non-diseased to Diseased subjects, R",
                                     "",
                                     "Sample Size, N"}
                ' Five inputs with no sidedness give 5 and -9, and a single sample size output
                ' follows the blank at PLst(6).
                PVbl = {2, 230, 5, -9}

        End Select
    End Sub
End Module
