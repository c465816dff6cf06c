''' <summary>
''' Numerical routines for sample sizes and probabilities. They cover group sizes rounded from an
''' allocation ratio, normal quantiles, tails and CDFs, a bivariate normal tail, and binomial terms
''' and coefficients built on Gammaln. They also cover the regularized incomplete beta and two
''' golden-section minimizers over cm_B and cm_f. Most routines are pure and chain downward: Binom
''' sums Binom_X terms, GAUSS wraps DERF and CALERF, and beta_fun passes betaC's log-beta into
''' betain. The one stateful path is intgalt. It writes the hazards, vartime, da and P2cm_indx into
''' module fields, then calls integrate. integrate reads them only through FxxP2, so those fields
''' must be set before each integrate call.
''' </summary>
Module Mdl_Function
    ''' <summary>
    ''' Upper time used in FxxP2's denominator; intgalt moves it during its bisection and resets it
    ''' between integrations.
    ''' </summary>
    Private vartime As Double
    ''' <summary>
    ''' Width tsl - sti set by intgalt; FxxP2 divides by it, so it must be positive when integrate
    ''' runs.
    ''' </summary>
    Private da As Double
    ''' <summary>
    ''' Hazard rates for FxxP2, copied from intgalt's lamda0 and lamda1; P2cm_indx chooses which one
    ''' is used.
    ''' </summary>
    Private haz0, haz1 As Double
    ''' <summary>
    ''' Selects the hazard in FxxP2: 0 uses haz0, 1 uses haz1, and any other value makes FxxP2
    ''' return 0.
    ''' </summary>
    Public P2cm_indx As Integer

    ''' <summary>
    ''' Sets the second group size from the first and the ratio, and returns the total through
    ''' lng_total. With ratio 2 and lng_m = 7, lng_n = 14 and the total is 21.
    ''' </summary>
    Public Sub AdjustMandN(aRatio As Single, ByRef lng_m As Long, ByRef lng_n As Long, ByRef lng_total As Long)

        If (aRatio = 1) Then
            lng_n = lng_m
        Else
            Dim dbl_n As Double
            ' For ratio 1.5 an odd m is bumped to the next even number so that 1.5·m is whole. For
            ' example, 7 becomes 8, giving n = 12 and a total of 20 instead of 7 + 11.
            If (aRatio = 1.5) Then
                If (lng_m Mod 2 <> 0) Then
                    lng_m = lng_m + 1
                End If
                dbl_n = aRatio * lng_m
                lng_n = System.Math.Ceiling(dbl_n)
            Else
                dbl_n = aRatio * lng_m
                lng_n = System.Math.Ceiling(dbl_n)
            End If
        End If

        lng_total = lng_m + lng_n
    End Sub

    ''' <summary>
    ''' Splits a fractional total N into two groups in the ratio 1 : aRatio, rounding everything up.
    ''' For N = 100.2 and ratio 2, lng_bigN is first 101, n1 = ceil(33.67) = 34 and n2 = ceil(67.33)
    ''' = 68.
    ''' </summary>
    Public Sub ComputeMN(dbl_bigN As Double, aRatio As Single, ByRef lng_n1 As Long, ByRef lng_n2 As Long, ByRef lng_bigN As Long)
        lng_bigN = System.Math.Ceiling(dbl_bigN)
        Dim sng_n1 As Single = lng_bigN / (1 + aRatio)
        Dim sng_n2 As Single = lng_bigN * aRatio / (1 + aRatio)

        lng_n1 = System.Math.Ceiling(sng_n1)
        lng_n2 = System.Math.Ceiling(sng_n2)

        ' The total is rebuilt from the rounded halves, so it can exceed ceil(dbl_bigN); in the
        ' example it becomes 102, not 101.
        lng_bigN = lng_n1 + lng_n2
    End Sub

    ''' <summary>
    ''' Inverse of the standard normal CDF by piecewise rational approximation. For example, Z(0.5)
    ''' = 0 and Z(0.975) ≈ 1.96. The result is narrowed to Single.
    ''' </summary>
    Public Function Z(p As Double) As Single
        ' This function returns the z-score corresponding to the given cumulative probability p.
        Dim zero As Double, one As Double, half As Double, split1 As Double, split2 As Double, const1 As Double, const2 As Double
        Dim Q As Double, r As Double
        zero = 0.0#
        one = 1.0#
        half = 0.5
        split1 = 0.425
        split2 = 5.0
        const1 = 0.180625
        const2 = 1.6
        Dim a0 As Double = 3.38713287279637, a1 As Double = 133.141667891784, a2 As Double = 1971.59095030655, a3 As Double = 13731.6937655095, a4 As Double = 45921.9539315499
        Dim a5 As Double = 67265.7709270087, a6 As Double = 33430.5755835881, a7 As Double = 2509.08092873012
        Dim b1 As Double = 42.3133307016009, b2 As Double = 687.187007492058, b3 As Double = 5394.19602142475, b4 As Double = 21213.7943015866, b5 As Double = 39307.8958000927
        Dim b6 As Double = 28729.0857357219, b7 As Double = 5226.49527885285
        Dim C0 As Double = 1.42343711074968, C1 As Double = 4.63033784615655, C2 As Double = 5.76949722146069, C3 As Double = 3.6478483247632, C4 As Double = 1.27045825245237
        Dim C5 As Double = 0.241780725177451, C6 As Double = 0.0227238449892692, C7 As Double = 0.000774545014278341
        Dim d0 As Double = 2.05319162663776, d1 As Double = 1.6763848301838, d2 As Double = 0.6897673349851, d3 As Double = 0.14810397642748, d4 As Double = 0.0151986665636165, d5 As Double = 0.000547593808499535, d6 As Double = 0.00000000105075007164442
        Dim e0 As Double = 6.6579046435011, e1 As Double = 5.46378491116411, e2 As Double = 1.78482653991729, e3 As Double = 0.296560571828505, e4 As Double = 0.0265321895265761, e5 As Double = 0.00124266094738808
        Dim e6 As Double = 0.0000271155556874349, e7 As Double = 0.000000201033439929229
        Dim f0 As Double = 0.599832206555888, f1 As Double = 0.136929880922736, f2 As Double = 0.0148753612908506, f3 As Double = 0.000786869131145613, f4 As Double = 0.0000184631831751005, f5 As Double = 0.000000142151175831645, f6 As Double = 0.00000000000000204426310338994
        Q = p - half

        ' Central region |p - 0.5| ≤ 0.425: a degree-7 over degree-7 rational in r = 0.180625 -
        ' Q², multiplied by Q so the result is odd about p = 0.5.
        If (Math.Abs(Q) <= split1) Then
            r = const1 - Q * Q
            Z = Q * (((((((a7 * r + a6) * r + a5) * r + a4) * r + a3) * r + a2) * r + a1) * r + a0) / (((((((b7 * r + b6) * r + b5) * r + b4) * r + b3) * r + b2) * r + b1) * r + one)
        Else
            ' In the tails, work with the smaller of p and 1 - p and restore the sign at the end.
            If Q < zero Then
                r = p
            Else
                r = one - p
            End If

            ' p ≤ 0 or p ≥ 1 has no finite quantile; the function returns 0 instead of raising an
            ' error.
            If r <= zero Then
                Z = zero
            Else
                r = Math.Sqrt(-Math.Log(r))
                ' r = sqrt(-ln(tail)) ≤ 5 covers tail probabilities down to about e^-25; beyond
                ' that the far-tail rational in r - 5 is used.
                If r <= split2 Then
                    r = r - const2

                    Z = (((((((C7 * r + C6) * r + C5) * r + C4) * r + C3) * r + C2) * r + C1) * r + C0) / (((((((d6 * r + d5) * r + d4) * r + d3) * r + d2) * r + d1) * r + d0) * r + one)
                Else
                    r = r - split2

                    Z = (((((((e7 * r + e6) * r + e5) * r + e4) * r + e3) * r + e2) * r + e1) * r + e0) / (((((((f6 * r + f5) * r + f4) * r + f3) * r + f2) * r + f1) * r + f0) * r + one)
                End If

                If Q < zero Then
                    Z = -Z
                End If
            End If
        End If

        Return Z
    End Function

    ''' <summary>
    ''' Both branches return P(count &gt; X) for Binomial(n, p). At or below n/2 it subtracts
    ''' P(0..X) from 1, and above n/2 it sums P(X+1..n) directly. For n = 10 and X = 3 it sums four
    ''' terms; for X = 7 it sums three.
    ''' </summary>
    Public Function Binom(n As Long, p As Single, X As Long) As Single
        ' This function returns the cumulative binomial probability,
        ' adding from the tails to the middle to preserve precision.
        Dim Bi As Single
        Bi = 0.0#
        If (X <= n / 2.0#) Then
            For I As Long = 0 To X
                Bi = Bi + Binom_X(n, p, I)
            Next

            Binom = 1.0# - Bi
        Else
            For I As Long = n To X + 1 Step -1
                Bi = Bi + Binom_X(n, p, I)
            Next

            Return Bi
        End If
    End Function

    ''' <summary>
    ''' Returns C(n, R)·p^R·(1-p)^(n-R) for 0 ≤ R ≤ n. Any R outside that range, or n &lt; 0, makes
    ''' BC and hence the result 0.
    ''' </summary>
    Public Function Binom_X(n As Long, p As Single, R As Long) As Single
        ' This function returns the unnormalized binomial probability at R.
        ' 1 <= r <= n - 1
        Dim BC As Double
        Dim Bino As Double
        Dim bm_exp As Boolean

        Dim dbl_gamL1 As Double
        Dim dbl_gamL2 As Double
        Dim dbl_gamL3 As Double
        Dim dbl_logComb As Double
        Dim bm_boundary As Integer

        bm_exp = False

        ' R = 0, 1, n - 1 and n have exact coefficients. Only 1 < R < n - 1 goes through Gammaln,
        ' which keeps small cases free of rounding.
        If (n < 0) Then
            BC = 0.0#
        ElseIf (R = 0) Then
            BC = 1.0#
        ElseIf (R = 1) Then
            BC = n
        ElseIf ((R > 1) And (R < n - 1)) Then

            dbl_gamL1 = Gammaln(n + 1)
            dbl_gamL2 = Gammaln(R + 1)
            dbl_gamL3 = Gammaln(n - R + 1)

            dbl_logComb = dbl_gamL1 - dbl_gamL2 - dbl_gamL3
            ' e^709 is near the top of the Double range. Below it the coefficient is rounded to
            ' the nearest integer; above it the exponent is split into equal parts.
            If dbl_logComb <= 709.0# Then
                BC = System.Math.Round(Math.Exp(dbl_logComb))
            Else
                bm_exp = True
                ' Because dbl_logComb > 709, dbl_logComb/670 exceeds 1, so bm_boundary is at least
                ' 2. BC then holds C(n,R)·10^(-150·bm_boundary), with each factor below e^670.
                bm_boundary = System.Math.Ceiling(dbl_logComb / 670.0#)
                BC = Math.Exp(dbl_logComb / bm_boundary) * 10 ^ -150
                BC = BC ^ bm_boundary
            End If
        ElseIf (R = (n - 1)) Then
            BC = n
        ElseIf (R = n) Then
            BC = 1.0#
        Else
            BC = 0.0#
        End If

        Dim q As Single
        q = 1.0# - p
        ' Restores the 10^(150·bm_boundary) scale. The factors 10^150 are interleaved with the
        ' small powers of p and q so intermediate products stay within range. Cases 2, 3 and above
        ' 3 each multiply 10^150 in exactly bm_boundary times.
        If bm_exp = True Then
            If bm_boundary = 2 Then
                Bino = BC * (10 ^ 150) * (p ^ R) * (10 ^ 150) * (q ^ (n - R))
            ElseIf bm_boundary = 3 Then
                Bino = BC * (10 ^ 150) * (p ^ R) * (10 ^ 150) * (q ^ (n - R)) * 10 ^ 150
            ElseIf bm_boundary > 3 Then
                Bino = BC * (10 ^ 150) * (p ^ R) * (10 ^ 150) * (q ^ (n - R)) * 10 ^ 150
                For k As Integer = 4 To bm_boundary
                    Bino = Bino * 10 ^ 150
                Next
            End If
        Else
            Bino = BC * (p ^ R) * (q ^ (n - R))
        End If
        Return Bino
    End Function

    ''' <summary>
    ''' Returns the binomial coefficient C(n, k) as a Double, using exact values at k = 0, 1, n-1
    ''' and n, and Gammaln otherwise. It returns 0 for k outside 0..n or for n &lt; 0.
    ''' </summary>
    Public Function Combination_X(n As Long, k As Long) As Double
        ' This function returns the unnormalized combination probability at R.
        ' 1 <= r <= n - 1
        Dim BC As Double
        Dim dbl_gamL1 As Double
        Dim dbl_gamL2 As Double
        Dim dbl_gamL3 As Double
        Dim dbl_logComb As Double
        Dim lng_boundary As Long


        If (n < 0) Then
            BC = 0.0#
        ElseIf (k = 0) Then
            BC = 1.0#
        ElseIf (k = 1) Then
            BC = n
        ElseIf ((k > 1) And (k < n - 1)) Then

            dbl_gamL1 = Gammaln(n + 1)
            dbl_gamL2 = Gammaln(k + 1)
            dbl_gamL3 = Gammaln(n - k + 1)

            dbl_logComb = dbl_gamL1 - dbl_gamL2 - dbl_gamL3
            If dbl_logComb <= 709.0# Then
                BC = System.Math.Round(Math.Exp(dbl_logComb))
            Else
                ' The log is cut into lng_boundary pieces of at most 709 so each Math.Exp call
                ' stays finite before the power is taken.
                lng_boundary = System.Math.Ceiling(dbl_logComb / 709.0#)
                BC = Math.Exp(dbl_logComb / lng_boundary)
                BC = BC ^ lng_boundary
                BC = System.Math.Round(BC)
            End If
        ElseIf (k = (n - 1)) Then
            BC = n
        ElseIf (k = n) Then
            BC = 1.0#
        Else
            BC = 0.0#
        End If
        Return BC
    End Function

    ''' <summary>
    ''' ln Γ(X) for X &gt; 0 by a six-term Lanczos-type series; Cof(0) is never read. Gammaln(n + 1)
    ''' = ln n!, so Gammaln(5) ≈ ln 24 ≈ 3.178.
    ''' </summary>
    Public Function Gammaln(X As Double) As Double
        Dim Cof(6) As Double

        Cof(0) = 0.0#
        Cof(1) = 76.1800917294715
        Cof(2) = -86.5053203294168
        Cof(3) = 24.0140982408309
        Cof(4) = -1.23173957245015
        Cof(5) = 0.00120865097386618
        Cof(6) = -0.000005395239384953

        Dim CO As Double
        CO = X
        Dim t As Double
        t = X + 5.5
        t = t - (X + 0.5) * Math.Log(t)
        Dim I As Integer
        Dim SQ As Double
        SQ = 1.00000000019001
        ' CO runs X + 1 through X + 6, adding each coefficient over its shifted argument.
        For I = 1 To 6
            CO = 1.0# + CO
            SQ = SQ + Cof(I) / CO
        Next I
        Gammaln = Math.Log(2.506628274631 * SQ / X) - t

    End Function

    ''' <summary>
    ''' Γ(x) = exp(ln Γ(x)); above x ≈ 171.6, Math.Exp overflows to PositiveInfinity.
    ''' </summary>
    Public Function GammaC(dblX As Double) As Double
        Return Math.Exp(Gammaln(dblX))
    End Function

    ''' <summary>
    ''' Returns ln B(A, B) as a sum of Gammaln values, so it stays finite where Γ itself overflows.
    ''' </summary>
    Private Function betaC(A As Double, B As Double) As Double
        Return Gammaln(A) + Gammaln(B) - Gammaln(A + B)
    End Function

    ''' <summary>
    ''' Regularized incomplete beta I_X(p, q), given beta = ln B(p, q). It sums a power series whose
    ''' terms are built by repeated ratios, then scales the sum by X^p·(1-X)^(q-1)/(p·B).
    ''' </summary>
    Private Function betain(X As Double, p As Double, q As Double, beta As Double) As Double
        Dim af, psq, cx, I, terml, kompl, rx, Y, term As Double
        Dim one As Integer = 1
        Dim EPS As Single = 0.000000000000001
        Dim bm_flip As Boolean

        betain = X
        psq = p + q
        cx = one - X
        ' When p ≤ (p + q)·X the series is run on 1 - X with p and q swapped, and bm_flip makes
        ' the result 1 minus the series value. This uses I_x(p, q) = 1 - I_(1-x)(q, p).
        If (p > psq * X) Then
            rx = X
            Y = p
            af = q
            bm_flip = False
        Else
            rx = cx
            cx = X
            Y = q
            af = p
            bm_flip = True
        End If
        term = one
        I = one
        betain = one
        kompl = af + cx * psq
        Dim ratio As Double
        ratio = (rx / cx)
110:    terml = af - I

        ' When kompl's whole part reaches 0, the ratio factor becomes rx alone instead of rx/cx.
        If (Int(kompl) = 0) Then
            ratio = rx
        End If
120:    term = term * ratio * terml / (Y + I)
        betain = betain + term
        terml = Math.Abs(term)
        ' Stops when a term is at most 1e-15 both absolutely and relative to the running sum;
        ' otherwise it moves to the next term.
        If (terml <= EPS And terml <= EPS * betain) Then GoTo 150
        I = I + one
        kompl = kompl - 1
        If (kompl >= 0) Then GoTo 110

        terml = psq
        psq = psq + one
        GoTo 120
150:    betain = betain * Math.Exp(Y * Math.Log(rx) + (af - one) * Math.Log(cx) - beta) / Y
        ' Converts the swapped-tail value back to I_X(p, q).
        If (bm_flip) Then
            betain = one - betain
        End If
    End Function

    ''' <summary>
    ''' Regularized incomplete beta I_RU(alpha, beta), with the log-beta supplied by betaC.
    ''' </summary>
    Public Function beta_fun(RU As Double, alpha As Double, beta As Double) As Double
        Return betain(RU, alpha, beta, betaC(alpha, beta))
    End Function

    ''' <summary>
    ''' Binomial probability b(x; n, p) in Double, through Gammaln; a zero power of p or 1 - p is 1.
    ''' </summary>
    Public Function BinPmf(n As Long, x As Long, p As Double) As Double
        Dim lg As Double = Gammaln(n + 1) - Gammaln(x + 1) - Gammaln(n - x + 1)
        ' The power term is skipped when its exponent is 0. This avoids 0·ln 0 = NaN when p = 0 or
        ' p = 1 sits at x = 0 or x = n.
        If x > 0 Then lg += x * Math.Log(p)
        If n > x Then lg += (n - x) * Math.Log(1 - p)
        Return Math.Exp(lg)
    End Function

    ''' <summary>
    ''' Fortran-style sign transfer: returns |A| carrying the sign of B, where B = 0 counts as
    ''' positive. For example, DSIGN(3, -0.1) = -3.
    ''' </summary>
    Public Function DSIGN(A As Double, B As Double) As Double
        Dim sign_a As Double
        If (B >= 0) Then
            sign_a = 1
        Else
            sign_a = -1
        End If
        DSIGN = Math.Abs(A) * sign_a

        Return DSIGN
    End Function

    ''' <summary>
    ''' Searches [AX, BX] for a minimizer of cm_B by golden-section steps and returns the final X.
    ''' tol is the absolute accuracy sought. Points closer than tol1 to the current best are never
    ''' evaluated.
    ''' </summary>
    Public Function cm_BMIN(AX As Double, BX As Double, tol As Double) As Double
        Dim a, b, c, d, E, eps, M, P, Q, r, fu, fv, fw, fX, tol1, t2, u, v, w, X As Double
        ' c = (3 - √5)/2 ≈ 0.381966, the golden-section fraction of the interval.
        c = 0.5 * (3 - Math.Sqrt(5.0#))
        eps = 1.0#

100:    eps = eps / 2.0#
        tol1 = 1.0# + eps

        ' Halves eps until 1 + eps rounds to 1, leaving about 1.1e-16; its square root, about
        ' 1.05e-8, becomes the relative tolerance.
        If (tol1 > 1.0#) Then
            GoTo 100
        End If
200:    eps = Math.Sqrt(eps)

        ' initialisation

        a = AX
        b = BX
        ' The first point sits 0.381966 of the way in; on [0, 1] it is X = 0.381966. v, w and X
        ' start equal with the same f value.
        v = a + c * (b - a)
        w = v
        X = v
        E = 0.0#
        fX = cm_B(X)
        fv = fX
        fw = fX

        ' main loop starts here

300:    M = 0.5 * (a + b)

        ' tol1 mixes a relative part, eps·|X|, and the absolute tol/3. t2 is twice that and is the
        ' spacing kept from the ends.
        tol1 = eps * Math.Abs(X) + tol / 3.0#


        t2 = 2.0 * tol1

        ' Ends when X lies within t2 - (b - a)/2 of the midpoint, meaning the bracket [a, b] has
        ' shrunk to about 2·t2 around X.
        If (Math.Abs(X - M) <= t2 - 0.5 * (b - a)) Then
            GoTo 1000
        End If

        '  is golden-section necessary

        If (Math.Abs(E) <= tol1) Then
            GoTo 700
        End If
        '  fit parabola

        r = (X - w) * (fX - fv)
        ' P/Q is the offset from X to the vertex of the parabola through (v, fv), (w, fw) and (X,
        ' fX). The sign of P is folded so that Q ≥ 0.
        Q = (X - v) * (fX - fw)
        P = (X - v) * Q - (X - w) * r
        Q = 2.0# * (Q - r)
        If (Q > 0.0#) Then
            P = -P
        End If
        Q = Math.Abs(Q)
        r = E
        E = d
        '  is parabola acceptable
        If (Math.Abs(P) >= Math.Abs(0.5 * Q * r)) Then
            GoTo 700
        End If
        ' The vertex is rejected, and control goes to label 700, when it is not less than half the
        ' step before last or falls outside (a, b).
        If (P <= Q * (a - X)) Then
            GoTo 700
        End If
        If (P >= Q * (b - X)) Then
            GoTo 700
        End If
        '  Yes, parabolic interpolation step

        d = P / Q
        u = X + d

        '  f must not be evaluated too close to AX or BX

        If ((u - a) < t2) Then
            d = DSIGN(tol1, M - X)
        End If
        If ((b - u) < t2) Then
            d = DSIGN(tol1, M - X)
        End If
700:    If (X >= M) Then
            ' E is set to the larger of the two segments from X to the ends. d = c·E steps into
            ' it.
            E = a - X
        End If
        If (X < M) Then
            E = b - X
        End If
        d = c * E
710:    If (Math.Abs(d) >= tol1) Then
            u = X + d
        End If
        ' A step shorter than tol1 is stretched to tol1 in the same direction, so f is never
        ' sampled within tol1 of X.
        If (Math.Abs(d) < tol1) Then
            u = X + DSIGN(tol1, d)
        End If

        '  f must not be evaluated too close to AX or BX.

        fu = cm_B(u)

        '  update  a, b, v, w, and x.

800:    If (fu > fX) Then
            GoTo 900
        End If
        ' When fu ≤ fX, u becomes the new best point. The bracket end on the far side of u moves
        ' to X, and the old X and w shift into w and v.
        If (u >= X) Then
            a = X
        End If
        If (u < X) Then
            b = X
        End If
        v = w
        fv = fw
        w = X
        fw = fX
        X = u
        fX = fu
        GoTo 300
900:    If (u < X) Then
            a = u
        End If
        If (u >= X) Then
            b = u
        End If
        ' When fu > fX, u only tightens the bracket. It replaces w if it beats w or w coincides
        ' with X; otherwise it replaces v if it beats v or v is degenerate.
        If (fu <= fw) Then
            GoTo 910
        End If
        If (w = X) Then
            GoTo 910
        End If
        If (fu <= fv) Then
            GoTo 915
        End If
        If (v = X) Then
            GoTo 915
        End If
        If (v = w) Then
            GoTo 915
        End If
        GoTo 300

910:    v = w
        fv = fw
        w = u
        fw = fu
        GoTo 300
915:    v = u
        fv = fu
        GoTo 300


1000:   cm_BMIN = X

    End Function

    ''' <summary>
    ''' The same golden-section search and stopping rule as cm_BMIN, applied to cm_f instead of
    ''' cm_B, and returning the final X.
    ''' </summary>
    Public Function cm_FMIN(AX As Double, BX As Double, tol As Double) As Double

        Dim a, b, c, d, E, eps, M, P, Q, r, fu, fv, fw, fX, tol1, t2, u, v, w, X As Double
        c = 0.5 * (3.0# - Math.Sqrt(5.0#))
        eps = 1.0#

100:    eps = eps / 2.0#
        tol1 = 1.0# + eps

        If (tol1 > 1.0#) Then
            GoTo 100
        End If
200:    eps = Math.Sqrt(eps)

        ' initialisation

        a = AX
        b = BX
        v = a + c * (b - a)
        w = v
        X = v
        E = 0.0#
        fX = cm_f(X)
        fv = fX
        fw = fX

        ' main loop starts here

300:    M = 0.5 * (a + b)
        tol1 = eps * Math.Abs(X) + tol / 3.0#
        t2 = 2.0 * tol1

        '  check stopping criterion

        If (Math.Abs(X - M) <= t2 - 0.5 * (b - a)) Then
            GoTo 1000
        End If

        '  is golden-section necessary

        If (Math.Abs(E) <= tol1) Then
            GoTo 700
        End If

        '  fit parabola

        r = (X - w) * (fX - fv)
        Q = (X - v) * (fX - fw)
        P = (X - v) * Q - (X - w) * r
        Q = 2.0# * (Q - r)
        If (Q > 0.0#) Then
            P = -P
        End If
        Q = Math.Abs(Q)
        r = E
        E = d

        '  is parabola acceptable


        If (Math.Abs(P) >= Math.Abs(0.5 * Q * r)) Then
            GoTo 700
        End If
        If (P <= Q * (a - X)) Then
            GoTo 700
        End If
        If (P >= Q * (b - X)) Then
            GoTo 700
        End If

        '  Yes, parabolic interpolation step

        d = P / Q
        u = X + d

        ' f must not be evaluated too close to AX or BX

        If (u - a < t2) Then
            d = DSIGN(tol1, M - X)
        End If
        If (b - u < t2) Then
            d = DSIGN(tol1, M - X)
        End If

        '  a golden-section step is required

        '  determine the larger of the two segments

700:    If (X >= M) Then
            E = a - X
        End If
        If (X < M) Then
            E = b - X
        End If

        '  the golden-section step

        d = c * E

        ' f must not be evaluated too close to X

710:    If (Math.Abs(d) >= tol1) Then
            u = X + d
        End If
        If (Math.Abs(d) < tol1) Then
            u = X + DSIGN(tol1, d)
        End If

        ' f must not be evaluated too close to x

        fu = cm_f(u)

        '  update  a, b, v, w, and X

800:    If (fu > fX) Then
            GoTo 900
        End If
        If (u >= X) Then
            a = X
        End If
        If (u < X) Then
            b = X
        End If
        v = w
        fv = fw
        w = X
        fw = fX
        X = u
        fX = fu
        GoTo 300

900:    If (u < X) Then
            a = u
        End If
        If (u >= X) Then
            b = u
        End If
        If (fu <= fw) Then
            GoTo 910
        End If
        If (w = X) Then
            GoTo 910
        End If
        If (fu <= fv) Then
            GoTo 915
        End If
        If (v = X) Then
            GoTo 915
        End If
        If (v = w) Then
            GoTo 915
        End If
        GoTo 300
910:    v = w
        fv = fw
        w = u
        fw = fu
        GoTo 300
915:    v = u
        fv = fu
        GoTo 300

        '  end of main loop

1000:   cm_FMIN = X

    End Function

    ''' <summary>
    ''' Standard normal CDF Φ(t) = (1 + erf(t/√2))/2; for example, GAUSS(0) = 0.5.
    ''' </summary>
    Public Function GAUSS(t As Double) As Double
        GAUSS = (1 + DERF(t / Math.Sqrt(2.0#))) / 2.0#

    End Function
    ''' <summary>
    ''' Upper bivariate normal probability P(X &gt; AH, Y &gt; AK) for unit normals with correlation
    ''' R. The result is clamped to [0, 1].
    ''' </summary>
    Public Function BIVNOR(AH As Double, AK As Double, R As Double) As Double
        Dim w2PI As Double
        Dim Bivar As Double
        Dim LG As Integer
        Dim fg1 As Double
        Dim fgk As Double
        Dim rho2 As Double
        Dim wi As Double
        Dim xi As Double
        Dim hs As Double
        Dim asr As Double
        Dim sn As Double
        Dim a1 As Double
        Dim ai As Double
        Dim a2 As Double
        Dim ti As Double
        Dim bs As Double
        Dim bsPrev As Double
        Dim bsum As Double
        Dim btol As Double
        Dim bi As Double
        Dim asq As Double
        Dim wh As Double
        Dim JI As Integer
        w2PI = 2.0# * Math.PI
        Bivar = 0.0#

        LG = 15

        ' fg1 and fgk are half the single upper tails Φ(-AH)/2 and Φ(-AK)/2; the later terms use
        ' them doubled.
        fg1 = GAUSS(-AH) / 2.0#
        fgk = GAUSS(-AK) / 2.0#

        ' With R = 0 the answer is the product Φ(-AH)·Φ(-AK). |R| > 1 leaves 0, and |R| = 1 takes
        ' the degenerate cases at label 101.
        If (R <> 0.0#) Then
            rho2 = 1.0# - R * R
            If (rho2 < 0.0#) Then
                GoTo 105
            ElseIf (rho2 = 0.0#) Then
                GoTo 101
            ElseIf (rho2 > 0.0#) Then
                GoTo 102
            Else
                GoTo 105
            End If
        Else
            Bivar = 4.0# * fg1 * fgk
            GoTo 105
        End If

101:    If (R >= 0.0#) Then
            GoTo 103
        ElseIf (AH + AK >= 0.0#) Then
            GoTo 105
        Else
            ' R = -1: both exceed their limits only when AH + AK < 0, giving Φ(-AH) + Φ(-AK) - 1.
            Bivar = 2.0# * (fg1 + fgk) - 1.0#
            GoTo 105
        End If
103:    If (AH - AK >= 0.0#) Then
            ' R = 1: X and Y coincide, so the answer is the smaller single tail, Φ(-max(AH, AK)).
            Bivar = 2.0# * fg1
        Else
            Bivar = 2.0# * fgk
        End If
        GoTo 105
102:    rho2 = Math.Sqrt(rho2)

        ' LG is fixed at 15, so the series tolerance wi is always π·10^-15.
        If (LG - 15 = 0) Then
            GoTo 5
        End If

        wi = w2PI / 2.0#

        For I As Integer = 1 To LG
            wi = wi / 10.0#
        Next I
        GoTo 10
5:
        wi = w2PI * 10 ^ (-15) / 2.0#
10:
        If (AH = 0.0#) Then
            If (AK = 0.0#) Then
                ' At the origin the closed form applies: asin(R)/(2π) + 1/4, written with
                ' atan(R/√(1-R²)). For R = 0 this gives 0.25.
                Bivar = Math.Atan(R / rho2) / w2PI + 0.25#
                GoTo 105
            End If
            GoTo 40
        End If

        Bivar = fg1
        If (AH * AK >= 0.0#) Then
            If (AH * AK = 0.0#) Then
                GoTo 45
            End If
            If (AH * AK > 0.0#) Then
                GoTo 40
            End If
        End If

        Bivar = Bivar - 0.5
40:     Bivar = Bivar + fgk
        If (AH = 0.0#) Then
            GoTo 55
        End If
45:     hs = -AH
        ' asr is the slope used by the series pass for AH. The pass runs once for AH (JI = -1)
        ' and, unless AK = 0, again for AK (JI = 1).
        asr = (AK / AH - R) / rho2
        sn = 2.0# * fg1
        JI = -1

46:     a1 = -1.0#
        ai = 0.0#
        If (asr <> 0.0#) Then

            If (Math.Abs(asr) - 1.0# >= 0.0#) Then

                ' Only reached when |asr| = 1 exactly. That term has the closed form
                ' asr·sn·(1-sn)/2, so the series is skipped.
                If (Math.Abs(asr) - 1.0# <= 0.0#) Then
                    ai = asr * sn * (1.0# - sn) / 2.0#
                    GoTo 50
                ElseIf (Math.Abs(asr) - 1.0# > 0.0#) Then

                    ' For |asr| > 1 the roles are inverted: hs is scaled by asr and asr becomes
                    ' 1/asr, so the series runs with |asr| < 1. a1 flips the sign of the added
                    ' term, and the Φ corrections enter Bivar.
                    a1 = -a1
                    hs = hs * asr
                    a2 = GAUSS(hs)
                    asr = 1.0# / asr
                    If (Not (asr >= 0.0#)) Then
                        Bivar = Bivar + 0.5
                    End If
                    Bivar = Bivar - ((sn + a2) / 2.0#) + sn * a2
                End If
            End If

            hs = hs * hs
            asq = asr * asr
            wh = hs / 2.0#
            xi = Math.Exp(-wh)
            ti = wh * xi
            a2 = 1.0#
            ai = a2 - xi
            bs = a2
            bsum = 0.0#
            bsPrev = bsum

            ' Summation stops once a term falls to wi/|asr| or below; smaller slopes therefore
            ' tolerate larger terms.
            btol = Math.Abs(wi / asr)

            GoTo 49
48:         bsPrev = bs
            bs = bs + 1.0#
            ai = ai - ti
            ti = ti * wh / bs
            a2 = -a2 * asq
49:         bi = a2 * ai / (bsPrev + bs)

            bsum = bsum + bi
            If (Not (Math.Abs(bi) - btol <= 0.0#)) Then
                GoTo 48
            End If
            ' The pass's contribution is (atan(asr) - asr·bsum)/(2π), added to Bivar with sign a1.
            ai = (Math.Atan(asr) - asr * bsum) / w2PI

50:         Bivar = Bivar + a1 * ai
        End If
        ' After the AK pass (JI = 1), or when AK = 0 makes the second pass undefined, control goes
        ' to the final clamp.
        If (JI >= 0 OrElse AK = 0.0#) Then
            GoTo 105
        End If
55:     hs = -AK
        asr = (AH / AK - R) / rho2
        sn = 2.0# * fgk
        JI = 1
        GoTo 46
105:    If (Bivar < 0.0#) Then
            ' Rounding in the series can push the sum slightly outside [0, 1], so it is clamped
            ' back.
            Bivar = 0.0#
        End If
        If (Not (Bivar - 1.0# <= 0.0#)) Then
            Bivar = 1.0#
        End If

        Return Bivar

    End Function

    ''' <summary>
    ''' Returns p = Φ(Z), q = 1 - Φ(Z) and PDF = φ(Z). At Z = 0, PDF ≈ 0.3989 and the rational gives
    ''' p0/q0 = 0.5, so p = q = 0.5.
    ''' </summary>
    Public Sub NORMP(Z As Double, ByRef p As Double, ByRef q As Double, ByRef PDF As Double)
        Dim p0 As Double = 220.206867912376
        Dim p1 As Double = 221.213596169931
        Dim p2 As Double = 112.079291497871
        Dim p3 As Double = 33.912866078383
        Dim p4 As Double = 6.37396220353165
        Dim p5 As Double = 0.700383064443688
        Dim p6 As Double = 0.0352624965998911
        Dim q0 As Double = 440.413735824752
        Dim q1 As Double = 793.826512519948
        Dim q2 As Double = 637.333633378831
        Dim q3 As Double = 296.564248779674
        Dim q4 As Double = 86.7807322029461
        Dim q5 As Double = 16.064177579207
        Dim q6 As Double = 1.75566716318264
        Dim q7 As Double = 0.0883883476483184
        Dim cutoff As Double = 7.071
        Dim root2pi As Double = 2.506628274631
        Dim exp As Double
        Dim X As Double

        X = Math.Abs(Z)

        ' Beyond |Z| = 37 the density underflows, so exact 0 and 1 are returned.
        If (X > 37.0#) Then
            PDF = 0.0#
            If (Z > 0.0#) Then
                p = 1.0#
                q = 0.0#

            Else
                p = 0.0#
                q = 1.0#
            End If
            Exit Sub
        End If

        exp = Math.Exp((-0.5 * X ^ 2))

        PDF = exp / root2pi

        ' For |Z| < 7.071 a rational times e^(-Z²/2) gives the upper tail. Above it, a continued
        ' fraction in the Mills-ratio form is used.
        If (X < cutoff) Then
            p = exp * ((((((p6 * X + p5) * X + p4) * X + p3) * X + p2) * X + p1) * X + p0) / (((((((q7 * X + q6) * X + q5) * X + q4) * X + q3) * X + q2) * X + q1) * X + q0)
        Else
            p = PDF / (X + 1.0# / (X + 2.0# / (X + 3.0# / (X + 4.0# / (X + 0.65)))))
        End If

        ' The tail computed for |Z| is the lower tail when Z < 0 and the upper tail otherwise; p
        ' and q are assigned to match.
        If (Z < 0.0#) Then
            q = 1.0# - p
            Exit Sub
        End If

        q = p
        p = 1.0# - q
    End Sub

    ''' <summary>
    ''' Rational approximations for erf (JINT = 0) or erfc (JINT ≠ 0) on three ranges of |x|: up to
    ''' 0.46875, up to 4, and above 4.
    ''' </summary>
    Private Sub CALERF(arg As Double, ByRef result As Double, JINT As Integer)

        Dim A As Double() = New Double(5) {}
        Dim B As Double() = New Double(4) {}
        Dim C As Double() = New Double(9) {}
        Dim d As Double() = New Double(8) {}
        Dim P As Double() = New Double(6) {}
        Dim Q As Double() = New Double(5) {}
        Dim threshold As Double
        Dim XBIG As Double
        Dim one As Double
        Dim two As Double
        Dim half As Double
        Dim sqrpi As Double
        Dim XNEG As Double
        Dim XHUGE As Double
        Dim x As Double
        Dim y As Double
        Dim xden As Double
        Dim xnum As Double
        Dim xsq As Double
        Dim i As Integer

        threshold = 0.46875
        XBIG = 9.269
        one = 1.0
        two = 2.0
        half = 0.5
        sqrpi = 0.564189583547756
        XNEG = 0.0
        XHUGE = 0.00000000000000042
        A(1) = 3.16112374387057
        A(2) = 113.86415415105
        A(3) = 377.485237685302
        A(4) = 3209.37758913847
        A(5) = 0.185777706184603
        B(1) = 23.6012909523441
        B(2) = 244.024637934444
        B(3) = 1282.61652607737
        B(4) = 2844.23683343917
        C(1) = 0.56418849698867
        C(2) = 8.88314979438838
        C(3) = 66.1191906371416
        C(4) = 298.6351381974
        C(5) = 881.952221241769
        C(6) = 1712.04761263407
        C(7) = 2051.07837782607
        C(8) = 1230.339354798
        C(9) = 0.0000000215311535474404
        d(1) = 15.7449261107098
        d(2) = 117.693950891312
        d(3) = 537.18110186201
        d(4) = 1621.38957456669
        d(5) = 3290.79923573346
        d(6) = 4362.61909014325
        d(7) = 3439.36767414372
        d(8) = 1230.33935480375
        P(1) = 0.305326634961232
        P(2) = 0.360344899949804
        P(3) = 0.125781726111229
        P(4) = 0.0160837851487423
        P(5) = 0.000658749161529838
        P(6) = 0.0163153871373021
        Q(1) = 2.56852019228982
        Q(2) = 1.87295284992346
        Q(3) = 0.527905102951428
        Q(4) = 0.0605183413124413
        Q(5) = 0.00233520497626869
        x = arg
        y = Math.Abs(x)

        ' Near 0, erf is computed directly. Below XHUGE, xsq is set to 0, leaving the linear term
        ' x·A(4)/B(4).
        If (Not (y > threshold)) Then
            '  evaluate  erf  for  |x| <= 0.46875

            If (y > XHUGE) Then
                xsq = y * y
            Else
                xsq = XNEG
            End If

            xnum = A(5) * xsq
            xden = xsq
            i = 1
            Do While (i <= 3)
                xnum = (xnum + A(i)) * xsq
                xden = (xden + B(i)) * xsq
                i += 1
            Loop
            result = x * (xnum + A(4)) / (xden + B(4))
            If (JINT <> 0) Then
                result = one - result
            End If
            GoTo 800
        End If

        '  evaluate  erfc  for 0.46875 <= |x| <= 4.0
        If (Not (y > 4.0)) Then
            ' The middle range computes erfc(|x|) as e^(-x²) times a degree-8 rational in |x|.
            xsq = y * y
            xnum = C(9) * y
            xden = y
            i = 1
            Do While (i <= 7)
                xnum = (xnum + C(i)) * y
                xden = (xden + d(i)) * y
                i += 1
            Loop
            result = Math.Exp(-xsq) * (xnum + C(8)) / (xden + d(8))
        Else

            '  evaluate  erfc  for |x| > 4.0
            result = XNEG
            ' From |x| = 9.269 upward erfc underflows, so result keeps XNEG, which is 0.
            If (y < XBIG) Then
                xsq = one / (y * y)
                xnum = P(6) * xsq
                xden = xsq
                i = 1
                Do While (i <= 4)
                    xnum = (xnum + P(i)) * xsq
                    xden = (xden + Q(i)) * xsq
                    i += 1
                Loop
                result = xsq * (xnum + P(5)) / (xden + Q(5))
                result = Math.Exp(-y * y) / y * (sqrpi - result)
            End If
        End If

        '  fix up the result for sign
        If (JINT <> 0) Then
            ' erfc(-y) = 2 - erfc(y) for negative arguments.
            If (x < XNEG) Then
                result = two - result
            End If
            GoTo 800
        End If

        ' erf = 1 - erfc, split through half to limit cancellation, and then negated for x < 0
        ' since erf is odd.
        result = (half - result) + half
        If (x < XNEG) Then
            result = -result
        End If

800:    Return
    End Sub

    ''' <summary>
    ''' Error function erf(X) via CALERF in erf mode.
    ''' </summary>
    Public Function DERF(X As Double) As Double
        Dim Fe As Double
        CALERF(X, Fe, 0)
        DERF = Fe
    End Function

    ''' <summary>
    ''' Needs tsl &gt; sti so that da is positive. imax0 = 1/∫₀^sti FxxP2 with vartime = tsl, and
    ''' goal = p·imax0. A bisection on vartime in [sti, tsl] then finds t1 where 1/∫ equals goal.
    ''' The same integrals under lamda1 give imax1 and p2 = value at t1 / imax1.
    ''' </summary>
    Public Sub intgalt(sti As Double, tsl As Double, p As Double, lamda0 As Double, lamda1 As Double, ByRef t1 As Double, ByRef imax0 As Double, ByRef imax1 As Double, ByRef goal As Double, ByRef p2 As Double)
        Dim xll, xu, UNI, xx, eps, a, b As Double
        Dim relerr As Integer
        Dim I As Integer

        haz0 = lamda0
        haz1 = lamda1

        xll = 0.0#
        xu = sti


        vartime = tsl
        ' At vartime = tsl, (tsl - x)/da ≥ 1 for all x ≤ sti, so the integral is e^(haz·sti) - 1.
        ' For haz0 = 0.1 and sti = 10, imax0 = 1/1.718 ≈ 0.582.
        da = tsl - sti

        P2cm_indx = 0


        integrate(2, xll, xu, UNI, relerr)
        imax0 = 1.0# / UNI
        goal = imax0 * p
        'INTEGRATE 1/F(u)=(P given).  Solve for u= tc=t1 given P

        eps = 0.00000001
        ' Lowering vartime shrinks (vartime - x)/da, which enlarges the integrand and lowers
        ' 1/UNI. 1/UNI above goal therefore moves the upper end b down. The loop runs at most 80
        ' halvings or until within 1e-8.
        a = xu
        b = vartime
        For I = 1 To 80

            vartime = (a + b) / 2.0#
            P2cm_indx = 0
            integrate(2, xll, xu, UNI, relerr)

            If (Math.Abs(1.0# / UNI - goal) <= eps) Then
                GoTo 320
            End If

            If ((1.0# / UNI) > goal) Then
                b = vartime
            Else
                a = vartime
            End If

        Next I

320:    t1 = vartime
        ' vartime is reset to tsl for the lamda1 normalizer. P2cm_indx must be 1 before each
        ' integrate call so that FxxP2 uses haz1.
        vartime = tsl

        P2cm_indx = 1
        integrate(2, xll, xu, UNI, relerr)
        imax1 = 1.0# / UNI
        vartime = t1
        P2cm_indx = 1
        integrate(2, xll, xu, UNI, relerr)
        xx = 1.0# / UNI
        ' p2 is the lamda1 value at t1 over the lamda1 value at tsl, the same kind of ratio that p
        ' sets for lamda0.
        p2 = xx / imax1
        Exit Sub
    End Sub

    ''' <summary>
    ''' ∫ from a to b of the integrand fnIndex selects (2 = FxxP2, the only one) by globally adaptive
    ''' Gauss-Kronrod 7/15 (QUADPACK QAG, Piessens et al. 1983). relerr is a status: 0 accuracy
    ''' reached, 1 subdivision limit hit (result is the best estimate), 2 unknown fnIndex.
    ''' </summary>
    Private Sub integrate(fnIndex As Integer, a As Double, b As Double, ByRef result As Double, ByRef relerr As Integer)
        result = 0
        If fnIndex <> 2 Then
            relerr = 2
            Exit Sub
        End If
        ' Kronrod nodes from the end inwards; the odd ones (1, 3, 5) and the centre are the Gauss nodes.
        Dim xgk() As Double = {0.991455371120812639, 0.949107912342758525, 0.864864423359769073, 0.74153118559939444,
            0.586087235467691130, 0.405845151377397167, 0.207784955007898468, 0}
        Dim wgk() As Double = {0.022935322010529225, 0.063092092629978553, 0.104790010322250184, 0.140653259715525919,
            0.169004726639267903, 0.190350578064785410, 0.204432940075298892, 0.209482141084727828}
        Dim wg() As Double = {0.129484966168869693, 0.279705391489276668, 0.381830050505118945, 0.417959183673469388}
        Const limit As Integer = 2000
        ' Static keeps the work arrays between the many calls from intgalt's bisections.
        Static lo(limit - 1), hi(limit - 1), res(limit - 1), er(limit - 1) As Double
        Dim todo() As Integer = {0}
        Dim cnt As Integer = 1
        lo(0) = a
        hi(0) = b
        Do
            For Each i As Integer In todo
                ' Each listed piece gets a 15-point Kronrod sum rk and, from the same samples, a
                ' 7-point Gauss sum rg.
                Dim c As Double = (lo(i) + hi(i)) / 2, h As Double = (hi(i) - lo(i)) / 2
                Dim fc As Double = FxxP2(c)
                Dim rk As Double = wgk(7) * fc, rg As Double = wg(3) * fc
                For j As Integer = 0 To 6
                    Dim f2 As Double = FxxP2(c - h * xgk(j)) + FxxP2(c + h * xgk(j))
                    rk += wgk(j) * f2
                    ' Kronrod nodes 1, 3 and 5 are also Gauss nodes, so their pair sums feed
                    ' wg(0), wg(1) and wg(2) with no extra evaluations.
                    If j Mod 2 = 1 Then rg += wg(j \ 2) * f2
                Next
                res(i) = rk * h
                ' The piece's error estimate is |K15 - G7| times the half-width.
                er(i) = Math.Abs((rk - rg) * h)
            Next
            Dim errSum As Double = 0, worst As Integer = 0
            result = 0
            For i As Integer = 0 To cnt - 1
                result += res(i)
                errSum += er(i)
                If er(i) > er(worst) Then worst = i
            Next
            ' Converges when the summed error is within 1e-10 relative to the total, with an
            ' absolute floor of 1e-13.
            If errSum <= Math.Max(0.0000000000001, 0.0000000001 * Math.Abs(result)) Then
                relerr = 0
                Exit Sub
            End If
            If cnt = limit Then
                relerr = 1
                Exit Sub
            End If
            ' Bisect the piece with the largest error; both halves are integrated on the next pass.
            lo(cnt) = (lo(worst) + hi(worst)) / 2
            hi(cnt) = hi(worst)
            hi(worst) = lo(cnt)
            ' Only the two new halves are re-evaluated on the next pass. The first split of [0,
            ' sti] yields slot 0 for [0, sti/2] and slot 1 for [sti/2, sti].
            todo = {worst, cnt}
            cnt += 1
        Loop
    End Sub

    ''' <summary>
    ''' Integrand for intgalt: haz·e^(haz·X) / min((vartime - X)/da, 1). It reads the module fields
    ''' and so depends on their current values.
    ''' </summary>
    Public Function FxxP2(X As Double) As Double

        Select Case P2cm_indx
            Case 0
                ' Where vartime - X is below da, the divisor drops under 1 and inflates the
                ' integrand; elsewhere it is just haz·e^(haz·X).
                FxxP2 = haz0 / (Math.Exp(-1.0# * haz0 * X) * Math.Min((vartime - X) / da, 1.0#))
            Case 1
                FxxP2 = haz1 / (Math.Exp(-1.0# * haz1 * X) * Math.Min((vartime - X) / da, 1.0#))
        End Select

    End Function


End Module
