Module Mdl_Agreement

    ''' <summary>
    ''' Correlation coefficient (code 191): subjects to detect ρPlan against H0: ρ = 0 with Fisher's
    ''' z test, N = ((zα + zβ)/C)² + 3 with C = atanh ρ; serves Pearson and Spearman alike.
    ''' </summary>
    Public Function Pearson(alpha As Single, beta As Single, rCorr As Single, nSided As Integer) As Long
        Dim r As Double = rCorr
        Dim c As Double = 0.5 * Math.Log((1 + r) / (1 - r))
        Dim zSum As Double = CDbl(Z(1 - CDbl(alpha) / nSided)) + Z(1 - CDbl(beta))
        Return CLng(Math.Ceiling((zSum / c) ^ 2 + 3))
    End Function

    ''' <summary>
    ''' Pearson correlation by CI width (code 193): Bonett and Wright (2000) two-stage size for a
    ''' Fisher-z interval of full width ωPlan, variance factor b = 1.
    ''' </summary>
    Public Function PearsonCI(alpha As Single, ciWidth As Single, rCorr As Single) As Long
        Return CorrWidthN(alpha, ciWidth, rCorr, 1)
    End Function

    ''' <summary>
    ''' Spearman correlation by CI width (code 194): Bonett and Wright (2000) two-stage size with
    ''' Bonett's variance factor b = 1 + ρ²/2.
    ''' </summary>
    Public Function SpearmanCI(alpha As Single, ciWidth As Single, rCorr As Single) As Long
        Dim r As Double = rCorr
        Return CorrWidthN(alpha, ciWidth, rCorr, 1 + r * r / 2)
    End Function

    ''' <summary>
    ''' Bonett and Wright's two stages on tanh(atanh ρ ± z·√(b/(n−3))): a first n0 from the delta
    ''' method, then n0 rescaled by the squared ratio of the width it gives to the width wanted.
    ''' </summary>
    Private Function CorrWidthN(alpha As Single, ciWidth As Single, rCorr As Single, b As Double) As Long
        Dim zc As Double = Z(1 - CDbl(alpha) / 2)
        Dim r As Double = rCorr
        Dim w As Double = ciWidth
        Dim n0 As Double = Math.Ceiling(4 * b * zc ^ 2 * (1 - r * r) ^ 2 / w ^ 2 + 3)
        Dim zr As Double = 0.5 * Math.Log((1 + r) / (1 - r))
        Dim h As Double = zc * Math.Sqrt(b / (n0 - 3))
        Dim w0 As Double = Math.Tanh(zr + h) - Math.Tanh(zr - h)
        Return CLng(Math.Ceiling((n0 - 3) * (w0 / w) ^ 2 + 3))
    End Function

    ''' <summary>
    ''' Agreement (code 2011): specimens read once by each of two observers so that the Wald CI of
    ''' the disagreement probability πDis has full width Wdis, m = 4z²πDis(1−πDis)/Wdis².
    ''' </summary>
    Public Function Agreement(alpha As Single, ciWidth As Single, piDis As Single) As Long
        Dim zc As Double = Z(1 - CDbl(alpha) / 2)
        Dim p As Double = piDis
        Dim w As Double = ciWidth
        Return CLng(Math.Ceiling(4 * zc ^ 2 * p * (1 - p) / w ^ 2))
    End Function

    ''' <summary>
    ''' Single observer error (code 2012): specimens read twice by one observer, ξ estimated from the
    ''' repeat disagreements θ = 2ξ(1−ξ); delta-method CI of full width Wξ.
    ''' </summary>
    Public Function Reprod(alpha As Single, wXi As Single, xi As Single) As Long
        Return CLng(Math.Ceiling(RepeatPairs(Z(1 - CDbl(alpha) / 2), wXi, xi)))
    End Function

    ''' <summary>
    ''' Unrounded number of within-reader repeat pairs, z²θ(1−θ)/((1−2ξ)²Wξ²), that give the CI of ξ
    ''' the full width Wξ; Var(ξ̂) = θ(1−θ)/(4m(1−2ξ)²).
    ''' </summary>
    Private Function RepeatPairs(zc As Double, wXi As Single, xi As Single) As Double
        Dim x As Double = xi
        Dim w As Double = wXi
        Dim s As Double = 1 - 2 * x
        Dim theta As Double = 2 * x * (1 - x)
        Return zc ^ 2 * theta * (1 - theta) / (s ^ 2 * w ^ 2)
    End Function

    ''' <summary>
    ''' Agreement and reproducibility (code 2013): two readers, each reading flipped by chance error
    ''' ξ; m specimens read twice by each reader give ξ (2m pairs), and Θ pools single-read and
    ''' double-read specimens by inverse variance (after Freedman, Parmar and Baker 1993).
    ''' nTotal keeps m at its least, nEq reads every specimen twice, mOpt minimises the readings.
    ''' </summary>
    Public Sub AgreeReprod(alpha As Single, wXi As Single, wTheta As Single, xi As Single, thetaDis As Single,
        ByRef nTotal As Long, ByRef nEq As Long, ByRef mOpt As Long)
        Dim zc As Double = Z(1 - CDbl(alpha) / 2)
        Dim nXi As Long = CLng(Math.Ceiling(RepeatPairs(zc, wXi, xi) / 2))
        Dim s As Double = 1 - 2 * CDbl(xi)
        Dim th As Double = thetaDis
        Dim v1 As Double = th * (1 - th)
        ' Variance of the mean of a double-read specimen's four cross-reader pairs.
        Dim v4 As Double = ((1 + s * s) ^ 2 / 4 - (1 - 2 * th) ^ 2) / 4
        Dim v As Double = (wTheta / (2 * zc)) ^ 2
        ' Single-read specimens still needed once m are double-read.
        Dim singles As Func(Of Long, Long) = Function(m As Long) Math.Max(0L, CLng(Math.Ceiling(v1 * (1 / v - m / v4))))

        nTotal = nXi + singles(nXi)
        nEq = Math.Max(nXi, CLng(Math.Ceiling(v4 / v)))
        ' Readings T(m) = 2(m + a(m)) + 2m; a strict < keeps the smallest m on a tie.
        mOpt = nXi
        Dim best As Long = 4 * nXi + 2 * singles(nXi)
        For m As Long = nXi + 1 To nEq
            Dim t As Long = 4 * m + 2 * singles(m)
            If t < best Then
                best = t
                mOpt = m
            End If
        Next
    End Sub

    ''' <summary>
    ''' Inter-observer agreement (code 2015): specimens for a CI of Cohen's κ of full width Wκ, two
    ''' raters with common positive proportion π, from the Bloch and Kraemer (1989) variance V/m.
    ''' </summary>
    Public Function CohenKappa(alpha As Single, ciWidth As Single, piPos As Single, kappa As Single) As Long
        Dim zc As Double = Z(1 - CDbl(alpha) / 2)
        Dim p As Double = piPos
        Dim k As Double = kappa
        Dim w As Double = ciWidth
        Dim v As Double = (1 - k) * ((1 - k) * (1 - 2 * k) + k * (2 - k) / (2 * p * (1 - p)))
        Return CLng(Math.Ceiling(4 * zc ^ 2 * v / w ^ 2))
    End Function

    ''' <summary>
    ''' Intra-class correlation by CI width (code 2021): Bonett (2002),
    ''' m = 8z²(1−ρ)²(1+(k−1)ρ)²/(k(k−1)Wρ²) + 1 for k raters per subject.
    ''' </summary>
    Public Function ICC_CI(alpha As Single, ciWidth As Single, rCorr As Single, nRaters As Single) As Long
        Dim zc As Double = Z(1 - CDbl(alpha) / 2)
        Dim r As Double = rCorr
        Dim k As Double = nRaters
        Dim w As Double = ciWidth
        Return CLng(Math.Ceiling(8 * zc ^ 2 * (1 - r) ^ 2 * (1 + (k - 1) * r) ^ 2 / (k * (k - 1) * w ^ 2) + 1))
    End Function

    ''' <summary>
    ''' Intra-class correlation by hypothesis test (code 2022): Walter, Eliasziw and Donner (1998)
    ''' approximation to the one-way ANOVA F test of H0: ρ = ρ0 against ρ1 with k raters.
    ''' </summary>
    Public Function ICC_HT(alpha As Single, beta As Single, rho0 As Single, rho1 As Single, nRaters As Single,
        nSided As Integer) As Long
        Dim k As Double = nRaters
        Dim th0 As Double = rho0 / (1 - CDbl(rho0))
        Dim th1 As Double = rho1 / (1 - CDbl(rho1))
        Dim c0 As Double = (1 + k * th0) / (1 + k * th1)
        Dim zSum As Double = CDbl(Z(1 - CDbl(alpha) / nSided)) + Z(1 - CDbl(beta))
        Return CLng(Math.Ceiling(1 + 2 * k * zSum ^ 2 / ((k - 1) * Math.Log(c0) ^ 2)))
    End Function

    ''' <summary>
    ''' Reference interval, normal data (code 2111): Bellera and Hanley (2007). The limit x̄ ± z·s has
    ''' SE σ√((1 + z²/2)/N); its CI at level 1 − cutAlpha is ρPlan times the interval width 2zσ.
    ''' </summary>
    Public Function RI_Normal(alpha As Single, cutAlpha As Single, rhoPlan As Single) As Long
        Dim zr As Double = Z(1 - CDbl(alpha) / 2)
        Dim zg As Double = Z(1 - CDbl(cutAlpha) / 2)
        Dim r As Double = rhoPlan
        Return CLng(Math.Ceiling(zg ^ 2 * (1 + zr ^ 2 / 2) / (r ^ 2 * zr ^ 2)))
    End Function

    ''' <summary>
    ''' Reference interval, rank-based (code 2112): the limit is the sample α/2 quantile with SE
    ''' σ√(p(1−p)/N)/φ(z) (Harris and Boyd 1995), planned at a normal shape on the scale of 2111.
    ''' </summary>
    Public Function RI_nonNormal(alpha As Single, cutAlpha As Single, rhoPlan As Single) As Long
        Dim p As Double = CDbl(alpha) / 2
        Dim zr As Double = Z(1 - p)
        Dim zg As Double = Z(1 - CDbl(cutAlpha) / 2)
        Dim r As Double = rhoPlan
        Dim lower, upper, dens As Double
        NORMP(zr, lower, upper, dens)
        Return CLng(Math.Ceiling(zg ^ 2 * p * (1 - p) / (r ^ 2 * dens ^ 2 * zr ^ 2)))
    End Function

    ''' <summary>
    ''' Sensitivity, one-sample design (code 2121): Li and Fine (2004), exact one-sided binomial test
    ''' of SeKnown against SePlan with unconditional power over the random number of diseased
    ''' subjects D ~ Bin(N, π). NT is the least N reaching the power and lfPower its power; lfN is
    ''' the least number of diseased subjects reaching it if D were fixed. All 0 past N = 100 000.
    ''' </summary>
    Public Sub LiFine_1sample_Mtd0(alpha As Single, power As Single, seKnown As Single, sePlan As Single,
        prev As Single, ByRef NT As Long, ByRef lfPower As Double, ByRef lfN As Long)
        Dim s0 As Double = seKnown
        Dim s1 As Double = sePlan
        ' A planned sensitivity below the known one tests the lower tail: count the misses.
        If s1 < s0 Then
            s0 = 1 - s0
            s1 = 1 - s1
        End If
        ' condPower(k) is P(k), the exact test's power with k diseased subjects; the critical count
        ' c never decreases with k, so it carries over from one k to the next.
        Dim condPower As New List(Of Double) From {0.0}
        Dim c As Long = 0
        lfN = 0
        For n As Long = 1 To 100000
            Do While BinomUpper(n, c, s0) > alpha
                c += 1
            Loop
            condPower.Add(BinomUpper(n, c, s1))
            If lfN = 0 AndAlso condPower(CInt(n)) >= power Then lfN = n
            ' Below lfN every P(k) is under the target, so U(N) is only tried from there on.
            If lfN > 0 Then
                Dim u As Double = 0
                For k As Long = 0 To n
                    u += BinPmf(n, k, prev) * condPower(CInt(k))
                Next
                If u >= power Then
                    NT = n
                    lfPower = u
                    Return
                End If
            End If
        Next
        NT = 0
        lfPower = 0
        lfN = 0
    End Sub

    ''' <summary>Upper tail P(X ≥ c) of X ~ Bin(n, p), summed in Double.</summary>
    Private Function BinomUpper(n As Long, c As Long, p As Double) As Double
        Dim s As Double = 0
        For j As Long = c To n
            s += BinPmf(n, j, p)
        Next
        Return s
    End Function

    ''' <summary>
    ''' Sensitivity, two independent samples (code 2122): diseased subjects for test A by Fleiss's
    ''' two-proportion formula with allocation ratio φ, divided by the prevalence, then split n2 = φ·n1.
    ''' </summary>
    Public Sub RI_2sampleInd(alpha As Single, beta As Single, seA As Single, seB As Single, ratio As Single,
        prev As Single, nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Dim za As Double = Z(1 - CDbl(alpha) / nSided)
        Dim zb As Double = Z(1 - CDbl(beta))
        Dim a As Double = seA
        Dim b As Double = seB
        Dim phi As Double = ratio
        Dim pBar As Double = (a + phi * b) / (1 + phi)
        Dim dA As Double = (za * Math.Sqrt((1 + 1 / phi) * pBar * (1 - pBar)) +
                            zb * Math.Sqrt(a * (1 - a) + b * (1 - b) / phi)) ^ 2 / (b - a) ^ 2
        n1 = CLng(Math.Ceiling(dA / prev))
        AdjustMandN(ratio, n1, n2, NT)
    End Sub

    ''' <summary>
    ''' Sensitivity, paired design (code 2123): both tests on every subject, diseased subjects
    ''' compared by McNemar's test with Connor's (1987) formula under conditional independence,
    ''' then divided by the prevalence.
    ''' </summary>
    Public Sub RI_2samplePaired(alpha As Single, beta As Single, seA As Single, seB As Single, prev As Single,
        nSided As Integer, ByRef NT As Long)
        Dim za As Double = Z(1 - CDbl(alpha) / nSided)
        Dim zb As Double = Z(1 - CDbl(beta))
        Dim a As Double = seA
        Dim b As Double = seB
        ' ψ is the discordance probability and δ the difference in sensitivities.
        Dim psi As Double = a * (1 - b) + b * (1 - a)
        Dim d As Double = a - b
        Dim dStar As Double = (za * Math.Sqrt(psi) + zb * Math.Sqrt(psi - d * d)) ^ 2 / d ^ 2
        NT = CLng(Math.Ceiling(dStar / prev))
    End Sub

    ''' <summary>
    ''' ROC, single marker (code 213): subjects for a CI of the AUC of full width ω, the AUC taken from
    ''' the equal-variance binormal curve through (FPR, TPR), Hanley and McNeil (1982) variance, with
    ''' R non-diseased (n2) per diseased subject (n1).
    ''' </summary>
    Public Sub ROC_Single(alpha As Single, omega As Single, R As Single, FPR As Single, TPR As Single,
        ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Dim zc As Double = Z(1 - CDbl(alpha) / 2)
        Dim ratio As Double = R
        Dim auc As Double = GAUSS((CDbl(Z(TPR)) - Z(FPR)) / Math.Sqrt(2))
        Dim q1 As Double = auc / (2 - auc)
        Dim q2 As Double = 2 * auc ^ 2 / (1 + auc)
        Dim v0 As Double = (omega / (2 * zc)) ^ 2
        ' Var(AUC) = v0 with nD = x and nN = R·x is the quadratic v0·R·x² − B·x − C = 0.
        Dim b As Double = (q1 - auc ^ 2) + ratio * (q2 - auc ^ 2)
        Dim c As Double = auc * (1 - auc) - q1 - q2 + 2 * auc ^ 2
        Dim x As Double = (b + Math.Sqrt(b * b + 4 * v0 * ratio * c)) / (2 * v0 * ratio)
        n1 = CLng(Math.Ceiling(x))
        n2 = CLng(Math.Ceiling(ratio * n1))
        NT = n1 + n2
    End Sub

End Module
