Module Mdl_PhaseII

    ''' <summary>
    ''' Total size N for a dose-response design: the normal-approximation test of zero slope in a
    ''' least-squares regression of response on dose, m subjects at each of g doses, so that
    ''' Var(slope) = σ²/(m·D) with D the sum of squared dose deviations (Eq. 14.3). N = g·⌈m⌉.
    ''' </summary>
    Public Function DoseResponse(alpha As Single, beta As Single, nDose As Integer, doseD As Single,
        doseRatio As Single, nSided As Integer) As Long
        Dim m As Double = (Z(1 - alpha / nSided) + Z(1 - beta)) ^ 2 / (doseD * doseRatio ^ 2)
        Return nDose * CLng(Math.Ceiling(m))
    End Function

    ''' <summary>
    ''' Several comparisons with a reference, binary endpoint: g - 1 two-sided tests at the
    ''' Bonferroni level α/(g-1), unpooled variances, and Dunnett's (1955) square-root allocation
    ''' mRef = √(g-1)·m. Returns mRef, m and N = mRef + (g-1)·m.
    ''' </summary>
    Public Sub ToRef_Binary(alpha As Single, beta As Single, nDose As Integer, piRef As Single, piMin As Single,
        ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        ToRefDesign(alpha, beta, nDose, piMin * (1 - piMin), piRef * (1 - piRef), piMin - piRef, n1, n2, NT)
    End Sub

    ''' <summary>
    ''' Several comparisons with a reference, continuous endpoint with Δ = δMin/σPlan: the design of
    ''' ToRef_Binary with Var(ȳi - ȳRef) = σ²(1/m + 1/(√(g-1)·m)). Returns mRef, m and N.
    ''' </summary>
    Public Sub ToRef_Continuous(alpha As Single, beta As Single, nDose As Integer, doseRatio As Single,
        ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        ToRefDesign(alpha, beta, nDose, 1, 1, doseRatio, n1, n2, NT)
    End Sub

    ''' <summary>
    ''' Shared core of the reference designs: comparator and reference variances (in units of the
    ''' difference delta) with the reference group √(g-1) times larger.
    ''' </summary>
    Private Sub ToRefDesign(alpha As Single, beta As Single, nDose As Integer, varCmp As Double, varRef As Double,
        delta As Double, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Dim k As Double = Math.Sqrt(nDose - 1)
        Dim m As Double = (Z(1 - alpha / (2 * (nDose - 1))) + Z(1 - beta)) ^ 2 * (varCmp + varRef / k) / delta ^ 2
        n2 = CLng(Math.Ceiling(m))
        n1 = CLng(Math.Ceiling(k * n2))
        NT = n1 + (nDose - 1) * n2
    End Sub

    ''' <summary>
    ''' Fleming (1982, Biometrics 38:143) single-stage phase II design by the normal approximation,
    ''' one-sided α. Returns the sample size N in nOut and the cutoff C in cOut (effective if
    ''' successes ≥ C).
    ''' </summary>
    Public Sub Fleming_NS(p0 As Single, pA As Single, alpha As Single, power As Single, ByRef nOut As Long,
        ByRef cOut As Long)
        Dim za As Double = Z(1 - alpha)
        nOut = CLng(Math.Ceiling((za * Math.Sqrt(p0 * (1 - p0)) + Z(power) * Math.Sqrt(pA * (1 - pA))) ^ 2 / (pA - p0) ^ 2))
        ' [x]* is the nearest integer with halves rounded up, not the banker's Math.Round.
        cOut = CLng(Math.Floor(nOut * p0 + za * Math.Sqrt(nOut * p0 * (1 - p0)) + 0.5)) + 1
    End Sub

    ''' <summary>
    ''' A'Hern (2001, Stat Med 20:859) exact binomial single-stage design: the smallest n up to 5000
    ''' whose cutoff r (smallest with P(X ≥ r | π0) ≤ α) gives P(X ≥ r | πNew) ≥ power. Returns the
    ''' cutoff C in cOut and the sample size N in nOut, both 0 if none is found.
    ''' </summary>
    Public Sub AHern(p0 As Single, pA As Single, alpha As Single, power As Single, ByRef cOut As Long,
        ByRef nOut As Long)
        cOut = 0
        nOut = 0
        For n As Long = 1 To 5000
            ' Lower r from n + 1 while the upper tail under π0 stays within α.
            Dim r As Long = n + 1
            Dim tail0 As Double = 0
            Do While r > 0
                Dim t As Double = tail0 + BinPmf(n, r - 1, p0)
                If t > alpha Then Exit Do
                tail0 = t
                r -= 1
            Loop
            If r <= n Then
                Dim tailA As Double = 0
                For x As Long = r To n
                    tailA += BinPmf(n, x, pA)
                Next
                If tailA >= power Then
                    cOut = r
                    nOut = n
                    Exit Sub
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Simon (1989, Control Clin Trials 10:1) optimal and minimax two-stage designs, exact binomial:
    ''' stop after stage 1 if X1 ≤ r1, declare the drug inactive if X1 + X2 ≤ r. N is searched up to
    ''' twice the A'Hern single-stage size. Outputs stay 0 when no design exists.
    ''' </summary>
    Public Sub Simon_Fg(simAlpha As Double, simBeta As Double, p1 As Single, p2 As Single, ByRef optR1 As Integer,
        ByRef optR As Integer, ByRef optN1 As Integer, ByRef optN As Integer, ByRef mmR1 As Integer,
        ByRef mmR As Integer, ByRef mmN1 As Integer, ByRef mmN As Integer)
        optR1 = 0 : optR = 0 : optN1 = 0 : optN = 0 : mmR1 = 0 : mmR = 0 : mmN1 = 0 : mmN = 0
        Dim cS, nS As Long
        AHern(p1, p2, CSng(simAlpha), CSng(1 - simBeta), cS, nS)
        Dim optEN As Double = Double.MaxValue, mmEN As Double = Double.MaxValue
        Dim pr() As Double = {p1, p2}
        For bigN As Integer = 2 To CInt(2 * nS)
            For n1 As Integer = 1 To bigN - 1
                Dim n2 As Integer = bigN - n1
                ' b(s, x) is the stage-1 pmf and surv(s, y + 1) = P(X2 > y), under π0 (s = 0) and π1.
                Dim b(1, n1) As Double, surv(1, n2 + 1) As Double
                For s As Integer = 0 To 1
                    For x As Integer = 0 To n1
                        b(s, x) = BinPmf(n1, x, pr(s))
                    Next
                    surv(s, 0) = 1
                    For y As Integer = n2 - 1 To 0 Step -1
                        surv(s, y + 1) = surv(s, y + 2) + BinPmf(n2, y + 1, pr(s))
                    Next
                Next
                ' α(r1, N - 1) = π0^N for every r1, so a design with this (N, n1) needs it within α.
                Dim r As Integer = bigN - 1
                If RejectP(b, surv, 0, n1, n2, 0, r) > simAlpha Then Continue For
                Dim pet As Double = 0
                For r1 As Integer = 0 To n1 - 1
                    ' r* never rises with r1, and r = r1 stays within α once r* fell below it.
                    If r < r1 Then r = r1
                    Do While r > r1 AndAlso RejectP(b, surv, 0, n1, n2, r1, r - 1) <= simAlpha
                        r -= 1
                    Loop
                    pet += b(0, r1)
                    If RejectP(b, surv, 1, n1, n2, r1, r) >= 1 - simBeta Then
                        Dim en As Double = n1 + (1 - pet) * n2
                        If en < optEN - 0.000000001 Then
                            optEN = en : optR1 = r1 : optR = r : optN1 = n1 : optN = bigN
                        End If
                        If mmN = 0 OrElse (bigN = mmN AndAlso en < mmEN - 0.000000001) Then
                            mmEN = en : mmR1 = r1 : mmR = r : mmN1 = n1 : mmN = bigN
                        End If
                    End If
                Next
            Next
        Next
    End Sub

    ''' <summary>
    ''' P(X1 > r1 and X1 + X2 > r) under proportion index s, from the stage tables of Simon_Fg.
    ''' </summary>
    Private Function RejectP(b(,) As Double, surv(,) As Double, s As Integer, n1 As Integer, n2 As Integer,
        r1 As Integer, r As Integer) As Double
        Dim sum As Double = 0
        For x As Integer = r1 + 1 To n1
            sum += b(s, x) * If(r - x < 0, 1, surv(s, Math.Min(r - x, n2) + 1))
        Next
        Return sum
    End Function

    ''' <summary>
    ''' Bayesian two-stage single-threshold design (STD, 2002): with a Beta prior of mode πPrior worth
    ''' nprior patients, each stage takes the smallest n for which P(π &gt; πNew) would reach λ1, then
    ''' λ2, had a proportion πNew + ε responded, and its cutoff is the fewest responses reaching it.
    ''' </summary>
    Public Sub STD_Bayesian(bayP0 As Double, bayAlpha As Double, bayP1 As Double, bayA As Double, bayB As Double,
        bayStages As Integer, ByRef sRes1 As String, ByRef sRes2 As String, ByRef sRes3 As String,
        ByRef sRes4 As String, nSim As Integer, nFixA As Integer, nFixB As Integer)
        BayesTwoStage(bayP0, bayAlpha, bayP0, bayAlpha, bayB <= bayA, bayP1, bayA, bayB, bayStages,
                      sRes1, sRes2, sRes3, sRes4, nSim, nFixA, nFixB)
    End Sub

    ''' <summary>
    ''' Bayesian two-stage dual-threshold design (DTD, 2002): as STD_Bayesian, but stage 1 tests the
    ''' lower target π0 with ε = bayQ and the overall stage πNew with ε = bayAlpha.
    ''' </summary>
    Public Sub DTD_Bayesian(dtdP As Double, bayP0 As Double, bayQ As Double, bayAlpha As Double, bayP1 As Double,
        bayA As Double, bayB As Double, bayStages As Integer, ByRef sRes1 As String, ByRef sRes2 As String,
        ByRef sRes3 As String, ByRef sRes4 As String, nSim As Integer, nFixA As Integer, nFixB As Integer)
        BayesTwoStage(dtdP, bayQ, bayP0, bayAlpha, dtdP >= bayP0, bayP1, bayA, bayB, bayStages,
                      sRes1, sRes2, sRes3, sRes4, nSim, nFixA, nFixB)
    End Sub

    ''' <summary>
    ''' Shared core of the Bayesian designs, exact Beta-binomial: prior Beta(1 + nprior·πPrior,
    ''' 1 + nprior·(1 - πPrior)). Letters in sRes4: "A" an input breaks a help-text rule, "B" no
    ''' stage-1 size up to nSim, "C" no overall size up to nSim.
    ''' </summary>
    Private Sub BayesTwoStage(th1 As Double, eps1 As Double, th2 As Double, eps2 As Double, badOrder As Boolean,
        prior As Double, lam1 As Double, lam2 As Double, nPrior As Integer, ByRef sRes1 As String,
        ByRef sRes2 As String, ByRef sRes3 As String, ByRef sRes4 As String, nSim As Integer, nFixA As Integer,
        nFixB As Integer)
        Dim a0 As Double = 1 + nPrior * prior, b0 As Double = 1 + nPrior * (1 - prior)
        Dim th() As Double = {th1, th2}, ep() As Double = {eps1, eps2}, lam() As Double = {lam1, lam2}
        Dim res(3) As String
        sRes1 = "" : sRes2 = "" : sRes3 = ""
        If badOrder OrElse eps1 <= 0 OrElse eps1 > 0.2 OrElse eps2 <= 0 OrElse eps2 > 0.2 OrElse
            th1 + eps1 >= 1 OrElse th2 + eps2 >= 1 Then
            sRes4 = "A"
            Exit Sub
        End If
        Dim nStart As Integer = nFixA
        For s As Integer = 0 To 1
            ' Smallest n whose posterior P(π > θ) reaches λ had n·(θ + ε) responses been seen.
            Dim n As Integer = nStart
            Do While n <= nSim AndAlso 1 - beta_fun(th(s), a0 + n * (th(s) + ep(s)), b0 + n * (1 - th(s) - ep(s))) < lam(s)
                n += 1
            Loop
            If n > nSim Then
                sRes4 = If(s = 0, "B", "C")
                Exit Sub
            End If
            Dim x As Integer = 0
            Do While 1 - beta_fun(th(s), a0 + x, b0 + n - x) < lam(s)
                x += 1
            Loop
            res(2 * s) = CStr(x)
            res(2 * s + 1) = CStr(n)
            nStart = n + nFixB
        Next
        sRes1 = res(0) : sRes2 = res(1) : sRes3 = res(2) : sRes4 = res(3)
    End Sub

    ''' <summary>
    ''' Case and Morgan (2003, BMC Med Res Methodol 3:6) two-stage design on survival at T, run by the
    ''' existing SurvDesign / SS_Results code: choice 2 minimises the expected duration of accrual
    ''' (EDA), 1 the expected total study length (ETSL). nStage is the A'Hern N, which sets the
    ''' accrual rate N/DA. Returns C1, C2 and the stage-1 and total sample sizes.
    ''' </summary>
    Public Sub CMsdesign(choice As Integer, nStage As Long, cmAlpha As Double, cmPower As Double, cmS0 As Double,
        cmSA As Double, cmT As Double, cmDA As Double, ByRef cmC1 As Double, ByRef cmC2 As Double,
        ByRef nCM1 As Long, ByRef nCM2 As Long)
        Dim za As Double = Z(1 - cmAlpha)
        ' Information fraction p searched in [0.05, 0.95]; C2 in [z - 0.4, z - 0.001], since at C2 = z
        ' the C1 bisection fails and lower down the inner search runs to the p edge.
        SurvDesign(choice, cmAlpha, cmPower, 0.05, 0.95, za - 0.4, za - 0.001, cmT, cmDA, cmS0, cmSA)
        SS_Results(nStage, cmC1, cmC2, nCM1, nCM2)
    End Sub

    ''' <summary>
    ''' Simon, Wittes and Ellenberg (1985, Cancer Treat Rep 69:1375) selection design, exact binomial:
    ''' the smallest n per arm (up to 5000) for which the best of g arms, rate p + D against p, has
    ''' the most responses, ties broken at random, with probability at least sweP. 0 if none.
    ''' </summary>
    Public Function SWE_N(sweRate As Single, sweDiff As Single, sweGroups As Long, sweP As Double) As Long
        Dim pBest As Double = CDbl(sweRate) + CDbl(sweDiff)
        For n As Long = 1 To 5000
            Dim pcs As Double = 0, cdf As Double = 0
            For x As Long = 0 To n
                Dim bx As Double = BinPmf(n, x, sweRate)
                ' The g - 1 other arms: j of them tie at x and the rest stay below it.
                Dim win As Double = 0
                For j As Long = 0 To sweGroups - 1
                    win += Combination_X(sweGroups - 1, j) * bx ^ j * cdf ^ (sweGroups - 1 - j) / (j + 1)
                Next
                pcs += BinPmf(n, x, pBest) * win
                cdf += bx
            Next
            If pcs >= sweP Then Return n
        Next
        Return 0
    End Function

End Module
