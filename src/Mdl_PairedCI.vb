Module Mdl_PairedCI

    ''' <summary>
    ''' Number of matched pairs for McNemar's test (Connor 1987, Biometrics 43:207), written in the
    ''' discordant-cell odds ratio ψ = π01/π10 and the proportion of discordant pairs πD = π01 + π10.
    ''' </summary>
    Public Function Paired_BinaryData(alpha As Single, beta As Single, oddsR As Single, pDisc As Single,
        nSided As Integer) As Long
        Dim za As Double = Z(1 - alpha / nSided)
        Dim zb As Double = Z(1 - beta)
        Dim psi As Double = oddsR
        ' (ψ - 1)²·πD is the squared difference of the discordant proportions.
        Dim d2 As Double = (psi - 1) ^ 2 * pDisc
        Return CLng(Math.Ceiling((za * (psi + 1) + zb * Math.Sqrt((psi + 1) ^ 2 - d2)) ^ 2 / d2))
    End Function

    ''' <summary>
    ''' Number of discordant pairs for a matched study by the conditional binomial test of
    ''' P = ψ/(1 + ψ) against ½ among the discordant pairs (Schlesselman 1982, Case-Control Studies).
    ''' </summary>
    Public Function Ndis_PairedBinary(alpha As Single, beta As Single, oddsR As Single, nSided As Integer) As Long
        Dim za As Double = Z(1 - alpha / nSided)
        Dim zb As Double = Z(1 - beta)
        Dim psi As Double = oddsR
        Return CLng(Math.Ceiling((za * (psi + 1) + 2 * zb * Math.Sqrt(psi)) ^ 2 / (psi - 1) ^ 2))
    End Function

    ''' <summary>
    ''' Number of matched pairs for a paired t-test: the normal formula on Δ = |δ|/σ of the within-pair
    ''' differences plus Guenther's (1981, Am. Stat. 35:243) correction zα²/2. Codes 83 and 84.
    ''' </summary>
    Public Function Paired_ContData(alpha As Single, beta As Single, meanDiff As Single, sd As Single,
        nSided As Integer) As Long
        Dim za As Double = Z(1 - alpha / nSided)
        Dim zb As Double = Z(1 - beta)
        Dim delta As Double = Math.Abs(CDbl(meanDiff)) / sd
        Return CLng(Math.Ceiling((za + zb) ^ 2 / delta ^ 2 + za ^ 2 / 2))
    End Function

    ''' <summary>
    ''' Sample size for a Wald interval p ± z·√(p(1−p)/n) of full width ω for a single proportion in
    ''' a large population: n = 4z²π(1−π)/ω².
    ''' </summary>
    Public Sub CI_largePop(conf As Single, ciWidth As Single, p1 As Single, ByRef NT As Long)
        Dim zc As Double = Z(1 - conf / 2)
        NT = CLng(Math.Ceiling(4 * zc ^ 2 * p1 * (1 - CDbl(p1)) / ciWidth ^ 2))
    End Sub

    ''' <summary>
    ''' Sample size for a Wilson (1927) score interval of full width ω for a proportion near 0 or 1
    ''' (Newcombe 1998, Stat Med 17:857): the positive root of W(n) = 2z·√(nπ(1−π) + z²/4)/(n + z²) = ω.
    ''' </summary>
    Public Sub CI_extremeP(conf As Single, ciWidth As Single, p1 As Single, ByRef NT As Long)
        Dim zc As Double = Z(1 - conf / 2)
        Dim a As Double = p1 * (1 - CDbl(p1))
        Dim h2 As Double = (ciWidth / 2) ^ 2
        NT = CLng(Math.Ceiling(zc ^ 2 * (a - 2 * h2 + Math.Sqrt(a ^ 2 + h2 * (1 - 4 * a))) / (2 * h2)))
    End Sub

    ''' <summary>
    ''' Group sizes for a Wald interval of full width ω for πT − πS from independent groups with
    ''' nT = φ·nS: nS = 4z²[πS(1−πS) + πT(1−πT)/φ]/ω², split by AdjustMandN.
    ''' </summary>
    Public Sub CI_2Sample_unpaired(p1 As Single, p2 As Single, conf As Single, ciWidth As Single, ratio As Single,
        ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Dim zc As Double = Z(1 - conf / 2)
        Dim v As Double = p1 * (1 - CDbl(p1)) + p2 * (1 - CDbl(p2)) / ratio
        n1 = CLng(Math.Ceiling(4 * zc ^ 2 * v / ciWidth ^ 2))
        Call AdjustMandN(ratio, n1, n2, NT)
    End Sub

    ''' <summary>
    ''' Group sizes to estimate an odds ratio from independent groups to within 100ε% by the lower
    ''' limit of the log-odds-ratio interval, z·SE = −ln(1 − ε) (Lemeshow, Hosmer, Klar and Lwanga 1990).
    ''' </summary>
    Public Sub CI_OR_Independent(conf As Single, eps As Single, p1 As Single, p2 As Single, ratio As Single,
        ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Dim zc As Double = Z(1 - conf / 2)
        Dim v As Double = 1 / (p1 * (1 - CDbl(p1))) + 1 / (ratio * p2 * (1 - CDbl(p2)))
        n1 = CLng(Math.Ceiling(zc ^ 2 * v / Math.Log(1 - eps) ^ 2))
        Call AdjustMandN(ratio, n1, n2, NT)
    End Sub

    ''' <summary>
    ''' Number of pairs for a Wald interval of full width ω for a difference of paired proportions
    ''' (Fleiss, Levin and Paik 2003, ch. 13), with ρ the correlation of the paired binary responses.
    ''' </summary>
    Public Sub CI_2Sample_paired(p1 As Single, p2 As Single, conf As Single, ciWidth As Single, rho As Single,
        ByRef n1 As Long, ByRef n2 As Long)
        Dim zc As Double = Z(1 - conf / 2)
        Dim vS As Double = p1 * (1 - CDbl(p1))
        Dim vT As Double = p2 * (1 - CDbl(p2))
        ' Variance of one pair's difference, π10 + π01 − (π10 − π01)².
        Dim v As Double = vS + vT - 2 * rho * Math.Sqrt(vS * vT)
        n1 = CLng(Math.Ceiling(4 * zc ^ 2 * v / ciWidth ^ 2))
        n2 = n1
    End Sub

    ''' <summary>
    ''' Sample size for a Student-t interval x̄ ± t(n−1)·s/√n of full width ω: from the normal start
    ''' 4z²σ²/ω² (at least 2), n rises until 2·t(n−1)·σ/√n ≤ ω.
    ''' </summary>
    Public Sub CI_singleMean(conf As Single, ciWidth As Single, sd As Single, ByRef n2 As Long)
        Dim zc As Double = Z(1 - conf / 2)
        n2 = Math.Max(2, CLng(Math.Ceiling(4 * zc ^ 2 * sd ^ 2 / ciWidth ^ 2)))
        Do Until TwoSidedT(ciWidth * Math.Sqrt(n2) / (2 * sd), n2 - 1) >= 1 - conf
            n2 = n2 + 1
        Loop
    End Sub

    ''' <summary>
    ''' Group sizes for a pooled-variance t interval of full width ω for the difference of two means
    ''' with nT = φ·nS: from the normal start nS rises, split by AdjustMandN, until
    ''' 2·t(nS+nT−2)·σ·√(1/nS + 1/nT) ≤ ω.
    ''' </summary>
    Public Sub CI_Diff2Means_Independent(conf As Single, ciWidth As Single, sd As Single, ratio As Single,
        ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Dim zc As Double = Z(1 - conf / 2)
        n1 = Math.Max(2, CLng(Math.Ceiling(4 * zc ^ 2 * sd ^ 2 * (1 + 1 / ratio) / ciWidth ^ 2)))
        Do
            ' AdjustMandN may raise n1 itself (φ = 1.5 with odd n1).
            Call AdjustMandN(ratio, n1, n2, NT)
            If TwoSidedT(ciWidth / (2 * sd * Math.Sqrt(1 / n1 + 1 / n2)), NT - 2) >= 1 - conf Then Exit Do
            n1 = n1 + 1
        Loop
    End Sub

    ''' <summary>
    ''' Number of pairs for a t interval of full width ω for the mean within-pair difference: the
    ''' single-mean method with σ = σPair.
    ''' </summary>
    Public Sub CI_Diff2Means_Matched(conf As Single, ciWidth As Single, sd As Single, ByRef n2 As Long)
        Call CI_singleMean(conf, ciWidth, sd, n2)
    End Sub

    ''' <summary>
    ''' A(c|ν) = P(|T| ≤ c) for Student's t with ν degrees of freedom, by the finite series of
    ''' Abramowitz and Stegun (1964) §26.7, with θ = atan(c/√ν); no Gamma function, so no overflow.
    ''' </summary>
    Private Function TwoSidedT(c As Double, nu As Long) As Double
        Dim theta As Double = Math.Atan(c / Math.Sqrt(nu))
        Dim k As Double = Math.Cos(theta) ^ 2
        Dim term As Double = 1
        Dim total As Double = 1
        Dim j As Long
        If nu Mod 2 = 1 Then
            ' Odd ν: (2/π)[θ + sinθ·cosθ·(1 + Σ u_j)], u_j = u_(j−1)·(2j/(2j+1))·k; ν = 1 leaves θ alone.
            If nu = 1 Then Return 2 * theta / Math.PI
            For j = 1 To (nu - 3) \ 2
                term = term * (2 * j / (2 * j + 1)) * k
                total = total + term
            Next
            Return 2 / Math.PI * (theta + Math.Sin(theta) * Math.Cos(theta) * total)
        End If
        ' Even ν: sinθ·(1 + Σ v_j), v_j = v_(j−1)·((2j−1)/(2j))·k.
        For j = 1 To (nu - 2) \ 2
            term = term * ((2 * j - 1) / (2 * j)) * k
            total = total + term
        Next
        Return Math.Sin(theta) * total
    End Function

End Module
