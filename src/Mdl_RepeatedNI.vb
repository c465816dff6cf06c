Module Mdl_RepeatedNI

    ''' <summary>
    ''' Repeated measures, pre- and post-intervention means (Frison and Pocock 1992, Stat Med 11:1685):
    ''' ANCOVA of the mean of w post-measurements adjusted for the mean of v baselines under compound
    ''' symmetry; v = 0 is the POST-only analysis. The multiplier R is passed to Post_Rweight.
    ''' </summary>
    Public Sub Prepost_Means(ByVal alpha As Single, ByVal beta As Single, ByVal meanDiff As Single,
        ByVal sd As Single, ByVal nPre As Integer, ByVal nPost As Integer, ByVal rho As Single, ByVal ratio As Single,
        ByVal nSided As Integer, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Dim r As Double = rho
        Dim rMult As Double = (1 + (nPost - 1) * r) / nPost
        ' The baselines remove v*rho^2/(1 + (v-1)*rho) of the variance.
        If nPre >= 1 Then rMult -= nPre * r * r / (1 + (nPre - 1) * r)
        Call Post_Rweight(alpha, beta, meanDiff, sd, CSng(rMult), ratio, nSided, n1, n2, NT)
    End Sub

    ''' <summary>
    ''' Repeated measures, post-intervention slopes (Frison and Pocock 1997, Stat Med 16:2855): the
    ''' per-subject least-squares slope has variance sigma^2 (1 - rho) / Dt^2, so Rslope = (1 - rho) / Dt^2
    ''' is passed to Post_Rweight. dt2 is the grid's Dt^2, the sum of squared deviations of the times.
    ''' </summary>
    Public Sub Post_Rslope(ByVal alpha As Single, ByVal beta As Single, ByVal slopeDiff As Single,
        ByVal sd As Single, ByVal rho As Single, ByVal dt2 As Single, ByVal ratio As Single, ByVal nSided As Integer,
        ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Call Post_Rweight(alpha, beta, slopeDiff, sd, CSng((1 - CDbl(rho)) / dt2), ratio, nSided, n1, n2, NT)
    End Sub

    ''' <summary>
    ''' Repeated measures with a given design effect (Frison and Pocock 1992): the two-group normal
    ''' approximation nS = (1 + phi)/phi (z(1 - alpha/sides) + z(1 - beta))^2 sigma^2 Rweight / delta^2,
    ''' nT = phi nS, without t-correction.
    ''' </summary>
    Public Sub Post_Rweight(ByVal alpha As Single, ByVal beta As Single, ByVal meanDiff As Single,
        ByVal sd As Single, ByVal rWeight As Single, ByVal ratio As Single, ByVal nSided As Integer, ByRef n1 As Long,
        ByRef n2 As Long, ByRef NT As Long)
        Dim k As Double = (CDbl(Z(1 - CDbl(alpha) / nSided)) + Z(1 - CDbl(beta))) ^ 2
        Dim nS As Double = (1 + CDbl(ratio)) / ratio * k * sd ^ 2 * rWeight / meanDiff ^ 2
        n1 = CLng(Math.Ceiling(nS))
        Call AdjustMandN(ratio, n1, n2, NT)
    End Sub

    ''' <summary>
    ''' Non-inferiority (or, with alpha and beta halved by the caller, equivalence) of two independent
    ''' means with common sigma (Blackwelder 1982; Julious 2004): the means form of
    ''' NI_Diff2Means_Independent with Delta = |muS - muT| / sigma and epsilon = eta / sigma.
    ''' </summary>
    Public Sub NI_2Means_Independent(ByVal alpha As Single, ByVal beta As Single, ByVal muS As Single,
        ByVal muT As Single, ByVal sigma As Single, ByVal eta As Single, ByVal ratio As Single, ByRef n1 As Long,
        ByRef n2 As Long, ByRef NT As Long)
        Call NI_Diff2Means_Independent(alpha, beta, CSng(Math.Abs(CDbl(muS) - muT) / sigma), CSng(CDbl(eta) / sigma),
                                       ratio, n1, n2, NT)
    End Sub

    ''' <summary>
    ''' Non-inferiority (equivalence) of two independent means in standardised form, one-sided normal
    ''' approximation (Blackwelder 1982): nS = (1 + phi)/phi (z(1 - alpha) + z(1 - beta))^2 / (epsilon - |Delta|)^2.
    ''' </summary>
    Public Sub NI_Diff2Means_Independent(ByVal alpha As Single, ByVal beta As Single, ByVal stdDiff As Single,
        ByVal stdLimit As Single, ByVal ratio As Single, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Dim k As Double = (CDbl(Z(1 - CDbl(alpha))) + Z(1 - CDbl(beta))) ^ 2
        n1 = CLng(Math.Ceiling((1 + CDbl(ratio)) / ratio * k / (CDbl(stdLimit) - Math.Abs(CDbl(stdDiff))) ^ 2))
        Call AdjustMandN(ratio, n1, n2, NT)
    End Sub

    ''' <summary>
    ''' Non-inferiority (equivalence) of two matched means, one-sided normal approximation on the
    ''' within-pair differences, Delta and epsilon standardised by their SD:
    ''' Npairs = (z(1 - alpha) + z(1 - beta))^2 / (epsilon - |Delta|)^2.
    ''' </summary>
    Public Sub NI_Diff2Means_Matched(ByVal alpha As Single, ByVal beta As Single, ByVal stdDiff As Single,
        ByVal stdLimit As Single, ByRef NT As Long)
        Dim k As Double = (CDbl(Z(1 - CDbl(alpha))) + Z(1 - CDbl(beta))) ^ 2
        NT = CLng(Math.Ceiling(k / (CDbl(stdLimit) - Math.Abs(CDbl(stdDiff))) ^ 2))
    End Sub

    ''' <summary>
    ''' Non-inferiority (equivalence) of two independent proportions, Blackwelder (1982) normal
    ''' approximation with unpooled variance:
    ''' nS = (z(1 - alpha) + z(1 - beta))^2 [piS(1 - piS) + piT(1 - piT)/phi] / (eta - |piS - piT|)^2.
    ''' </summary>
    Public Sub NI_Diff2Ps_Independent(ByVal alpha As Single, ByVal beta As Single, ByVal piS As Single,
        ByVal piT As Single, ByVal eta As Single, ByVal ratio As Single, ByRef n1 As Long, ByRef n2 As Long,
        ByRef NT As Long)
        Dim k As Double = (CDbl(Z(1 - CDbl(alpha))) + Z(1 - CDbl(beta))) ^ 2
        Dim pS As Double = piS, pT As Double = piT
        Dim v As Double = pS * (1 - pS) + pT * (1 - pT) / ratio
        n1 = CLng(Math.Ceiling(k * v / (CDbl(eta) - Math.Abs(pS - pT)) ^ 2))
        Call AdjustMandN(ratio, n1, n2, NT)
    End Sub

    ''' <summary>
    ''' Non-inferiority (equivalence) of two matched proportions, normal approximation with the Wald
    ''' variance of the per-pair difference (cf. Lu and Bean 1995): V = pi10 + pi01 - (pi01 - pi10)^2,
    ''' Npairs = (z(1 - alpha) + z(1 - beta))^2 V / (eta - |piS - piT|)^2.
    ''' </summary>
    Public Sub NI_Diff2Ps_Matched(ByVal alpha As Single, ByVal beta As Single, ByVal piS As Single,
        ByVal piT As Single, ByVal pi11 As Single, ByVal eta As Single, ByRef NT As Long)
        Dim k As Double = (CDbl(Z(1 - CDbl(alpha))) + Z(1 - CDbl(beta))) ^ 2
        ' Discordant cells: pi10 standard positive and test negative, pi01 the reverse.
        Dim p10 As Double = CDbl(piS) - pi11, p01 As Double = CDbl(piT) - pi11
        Dim v As Double = p10 + p01 - (p01 - p10) ^ 2
        NT = CLng(Math.Ceiling(k * v / (CDbl(eta) - Math.Abs(CDbl(piS) - piT)) ^ 2))
    End Sub

    ''' <summary>
    ''' Non-inferiority of a hazard ratio, H0: HR >= Theta0 against HR = Theta1: Schoenfeld (1983)
    ''' events E = (1 + phi)^2/phi (z(1 - alpha) + z(1 - beta))^2 / (ln Theta0 - ln Theta1)^2, turned into
    ''' patients with the exponential model of Lachin and Foulkes (1986), uniform entry over a, follow-up f
    ''' and loss to follow-up at hazard censRate: N = E / Pbar, split by ComputeMN.
    ''' </summary>
    Public Sub NI_HR(ByVal alpha As Single, ByVal beta As Single, ByVal hr0 As Single, ByVal hr1 As Single,
        ByVal lambdaS As Single, ByVal accrual As Single, ByVal followUp As Single, ByVal censRate As Single,
        ByVal ratio As Single, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Dim k As Double = (CDbl(Z(1 - CDbl(alpha))) + Z(1 - CDbl(beta))) ^ 2
        Dim phi As Double = ratio
        Dim events As Double = (1 + phi) ^ 2 / phi * k / (Math.Log(hr0) - Math.Log(hr1)) ^ 2
        Dim pBar As Double = (EventProb(lambdaS, accrual, followUp, censRate) +
                              phi * EventProb(CDbl(hr1) * lambdaS, accrual, followUp, censRate)) / (1 + phi)
        Call ComputeMN(events / pBar, ratio, n1, n2, NT)
    End Sub

    ''' <summary>
    ''' Probability that a patient's event is observed (Lachin and Foulkes 1986): hazard lambda, loss
    ''' hazard xi, entry uniform on [0, a], analysis at a + f; a = 0 gives follow-up f for everyone.
    ''' </summary>
    Private Function EventProb(lambda As Double, a As Double, f As Double, xi As Double) As Double
        Dim h As Double = lambda + xi
        If a = 0 Then Return lambda / h * (1 - Math.Exp(-h * f))
        Return lambda / h * (1 - (Math.Exp(-h * f) - Math.Exp(-h * (a + f))) / (h * a))
    End Function

End Module
