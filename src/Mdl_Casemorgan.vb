''' <summary>
''' Computes a two-stage survival design through private module-level fields that all routines
''' share. SurvDesign must run first: it clears the fields, stores alpha, power and the A3..B3
''' interval, converts survival probabilities to hazard rates and calls cm_BMIN. cm_B stores its
''' argument as zalpha and calls cm_FMIN, and cm_f stores its argument as p and solves for c1, u, t1
''' and the expected values. Both return etsl0 when choice is 1 and ess0 when it is 2, and
''' SS_Results reads the fields left by the last run.
''' </summary>
Module Mdl_CaseMorgan
    Private Zdum As Double 'Variable dummy
    Private choice As Integer
    Private zalpha, p, gpower, power, alpha, zpower, calpha, earlys0, ess0, earlys1, ess1, earlysa, essa, u, c1,
            zalpha1, a2, b2, A3, B3, da, sti, t1, imax0, goal, tsl, tda, etsl0, etsl1, etsla, imax1, p2, lamda0, lamda1 As Double

    ''' <summary>
    ''' Leaves choice and Zdum alone, because SurvDesign sets choice right after the reset and Zdum
    ''' is written by the next search.
    ''' </summary>
    Private Sub ResetCMValues()
        zalpha = 0
        gpower = 0
        p = 0
        power = 0
        alpha = 0
        zpower = 0
        calpha = 0
        earlys0 = 0
        ess0 = 0
        earlys1 = 0
        ess1 = 0
        earlysa = 0
        essa = 0
        u = 0
        c1 = 0
        zalpha1 = 0
        a2 = 0
        b2 = 0
        A3 = 0
        B3 = 0
        da = 0
        sti = 0
        t1 = 0
        imax0 = 0
        goal = 0
        tsl = 0
        tda = 0
        etsl0 = 0
        etsl1 = 0
        etsla = 0
        imax1 = 0
        p2 = 0
        lamda0 = 0
        lamda1 = 0
    End Sub

    Public Sub SurvDesign(ByVal Vchoice As Integer, ByVal Valpha As Double, ByVal Vpwer As Double,
                          ByVal Vp0 As Double, ByVal Vp1 As Double,
                          ByVal Vc2_0 As Double, ByVal Vc2_1 As Double,
                          ByVal Vsti As Double, ByVal Vda As Double, ByVal Vsurv0 As Double, ByVal Vsurv1 As Double)
        ResetCMValues()
        choice = Vchoice '1 = ETSL;  2 = EES
        alpha = Valpha
        gpower = Vpwer
        zalpha1 = Z(1 - alpha)
        zpower = Z(gpower)

        A3 = Vp0
        B3 = Vp1

        sti = Vsti
        da = Vda

        'Convert Vsurv0 -> lamba0 ; vsurv1 -> lamba1
        lamda0 = -1 * System.Math.Log(Vsurv0) / sti
        lamda1 = -1 * System.Math.Log(Vsurv1) / sti

        Dim eps As Double = 0.0000001

        Zdum = cm_BMIN(Vc2_0, Vc2_1, eps)
    End Sub
    ''' <summary>
    ''' Scales ss_bino by the time fractions and rounds up, so t1 = 1, da = 2 and ss_bino = 101 give
    ''' ss1 = Ceiling(50.5) = 51.
    ''' </summary>
    Public Sub SS_Results(ByVal ss_bino As Long, ByRef cutoff_1 As Double, ByRef cutoff_2 As Double,
                          ByRef ss1 As Long, ByRef ss_all As Long)
        Dim dttse As Double = tda / da
        ss1 = CLng(Math.Ceiling(t1 / da * ss_bino))
        ss_all = CLng(Math.Ceiling(dttse * ss_bino))
        cutoff_1 = c1
        cutoff_2 = zalpha
    End Sub
    Public Function cm_B(Z2 As Double) As Double
        zalpha = Z2
        Dim eps As Double = 0.000001
        Zdum = cm_FMIN(A3, B3, eps)
        Dim ret As Double
        If choice = 1 Then ret = etsl0
        If choice = 2 Then ret = ess0
        Return ret
    End Function
    Public Function cm_f(Z1 As Double) As Double
        p = Z1
        Dim ret As Double
        Dim sigma As Double = Math.Sqrt(p)
        Dim sqp2 As Double

        Dim cl1 As Double = 0.00001
        Dim cl2 As Double = 0.00001
        Dim ar As Double = 6.0
        Dim al As Double = -6.0
        Dim kmax As Integer = 300
        Dim found As Boolean = False
        ' Bisection on c1 in [-6, 6], which treats calpha as falling when c1 rises. If no step
        ' comes within 1e-5 in 300 steps, found stays False and the function returns 0.
        For i As Integer = 1 To kmax
            c1 = (al + ar) / 2
            calpha = BIVNOR(c1, zalpha, sigma)
            If (Math.Abs((calpha - alpha)) <= cl2) Then
                found = True
                Exit For
            End If
            If (calpha > alpha) Then
                al = c1
            Else
                ar = c1
            End If
        Next
        If found Then
            al = 0
            ar = 8
            Dim zzb As Double = (zalpha1 + zpower) ^ 2
            Dim ver As Double
            found = False
            ' Bisection on u in [0, 8]. Each step sets tda = da*u²/zzb and tsl = tda + sti, so u =
            ' 4, zzb = 4 and da = 2 give tda = 8. intgalt then updates t1, p2 and the other fields
            ' before power is tested.
            For i As Integer = 1 To kmax
                u = (al + ar) / 2
                ver = u * u / zzb
                tda = da * ver
                tsl = da * ver + sti
                intgalt(sti, tsl, p, lamda0, lamda1, t1, imax0, imax1, goal, p2)
                sqp2 = Math.Sqrt(p2)
                power = BIVNOR(c1 - u * sqp2, zalpha - u, sqp2)
                If (Math.Abs((power - gpower)) <= cl1) Then
                    found = True
                    Exit For
                End If
                If (power < gpower) Then
                    al = u
                Else
                    ar = u
                End If
            Next
            If found Then
                Dim pdum1 As Double
                Dim pdum2 As Double
                Dim pdum3 As Double
                Dim pdum4 As Double
                NORMP(c1, pdum1, pdum3, pdum4)
                earlys0 = pdum1
                ' Charges t1 with weight earlys0 and the full tda otherwise; Max stops the
                ' early-stop term going negative when t1 exceeds tda.
                ess0 = tda - earlys0 * Math.Max(tda - t1, 0)
                etsl0 = tsl - earlys0 * (tsl - t1)
                NORMP(c1 - sqp2 * u, pdum2, pdum3, pdum4)
                earlys1 = pdum2
                ess1 = tda - earlys1 * Math.Max(tda - t1, 0)
                etsl1 = tsl - earlys1 * (tsl - t1)
                etsla = (etsl0 + etsl1) / 2
                essa = (ess0 + ess1) / 2
                earlysa = (earlys0 + earlys1) / 2
                If choice = 1 Then ret = etsl0
                If choice = 2 Then ret = ess0
            End If
        End If
        ' Stays 0 unless both bisections converged.
        Return ret
    End Function

End Module
