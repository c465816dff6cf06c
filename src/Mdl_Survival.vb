Module Mdl_Survival

    ''' <summary>
    ''' Events and patients for comparing two exponential survival curves given the proportions event-free
    ''' at a fixed time (Freedman 1982, Stat Med 1:121-129, log-rank test). HR = ln πT / ln πS; the events are
    ''' turned into patients through the event probabilities 1 - πS and 1 - πT.
    ''' </summary>
    Public Sub Freedman(alpha As Single, beta As Single, p1 As Single, p2 As Single, ratio As Single,
        nSided As Integer, ByRef nEvents As Long, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Dim zab As Double = Z(1 - CDbl(alpha) / nSided) + Z(1 - CDbl(beta))
        Dim phi As Double = ratio
        Dim hr As Double = Math.Log(p2) / Math.Log(p1)
        Dim E As Double = zab ^ 2 * (1 + phi * hr) ^ 2 / (phi * (1 - hr) ^ 2)
        Dim pBar As Double = ((1 - CDbl(p1)) + phi * (1 - CDbl(p2))) / (1 + phi)

        nEvents = Math.Ceiling(E)
        Call ComputeMN(E / pBar, ratio, n1, n2, NT)
    End Sub

    ''' <summary>
    ''' Freedman's (1982) log-rank events and patients as in Freedman, with the hazard ratio λT/λS given;
    ''' under exponential survival the test group's event-free proportion is πT = πS^HR.
    ''' </summary>
    Public Sub FreedmanHR(alpha As Single, beta As Single, p1 As Single, hazRatio As Single, ratio As Single,
        nSided As Integer, ByRef nEvents As Long, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Dim zab As Double = Z(1 - CDbl(alpha) / nSided) + Z(1 - CDbl(beta))
        Dim phi As Double = ratio
        Dim hr As Double = hazRatio
        Dim E As Double = zab ^ 2 * (1 + phi * hr) ^ 2 / (phi * (1 - hr) ^ 2)
        Dim pT As Double = p1 ^ hr
        Dim pBar As Double = ((1 - CDbl(p1)) + phi * (1 - pT)) / (1 + phi)

        nEvents = Math.Ceiling(E)
        Call ComputeMN(E / pBar, ratio, n1, n2, NT)
    End Sub

    ''' <summary>
    ''' Competing risks, Fine-Gray sub-distribution hazard ratio with known censored proportions (Latouche,
    ''' Porcher and Chevret 2004, Stat Med 23:3263-3274): Schoenfeld's events in ln subHR, and patients through
    ''' the probability of an observed main event ψg = CMImain_g (1 - c_g).
    ''' </summary>
    Public Sub sub_dist_HR(alpha As Single, beta As Single, hazRatio As Single, cmiMainS As Single,
        cmiMainT As Single, censS As Single, censT As Single, ratio As Single, nSided As Integer,
        ByRef nEvents As Long, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Dim zab As Double = Z(1 - CDbl(alpha) / nSided) + Z(1 - CDbl(beta))
        Dim phi As Double = ratio
        Dim E As Double = zab ^ 2 * (1 + phi) ^ 2 / (phi * Math.Log(hazRatio) ^ 2)
        Dim psiS As Double = CDbl(cmiMainS) * (1 - CDbl(censS))
        Dim psiT As Double = CDbl(cmiMainT) * (1 - CDbl(censT))
        Dim pBar As Double = (psiS + phi * psiT) / (1 + phi)

        nEvents = Math.Ceiling(E)
        Call ComputeMN(E / pBar, ratio, n1, n2, NT)
    End Sub

    ''' <summary>
    ''' Competing risks, Fine-Gray sub-distribution hazard ratio with censoring from uniform accrual only
    ''' (Latouche et al. 2004): Schoenfeld's events in ln subHR; the one CMImain at time t gives a constant
    ''' sub-distribution hazard, averaged over follow-up uniform on [f, a + f] for ψ, the same in both groups.
    ''' </summary>
    Public Sub sub_dist_avg_HR(alpha As Single, beta As Single, hazRatio As Single, cmiMain As Single,
        tPoint As Single, tAccrual As Single, tFollow As Single, ratio As Single, nSided As Integer,
        ByRef nEvents As Long, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Dim zab As Double = Z(1 - CDbl(alpha) / nSided) + Z(1 - CDbl(beta))
        Dim phi As Double = ratio
        Dim E As Double = zab ^ 2 * (1 + phi) ^ 2 / (phi * Math.Log(hazRatio) ^ 2)
        ' The main event is the only one, so all of the hazard is the main event's.
        Dim psi As Double = PrivMainEventProb(cmiMain, cmiMain, tPoint, tAccrual, tFollow)

        nEvents = Math.Ceiling(E)
        Call ComputeMN(E / psi, ratio, n1, n2, NT)
    End Sub

    ''' <summary>
    ''' Competing risks, cause-specific hazard ratio with one competing event (Pintilie 2002, Stat Med
    ''' 21:3317-3324): Causespecific_2CR_HR with no second competing event, since only the sum of the
    ''' competing incidences matters.
    ''' </summary>
    Public Sub Causespecific_1CR_HR(alpha As Single, beta As Single, hazRatio As Single, cmiMainS As Single,
        cmiMainT As Single, cmiCrS As Single, cmiCrT As Single, tPoint As Single, tAccrual As Single,
        tFollow As Single, ratio As Single, nSided As Integer, ByRef nEvents As Long, ByRef n1 As Long,
        ByRef n2 As Long, ByRef NT As Long)
        Call Causespecific_2CR_HR(alpha, beta, hazRatio, cmiMainS, cmiMainT, cmiCrS, cmiCrT, 0, 0,
                                  tPoint, tAccrual, tFollow, ratio, nSided, nEvents, n1, n2, NT)
    End Sub

    ''' <summary>
    ''' Competing risks, cause-specific hazard ratio with two competing events (Pintilie 2002; Schoenfeld
    ''' 1983): Schoenfeld's main-event count in ln csHR, and patients through each group's probability of an
    ''' observed main event under constant cause-specific hazards and uniform accrual.
    ''' </summary>
    Public Sub Causespecific_2CR_HR(alpha As Single, beta As Single, hazRatio As Single, cmiMainS As Single,
        cmiMainT As Single, cmiCr1S As Single, cmiCr1T As Single, cmiCr2S As Single, cmiCr2T As Single,
        tPoint As Single, tAccrual As Single, tFollow As Single, ratio As Single, nSided As Integer,
        ByRef nEvents As Long, ByRef n1 As Long, ByRef n2 As Long, ByRef NT As Long)
        Dim zab As Double = Z(1 - CDbl(alpha) / nSided) + Z(1 - CDbl(beta))
        Dim phi As Double = ratio
        Dim E As Double = zab ^ 2 * (1 + phi) ^ 2 / (phi * Math.Log(hazRatio) ^ 2)
        Dim pS As Double = PrivMainEventProb(cmiMainS, CDbl(cmiMainS) + cmiCr1S + cmiCr2S, tPoint, tAccrual, tFollow)
        Dim pT As Double = PrivMainEventProb(cmiMainT, CDbl(cmiMainT) + cmiCr1T + cmiCr2T, tPoint, tAccrual, tFollow)
        Dim pBar As Double = (pS + phi * pT) / (1 + phi)

        nEvents = Math.Ceiling(E)
        Call ComputeMN(E / pBar, ratio, n1, n2, NT)
    End Sub

    ''' <summary>
    ''' Probability of an observed main event under constant cause-specific hazards, from the main and
    ''' all-cause incidences F1 and Fall at time t, with entry uniform over accrual a and analysis at a + f:
    ''' (F1/Fall)·[1 - (e^(-Λf) - e^(-Λ(a+f)))/(Λa)], Λ = -ln(1 - Fall)/t.
    ''' </summary>
    Private Function PrivMainEventProb(F1 As Double, Fall As Double, t As Double, a As Double, f As Double) As Double
        Dim lam As Double = -Math.Log(1 - Fall) / t
        Return F1 / Fall * (1 - (Math.Exp(-lam * f) - Math.Exp(-lam * (a + f))) / (lam * a))
    End Function

End Module
