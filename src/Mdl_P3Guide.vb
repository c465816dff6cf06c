''' <summary>
''' Supplies the help text shown beside each field of a sample-size form. RTBp3_ParaGuide is the
''' entry point: it takes a design code, a field label and a row index, and writes the text into its
''' ByRef string, which is left empty when nothing applies. Common labels are tried first by exact
''' match and then by contained phrase, and the shared wording comes from the private text builders.
''' Only when no label rule applies does it fall back to a Select Case on the design code, which
''' picks text by row. The builders keep no state and only assemble and return a string, so they can
''' be called in any order. GetStr_NoComma is a separate public helper that cuts a label at its
''' first comma.
''' </summary>
Module Mdl_P3Guide

    ''' <summary>
    ''' Returns the part of a label before its first comma, or the whole label when it has no comma.
    ''' Example: "Power, 1-β" gives "Power", and a label that starts with a comma gives "".
    ''' </summary>
    Public Function GetStr_NoComma(StrPName As String) As String
        ' PTxt is a local copy of the argument, and only the copy is searched and cut.
        Dim PTxt As String
        Dim KK As Integer
        PTxt = StrPName
        ' InStr is 1-based, so KK - 1 is the length of the text before the comma.
        KK = InStr(PTxt, ",")
        ' Zero means no comma at all. Only the first comma counts, so "a, b, c" gives "a". Any
        ' space just before the comma is kept in the result.
        If KK <> 0 Then
            ' For "Power, 1-β", KK is 6 and Mid takes the 5 characters before it, giving "Power".
            ' When the comma is the first character, KK is 1 and the length is 0, so the result is
            ' an empty string and no error is raised.
            GetStr_NoComma = Mid(PTxt, 1, KK - 1)
        Else
            ' A label with no comma comes back unchanged. An empty label gives InStr a result of 0
            ' and returns the empty string.
            GetStr_NoComma = PTxt
        End If
    End Function
    ''' <summary>
    ''' The label passed in becomes the heading, followed by the fixed significance-level text.
    ''' </summary>
    Private Function strSL(ptxt As String) As String
        'Significance Text
        Dim StrTemp As String
        StrTemp = ptxt & " :" & vbNewLine & "Reflects the likelihood that the results of a clinical trial are due to chance rather than a real difference from the hypothesis value under test, π0. The smaller the significance level, the greater the likelihood that the results are not because of chance. Values must be between 0 and 1. Recommended value = 0.05 (5%)"
        strSL = StrTemp
    End Function

    ''' <summary>
    ''' The β explanation comes first under a fixed heading. The label passed in then heads the 1-β
    ''' part.
    ''' </summary>
    Private Function strPWR(ptxt As String) As String
        'Power Text
        Dim StrTemp As String
        ' The first paragraph repeats strBETA's text word for word. Two vbNewLine constants then
        ' leave a blank line before the 1-β paragraph, which the caller's label heads. Editing the
        ' β wording in one builder does not change the other, so both literals need the same edit
        ' to stay in step.
        StrTemp = "Probability of rejecting π >= π1 , β :" & vbNewLine & "Reflects the likelihood that the results of a clinical trial are thought to be due to chance rather than a real difference from the hypothesis value under test, π1. The smaller the probability, the greater the likelihood that the results are not because of chance. Values must be between 0 and 1." & vbNewLine & vbNewLine & ptxt & " :" & vbNewLine & "Refers to the probability, 1-β. Values must be between 0 and 1. "
        strPWR = StrTemp
    End Function
    ''' <summary>
    ''' The argument is not used. The heading is always the fixed β label, whatever the caller
    ''' passes.
    ''' </summary>
    Private Function strBETA(ptxt As String) As String
        'Type 2 error text
        Dim StrTemp As String
        ' This text matches the first paragraph of strPWR, so a field showing β alone and a field
        ' showing 1-β describe β in the same words. The text states that values lie between 0 and
        ' 1, and nothing here checks an entered value.
        StrTemp = "Probability of rejecting π >= π1 , β :" & vbNewLine & "Reflects the likelihood that the results of a clinical trial are thought to be due to chance rather than a real difference from the hypothesis value under test, π1. The smaller the probability, the greater the likelihood that the results are not because of chance. Values must be between 0 and 1."
        strBETA = StrTemp
    End Function
    ''' <summary>
    ''' A fixed "Confidence interval" heading comes first. The label passed in then heads the
    ''' confidence-level text.
    ''' </summary>
    Private Function strCL(ptxt As String) As String
        'Confidence level Text
        Dim StrTemp As String
        ' Within this module it is reached only from the exact label "Confidence Interval
        ' Required". That label heads the second paragraph, under the fixed "Confidence interval"
        ' paragraph, and a blank line separates the two.
        StrTemp = "Confidence interval :" & vbNewLine & "A confidence interval gives an estimated range of values within which the population parameter is likely to lie." & vbNewLine & vbNewLine & ptxt & " :" & vbNewLine & "The confidence level is the probability value, say 0.95 (95%) associated with a confidence interval."
        strCL = StrTemp
    End Function

    ''' <summary>
    ''' Text for a width-of-interval field, headed by whatever label is passed. It is reached
    ''' through a substring match, so a label with extra words around "Width of Interval" still has
    ''' its full wording in the heading.
    ''' </summary>
    Private Function strWOI(ptxt As String) As String
        'Width of interval
        Dim StrTemp As String
        ' The text links width and sample size inversely: a wider interval needs fewer patients.
        ' The stated bound is strictly above zero, and the rule sits on its own line after a
        ' single line break.
        StrTemp = ptxt & " :" & vbNewLine & "The width of the confidence interval. Confidence increases with the width of the interval and hence the sample size decreases as the width of the interval increases." & vbNewLine & "Values must be greater than zero."
        strWOI = StrTemp
    End Function
    ''' <summary>
    ''' Text for the allocation ratio φ. It is reached only when the label equals "Allocation ratio,
    ''' φ" exactly. Any other spelling falls through to the phrase checks and the design lookup.
    ''' </summary>
    Private Function strAR(ptxt As String) As String
        'Allocation Ratio Text
        Dim StrTemp As String
        ' The ratio is entered as one number, the second group's share over the first's. So 1.5
        ' stands for 2:3, because 3 / 2 = 1.5, and 2 stands for 1:2. The stated rule excludes zero
        ' and negatives.
        StrTemp = ptxt & " :" & vbNewLine & "Refers to the ratio of intended numbers of participants in each of the comparison treatment groups. For two-groups trials, the allocation ratio is usually 1:1, however unequal allocation (such as 1:2) is also sometimes used. Kindly enter 1 for 1:1 ratio, 1.5 for 2:3 ratio, 2 for 1:2 ratio, 3 for 1:3 ratio and so on. Values must be greater than 0."
        strAR = StrTemp
    End Function


    ''' <summary>
    ''' Two-group result text naming nS and nT. Most comparison designs use it for rows past their
    ''' inputs.
    ''' </summary>
    Private Function strSS_AR() As String
        'Sample Size with Allocation ratio text
        Dim StrTemp As String
        ' Each sentence sits on its own line. The φ = 1 line ties this result text to the
        ' allocation-ratio field described by strAR, since equal group sizes follow from a ratio
        ' of 1.
        StrTemp = "Sample size refers to the minimum number of patients required to be accrued to perform the trial. " & vbNewLine & "nS denotes the number of patients required in standard group" & vbNewLine & "nT denotes the number of patients required in test group" & vbNewLine & "nS = nT if the allocation ratio, φ = 1" & vbNewLine & "Total sample size is the sum of the number of patients in all the treatment groups."
        strSS_AR = StrTemp
    End Function
    ''' <summary>
    ''' Cluster-count variant of the result text, for designs whose result is a number of clusters
    ''' rather than patients.
    ''' </summary>
    Private Function strSS_AR_K() As String
        'Sample Size with Allocation ratio text
        Dim StrTemp As String
        ' Follows strSS_AR line for line, with patients replaced by clusters and nS and nT
        ' replaced by kS and kT. The last line names the total as K. Designs 1212, 1222 and 1242
        ' use it.
        StrTemp = "Sample size refers to the minimum number of clusters required for the study. " & vbNewLine & "kS denotes the number of clusters required in standard group" & vbNewLine & "kT denotes the number of clusters required in test group" & vbNewLine & "kS = kT if the allocation ratio, φ = 1" & vbNewLine & "Total sample size K is the total number of clusters required."
        strSS_AR_K = StrTemp
    End Function
    ''' <summary>
    ''' Per-group result text using m. Only the ordered-category designs 241 and 32 use it.
    ''' </summary>
    Private Function strSS_m() As String
        Dim StrTemp As String
        ' No allocation ratio appears, because one value, m, is given for every group. The total
        ' sentence is the same as in strSS_AR.
        StrTemp = "Sample size refers to the minimum number of patients required to be accrued to perform the trial. " & vbNewLine & "m denotes the number of patients required in each treatment group" & vbNewLine & "Total sample size is the sum of the number of patients in all the treatment groups."
        strSS_m = StrTemp
    End Function
    ''' <summary>
    ''' One-sentence result text for single-group designs that have no group split.
    ''' </summary>
    Private Function strSS_1s() As String
        Dim StrTemp As String
        ' The sentence ends with a trailing space. Callers add it after other text without their
        ' own separator, except design 2012, which puts the field's label and a line break before
        ' it.
        StrTemp = "Sample size refers to the minimum number of patients required to be accrued to perform the trial. "
        strSS_1s = StrTemp
    End Function

    ''' <summary>
    ''' Result text for matched designs, counted in pairs.
    ''' </summary>
    Private Function strSS_paired() As String
        Dim StrTemp As String
        ' No trailing full stop or line break is added. Designs 81, 83, 84, 95 and 98 and the
        ' 1112/11912 and 1122/11922 pairs use this text for their result rows.
        StrTemp = "Sample size, N_Pairs, refers to the minimum number of matched pairs required to conduct the matched study"
        strSS_paired = StrTemp
    End Function
    ''' <summary>
    ''' Builds the help text for one field of the sample-size form. dp selects the design, ptxt is
    ''' the field's label and R is its row index. The text is written to strRTN, and an empty string
    ''' means there is no help for that field. Lookup runs in three tiers: exact label matches, then
    ''' label substrings, then a per-design lookup by row. The first tier that matches wins, so a
    ''' label caught by an earlier tier never reaches the design-specific text further down,
    ''' whatever dp or R is.
    ''' </summary>
    Public Sub RTBp3_ParaGuide(dp As Integer, ptxt As String, R As Integer, ByRef strRTN As String)
        ' StrTemp starts empty, so each branch's "StrTemp &" builds on a known value. Every label
        ' branch appends once and exits, so the text returned equals what that branch appended.
        Dim StrTemp As String : StrTemp = ""
        ' These labels are compared as whole strings. A label with any extra text, such as a
        ' one-sided or two-sided prefix, skips this block and falls through to the substring
        ' checks. Each branch sets strRTN and exits, so the assignment at the end of the sub is
        ' reached only through the design lookup.
        If ptxt = "Significance level, α" Then
            ' The label is passed on unchanged and becomes the heading of the significance text.
            StrTemp = StrTemp & strSL(ptxt)
            strRTN = StrTemp : Exit Sub
        ElseIf ptxt = "Power, 1-β" Then
            ' strPWR first prints the β paragraph under its own fixed heading, then this label
            ' over the 1-β paragraph. The result therefore has two headings, and only the second
            ' comes from the label.
            StrTemp = StrTemp & strPWR(ptxt)
            strRTN = StrTemp : Exit Sub
        ElseIf ptxt = "Type II error, β" Then
            ' The label is passed, but strBETA ignores it. The heading shown is the fixed β
            ' wording, not "Type II error, β".
            StrTemp = StrTemp & strBETA(ptxt)
            strRTN = StrTemp : Exit Sub
        ElseIf ptxt = "Allocation ratio, φ" Then
            ' Only this exact spelling, with a lower-case r and the φ symbol, reaches the
            ' allocation-ratio text. A differently spelt label falls through and gets text only if
            ' a phrase check or the design lookup matches it.
            StrTemp = StrTemp & strAR(ptxt)
            strRTN = StrTemp : Exit Sub
        ElseIf ptxt = "Confidence Interval Required" Then
            ' The exact label becomes the second heading, below the fixed confidence-interval
            ' paragraph.
            StrTemp = StrTemp & strCL(ptxt)
            strRTN = StrTemp : Exit Sub
        ElseIf ptxt = "One-sided or Two-sided" Then
            ' The three sidedness labels are built inline instead of through a helper. Each gets
            ' one instruction line, and the three differ only in the trailing α or β.
            StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Select either One-sided or Two-sided Test"
            strRTN = StrTemp : Exit Sub
        ElseIf ptxt = "One-sided or Two-sided α" Then
            ' Matches only a label ending in α. The plain label and the β label have their own
            ' branches, so each of the three labels gets its own instruction.
            StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Select either One-sided or Two-sided Test for α"
            strRTN = StrTemp : Exit Sub
        ElseIf ptxt = "One-sided or Two-sided β" Then
            StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Select either One-sided or Two-sided Test for β"
            strRTN = StrTemp : Exit Sub
        End If
        ' KK and K2 hold character positions, not flags. Below, only whether each is zero matters.
        Dim KK As Integer, K2 As Integer
        KK = Math.Max(InStr(ptxt, "One-sided Type I error, α"), InStr(ptxt, "Two-sided Type I error, α"))
        K2 = Math.Max(InStr(ptxt, "One-sided Type II error, β"), InStr(ptxt, "Two-sided Type II error, β"))
        ' These checks come before every other phrase check. A longer label that also contains one
        ' of these phrases therefore always gets the error-rate text.
        If KK <> 0 Then
            ' The one-sided and two-sided variants share one text under this fixed heading, and
            ' their prefix is dropped.
            Dim TempSL As String : TempSL = "Type I error, α"
            StrTemp = StrTemp & strSL(TempSL)
            strRTN = StrTemp : Exit Sub
        ElseIf K2 <> 0 Then
            ' strBETA does not use its argument and always prints its own fixed heading, so the
            ' value passed here does not change the output.
            Dim TempBE As String : TempBE = "Type II error, β"
            StrTemp = StrTemp & strBETA(TempBE)
            strRTN = StrTemp : Exit Sub
        ElseIf InStr(ptxt, "Width of Interval") <> 0 Then
            ' strWOI puts the full label in the heading, not just the matched phrase.
            StrTemp = StrTemp & strWOI(ptxt)
            strRTN = StrTemp : Exit Sub
        ElseIf InStr(ptxt, "Standard group proportion") <> 0 Then
            ' The full label is kept as the heading, so any words around the matched phrase stay
            ' visible. The range sentence comes first, and any design-specific note is added after
            ' it.
            StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the probability of success under the standard group. Values must be between 0 and 1."
            ' And binds tighter than Or, so this reads as dp in 423–427 or dp in 433–435. Those
            ' codes get the extra note that standard-group proportions must sum to 1. The
            ' test-group branch below adds its note only for 433–435.
            If dp >= 423 And dp <= 427 Or dp >= 433 And dp <= 435 Then
                ' Two line breaks leave a blank line between the range rule and the sum rule. For
                ' dp = 425 the first range holds and the note is added. For dp = 430 both ranges
                ' fail and only the range sentence is returned.
                StrTemp = StrTemp & vbNewLine & vbNewLine & "All proportions in the standard group should sum to 1."
            End If
            strRTN = StrTemp : Exit Sub
        ElseIf InStr(ptxt, "Test group proportion") <> 0 Then
            StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the probability of success under the test group. Values must be between 0 and 1. "
            ' One range here, unlike the standard-group check. For dp = 425 nothing is added, and
            ' for dp = 434 the sum rule is added.
            If dp >= 433 And dp <= 435 Then
                StrTemp = StrTemp & vbNewLine & vbNewLine & "All proportions in the test group should sum to 1."
            End If
            strRTN = StrTemp : Exit Sub
        ElseIf InStr(ptxt, "Standard group rate") <> 0 Then
            ' Rates get the same 0-to-1 range as proportions. Only the word "rate" and
            ' "anticipated" in the text differ.
            StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the anticipated rate under the standard group. Values must be between 0 and 1."
            strRTN = StrTemp : Exit Sub
        ElseIf InStr(ptxt, "Test group rate") <> 0 Then
            ' The test-group rate text differs from the standard-group one only in its group name
            ' and its trailing space.
            StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the anticipated rate under the test group. Values must be between 0 and 1. "
            strRTN = StrTemp : Exit Sub
        ElseIf InStr(ptxt, "Standard group mean") <> 0 Then
            ' Means need only be positive. Unlike rates and proportions, no upper bound is stated.
            StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the anticipated mean under the standard group. Values must be positive."
            strRTN = StrTemp : Exit Sub
        ElseIf InStr(ptxt, "Test group mean") <> 0 Then
            StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the anticipated mean under the test group. Values must be positive. "
            strRTN = StrTemp : Exit Sub
        ElseIf InStr(ptxt, "Difference in Means") <> 0 Then
            ' The text asks for the absolute value, so the entered difference is not meant to
            ' carry a sign. Zero is excluded by the "greater than 0" rule.
            StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the difference between two means. Kindly enter the absolute value of the difference. Values must be greater than 0."
            strRTN = StrTemp : Exit Sub
        ElseIf Math.Max(InStr(ptxt, "Standard Deviation"), InStr(ptxt, "Standard deviation")) <> 0 Then
            StrTemp = StrTemp & ptxt & " :" & vbNewLine & "It is a measure of how spread out the values in the data set are. It is defined as the square root of the variance of the population. Values must be greater than 0. "
            strRTN = StrTemp : Exit Sub
        ElseIf Math.Max(InStr(ptxt, "Correlation Coefficient"), InStr(ptxt, "Correlation coefficient")) <> 0 Then
            StrTemp = StrTemp & ptxt & " :" & vbNewLine & "It is a number that measures the degree to which two variables in consideration are linearly related. Values must be between 0 and 1. "
            strRTN = StrTemp : Exit Sub
        ElseIf InStr(ptxt, "Non-inferiority limit, η") <> 0 Then
            StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This is the non-inferiority limit for the study. Values must be between 0 and 1. "
            strRTN = StrTemp : Exit Sub
        ElseIf InStr(ptxt, "Standardised non-inferiority limit, ε") <> 0 Then
            ' Using the text's own formula ε = η/σ, η = 0.1 and σ = 0.5 give ε = 0.2.
            StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This is the standardised non-inferiority limit (ε = η/σ) for the study. Values must be positive. "
            strRTN = StrTemp : Exit Sub
        ElseIf InStr(ptxt, "Standardised difference in means") <> 0 Then
            ' With the text's Δ = (μS-μT)/σ, μS = 10, μT = 12 and σ = 4 give Δ = -0.5. The text
            ' asks for the absolute value, 0.5.
            StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the standardised difference between two means (Δ = (μS-μT)/σ). Kindly enter the absolute value of the difference. Values must be greater than 0."
            strRTN = StrTemp : Exit Sub
        ElseIf InStr(ptxt, "Anticipated effect size") <> 0 Then
            ' Like the difference-in-means text, this asks for an absolute value greater than
            ' zero.
            StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the expected effect size to be measured. Kindly enter the absolute value for this value. Values must be greater than 0."
            strRTN = StrTemp : Exit Sub
        ElseIf InStr(ptxt, "Intra-cluster correlation") <> 0 Then
            ' Checked before the cluster-size phrase. Only labels containing neither phrase go on
            ' to the design lookup.
            StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the measure of the strength of the dependence among observations made within a particular cluster. Values must be between 0 and 1. "
            strRTN = StrTemp : Exit Sub
        ElseIf InStr(ptxt, "Cluster size, m") <> 0 Then
            ' The stated bound is strictly above 1, a stricter lower limit than the "greater than
            ' 0" used for most other counts.
            StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the number of subjects within each cluster.Values must be greater than 1."
            strRTN = StrTemp : Exit Sub
        Else
            ' A design code not listed below matches no Case, so StrTemp stays "" and strRTN ends
            ' up empty.
            Select Case dp
                ' Rows 1 to 6 are inputs handled by the label checks above, so only the result
                ' rows past 6 get text here.
                Case 31
                    ' On this path StrTemp is still empty, so assigning "" keeps strRTN empty for
                    ' the input rows. Rows 0 and below also fall here.
                    If R <= 6 Then
                        StrTemp = ""
                    ElseIf R > 6 Then
                        ' Three appends build one block: the test description, a line break, the
                        ' note about the table, then a blank line and the shared two-group result
                        ' text. Only the threshold is tested, so R = 7 and R = 20 get the same
                        ' text.
                        StrTemp = StrTemp & "The standard tests for comparing two proportions are either the χ2 Test or Fisher's Exact test. The latter is well approximated by the  χ2 Test with Yates' continuity correction, termed χc2."
                        StrTemp = StrTemp & vbNewLine & "Sample size for both tests, χ2 and Fisher's Exact, are computed and displayed in the table above. "
                        ' The two line breaks leave a blank line before strSS_AR's first sentence.
                        StrTemp = StrTemp & vbNewLine & vbNewLine & strSS_AR()
                    End If
                ' Row 4 holds the odds-ratio input. Rows 1 to 3, 5 and 6 return an empty string,
                ' and result rows past 6 get the same text as design 31.
                Case 311
                    ' The field's own label heads the row-4 text, so the heading shown depends on
                    ' the label the form passes for that row.
                    If R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the anticipated odds ratio. Values must be positive and not equal to one. "
                    ElseIf R > 6 Then
                        ' This is the same literal as design 31's result block. A change to one
                        ' copy does not reach the other.
                        StrTemp = StrTemp & "The standard tests for comparing two proportions are either the χ2 Test or Fisher's Exact test. The latter is well approximated by the  χ2 Test with Yates' continuity correction, termed χc2."
                        StrTemp = StrTemp & vbNewLine & "Sample size for both tests, χ2 and Fisher's Exact, are computed and displayed in the table above. "
                        StrTemp = StrTemp & vbNewLine & vbNewLine & strSS_AR()
                    Else : StrTemp = ""
                    End If
                ' Row 3 is the known-group proportion. Rows 4 and 5, and any row up to 2, give an
                ' empty string. Every row from 6 gets a one-sentence note about the table instead
                ' of strSS_AR.
                Case 33
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the probability of success under known group. Values must be between 0 and 1."
                    ElseIf R > 5 Then
                        StrTemp = StrTemp & "Sample size computed with one proportion known are computed and displayed in the table above. "
                    Else : StrTemp = ""
                    End If
                ' Rows 3 and 4 hold the odds-ratio and Γ inputs, and rows 5 and 6 give an empty
                ' string. Rows from 7 get the two-group result text, with no test description
                ' before it.
                Case 41
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the planned OR for for this study. Values must positive."
                    ElseIf R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Please refer to Equation (4.4) for the definition of Gamma, Γ. Values must positive."
                    ElseIf R > 6 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else
                        StrTemp = ""
                    End If
                ' Designs 423 to 427 share the same row-3 text. The result threshold rises by one
                ' per code: 8, 9, 10, 11 and 12 for 423 to 427. Each later code therefore has one
                ' more input row before its results.
                Case 423
                    ' The row-3 odds-ratio text is the same literal in all five codes from 423 to
                    ' 427, so each copy must be edited separately.
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the planned OR for for this study. Values must positive."
                    ElseIf R > 8 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else
                        StrTemp = ""
                    End If
                ' Threshold 9, so rows 4 to 9 are empty and R = 10 is the first result row.
                Case 424
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the planned OR for for this study. Values must positive."
                    ElseIf R > 9 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else
                        StrTemp = ""
                    End If
                ' Threshold 10, so rows 4 to 10 are empty and R = 11 is the first result row.
                Case 425
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the planned OR for for this study. Values must positive."
                    ElseIf R > 10 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else
                        StrTemp = ""
                    End If
                ' Rows 4 to 9 here are reached only when the label contained none of the phrases
                ' above, including "Standard group proportion". StrTemp is still empty at this
                ' point, so the note begins with a blank line from the leading vbNewLine.
                Case 426
                    ' Row 3 gives the same odds-ratio text as the other codes in this group.
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the planned OR for for this study. Values must positive."
                    ElseIf R >= 4 And R <= 9 Then
                        StrTemp = StrTemp & vbNewLine & "Sum of all proportions in the standard group should be 1."
                    ElseIf R > 11 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else
                        StrTemp = ""
                    End If
                ' Threshold 12, so rows 4 to 12 give an empty string and R = 13 is the first
                ' result row.
                Case 427
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the planned OR for for this study. Values must positive."
                    ElseIf R > 12 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else
                        StrTemp = ""
                    End If
                ' Designs 433 to 437 have no parameter-specific text at this level. The result
                ' threshold rises by two per code: 10, 12, 14, 16 and 18. Every row at or below it
                ' gives an empty string.
                Case 433
                    ' For 433, R = 11 is the first result row. Input rows get text only from the
                    ' label checks above.
                    If R > 10 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else
                        StrTemp = ""
                    End If
                Case 434
                    ' Threshold 12, so R = 13 is the first result row.
                    If R > 12 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else
                        StrTemp = ""
                    End If
                Case 435
                    ' Threshold 14, so R = 15 is the first result row.
                    If R > 14 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else
                        StrTemp = ""
                    End If
                Case 436
                    ' Threshold 16, so R = 17 is the first result row.
                    If R > 16 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else
                        StrTemp = ""
                    End If
                Case 437
                    ' Threshold 18, so R = 19 is the first result row.
                    If R > 18 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else
                        StrTemp = ""
                    End If
                ' Only result rows past 6 get text. The input rows of this design rely on the
                ' label checks above.
                Case 51
                    If R > 6 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else
                        StrTemp = ""
                    End If
                ' Row 5 is the variance-ratio field, and results start above row 7.
                Case 52
                    ' The variance-ratio text has three parts: the heading, the explanation, then
                    ' a new line giving the ratio as σT^2 / σS^2 and its lower bound. Row 6 and
                    ' rows up to 4 return empty, and results start at row 8.
                    If R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the ratio of the variance in each of the two treatment groups. If the ratio of the variance of the two group are equal, kindly use the two-sample t-test with equal variances." & vbNewLine & "The ratio represents the ratio of σT^2 / σS^2.Values must be greater than 0."
                    ElseIf R > 7 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else
                        StrTemp = ""
                    End If
                ' A single-group design. Results past row 5 use the one-sentence strSS_1s text,
                ' with no nS or nT lines.
                Case 53
                    If R > 5 Then
                        StrTemp = StrTemp & strSS_1s()
                    Else
                        StrTemp = ""
                    End If
                ' Same structure as design 51: empty up to row 6, two-group text from row 7.
                Case 54
                    If R > 6 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else
                        StrTemp = ""
                    End If
                ' Row 3 carries the probability text, rows 4 and 5 are empty, and rows from 6 get
                ' strSS_AR.
                Case 55
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the probability that a randomly selected observation from a subject receiving intervention T is greater than that of a randomly selected observation from a subject receiving standard S." & "Values must be between 0 and 1."
                    ElseIf R > 5 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else
                        StrTemp = ""
                    End If
                ' Designs 61 and 611 report exposure in person units rather than patient counts,
                ' so they use their own result text instead of strSS_AR.
                Case 61
                    ' The four sentences describe PUS, PUT and PU. Design 611 repeats the literal,
                    ' so both copies need the same edit.
                    If R > 6 Then
                        StrTemp = StrTemp & "Required exposure per-person unit for each of the groups are presented. " & vbNewLine & "PUS denotes the exposure per-person unit required for the standard arm of the study." & vbNewLine & "PUT denotes the exposure per-person unit required for the test arm of the study." & vbNewLine & "PU is the total exposure per-person unit required for the study."
                    Else
                        StrTemp = ""
                    End If
                ' Row 4 holds the risk-ratio input. The result text past row 6 is the same as for
                ' design 61.
                Case 611
                    ' Rows 1 to 3, 5 and 6 fall to the final Else and return empty.
                    If R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the anticipated risk ratio. Values must be positive and not equal to one. "
                    ElseIf R > 6 Then
                        StrTemp = StrTemp & "Required exposure per-person unit for each of the groups are presented. " & vbNewLine & "PUS denotes the exposure per-person unit required for the standard arm of the study." & vbNewLine & "PUT denotes the exposure per-person unit required for the test arm of the study." & vbNewLine & "PU is the total exposure per-person unit required for the study."
                    Else : StrTemp = ""
                    End If
                ' Row 3 first explains gamma, then describes the labelled field as the probability
                ' 1-gamma. Every row past 3 is a result row.
                Case 65
                    ' Rows 1 and 2 get text here only when their labels matched none of the exact
                    ' labels or phrases above.
                    If R = 1 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the expected incidence of adverse reactions when there is no background incidence of adverse reactions. Values must be between 0 and 1. "
                    ElseIf R = 2 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the number of occurences of a particular adverse reaction. Values must be greater than 0. "
                    ElseIf R = 3 Then
                        ' The heading "gamma" is fixed, followed by a blank line and then the
                        ' field's own label over the 1-gamma text. This is the same two-part
                        ' layout strPWR uses for β and 1-β.
                        StrTemp = StrTemp & "gamma : " & vbNewLine & "Refers to the probability that for a given incidence λ, we will not find r reactions in a sample of N patients on the particular drug under study. " & vbNewLine & vbNewLine & ptxt & " :" & vbNewLine & "Refers to the probability, 1-gamma. Values must be between 0 and 1. "
                    ElseIf R > 3 Then
                        ' Every row past 3, however large, gets the one-sentence result text. Rows
                        ' at or below 0 fall to the Else.
                        StrTemp = StrTemp & strSS_1s()
                    Else : StrTemp = ""
                    End If
                ' Rows 3 to 5 are inputs. Row 6 returns empty, and results start above row 6.
                Case 66
                    ' Rows 3 to 5 are the background incidence, the extra incidence and the number
                    ' of reactions monitored. Rows 1 and 2 fall to the Else.
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "It defines the usual incidence of the adverse reaction occurring over the whole population. Values must be between 0 and 1."
                    ElseIf R = 4 Then
                        ' The text states that εPlan must not exceed λBack. This code only
                        ' describes the rule and does not compare the two values.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "It refers to the additional incidence of adverse reaction caused by the use of the particular drug under study. The additional incidence, εPlan, should not be more than the background incidence, λBack. Values must be between 0 and 1."
                    ElseIf R = 5 Then
                        ' This row-5 text is identical to design 67 row 5, and both copies must be
                        ' edited together.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "In practice, several adverse reactions to a particular drug are often monitored simultaneously." & vbNewLine & "The number of independent reactions monitored simultaneously must be an integer and greater than 0."
                    ElseIf R > 6 Then
                        StrTemp = StrTemp & strSS_1s()
                    Else
                        StrTemp = ""
                    End If
                ' Compared with 66, this design adds the control-to-case ratio at row 6, so its
                ' results start above row 7. Its result text names nC and nT instead of nS and nT.
                Case 67
                    If R = 3 Then
                        ' Rows 3 and 4 differ from design 66 only in naming the background
                        ' incidence λC and calling it likely.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "It defines the likely background incidence of the adverse reaction occurring over the whole population. Values must be between 0 and 1."
                    ElseIf R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "It refers to the additional incidence of adverse reaction caused by the use of the particular drug under study. The additional incidence, εPlan, should not be more than the (likely) background incidence, λC. Values must be between 0 and 1."
                    ElseIf R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "In practice, several adverse reactions to a particular drug are often monitored simultaneously." & vbNewLine & "The number of independent reactions monitored simultaneously must be an integer and greater than 0."
                    ElseIf R = 6 Then
                        ' The same ratio text as design 68 row 5. A value below 1 is allowed,
                        ' since the text only requires it to be above 0.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "It refer to the number of times that the control group is larger than the treated group. Values must be greater than 0. A value less than 1 indicates that the control group is smaller than the treated (case) group"
                    ElseIf R > 7 Then
                        ' The result block names nC and nT, and its total sentence counts cases
                        ' plus controls instead of treatment groups.
                        StrTemp = StrTemp & "Sample size refers to the minimum number of patients required to be accrued to perform the trial. " & vbNewLine & "nC denotes the number of controls required for the study" & vbNewLine & "nT denotes the number of cases required for the study." & vbNewLine & "Total sample size is the sum of the number of cases and controls."
                    Else
                        StrTemp = ""
                    End If
                ' This design places the control-to-case ratio at row 5, one row earlier than 67,
                ' so its results start above row 6. Its result text uses the names nControls and
                ' nCases.
                Case 68
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "It defines the likely background incidence of the adverse reaction occurring over the whole population. Values must be between 0 and 1."
                    ElseIf R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "It refers to the additional incidence of adverse reaction caused by the use of the particular drug under study. The additional incidence, εPlan, should not be more than the (likely) background incidence, λC. Values must be between 0 and 1."
                    ElseIf R = 5 Then
                        ' The same control-to-case ratio text as design 67 row 6, placed one row
                        ' earlier.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "It refer to the number of times that the control group is larger than the treated group. Values must be greater than 0. A value less than 1 indicates that the control group is smaller than the treated (case) group"
                    ElseIf R > 6 Then
                        StrTemp = StrTemp & "Sample size refers to the minimum number of patients required to be accrued to perform the trial. " & vbNewLine & "nControls denotes the number of controls required for the study" & vbNewLine & "nCases denotes the number of cases required for the study." & vbNewLine & "Total sample size is the sum of the number of cases and controls."
                    Else
                        StrTemp = ""
                    End If
                ' The survival designs 71, 72, 731, 732, 741 and 742 show the events total E
                ' before the group sample-size text. Their result thresholds are 6, 6, 9, 9, 12
                ' and 14.
                Case 71
                    ' Rows up to 6 are empty. Rows from 7 show the events total, a blank line,
                    ' then strSS_AR.
                    If R > 6 Then
                        StrTemp = StrTemp & "Events, E:" & vbNewLine & "The total number of events required to give a test with significance α and power 1-β."
                        StrTemp = StrTemp & vbNewLine & vbNewLine & strSS_AR()
                    Else
                        StrTemp = ""
                    End If
                Case 72
                    ' Row 4 is the hazard-ratio input, which must differ from 1, the null value.
                    ' Rows 5 and 6 return empty.
                    If R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the planned hazard ratio for the study.Value must be positive and not 1 (null value)."
                    ElseIf R > 6 Then
                        StrTemp = StrTemp & "Events, E:" & vbNewLine & "The total number of events required to give a test with significance α and power 1-β."
                        StrTemp = StrTemp & vbNewLine & vbNewLine & strSS_AR()
                    Else
                        StrTemp = ""
                    End If
                ' Rows 3 to 7 are inputs and rows 8 and 9 return empty. The results start above
                ' row 9, the same as for 732.
                Case 731
                    ' Rows 3 to 7 each have their own fixed text, headed by the passed label.
                    ' Censoring proportions are given per group at rows 6 and 7.
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the planned sub-distribution hazard ratio for the study.Value must be positive and not 1 (null value)."
                    ElseIf R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the cumulative incidence of the main event of interest in the standard group. Values must be between 0 and 1."
                    ElseIf R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the cumulative incidence of the main event of interest in the test group. Values must be between 0 and 1."
                    ElseIf R = 6 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the proportion of censored observations in the standard group. Values must be between 0 and 1."
                    ElseIf R = 7 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the proportion of censored observations in the test group. Values must be between 0 and 1."
                    ElseIf R > 9 Then
                        StrTemp = StrTemp & "Events, E:" & vbNewLine & "The total number of events required to give a test with significance α and power 1-β."
                        StrTemp = StrTemp & vbNewLine & vbNewLine & strSS_AR()
                    Else
                        StrTemp = ""
                    End If
                Case 732
                    ' Rows 3 and 4 match 731 in kind. Rows 5 to 7 describe the time-point, accrual
                    ' and follow-up, not group incidences and censoring.
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the planned sub-distribution hazard ratio for the study.Value must be positive and not 1 (null value)."
                    ElseIf R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the cumulative incidence of the main event of interest. Values must be between 0 and 1."
                    ElseIf R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the time-point for the cumulative incidence listed. For example: 5 for 5-year survivalValues must be greater than 0."
                    ElseIf R = 6 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the duration of accrual in years. Values must be greater than 0."
                    ElseIf R = 7 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the follow-up time in years. Values must be greater than 0."
                    ElseIf R > 9 Then
                        StrTemp = StrTemp & "Events, E:" & vbNewLine & "The total number of events required to give a test with significance α and power 1-β."
                        StrTemp = StrTemp & vbNewLine & vbNewLine & strSS_AR()
                    Else : StrTemp = ""
                    End If
                ' Rows 3 to 10 are inputs, with a single competing event in rows 6 and 7. Results
                ' start above row 12.
                Case 741
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the planned cause-specific hazard ratio for the study.Value must be positive and not 1 (null value)."
                    ElseIf R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the cumulative incidence of the main event of interest in the standard group. Values must be between 0 and 1."
                    ElseIf R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the cumulative incidence of the main event of interest in the test group. Values must be between 0 and 1."
                    ElseIf R = 6 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the cumulative incidence of the competing event in the standard group. Values must be between 0 and 1."
                    ElseIf R = 7 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the cumulative incidence of the competing event in the test group. Values must be between 0 and 1."
                    ElseIf R = 8 Then
                        ' Rows 8 to 10 repeat the time-point, accrual and follow-up texts that
                        ' design 732 uses at rows 5 to 7. Rows 11 and 12 return empty.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the time-point for the cumulative incidence listed. For example: 5 for 5-year survivalValues must be greater than 0."
                    ElseIf R = 9 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the duration of accrual in years. Values must be greater than 0."
                    ElseIf R = 10 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the follow-up time in years. Values must be greater than 0."
                    ElseIf R > 12 Then
                        StrTemp = StrTemp & "Events, E:" & vbNewLine & "The total number of events required to give a test with significance α and power 1-β."
                        StrTemp = StrTemp & vbNewLine & vbNewLine & strSS_AR()
                    Else : StrTemp = ""
                    End If
                ' With two competing events there are four incidence rows (6 to 9) instead of two.
                ' The time-point, accrual and follow-up rows shift down by two, and results start
                ' above row 14 instead of 12.
                Case 742
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the planned cause-specific hazard ratio for the study.Value must be positive and not 1 (null value)."
                    ElseIf R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the cumulative incidence of the main event of interest in the standard group. Values must be between 0 and 1."
                    ElseIf R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the cumulative incidence of the main event of interest in the test group. Values must be between 0 and 1."
                    ElseIf R = 6 Then
                        ' Competing events are numbered 1 and 2 in this text, while design 741 row
                        ' 6 uses unnumbered wording for its single competing event.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the cumulative incidence of the competing event 1 in the standard group. Values must be between 0 and 1."
                    ElseIf R = 7 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the cumulative incidence of the competing event 1 in the test group. Values must be between 0 and 1."
                    ElseIf R = 8 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the cumulative incidence of the competing event 2 in the standard group. Values must be between 0 and 1."
                    ElseIf R = 9 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the cumulative incidence of the competing event 2 in the test group. Values must be between 0 and 1."
                    ElseIf R = 10 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the time-point for the cumulative incidence listed. For example: 5 for 5-year survivalValues must be greater than 0."
                    ElseIf R = 11 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the duration of accrual in years. Values must be greater than 0."
                    ElseIf R = 12 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the follow-up time in years. Values must be greater than 0."
                    ElseIf R > 14 Then
                        StrTemp = StrTemp & "Events, E:" & vbNewLine & "The total number of events required to give a test with significance α and power 1-β."
                        StrTemp = StrTemp & vbNewLine & vbNewLine & strSS_AR()
                    Else : StrTemp = ""
                    End If
                ' Results past row 5 are counted in matched pairs, so this design uses
                ' strSS_paired.
                Case 81
                    If R = 3 Then
                        ' Row 3 is the discordant-pair proportion and row 4 is the ratio. R = 5 is
                        ' empty, and rows from 6 get strSS_paired.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This is a measure of the anticipated proportion of discordant pairs in the matched case-control study. Values must be between 0 and 1."
                    ElseIf R = 4 Then
                        ' The same ratio text as design 82 row 3, so edits must be made in both.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "it is a measure of how much more likely it is that a patient will respond 'yes' with treatment B and 'no' on treatment A as opposed to 'yes' on A and 'no' on B for a cross-over trial." & vbNewLine & "Value must be positive, excluding 1."
                    ElseIf R > 5 Then
                        StrTemp = StrTemp & strSS_paired()
                    Else : StrTemp = ""
                    End If
                ' The result rows here describe discordant pairs, not the N_Pairs count used by
                ' 81, 83 and 84.
                Case 82
                    ' Here the ratio text sits at row 3, one row earlier than design 81, and rows
                    ' 4 and 5 return empty.
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "it is a measure of how much more likely it is that a patient will respond 'yes' with treatment B and 'no' on treatment A as opposed to 'yes' on A and 'no' on B for a cross-over trial." & vbNewLine & "Value must be positive, excluding 1."
                    ElseIf R > 5 Then
                        StrTemp = StrTemp & "This gives the number of discordant pairs required to conducted the matched case-control study"
                    Else : StrTemp = ""
                    End If
                ' Designs 83 and 84 have identical branches: empty up to row 5, and the pair-count
                ' text from row 6.
                Case 83
                    If R > 5 Then
                        StrTemp = StrTemp & strSS_paired()
                    Else : StrTemp = ""
                    End If
                Case 84
                    If R > 5 Then
                        StrTemp = StrTemp & strSS_paired()
                    Else : StrTemp = ""
                    End If
                ' Designs 91 and 92 share the same text. Every row past 3 is a result row.
                Case 91, 92
                    If R = 3 Then
                        ' Rows 1 and 2 return empty for both codes.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the estimated proportion of successes observed in the sample population under study. Values must be between 0 and 1. "
                    ElseIf R > 3 Then
                        StrTemp = StrTemp & strSS_1s()
                    Else : StrTemp = ""
                    End If
                ' Results from row 6 use the two-group text. Rows 1 to 5 get nothing here.
                Case 93
                    If R > 5 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else : StrTemp = ""
                    End If
                Case 94
                    If R = 2 Then
                        ' The text asks for ε as a fraction. For example, ε = 0.1 means estimating
                        ' the odds ratio within 100 × 0.1 = 10% of its anticipated value.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the proportion of the odds ratio. As the confidence interval for the odds ratio is not symmetric about the estimate of the odds ratio, a way is to estimate the odds ratio to be within a certain percentage of its anticipated value, say 100ε%.Values must be between 0 and 1. "
                    ElseIf R > 5 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else : StrTemp = ""
                    End If
                Case 95
                    ' The row-5 text matches the correlation-coefficient phrase branch word for
                    ' word, so it shows only when the label lacks that phrase. Every row from 6
                    ' counts matched pairs.
                    If R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "It is a number that measures the degree to which two variables in consideration are linearly related. Values must be between 0 and 1. "
                    ElseIf R > 5 Then
                        StrTemp = StrTemp & strSS_paired()
                    Else : StrTemp = ""
                    End If
                Case 96
                    ' A one-sample design: row 3 is the population standard deviation, and every
                    ' row past 3 gets strSS_1s.
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the anticipated value of the population standard deviation. Standard Deviation is a measure of how spread out the values in the population data are. It is defined as the square root of the variance of the population data. Values must be greater than 0. "
                    ElseIf R > 3 Then
                        StrTemp = StrTemp & strSS_1s()
                    Else : StrTemp = ""
                    End If
                Case 97
                    ' Row 3 is the pooled standard deviation and row 4 returns empty. Results
                    ' start at row 5 with the two-group text.
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the combined anticipated value of the population standard deviation obtained from the two samples. Standard Deviation is a measure of how spread out the values in the population data are. It is defined as the square root of the variance of the population data. Values must be greater than 0. "
                    ElseIf R > 4 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else : StrTemp = ""
                    End If
                Case 98
                    ' The paired counterpart of design 96. The standard deviation is of the
                    ' within-pair difference, and results past row 3 count pairs.
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the anticipated value of the standard deviation of the difference between the matched pair. Standard Deviation is a measure of how spread out the values in the population data are. It is defined as the square root of the variance of the population data. Values must be greater than 0. "
                    ElseIf R > 3 Then
                        StrTemp = StrTemp & strSS_paired()
                    Else : StrTemp = ""
                    End If
                ' The row 5 count may be zero, while the row 6 count must be greater than zero, as
                ' the two texts state. Results start above row 9.
                Case 101
                    If R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "It refers to the number of observations made on an individual before randomisation to treatment. Values must be integers and at least zero. "
                    ElseIf R = 6 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "It refers to the number of observations made on an individual after randomisation to treatment. Values must be integers and greater than zero. "
                    ElseIf R = 7 Then
                        ' This correlation text is identical to design 102 row 5. Row 8 and row 9
                        ' return empty.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "It is a measure of the correlation of observations made at time t before randomisation with the observations made at t' after randomisation of a particular individual. Values must be between 0 and 1. "
                    ElseIf R > 9 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else : StrTemp = ""
                    End If
                ' Rows 3, 5 and 6 carry text, and rows 4, 7 and 8 return empty. Results start
                ' above row 8.
                Case 102
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the difference between two slopes. Kindly enter the absolute value of the difference. Values must be greater than 0."
                    ElseIf R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "It is a measure of the correlation of observations made at time t before randomisation with the observations made at t' after randomisation of a particular individual. Values must be between 0 and 1. "
                    ElseIf R = 6 Then
                        ' The text names Rslope as derived from this input. The derivation itself
                        ' happens outside this method, which only describes it.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This is calculated using the time that each measurement was made. Multipler Rslope is calculated based on this parameter using Equation (10.11). Values must be positive. "
                    ElseIf R > 8 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else : StrTemp = ""
                    End If
                ' Row 5 is the design-effect multiplier. Rows 6 and 7 return empty, and results
                ' start at row 8.
                Case 103
                    If R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This is the design effect that will be used as the multipler in Equation (10.7). Values must be positive. "
                    ElseIf R > 7 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else : StrTemp = ""
                    End If
                ' Each pair of codes in these Case lists shares identical row handling. A change
                ' to one code of a pair applies to both.
                Case 11111, 119111
                    ' For this pair, results start at row 8. For the 11112 pair below, they start
                    ' at row 6.
                    If R > 7 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else : StrTemp = ""
                    End If
                Case 11112, 119112
                    If R > 5 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else : StrTemp = ""
                    End If
                ' Both codes here are paired designs, and their results start above row 4.
                Case 1112, 11912
                    If R > 4 Then
                        StrTemp = StrTemp & strSS_paired()
                    Else : StrTemp = ""
                    End If
                ' Results start at row 7 with the two-group text, and no row before that gets text
                ' here.
                Case 1121, 11921
                    If R > 6 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else : StrTemp = ""
                    End If
                Case 1122, 11922
                    ' Row 5 is the proportion of positives, row 6 returns empty, and pair counts
                    ' start at row 7.
                    If R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the proportion of positives in the matched pairs.Value must be between 0 and 1."
                    ElseIf R > 6 Then
                        StrTemp = StrTemp & strSS_paired()
                    Else : StrTemp = ""
                    End If
                ' Rows 3 to 8 are inputs and row 9 returns empty. Results start above row 10.
                Case 1131
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the hazard ratio for the null hypothesis.Value must be positive."
                    ElseIf R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the hazard ratio for the alternative hypothesis.Value must be positive."
                    ElseIf R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the event rate in the standard arm of the study.Value must be between 0 and 1."
                    ElseIf R = 6 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the anticipated duration of patient entry to the trial. Values must be positive. "
                    ElseIf R = 7 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the follow-up period beyond recruitment closure. Values must be positive. "
                    ElseIf R = 8 Then
                        ' Loss to follow-up is only required to be positive, with no upper bound
                        ' stated, unlike the event rate at row 5.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the anticipated loss to follow-up. Values must be positive. "
                    ElseIf R > 10 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else : StrTemp = ""
                    End If
                ' Designs 1211 and 1221 report patient counts with nS and nT.
                Case 1211, 1221
                    ' Rows 1 to 8 all return empty here, so these designs' inputs get text only
                    ' from the label checks.
                    If R > 8 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else
                        StrTemp = ""
                    End If
                ' Designs 1212 and 1222 report cluster counts, so they use strSS_AR_K instead of
                ' strSS_AR.
                Case 1212, 1222
                    If R > 8 Then
                        StrTemp = StrTemp & strSS_AR_K()
                    Else
                        StrTemp = ""
                    End If
                Case 1232
                    ' Row 4 is Γ. Rows 5 to 8 return empty, and results start at row 9 with the
                    ' two-group text.
                    If R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Please refer to Equation (12.17) for the definition of Gamma, Γ. Values must positive."
                    ElseIf R > 8 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else : StrTemp = ""
                    End If
                Case 1242
                    ' Rows 5 to 7 are inputs and rows 8 to 10 return empty. Cluster counts start
                    ' at row 11.
                    If R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the coefficient of variation for the standard group. Values must be between 0 and 1."
                    ElseIf R = 6 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the coefficient of variation for the test group. Values must be between 0 and 1."
                    ElseIf R = 7 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the maximum duration of follow-up of the individuals in the clusters. Values must be positive."
                    ElseIf R > 10 Then
                        StrTemp = StrTemp & strSS_AR_K()
                    Else
                        StrTemp = ""
                    End If
                Case 1251
                    ' Rows 3 and 4 are the survival proportions. Rows 5 to 8 return empty, and
                    ' results start at row 9.
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the proportion patients alive in the standard group. Values must be between 0 and 1."
                    ElseIf R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the proportion patients alive in the test group. Values must be between 0 and 1."
                    ElseIf R > 8 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else
                        StrTemp = ""
                    End If
                ' Results past row 7 are given as cluster pairs, K_Pairs.
                Case 126
                    ' Rows 1 to 7 all return empty here, so this design's inputs depend on the
                    ' label checks above.
                    If R > 7 Then
                        StrTemp = StrTemp & "Sample size, K_Pairs, refers to the minimum number of cluster pairs required to conduct the matched study"
                    Else
                        StrTemp = ""
                    End If
                ' Rows 5 and 6 are the two correlation inputs. Results past row 8 are described as
                ' a number of clusters.
                Case 127
                    If R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the between-subject correlation. Values must be between 0 and 1."
                    ElseIf R = 6 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the within-subject correlation. Values must be between 0 and 1."
                    ElseIf R > 8 Then
                        StrTemp = StrTemp & "Sample size, K_Pairs, refers to the minimum number of clusters required to conduct the matched study"
                    Else
                        StrTemp = ""
                    End If
                ' Row 2 returns empty. The result text names the _CS outputs, including the
                ' cluster total K_SWD_CS.
                Case 1310
                    If R = 1 Then
                        ' Row 1 describes the two-arm total that the design-effect multiplier
                        ' DE_Full scales.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the total sample size calculated for a standard two-arm study. The Stepped Wedge design sample size will be calculated using this standard two-arm study sample size and the Design Effect multipler, DE_Full. Values must be positive."
                    ElseIf R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the cluster auto-correlation. Please refer to Figure 13.4 for definition. Values must be positive annd at most 1."
                    ElseIf R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the number of study arms. Values must be integer and positive."
                    ElseIf R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the number of run-in periods. Values must be integer and positive."
                    ElseIf R = 6 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the number of post randomisation steps. Values must be integer and positive."
                    ElseIf R = 7 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the number of clusters allocated within arm. Values must be integer and positive."
                    ElseIf R = 8 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the number of subject per cluster. Values must be integer and positive."
                    ElseIf R > 8 Then
                        ' The result text lists four outputs with the _CS suffix, followed by a
                        ' blank line and a closing note.
                        StrTemp = StrTemp & "DE_SWD_CS refers to the design effect for a SWD." & vbNewLine & "DE_Full_CS refers to the required design effect for sample size calculation." & vbNewLine & "N_SWD_CS refers to the total sample size required for the planned SWD." & vbNewLine & "K_SWD_CS refers to the corresponding total number of clusters for the planned SWD." & vbNewLine & vbNewLine & "Note: There is an error in Equation 13.2, A in the Equation should be K instead. Please visit our webpage for details and updates."
                    Else
                        StrTemp = ""
                    End If
                ' This design inserts the individual auto-correlation at row 4, so every later
                ' input row shifts by one. Results begin above row 9 instead of above row 8. The
                ' result text names the _CC outputs, and it has no cluster-total line.
                Case 1320
                    If R = 1 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the total sample size calculated for a standard two-arm study. The Stepped Wedge design sample size will be calculated using this standard two-arm study sample size and the Design Effect multipler, DE_Full. Values must be positive."
                    ElseIf R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the cluster auto-correlation. Please refer to Figure 13.4 for definition. Values must be positive and at most 1."
                    ElseIf R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the individual auto-correlation. Please refer to Figure 13.4 for definition. Values must be positive and at most 1."
                    ElseIf R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the number of study arms. Values must be integer and positive."
                    ElseIf R = 6 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the number of run-in periods. Values must be integer and positive."
                    ElseIf R = 7 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the number of post randomisation steps. Values must be integer and positive."
                    ElseIf R = 8 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the number of clusters allocated within arm. Values must be integer and positive."
                    ElseIf R = 9 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the number of subject per cluster. Values must be integer and positive."
                    ElseIf R > 9 Then
                        StrTemp = StrTemp & "DE_SWD_CC refers to the design effect for a SWD." & vbNewLine & "DE_Full_CC refers to the required design effect for sample size calculation." & vbNewLine & "N_SWD_CC refers to the total sample size required for the planned SWD." & vbNewLine & vbNewLine & "Note: There is an error in Equation 13.2, A in the Equation should be K instead. Please visit our webpage for details and updates."
                    Else
                        StrTemp = ""
                    End If
                ' Rows 3 to 5 are inputs and row 6 returns empty. Results start above row 6.
                Case 141
                    If R = 3 Then
                        ' The stated minimum is 2 dose levels. Row 6 and rows up to 2 return
                        ' empty.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the total number of dose levels. Values must be at least 2. "
                    ElseIf R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the sum of squared difference in doses. Please refer to Equation (14.3). Values must positive. "
                    ElseIf R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the ratio of the planned regression slope to the planned standard deviation, βPlan/σPlan. Values must positive. "
                    ElseIf R > 6 Then
                        StrTemp = StrTemp & strSS_1s()
                    Else
                        StrTemp = ""
                    End If
                ' Rows 3 to 5 are inputs and results start above row 5. For the total N = mRef +
                ' m(g-1), take mRef = 30, m = 20 and g = 3: N = 30 + 20 × 2 = 70.
                Case 1421
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the total number of treatment groups and placebo group. Values must be at least 2, 1 treatment group and 1 placebo group. "
                    ElseIf R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the probability of success under the reference group. Values must be between 0 and 1. "
                    ElseIf R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the minimum difference in proportion expected between the groups. Values must be between 0 and 1."
                    ElseIf R > 5 Then
                        ' The block is a "Sample size:" heading, one sentence, and a line giving
                        ' the total formula. The formula is only shown here, not computed.
                        StrTemp = StrTemp & "Sample size:" & vbNewLine & "Minimum number of patients required to be accrued to perform the trial."
                        StrTemp = StrTemp & vbNewLine & "The total sample size for such trials is N = mRef + m(g-1)"
                    Else
                        StrTemp = ""
                    End If
                ' This design uses a single standardised row 4 in place of the two proportion rows
                ' of 1421, so its results start above row 4. The total uses the same formula as
                ' 1421.
                Case 1422
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the total number of treatment groups and placebo group. Values must be at least 2, 1 treatment group and 1 placebo group. "
                    ElseIf R = 4 Then
                        ' The stated Δ is δMin over σPlan. For example, δMin = 5 and σPlan = 10
                        ' give Δ = 0.5.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the ratio of the minimal difference in means to the planned standard deviation, Δ = δMin/σPlan. Values must positive. "
                    ElseIf R > 4 Then
                        StrTemp = StrTemp & "Sample size:" & vbNewLine & "Minimum number of patients required to be accrued to perform the trial."
                        StrTemp = StrTemp & vbNewLine & "The total sample size for such trials is N = mRef + m(g-1)"
                    Else
                        StrTemp = ""
                    End If
                ' A1 names the cutoff and A2 names the sample size. These are the only two codes
                ' that reach this Case, so both names are always set before they are used.
                ' Example: for 171 the result reads "Sample size, N_Fleming".
                Case 171, 172
                    Dim A1 As String, A2 As String
                    If dp = 171 Then
                        A1 = "C_Fleming" : A2 = "N_Fleming"
                    ElseIf dp = 172 Then
                        A1 = "C_A'Hern" : A2 = "N_A'Hern"
                    End If
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the highest level of efficacy for which it is necessary to reject the new treatment. Values must be between 0 and 1."
                    ElseIf R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Defines the minimum required level of efficacy. The design of the trial focuses on demonstrating that this level is plausible given that the trial results and the efficacy is greater than the first proportion, π0. Values must be between 0 and 1. Second Proportion must be greater than the First Proportion."
                    ElseIf R > 4 Then
                        ' With dp = 172, the block reads "Sample size, N_A'Hern : ..." followed by
                        ' a line starting "Cutoff, C_A'Hern : ...".
                        StrTemp = StrTemp & "Sample size, " & A2 & " : " & "Minimum number of patients required to be accrued to perform the trial." & vbNewLine & "Cutoff, " & A1 & " : " & "The minimum number of successes to indicate that the treatment is effective."
                    Else
                        StrTemp = ""
                    End If
                ' The result text lists the stage-1 size and cutoff (n_1, r_1) first, then the
                ' overall size and cutoff (N, R).
                Case 173
                    If R = 1 Then
                        ' Rows 1 and 2 show this text only for labels that matched no exact label
                        ' or phrase above. A label equal to "Significance level, α" at row 1 would
                        ' get strSL's text instead.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Probability of accepting inactive drug. Values must be between 0 and 1. Recommended value = 0.05 (5%)"
                    ElseIf R = 2 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Probability of accepting truly active drug. Values must be between 0 and 1. Recommended value = 0.80 (80%)"
                    ElseIf R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Response probability of inactive drug. Values must be between 0 and 1."
                    ElseIf R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Response probability of truly active drug. Values must be between 0 and 1. Second Proportion must be greater than the First Proportion."
                    ElseIf R > 4 Then
                        ' Two blocks separated by a blank line: the stage-1 size and cutoff n_1
                        ' and r_1, then the overall N and R.
                        StrTemp = StrTemp & "Sample size, n_1 : Minimum number of patients required to be accrued to conduct Stage 1 of the trial." & vbNewLine & "Cutoff, r_1 : The minimum number of successes in order to proceed to Stage 2 of the trial."
                        StrTemp = StrTemp & vbNewLine & vbNewLine & "Sample size, N : Minimum number of patients required to be accrued to conduct the trial." & vbNewLine & "Cutoff, R : The minimum number of successes to indicate that the treatment is effective."
                    Else
                        StrTemp = ""
                    End If
                ' Rows 1 to 6 are inputs and results start above row 6.
                Case 174
                    If R = 1 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Pre-specified response rate above which the treatment is regarded as effectively active. Values must be between 0 and 1."
                    ElseIf R = 2 Then
                        ' The ε text limits the value to between 0 and 0.2, a narrower range than
                        ' the 0 to 1 used for most other fields here.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "The excess of hypothetical response proportion above πNew. Values must be between 0 and 0.2. " & vbNewLine & "Enter Epsilon, ε = 0.05 and prior sample size, n_prior = 3 to get the original version of the design used by Tan and Ralrovex (2002)."
                    ElseIf R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "The mode of the prior distribution of the true response rate. The prior distribution of the true response rate represents the pre-trial opinion of the investigator regarding the response rate of the treatment regimen. Values must be between 0 and 1."
                    ElseIf R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the minimum desired threshold probability at the interim stage of the trial, that the true response rate exceeds the target response rate. Values must be between 0 and 1. Recommended value = 0.60 (60%) or above."
                    ElseIf R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the minimum desired threshold probability at the end of the trial, that the true response rate exceeds the target response rate. Values must be between 0 and 1. Recommended value = 0.70 (70%) or above.  λ2 must be greater than λ1."
                    ElseIf R = 6 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Values must be an integer and greater than 0. " & vbNewLine & "Enter prior sample size, n_prior = 3 and Epsilon, ε = 0.05 to get the original version of the design used by Tan and Ralrovex (2002)."
                    ElseIf R > 6 Then
                        ' Every row past 6 gets the same two-line text naming a sample size and a
                        ' cutoff.
                        StrTemp = StrTemp & "Sample size :Minimum number of patients required to be accrued to perform the trial." & vbNewLine & "Cutoff :The minimum number of successes to indicate that the treatment is effective."
                    Else
                        StrTemp = ""
                    End If
                ' This design adds a lower response rate at row 1, so every later row shifts down
                ' by one compared with 174. Results begin above row 7 instead of above row 6.
                Case 175
                    If R = 1 Then
                        ' Row 1 adds the rule that this rate must be below πNew, the rate
                        ' described at row 2.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Pre-specified response rate below which there is no further interest in the treatment. Values must be between 0 and 1. Must be smaller than the Target Response Rate, πNew"
                    ElseIf R = 2 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Pre-specified response rate above which the treatment is regarded as effectively active. Values must be between 0 and 1."
                    ElseIf R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "The excess of hypothetical response proportion above πNew. Values must be between 0 and 0.2." & vbNewLine & "Enter Epsilon, ε = 0.05 and prior sample size, n_prior = 3 to get the original version of the design used by Tan and Ralrovex (2002)."
                    ElseIf R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "The mode of the prior distribution of the true response rate. The prior distribution of the true response rate represents the pre-trial opinion of the investigator regarding the response rate of the treatment regimen. Values must be between 0 and 1."
                    ElseIf R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the minimum desired threshold probability at the interim stage of the trial, that the true response rate exceeds the target response rate. Values must be between 0 and 1. Recommended value = 0.60 (60%) or above."
                    ElseIf R = 6 Then
                        ' Unlike design 174 row 5, this row-6 text has no sentence comparing λ2
                        ' with λ1.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the minimum desired threshold probability at the end of the trial, that the true response rate exceeds the target response rate. Values must be between 0 and 1. Recommended value = 0.70 (70%) or above."
                    ElseIf R = 7 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Values must be an integer and greater than 0. Enter prior sample size, n_prior = 3 and Epsilon, ε = 0.05 to get the original version of the design used by Tan and Ralrovex (2002)."
                    ElseIf R > 7 Then
                        StrTemp = StrTemp & "Sample size :Minimum number of patients required to be accrued to perform the trial." & vbNewLine & "Cutoff :The minimum number of successes to indicate that the treatment is effective."
                    Else
                        StrTemp = ""
                    End If
                ' Row 7 returns empty. Row 8 describes a computed single-stage size, shown ahead
                ' of the result rows past 8.
                Case 181, 182
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "The survival probability at x* under the null hypothesis, H_0. Values must be between 0 and 1."
                    ElseIf R = 4 Then
                        ' The text requires S(x*) under H_1 to exceed S(x*) under H_0. The rule is
                        ' stated only, not checked here.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "The survival probability at x* under the alternative hypothesis, H_1. Values must be between 0 and 1. S(x*) under H_1 must be greater than S(x*) under H_0."
                    ElseIf R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the duration defined by the trial investigators, whereby patients are to be followed before doing an interim analysis. Patients will be followed until the stated survival time of interest years or until failure, whichever is less."
                    ElseIf R = 6 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "The time(in years) required to recruit patients in A'Hern's Design.The recruitment period should practically be more than 1.5 times the survival time of interest."
                    ElseIf R = 8 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "The sample size calculated based on A'Hern's Single Stage binomial design."
                    ElseIf R > 8 Then
                        StrTemp = StrTemp & "Sample size :Minimum number of patients required to be accrued to perform the trial."
                    Else
                        StrTemp = ""
                    End If
                ' Rows 1 to 7 are inputs. The result text covers both stages, with separate
                ' cutoffs for response and for toxicity.
                Case 183
                    If R = 1 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Probability of accepting a treatment whose response rate is inadequate. Values must be between 0 and 1. Recommended value = 0.15 (15%)"
                    ElseIf R = 2 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Probability of accepting a treatment that is unacceptably toxic. Values must be between 0 and 1. Recommended value = 0.15 (15%)"
                    ElseIf R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Probability of accepting a treatment that is acceptable with respect to both response and toxicity. Values must be between 0 and 1. Recommended value = 0.85 (85%)"
                    ElseIf R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Response probability of inactive treatment. Values must be between 0 and 1."
                    ElseIf R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Response probability of truly active treatment. Values must be between 0 and 1. Second Proportion must be greater than the First Proportion."
                    ElseIf R = 6 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "The unacceptable rate of nontoxicity. Values must be between 0 and 1."
                    ElseIf R = 7 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "The acceptable rate of nontoxicity. Values must be between 0 and 1. Second Proportion must be greater than the First Proportion."
                    ElseIf R > 7 Then
                        ' One long literal in three blocks separated by blank lines: the sample
                        ' sizes N_1 and N, the stage-1 cutoffs C_R1 and C_T1, and the final
                        ' cutoffs C_R and C_T.
                        StrTemp = StrTemp & "Sample size (N_1 & N) :" & vbNewLine & "N_1 is the minimum number of patients to be accrued for Stage 1 of the trial study. N is the minimum number of patients to be accrued for the trial, i.e. Stage 1 and Stage 2 combined" & vbNewLine & vbNewLine & "Cutoff (C_R1 & C_T1) :" & vbNewLine & "At the end of Stage 1, reject the treatment drug if the number of positive responses is C_R1 or lesser or the number of patients who do not experience toxicity is C_T1 or less" & vbNewLine & vbNewLine & "Cutoff (C_R & C_T) :" & vbNewLine & "At the end of stage 2, reject the treatment drug if the total number of positive responses is C_R or lesser or the total number of patients who do not experience toxicity is C_T or less"
                    Else
                        StrTemp = ""
                    End If
                ' The result here is a count per treatment group, not a total across groups.
                Case 184
                    If R = 1 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Reflects the difference in true response rates of the best and next best treatment. Values must be between 0 and 1. Recommended value = 0.15 (15%)"
                    ElseIf R = 2 Then
                        ' The text's rule 0 < p + D < 1 works out as follows: p = 0.10 and D =
                        ' 0.15 give 0.25, which is inside the range.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to response rate of the worst treatment, hence less patients per treatment group will be required if the response rate of the worst treatment is high. The sum of the difference in response rate and the smallest response rate must be between 0 and 1 ( 0 < p + D < 1 ). Values must be between 0 and 1. Recommended value of p = 0.10 (10%)"
                    ElseIf R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the probability of correctly selecting best treatment when it is superior by absolute difference in response rate ( D ). Values must be between 0 and 1."
                    ElseIf R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "The number of treatment groups for randomisation into the trial. Number of treatment groups must be greater than 1 to perform a randomised Phase II trial. "
                    ElseIf R > 4 Then
                        StrTemp = StrTemp & "Sample size :Minimum number of patients per treatment group, required to be accrued to perform the trial."
                    Else
                        StrTemp = ""
                    End If
                ' Designs 191, 193 and 194 carry no field text. Design 191 shows results from row
                ' 5, and 193 and 194 from row 4.
                Case 191
                    If R > 4 Then
                        StrTemp = StrTemp & strSS_1s()
                    Else : StrTemp = ""
                    End If
                Case 193
                    If R > 3 Then
                        StrTemp = StrTemp & strSS_1s()
                    Else : StrTemp = ""
                    End If
                Case 194
                    If R > 3 Then
                        StrTemp = StrTemp & strSS_1s()
                    Else : StrTemp = ""
                    End If
                ' Every row past 3 is a result row.
                Case 2011
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "The estimated probability of disagreement between the two observers, whereby no replicate observations are made. Values must be between 0 and 1. "
                    ElseIf R > 3 Then
                        StrTemp = StrTemp & strSS_1s()
                    Else : StrTemp = ""
                    End If
                Case 2012
                    If R = 3 Then
                        ' This row-3 text is identical to design 2013 row 3.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "The probability of making a chance error in diagnosis. This is the probability of ascribing either a 0 to a diagnosis when it should be 1, or a 1 to a diagnosis that should be 0. Values must be between 0 and 1. "
                    ElseIf R > 3 Then
                        ' Unlike the other one-sample results, this one is preceded by the field's
                        ' label as a heading.
                        StrTemp = StrTemp & "" & ptxt & " :" & vbNewLine & "" & strSS_1s()
                    Else : StrTemp = ""
                    End If
                ' Rows 3 and 5 are inputs and row 4 returns empty. The result text past row 5
                ' names N, N_eq and m_Opt.
                Case 2013
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "The probability of making a chance error in diagnosis. This is the probability of ascribing either a 0 to a diagnosis when it should be 1, or a 1 to a diagnosis that should be 0. Values must be between 0 and 1. "
                    ElseIf R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "probability of disagreement between two observers, assuming that both observer have the same error probability. Values must be between 0 and 1. "
                    ElseIf R > 5 Then
                        ' Four lines: the general sentence, then N, N_eq and m_Opt in turn.
                        StrTemp = StrTemp & "Sample size refers to the minimum number of patients required to be accrued to perform the trial. " & vbNewLine & "N denotes the total number of specimens assessed twice by each reader. This sample size is calculated when the aim is to minimise the total number of specimens assessed twice by each reader." & vbNewLine & "N_eq denotes the total number of specimens required when minimising the total number of specimens when all specimens are assessed twice by each reader." & vbNewLine & "m_Opt dentes the optimal number of repeat assessments when minimising the total number of assessments."
                    Else : StrTemp = ""
                    End If
                ' Row 4 explains kappa as (P_Agree - P_Exp) / (1 - P_Exp). For example, P_Agree =
                ' 0.8 and P_Exp = 0.5 give (0.8 - 0.5) / (1 - 0.5) = 0.6.
                Case 2015
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the true proportion of successes. Values must be between 0 and 1."
                    ElseIf R = 4 Then
                        ' The @KAPPA tokens are part of the literal and are returned exactly as
                        ' written.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the Cohen's kappa, κ, often used in inter-rater agreement. Values must be between 0 and 1." & vbNewLine & vbNewLine & "The Cohen's kappa, @KAPPA takes the form: @KAPPA = (P_Agree - P_Exp) / (1 - P_Exp), where" & vbNewLine & "P_Agree is the proportion of rater pairs exhibiting perfect agreement; and " & vbNewLine & "P_Exp is the proportion expected to show agreement by chance alone. "
                    ElseIf R > 4 Then
                        StrTemp = StrTemp & strSS_1s()
                    Else : StrTemp = ""
                    End If
                Case 2021
                    If R = 3 Then
                        ' Row 3 relates the measure to κ in the text, and row 4 is the rater
                        ' count, at least 2. Results start at row 5.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the measure of the strength of the dependence among observations made within a particular cluster. This is the equivalent to Cohen's @KAPPA in Inter-rater agreement when the raters are asked to record on a continuous rather than on a binary scale. Values must be between 0 and 1."
                    ElseIf R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the number of raters per subject. Values must be an integer and at least 2."
                    ElseIf R > 4 Then
                        StrTemp = StrTemp & strSS_1s()
                    Else : StrTemp = ""
                    End If
                ' Rows 3 to 5 are inputs and rows 6 and 7 return empty. Results start above row 7.
                Case 2022
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This defines the minimally acceptable level of inter-observer reliability for the study. Values must be between 0 and 1."
                    ElseIf R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This defines the anticipated level of inter-observer reliability for the planned study. Values must be between 0 and 1."
                    ElseIf R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the number of raters per subject. Values must be an integer and at least 2."
                    ElseIf R > 7 Then
                        StrTemp = StrTemp & strSS_1s()
                    Else : StrTemp = ""
                    End If
                ' Rows 1 and 2 each print a general heading, reference interval or confidence
                ' interval, before the field's own text.
                Case 2111, 2112
                    If R = 1 Then
                        StrTemp = StrTemp & "Reference interval :" & vbNewLine & "A reference interval is defined as the interval for a particular clinical measurement within which the majority of values of a defined population will lie." & vbNewLine & vbNewLine & ptxt & " :" & vbNewLine & "The reference interval required refers to the level of the reference interval and is the probability value, say 0.95 (for 95%) associated with a reference interval.Values must be between 0 and 1."
                    ElseIf R = 2 Then
                        StrTemp = StrTemp & "Confidence interval :" & vbNewLine & "A confidence interval gives an estimated range of values within which the population parameter is likely to lie." & vbNewLine & vbNewLine & ptxt & " :" & vbNewLine & "The confidence level for the estimated cut-points of the Reference Interval (R_Lower, R_Upper) is the probability value, say 0.95 (for 95%) that the cut-points is likely to lie.Values must be between 0 and 1."
                    ElseIf R = 3 Then
                        ' The ratio is W_Cut over W_Reference. For example, W_Cut = 0.5 and
                        ' W_Reference = 2 give 0.25.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This refers to the ratio of W_Cut to W_Reference. Values must be greater than 0."
                    ElseIf R > 3 Then
                        StrTemp = StrTemp & strSS_1s()
                    Else : StrTemp = ""
                    End If
                ' Results start above row 6. Design 2122 below uses a threshold of 7, and 2123
                ' uses 6.
                Case 2121
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the known sensitivity. Values must be between 0 and 1."
                    ElseIf R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the planned sensitivity under study. Values must be between 0 and 1. "
                    ElseIf R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the disease prevalence rate of the population under study. Values must be between 0 and 1. "
                    ElseIf R > 6 Then
                        StrTemp = StrTemp & strSS_1s()
                    Else : StrTemp = ""
                    End If
                ' The row texts are the same as in design 2123, and only the threshold differs. It
                ' is 7 here, so rows 6 and 7 are empty and results start at row 8.
                Case 2122
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the sensitivity for diagnostic test A. Values must be between 0 and 1."
                    ElseIf R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the sensitivity for diagnostic test B. Values must be between 0 and 1. "
                    ElseIf R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the disease prevalence rate of the population under study. Values must be between 0 and 1. "
                    ElseIf R > 7 Then
                        StrTemp = StrTemp & strSS_1s()
                    Else : StrTemp = ""
                    End If
                ' Row 6 is empty and results start at row 7.
                Case 2123
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the sensitivity for diagnostic test A. Values must be between 0 and 1."
                    ElseIf R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the sensitivity for diagnostic test B. Values must be between 0 and 1. "
                    ElseIf R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the disease prevalence rate of the population under study. Values must be between 0 and 1. "
                    ElseIf R > 6 Then
                        StrTemp = StrTemp & strSS_1s()
                    Else : StrTemp = ""
                    End If
                Case 213
                    ' Row 3 is the false-positive proportion, row 4 the true-positive proportion
                    ' and row 5 the ratio of diseased to non-diseased subjects. Every row past 5
                    ' is a result row.
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This is the proportion of negative instances that were erroneously reported as positive. Values must be between 0 and 1."
                    ElseIf R = 4 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This is the proportion of positive cases that were correctly identified. Values must be between 0 and 1."
                    ElseIf R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "This is the ratio of diseased to non-diseased subjects. Values must be greater than 0."
                    ElseIf R > 5 Then
                        StrTemp = StrTemp & strSS_1s()
                    Else : StrTemp = ""
                    End If
                ' Rows 6 and 7 return empty. Row 8 describes a computed odds ratio, and results
                ' above row 8 use the per-group m text.
                Case 241
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Defines the numbers of ordered categories in the data. Values must be 2 or more"
                    ElseIf R = 4 Then
                        ' Rows 4 and 5 both state that the category proportions must sum to 1.
                        ' This method only states the rule and does not add them up.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "It refers to the proportion of subjects of the standard treatment group at each categories." & vbNewLine & "The sum of the proportions for all the categories must be equal to 1."
                    ElseIf R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "It refers to the proportion of subjects of the new treatment group at each categories." & vbNewLine & "The sum of the proportions for all the categories must be equal to 1."
                    ElseIf R = 8 Then
                        StrTemp = StrTemp & "Odds Ratio, OR:" & vbNewLine & "Refers to the constant OR computed across all the categories."
                    ElseIf R > 8 Then
                        StrTemp = StrTemp & strSS_m()
                    Else : StrTemp = ""
                    End If
                ' Row 6 returns empty and results above row 6 use the per-group m text.
                Case 32
                    If R = 3 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Defines the numbers of ordered categories in the data. Values must be 2 or more"
                    ElseIf R = 4 Then
                        ' The text explains an odds ratio of 1, above 1 and below 1 on separate
                        ' lines, before giving the rule that it must be positive and not 1.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "It is defined as the ratio of the odds of an event occurring in one group to the odds of it occurring in another group." & vbNewLine & "An odds ratio of 1 implies that the event is equally likely in both groups. " & vbNewLine & "An odds ratio greater than 1 implies that the event is more likely in the first group. " & vbNewLine & "An odds ratio less than 1 implies that the event is less likely in the first group." & vbNewLine & "The odds ratio must be positive, excluding 1."
                    ElseIf R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "It refers to the proportion of subjects of the standard treatment group at each categories." & vbNewLine & "The sum of the proportions for all the categories must be equal to 1."
                    ElseIf R > 6 Then
                        StrTemp = StrTemp & strSS_m()
                    Else
                        StrTemp = ""
                    End If
                ' Rows 5 to 7 are inputs and row 8 returns empty. Results start above row 8.
                Case 99951
                    If R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the probability of success under Treatment 1. Values must be between 0 and 1. "
                    ElseIf R = 6 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the probability of success under Treatment 2. Values must be between 0 and 1. "
                    ElseIf R = 7 Then
                        ' The @PI_1 and @PI_2 tokens are part of the literal and are returned as
                        ' written.
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Defines the maximum differences between the maximum likelihood estimates of the true probabilities @PI_1 and @PI_2 for treatment group 1 and 2 respectively. Values must be between 0 and 1. "
                    ElseIf R > 8 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else
                        StrTemp = ""
                    End If
                ' At rows 5 and 6 the text is chosen by exact label. Any other label at those rows
                ' leaves StrTemp empty.
                Case 99952, 99954
                    If R = 5 Then
                        ' Both labels here are compared as whole strings, and either one gets the
                        ' same range sentence.
                        If ptxt = "@cOMEGA" Then
                            StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Values must be between 0 and 1. "
                        ElseIf ptxt = "Maximal Difference, @EPSILON" Then
                            StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Values must be between 0 and 1. "
                        End If
                    ElseIf R = 6 Then
                        If ptxt = "Coefficient of Variation, CV" Then
                            StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Values must be between 0 and 1. "
                        ElseIf ptxt = "Standard Deviation, @SIGMA" Then
                            StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Values must be between 0 and 1. "
                        End If
                    ElseIf R > 6 Then
                        ' For both codes, every row past 6 gets the one-sentence text.
                        StrTemp = StrTemp & strSS_1s()
                    Else
                        StrTemp = ""
                    End If
                Case 99953
                    ' Row 5 is the difference, row 6 the maximal difference and row 7 the standard
                    ' deviation. Row 8 is empty, and results start at row 9. The row-7 text equals
                    ' the standard-deviation phrase branch, so it shows only for a label lacking
                    ' that phrase.
                    If R = 5 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Refers to the difference in means between the two treatments. Values must be greater than 0. "
                    ElseIf R = 6 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "Defines the maximum differences between the maximum likelihood estimates of the true values of @MU_1 and @MU_2 for treatment group 1 and 2 respectively. Values must be greater than 0. "
                    ElseIf R = 7 Then
                        StrTemp = StrTemp & ptxt & " :" & vbNewLine & "It is a measure of how spread out the values in the data set are. It is defined as the square root of the variance of the population. Values must be greater than 0. "
                    ElseIf R > 8 Then
                        StrTemp = StrTemp & strSS_AR()
                    Else
                        StrTemp = ""
                    End If
            End Select
        End If
        ' Reached only through the design lookup, because every earlier branch has already set
        ' strRTN and exited.
        strRTN = StrTemp
    End Sub
End Module
