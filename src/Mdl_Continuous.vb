Module Mdl_Continuous

    ''' <summary>
    ''' Two-sample t-test with a common σ: the normal formula of Lachin (1981), n = (1+φ)/φ·(zα+zβ)²/Δ²,
    ''' corrected with t quantiles at ν = (1+φ)·nS - 2 (Julious 2004). nT = φ·nS.
    ''' </summary>
    Public Sub TwoSample_tTest_EV(alpha As Single, beta As Single, meanDiff As Single, sd As Single,
        ratio As Single, nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef nTotal As Long)
        Dim phi As Double = ratio
        Dim scale As Double = (1.0# + phi) / phi / (CDbl(meanDiff) / sd) ^ 2
        n1 = TSearch(alpha, beta, nSided, scale, Function(n As Double) (1.0# + phi) * n - 2.0#)
        AdjustMandN(ratio, n1, n2, nTotal)
    End Sub

    ''' <summary>
    ''' Welch two-sample t-test with unequal variances: the normal formula of Schouten (1999),
    ''' n = (1+τ/φ)·(zα+zβ)²/Δ² with Δ = δ/σS and τ = σT²/σS², corrected with t quantiles at the
    ''' Welch–Satterthwaite df. nT = φ·nS.
    ''' </summary>
    Public Sub TwoSample_tTest_uEV(alpha As Single, beta As Single, meanDiff As Single, sdS As Single,
        tau As Single, ratio As Single, nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef nTotal As Long)
        Dim phi As Double = ratio
        Dim tv As Double = tau
        Dim scale As Double = (1.0# + tv / phi) / (CDbl(meanDiff) / sdS) ^ 2
        n1 = TSearch(alpha, beta, nSided, scale,
                     Function(n As Double)
                         Dim nt As Double = phi * n
                         If nt <= 1.0# Then Return 1.0#
                         Dim a As Double = 1.0# / n, b As Double = tv / nt
                         Return (a + b) ^ 2 / (a * a / (n - 1.0#) + b * b / (nt - 1.0#))
                     End Function)
        AdjustMandN(ratio, n1, n2, nTotal)
    End Sub

    ''' <summary>
    ''' One-sample (or paired-difference) t-test: n = (zα+zβ)²/Δ² corrected with t quantiles at ν = n - 1.
    ''' </summary>
    Public Function OneSample_tTest(alpha As Single, beta As Single, meanDiff As Single, sd As Single,
        nSided As Integer) As Long
        Return TSearch(alpha, beta, nSided, 1.0# / (CDbl(meanDiff) / sd) ^ 2, Function(n As Double) n - 1.0#)
    End Function

    ''' <summary>
    ''' Wilcoxon–Mann–Whitney test for Normal data with a shift δ: Noether (1987) with
    ''' P = Pr(X_T &gt; X_S) = Φ(δ/(σ√2)).
    ''' </summary>
    Public Sub TwoSample_MWTest(alpha As Single, beta As Single, meanDiff As Single, sd As Single, ratio As Single,
        nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef nTotal As Long)
        Dim pSup As Single = GAUSS(CDbl(meanDiff) / (sd * Math.Sqrt(2.0#)))
        TwoSample_MWTest_NT(alpha, beta, pSup, ratio, nSided, n1, n2, nTotal)
    End Sub

    ''' <summary>
    ''' Wilcoxon–Mann–Whitney test with no ties, Noether (1987, JASA 82:645-647):
    ''' nS = (1+φ)·(zα+zβ)²/(12·φ·(P-½)²), nT = φ·nS.
    ''' </summary>
    Public Sub TwoSample_MWTest_NT(alpha As Single, beta As Single, pSup As Single, ratio As Single,
        nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef nTotal As Long)
        Dim zs As Double = CDbl(Z(1.0# - alpha / nSided)) + Z(1.0# - beta)
        n1 = Math.Ceiling((1.0# + ratio) * zs * zs / (12.0# * ratio * (CDbl(pSup) - 0.5) ^ 2))
        AdjustMandN(ratio, n1, n2, nTotal)
    End Sub

    ''' <summary>
    ''' Two Poisson rates by the normal approximation in Lachin's (1981) general form, null variance
    ''' at the pooled rate λ̄ = (λS+φ·λT)/(1+φ); returns the exposures (person-units) tS, tT = φ·tS and total.
    ''' </summary>
    Public Sub Pois(alpha As Single, beta As Single, rateS As Single, rateT As Single, ratio As Single,
        nSided As Integer, ByRef puS As Long, ByRef puT As Long, ByRef puTotal As Long)
        Dim phi As Double = ratio, lS As Double = rateS, lT As Double = rateT
        Dim lBar As Double = (lS + phi * lT) / (1.0# + phi)
        Dim num As Double = Z(1.0# - alpha / nSided) * Math.Sqrt(lBar * (1.0# + 1.0# / phi)) +
                            Z(1.0# - beta) * Math.Sqrt(lS + lT / phi)
        puS = Math.Ceiling(num * num / (lT - lS) ^ 2)
        AdjustMandN(ratio, puS, puT, puTotal)
    End Sub

    ''' <summary>
    ''' Two Poisson rates given the standard rate and the risk ratio: λT = RR·λS, then as Pois.
    ''' </summary>
    Public Sub Pois_RR(alpha As Single, beta As Single, rateS As Single, rateRatio As Single, ratio As Single,
        nSided As Integer, ByRef puS As Long, ByRef puT As Long, ByRef puTotal As Long)
        Pois(alpha, beta, rateS, rateRatio * rateS, ratio, nSided, puS, puT, puTotal)
    End Sub

    ''' <summary>
    ''' Post-marketing surveillance with no comparison group (Lewis 1981): the smallest N for which
    ''' Poisson(N·λ) gives at least r reactions with probability 1-γ; r = 1 is the rule of three.
    ''' </summary>
    Public Function PMS_NoBkgrd(nReact As Integer, lambda As Single, gamma As Single) As Long
        ' Solve Pr(X <= r-1; μ) = γ for μ; the CDF falls as μ grows.
        Dim lo As Double = 0.0#, hi As Double = nReact
        Do While PoisCdf(nReact - 1, hi) > gamma
            hi = 2.0# * hi
        Loop
        For i As Integer = 1 To 100
            Dim mid As Double = (lo + hi) / 2.0#
            If PoisCdf(nReact - 1, mid) > gamma Then lo = mid Else hi = mid
        Next
        Return Math.Ceiling(hi / lambda)
    End Function

    ''' <summary>
    ''' Post-marketing surveillance against a known background incidence λ: Poisson normal
    ''' approximation, N = [zα·√λ + zβ·√(λ+ε)]²/ε² (Lachin 1981 general form, Lewis 1981 setting).
    ''' </summary>
    Public Function PMS_BkGrd(alpha As Single, beta As Single, lambdaBack As Single, epsPlan As Single,
        nSided As Integer) As Long
        Dim lam As Double = lambdaBack, eps As Double = epsPlan
        Dim num As Double = Z(1.0# - alpha / nSided) * Math.Sqrt(lam) + Z(1.0# - beta) * Math.Sqrt(lam + eps)
        Return Math.Ceiling(num * num / (eps * eps))
    End Function

    ''' <summary>
    ''' Post-marketing comparative cohort: two Poisson incidences, treated λT = λC + ε as the
    ''' reference group and k controls per treated subject; the formula of Pois with λS = λT, λT = λC, φ = k.
    ''' </summary>
    Public Sub PMS_unknBkGrd(alpha As Single, beta As Single, lambdaC As Single, epsPlan As Single, k As Single,
        nSided As Integer, ByRef nCases As Long, ByRef nControls As Long, ByRef nTotal As Long)
        Pois(alpha, beta, lambdaC + epsPlan, lambdaC, k, nSided, nCases, nControls, nTotal)
    End Sub

    ''' <summary>
    ''' Post-marketing matched case-control study: McNemar pairs of Connor (1987, Biometrics 43:207-211)
    ''' with p0 = λC, p1 = λC + ε, scaled for m controls per case by the efficiency 2m/(m+1) (Ury 1975).
    ''' </summary>
    Public Sub PMS_MCaseControl(alpha As Single, beta As Single, lambdaC As Single, epsPlan As Single, m As Single,
        nSided As Integer, ByRef nCases As Long, ByRef nControls As Long, ByRef nTotal As Long)
        Dim p0 As Double = lambdaC, eps As Double = epsPlan
        Dim p1 As Double = p0 + eps
        ' Probability that a case-control pair is discordant.
        Dim pd As Double = p1 * (1.0# - p0) + p0 * (1.0# - p1)
        Dim num As Double = Z(1.0# - alpha / nSided) * Math.Sqrt(pd) + Z(1.0# - beta) * Math.Sqrt(pd - eps * eps)
        nCases = Math.Ceiling(num * num / (eps * eps) * (1.0# + m) / (2.0# * m))
        AdjustMandN(m, nCases, nControls, nTotal)
    End Sub

    ''' <summary>
    ''' t correction of a normal-formula size n = scale·(zα+zβ)²: the smallest whole n from
    ''' max(2, Ceiling(n_z)) upward with n ≥ scale·(t(1-α/s, ν) + t(1-β, ν))², ν = df(n) (at least 1).
    ''' </summary>
    Private Function TSearch(alpha As Single, beta As Single, nSided As Integer, scale As Double,
        df As Func(Of Double, Double)) As Long
        Dim pA As Double = 1.0# - alpha / nSided, pB As Double = 1.0# - beta
        Dim n As Long = Math.Max(2.0#, Math.Ceiling(scale * (CDbl(Z(pA)) + Z(pB)) ^ 2))
        Do
            Dim nu As Double = Math.Max(1.0#, df(n))
            If n >= scale * (TInv(pA, nu) + TInv(pB, nu)) ^ 2 Then Return n
            n = n + 1
        Loop
    End Function

    ''' <summary>
    ''' Student-t quantile for real ν ≥ 1: Cornish–Fisher expansion about Z(p) for ν ≥ 30, else
    ''' bisection of the t CDF written through beta_fun.
    ''' </summary>
    Private Function TInv(p As Double, nu As Double) As Double
        If p < 0.5 Then Return -TInv(1.0# - p, nu)
        If nu >= 30.0# Then
            Dim zp As Double = Z(p)
            Dim z2 As Double = zp * zp
            Dim g1 As Double = (z2 + 1.0#) * zp / 4.0#
            Dim g2 As Double = ((5.0# * z2 + 16.0#) * z2 + 3.0#) * zp / 96.0#
            Dim g3 As Double = (((3.0# * z2 + 19.0#) * z2 + 17.0#) * z2 - 15.0#) * zp / 384.0#
            Dim g4 As Double = ((((79.0# * z2 + 776.0#) * z2 + 1482.0#) * z2 - 1920.0#) * z2 - 945.0#) * zp / 92160.0#
            Return zp + g1 / nu + g2 / nu ^ 2 + g3 / nu ^ 3 + g4 / nu ^ 4
        End If
        Dim lo As Double = 0.0#, hi As Double = 1000000.0#
        For i As Integer = 1 To 100
            Dim t As Double = (lo + hi) / 2.0#
            If 1.0# - 0.5 * beta_fun(nu / (nu + t * t), nu / 2.0#, 0.5) < p Then lo = t Else hi = t
        Next
        Return (lo + hi) / 2.0#
    End Function

    ''' <summary>
    ''' Poisson CDF Pr(X ≤ x; μ) for μ &gt; 0, summed in log space with Gammaln.
    ''' </summary>
    Private Function PoisCdf(x As Integer, mu As Double) As Double
        Dim s As Double = 0.0#
        For i As Integer = 0 To x
            s = s + Math.Exp(-mu + i * Math.Log(mu) - Gammaln(i + 1))
        Next
        Return s
    End Function

End Module
