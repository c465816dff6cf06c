Module Mdl_Cluster

    ''' <summary>
    ''' Cluster randomised trial, continuous outcome analysed on individuals (code 1211): the
    ''' individually randomised two-group size times the design effect 1 + (m - 1)ρ (Donner and
    ''' Klar 2000). nS, nT and N are subjects.
    ''' </summary>
    Public Sub NAD_Cont(alpha As Single, beta As Single, delta As Single, sigma As Single, rho As Single,
        m As Integer, phi As Single, nSided As Integer, ByRef nS As Long, ByRef nT As Long, ByRef N As Long)
        Dim Q As Double = (Z(1 - CDbl(alpha) / nSided) + Z(1 - CDbl(beta))) ^ 2
        Dim DE As Double = 1 + (m - 1) * CDbl(rho)
        nS = Math.Ceiling(DE * (1 + 1 / CDbl(phi)) * Q * sigma ^ 2 / delta ^ 2)
        Call AdjustMandN(phi, nS, nT, N)
    End Sub

    ''' <summary>
    ''' Cluster randomised trial, continuous outcome analysed on cluster means (code 1212), whose
    ''' variance is σ²Total·DE/m (Donner and Klar 2000). kS, kT and K are clusters.
    ''' </summary>
    Public Sub AD_Cont(alpha As Single, beta As Single, delta As Single, sigmaTotal As Single, rho As Single,
        m As Integer, phi As Single, nSided As Integer, ByRef kS As Long, ByRef kT As Long, ByRef K As Long)
        Dim Q As Double = (Z(1 - CDbl(alpha) / nSided) + Z(1 - CDbl(beta))) ^ 2
        Dim DE As Double = 1 + (m - 1) * CDbl(rho)
        kS = Math.Ceiling((1 + 1 / CDbl(phi)) * Q * sigmaTotal ^ 2 * DE / (m * delta ^ 2))
        Call AdjustMandN(phi, kS, kT, K)
    End Sub

    ''' <summary>
    ''' Cluster randomised trial, binary outcome analysed on individuals (code 1221): the method of
    ''' NAD_Cont with δ = |πT - πS|, σ = √(π̄(1 - π̄)) and ρ on the binary scale (Donner and Klar 2000).
    ''' </summary>
    Public Sub NAD_Binary(alpha As Single, beta As Single, delta As Single, sigma As Single, rho As Single,
        m As Integer, phi As Single, nSided As Integer, ByRef nS As Long, ByRef nT As Long, ByRef N As Long)
        Call NAD_Cont(alpha, beta, delta, sigma, rho, m, phi, nSided, nS, nT, N)
    End Sub

    ''' <summary>
    ''' Cluster randomised trial, binary outcome analysed on cluster proportions (code 1222): the
    ''' method of AD_Cont with the binary δ, σTotal and ρ (Donner and Klar 2000). Outputs are clusters.
    ''' </summary>
    Public Sub AD_Binary(alpha As Single, beta As Single, delta As Single, sigmaTotal As Single, rho As Single,
        m As Integer, phi As Single, nSided As Integer, ByRef kS As Long, ByRef kT As Long, ByRef K As Long)
        Call AD_Cont(alpha, beta, delta, sigmaTotal, rho, m, phi, nSided, kS, kT, K)
    End Sub

    ''' <summary>
    ''' Cluster randomised trial, ordinal outcome (code 1232): Whitehead's (1993) proportional-odds
    ''' size N = 3(1 + φ)²Q / (φ(ln OR)²Γ), with Γ = 1 - Σπ̄³, times the design effect. Outputs are
    ''' subjects.
    ''' </summary>
    Public Sub NAD_Ordinal(alpha As Single, beta As Single, ORplan As Single, Gam As Single, rho As Single,
        m As Integer, phi As Single, nSided As Integer, ByRef nS As Long, ByRef nT As Long, ByRef N As Long)
        Dim Q As Double = (Z(1 - CDbl(alpha) / nSided) + Z(1 - CDbl(beta))) ^ 2
        ' nS,ind = N_ind / (1 + φ), so one factor (1 + φ) cancels.
        Dim nInd As Double = 3 * (1 + CDbl(phi)) * Q / (phi * Math.Log(ORplan) ^ 2 * Gam)
        nS = Math.Ceiling((1 + (m - 1) * CDbl(rho)) * nInd)
        Call AdjustMandN(phi, nS, nT, N)
    End Sub

    ''' <summary>
    ''' Cluster randomised trial comparing event rates (code 1242): Hayes and Bennett (1999) with
    ''' between-cluster coefficients of variation cvS, cvT, person-time y = m·FU per cluster and
    ''' allocation φ = kT/kS. Outputs are clusters.
    ''' </summary>
    Public Sub AD_Rate(alpha As Single, beta As Single, lamS As Single, lamT As Single, cvS As Single,
        cvT As Single, FU As Single, m As Integer, phi As Single, nSided As Integer, ByRef kS As Long,
        ByRef kT As Long, ByRef K As Long)
        Dim Q As Double = (Z(1 - CDbl(alpha) / nSided) + Z(1 - CDbl(beta))) ^ 2
        Dim y As Double = m * CDbl(FU)
        Dim vS As Double = lamS / y + (CDbl(cvS) * lamS) ^ 2
        Dim vT As Double = lamT / y + (CDbl(cvT) * lamT) ^ 2
        ' The leading 1 is Hayes and Bennett's allowance for few clusters.
        kS = Math.Ceiling(1 + Q * (vS + vT / phi) / (CDbl(lamS) - lamT) ^ 2)
        Call AdjustMandN(phi, kS, kT, K)
    End Sub

    ''' <summary>
    ''' Cluster randomised trial, survival outcome (code 1251): Freedman's (1982) log-rank events with
    ''' HR = ln γT / ln γS, turned into subjects through the deaths expected by the fixed time, then
    ''' times the design effect 1 + (m - 1)ρ.
    ''' </summary>
    Public Sub NAD_Survival(alpha As Single, beta As Single, gamS As Single, gamT As Single, rho As Single,
        m As Integer, phi As Single, nSided As Integer, ByRef nS As Long, ByRef nT As Long, ByRef N As Long)
        Dim Q As Double = (Z(1 - CDbl(alpha) / nSided) + Z(1 - CDbl(beta))) ^ 2
        Dim HR As Double = Math.Log(gamT) / Math.Log(gamS)
        Dim E As Double = Q * (1 + phi * HR) ^ 2 / (phi * (1 - HR) ^ 2)
        Dim nInd As Double = E / ((1 - CDbl(gamS)) + phi * (1 - CDbl(gamT)))
        nS = Math.Ceiling((1 + (m - 1) * CDbl(rho)) * nInd)
        Call AdjustMandN(phi, nS, nT, N)
    End Sub

    ''' <summary>
    ''' Matched-pair cluster randomised trial (code 126): paired analysis of cluster-mean differences,
    ''' Var = 2σ²·DE/m, with the matching correlation taken as 0 (Donner and Klar 2000). Returns the
    ''' number of cluster pairs.
    ''' </summary>
    Public Sub AD_Matched(alpha As Single, beta As Single, delta As Single, sigma As Single, rho As Single,
        m As Integer, nSided As Integer, ByRef kPairs As Long)
        Dim Q As Double = (Z(1 - CDbl(alpha) / nSided) + Z(1 - CDbl(beta))) ^ 2
        kPairs = Math.Ceiling(2 * Q * sigma ^ 2 * (1 + (m - 1) * CDbl(rho)) / (m * delta ^ 2))
    End Sub

    ''' <summary>
    ''' Two-period cross-sectional cluster cross-over trial (code 127), Giraudeau, Ravaud and Donner
    ''' (2008): design effect 1 + (m - 1)ω - mη with ω the within-period and η the between-period
    ''' correlation, m subjects per cluster-period. Returns the total number of clusters.
    ''' </summary>
    Public Sub NAD_Cross(alpha As Single, beta As Single, delta As Single, sigma As Single, eta As Single,
        omega As Single, m As Integer, nSided As Integer, ByRef kCross As Long)
        Dim Q As Double = (Z(1 - CDbl(alpha) / nSided) + Z(1 - CDbl(beta))) ^ 2
        Dim DEX As Double = 1 + (m - 1) * CDbl(omega) - m * CDbl(eta)
        kCross = Math.Ceiling(2 * Q * sigma ^ 2 * DEX / (m * delta ^ 2))
    End Sub

    ''' <summary>
    ''' Cross-sectional stepped-wedge design effect (code 1310): Hussey and Hughes (2007) GLS variance
    ''' with the Hooper et al. (2016) correlation r = mρω / (1 + (m - 1)ρ) between cluster-period
    ''' means. Returns r, DE_SWD, DE_Cluster, DE_Full, the total subjects N_SWD = ⌈N0·DE_Full⌉ and the
    ''' clusters K_SWD = ⌈N_SWD / (mT)⌉.
    ''' </summary>
    Public Sub SWD_CS(N0 As Long, rho As Single, omega As Single, A As Integer, b As Integer, S As Integer,
        g As Integer, m As Integer, ByRef rCS As Double, ByRef deSWD As Double, ByRef deCluster As Double,
        ByRef deFull As Double, ByRef NSWD As Long, ByRef KSWD As Long)
        Dim T As Integer = b + S
        deCluster = 1 + (m - 1) * CDbl(rho)
        rCS = m * CDbl(rho) * omega / deCluster
        ' Each of the mT measurements of a cluster counts, hence the factor T.
        deSWD = T * SWD_Effect(rCS, A, b, S, g)
        deFull = deSWD * deCluster
        NSWD = Math.Ceiling(N0 * deFull)
        KSWD = Math.Ceiling(NSWD / (CDbl(m) * T))
    End Sub

    ''' <summary>
    ''' Closed-cohort stepped-wedge design effect (code 1320): as SWD_CS, with the Hooper et al. (2016)
    ''' cohort correlation r = (mρω + (1 - ρ)π) / (1 + (m - 1)ρ) and no factor T, since each subject is
    ''' measured in every period. N_SWD counts distinct subjects.
    ''' </summary>
    Public Sub SWD_CC(N0 As Long, rho As Single, omega As Single, piIAC As Single, A As Integer, b As Integer,
        S As Integer, g As Integer, m As Integer, ByRef rCC As Double, ByRef deSWD As Double,
        ByRef deCluster As Double, ByRef deFull As Double, ByRef NSWD As Long)
        deCluster = 1 + (m - 1) * CDbl(rho)
        rCC = (m * CDbl(rho) * omega + (1 - CDbl(rho)) * piIAC) / deCluster
        deSWD = SWD_Effect(rCC, A, b, S, g)
        deFull = deSWD * deCluster
        NSWD = Math.Ceiling(N0 * deFull)
    End Sub

    ''' <summary>
    ''' Shared core of SWD_CS and SWD_CC: K²(1 - r)(1 + (T - 1)r) / (4D), with D the Hussey and Hughes
    ''' (2007) denominator for A arms of g clusters over T = b + S periods. Arm a is treated in period
    ''' j when j - b ≥ a.
    ''' </summary>
    Private Function SWD_Effect(r As Double, A As Integer, b As Integer, S As Integer, g As Integer) As Double
        Dim K As Double = CDbl(A) * g
        Dim T As Integer = b + S
        Dim U, V, W As Double
        Dim a1, j, cnt As Integer
        For a1 = 1 To A
            ' Arm a1 is treated in periods a1 + b to T.
            cnt = Math.Max(0, T - (a1 + b) + 1)
            U = U + g * cnt
            V = V + g * cnt ^ 2
        Next
        For j = 1 To T
            ' Arms 1 to j - b are treated in period j.
            cnt = Math.Max(0, Math.Min(A, j - b))
            W = W + (g * cnt) ^ 2
        Next
        Dim D As Double = (K * U - W) * (1 - r) + (U ^ 2 + K * T * U - T * W - K * V) * r
        Return K ^ 2 * (1 - r) * (1 + (T - 1) * r) / (4 * D)
    End Function

End Module
