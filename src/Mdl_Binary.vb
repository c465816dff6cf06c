Module Mdl_Binary

    ''' <summary>
    ''' Two proportions πS = p1 and πT = p2, nT = ratio·nS: the χ² test by the normal approximation
    ''' (Fleiss 1981; Fleiss, Tytun &amp; Ury 1980) in n1, n2, NT, and Fisher's exact test through the
    ''' continuity-corrected formula (Casagrande, Pike &amp; Smith 1978) in n1c, n2c, NTc.
    ''' </summary>
    Public Sub X2Test(alpha As Single, beta As Single, p1 As Single, p2 As Single, ratio As Single,
        nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long, ByRef n1c As Long, ByRef n2c As Long,
        ByRef NTc As Long)
        Call X2Core(alpha, beta, p1, p2, ratio, nSided, n1, n2, NT, n1c, n2c, NTc)
    End Sub

    ''' <summary>
    ''' As X2Test, with πT worked out from πS = p1 and the odds ratio odds(πT)/odds(πS) = oddsR.
    ''' </summary>
    Public Sub X2Test_OR(alpha As Single, beta As Single, p1 As Single, oddsR As Single, ratio As Single,
        nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long, ByRef n1c As Long, ByRef n2c As Long,
        ByRef NTc As Long)
        Dim pS As Double = p1, oddsRatio As Double = oddsR
        Call X2Core(alpha, beta, pS, oddsRatio * pS / (1 - pS + oddsRatio * pS), ratio, nSided, n1, n2, NT, n1c, n2c, NTc)
    End Sub

    ''' <summary>
    ''' The Double core of X2Test and X2Test_OR, so that a πT worked out from an odds ratio is not
    ''' rounded to Single. Both sizes are rounded up in nS and then split by AdjustMandN.
    ''' </summary>
    Private Sub X2Core(alpha As Double, beta As Double, pS As Double, pT As Double, ratio As Single,
        nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long, ByRef n1c As Long, ByRef n2c As Long,
        ByRef NTc As Long)
        Dim phi As Double = ratio
        Dim za As Double = Z(1 - alpha / nSided), zb As Double = Z(1 - beta)
        Dim delta As Double = Math.Abs(pT - pS)
        Dim pBar As Double = (pS + phi * pT) / (1 + phi)
        Dim nS As Double = (za * Math.Sqrt((1 + 1 / phi) * pBar * (1 - pBar)) +
                            zb * Math.Sqrt(pS * (1 - pS) + pT * (1 - pT) / phi)) ^ 2 / delta ^ 2
        ' Casagrande, Pike & Smith correction of the unrounded nS, in the unequal-allocation form.
        Dim nSc As Double = nS / 4 * (1 + Math.Sqrt(1 + 2 * (1 + phi) / (phi * nS * delta))) ^ 2

        n1 = Math.Ceiling(nS)
        Call AdjustMandN(ratio, n1, n2, NT)
        n1c = Math.Ceiling(nSc)
        Call AdjustMandN(ratio, n1c, n2c, NTc)
    End Sub

    ''' <summary>
    ''' One-sample test of a proportion πT = p2 against a known π0 = p1, normal approximation without
    ''' continuity correction (Fleiss 1981; Lachin 1981); returns N rounded up.
    ''' </summary>
    Public Function OnePKnown(alpha As Single, beta As Single, p1 As Single, p2 As Single,
        nSided As Integer) As Long
        Dim p0 As Double = p1, pT As Double = p2
        Dim za As Double = Z(1 - CDbl(alpha) / nSided), zb As Double = Z(1 - CDbl(beta))
        Return Math.Ceiling((za * Math.Sqrt(p0 * (1 - p0)) + zb * Math.Sqrt(pT * (1 - pT))) ^ 2 / (pT - p0) ^ 2)
    End Function

    ''' <summary>
    ''' Proportional odds with the odds ratio orPlan and the ties factor Γ = 1 - Σπ̄ᵢ³ = gamma typed in
    ''' (Whitehead 1993): N = 3(1 + φ)²(zα + zβ)² / (φ (ln OR)² Γ), split by ComputeMN.
    ''' </summary>
    Public Sub Ordinal_Gamma(alpha As Single, beta As Single, orPlan As Single, gamma As Single, ratio As Single,
        nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Dim phi As Double = ratio, gam As Double = gamma
        Dim za As Double = Z(1 - CDbl(alpha) / nSided), zb As Double = Z(1 - CDbl(beta))
        Dim bigN As Double = 3 * (1 + phi) ^ 2 * (za + zb) ^ 2 / (phi * Math.Log(orPlan) ^ 2 * gam)
        Call ComputeMN(bigN, ratio, n1, n2, NT)
    End Sub

    ''' <summary>Proportional odds, 3 ordered categories of the standard group (Whitehead 1993).</summary>
    Public Sub Ordinal_POdds3(alpha As Single, beta As Single, orPlan As Single, piS1 As Single, piS2 As Single,
        piS3 As Single, ratio As Single, nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Call POddsCore(alpha, beta, orPlan, {piS1, piS2, piS3}, ratio, nSided, n1, n2, NT)
    End Sub

    ''' <summary>Proportional odds, 4 ordered categories of the standard group (Whitehead 1993).</summary>
    Public Sub Ordinal_POdds4(alpha As Single, beta As Single, orPlan As Single, piS1 As Single, piS2 As Single,
        piS3 As Single, piS4 As Single, ratio As Single, nSided As Integer, ByRef n1 As Long, ByRef n2 As Long,
        ByRef NT As Long)
        Call POddsCore(alpha, beta, orPlan, {piS1, piS2, piS3, piS4}, ratio, nSided, n1, n2, NT)
    End Sub

    ''' <summary>Proportional odds, 5 ordered categories of the standard group (Whitehead 1993).</summary>
    Public Sub Ordinal_POdds5(alpha As Single, beta As Single, orPlan As Single, piS1 As Single, piS2 As Single,
        piS3 As Single, piS4 As Single, piS5 As Single, ratio As Single, nSided As Integer, ByRef n1 As Long,
        ByRef n2 As Long, ByRef NT As Long)
        Call POddsCore(alpha, beta, orPlan, {piS1, piS2, piS3, piS4, piS5}, ratio, nSided, n1, n2, NT)
    End Sub

    ''' <summary>Proportional odds, 6 ordered categories of the standard group (Whitehead 1993).</summary>
    Public Sub Ordinal_POdds6(alpha As Single, beta As Single, orPlan As Single, piS1 As Single, piS2 As Single,
        piS3 As Single, piS4 As Single, piS5 As Single, piS6 As Single, ratio As Single, nSided As Integer,
        ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Call POddsCore(alpha, beta, orPlan, {piS1, piS2, piS3, piS4, piS5, piS6}, ratio, nSided, n1, n2, NT)
    End Sub

    ''' <summary>Proportional odds, 7 ordered categories of the standard group (Whitehead 1993).</summary>
    Public Sub Ordinal_POdds7(alpha As Single, beta As Single, orPlan As Single, piS1 As Single, piS2 As Single,
        piS3 As Single, piS4 As Single, piS5 As Single, piS6 As Single, piS7 As Single, ratio As Single,
        nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Call POddsCore(alpha, beta, orPlan, {piS1, piS2, piS3, piS4, piS5, piS6, piS7}, ratio, nSided, n1, n2, NT)
    End Sub

    ''' <summary>
    ''' Shifts the standard-group distribution piS by the common odds ratio OR of the cumulative
    ''' probabilities, takes Γ = 1 - Σπ̄ᵢ³ of the simple mean of the two groups, and sizes the trial as
    ''' Ordinal_Gamma does.
    ''' </summary>
    Private Sub POddsCore(alpha As Single, beta As Single, orPlan As Single, piS() As Double, ratio As Single,
        nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Dim oddsRatio As Double = orPlan, total As Double = 0, qS As Double = 0, qT As Double = 0, qTPrev As Double = 0
        Dim sumCube As Double = 0
        For Each p As Double In piS
            total += p
        Next
        For i As Integer = 0 To piS.Length - 1
            ' Cumulative probabilities of categories 1..i of the normalised πS; the last cut is 1 in both groups.
            qS += piS(i) / total
            qT = If(i = piS.Length - 1, 1, oddsRatio * qS / (1 - qS + oddsRatio * qS))
            sumCube += ((piS(i) / total + qT - qTPrev) / 2) ^ 3
            qTPrev = qT
        Next
        Call Ordinal_Gamma(alpha, beta, orPlan, CSng(1 - sumCube), ratio, nSided, n1, n2, NT)
    End Sub

    ''' <summary>Non-proportional odds, 3 ordered categories in each group (Zhao, Rahardja &amp; Qu 2008).</summary>
    Public Sub Ordinal_NP_Odds3(alpha As Single, beta As Single, piS1 As Single, piS2 As Single, piS3 As Single,
        piT1 As Single, piT2 As Single, piT3 As Single, ratio As Single, nSided As Integer, ByRef n1 As Long,
        ByRef n2 As Long, ByRef NT As Long)
        Call NPOddsCore(alpha, beta, {piS1, piS2, piS3}, {piT1, piT2, piT3}, ratio, nSided, n1, n2, NT)
    End Sub

    ''' <summary>Non-proportional odds, 4 ordered categories in each group (Zhao, Rahardja &amp; Qu 2008).</summary>
    Public Sub Ordinal_NP_Odds4(alpha As Single, beta As Single, piS1 As Single, piS2 As Single, piS3 As Single,
        piS4 As Single, piT1 As Single, piT2 As Single, piT3 As Single, piT4 As Single, ratio As Single,
        nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Call NPOddsCore(alpha, beta, {piS1, piS2, piS3, piS4}, {piT1, piT2, piT3, piT4}, ratio, nSided, n1, n2, NT)
    End Sub

    ''' <summary>Non-proportional odds, 5 ordered categories in each group (Zhao, Rahardja &amp; Qu 2008).</summary>
    Public Sub Ordinal_NP_Odds5(alpha As Single, beta As Single, piS1 As Single, piS2 As Single, piS3 As Single,
        piS4 As Single, piS5 As Single, piT1 As Single, piT2 As Single, piT3 As Single, piT4 As Single, piT5 As Single,
        ratio As Single, nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Call NPOddsCore(alpha, beta, {piS1, piS2, piS3, piS4, piS5}, {piT1, piT2, piT3, piT4, piT5}, ratio, nSided,
                        n1, n2, NT)
    End Sub

    ''' <summary>
    ''' Wilcoxon–Mann–Whitney test for ordered categories with ties (Zhao, Rahardja &amp; Qu 2008,
    ''' extending Noether 1987): the standard group piS against the test group piT, each normalised to
    ''' sum 1, with θ = P(YT &gt; YS) + ½P(YT = YS) and Γ = 1 - Σπ̄ᵢ³ of the φ-weighted pooled
    ''' distribution; N = (zα + zβ)² Γ / (12 tS tT (θ - ½)²), split by ComputeMN.
    ''' </summary>
    Private Sub NPOddsCore(alpha As Single, beta As Single, piS() As Double, piT() As Double, ratio As Single,
        nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Dim phi As Double = ratio, sumS As Double = 0, sumT As Double = 0
        For i As Integer = 0 To piS.Length - 1
            sumS += piS(i)
            sumT += piT(i)
        Next
        Dim tS As Double = 1 / (1 + phi), tT As Double = phi / (1 + phi)
        Dim theta As Double = 0, below As Double = 0, sumCube As Double = 0
        For i As Integer = 0 To piS.Length - 1
            Dim pS As Double = piS(i) / sumS, pT As Double = piT(i) / sumT
            ' below is the standard-group probability of the categories under i.
            theta += pT * (below + pS / 2)
            below += pS
            sumCube += (tS * pS + tT * pT) ^ 3
        Next
        Dim za As Double = Z(1 - CDbl(alpha) / nSided), zb As Double = Z(1 - CDbl(beta))
        Call ComputeMN((za + zb) ^ 2 * (1 - sumCube) / (12 * tS * tT * (theta - 0.5) ^ 2), ratio, n1, n2, NT)
    End Sub

End Module
