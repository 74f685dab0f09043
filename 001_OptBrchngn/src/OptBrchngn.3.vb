' Prices options and their sensitivities with three models: a binomial tree with proportional
' discrete dividends, a closed-form early-exercise approximation for American options, and the
' generalized Black–Scholes formula with carry rate b. Each model has an outer function and a base
' pricer. The outer function calls the base pricer once and, when Gr is "d" or "a", calls it again
' with bumped spot, maturity, volatility or rate to get finite-difference sensitivities. Every
' pricer returns an 11-element Single array; OPrsnbrchn reads index 0 as the price and indices 1
' to 5 as delta, gamma, theta, vega and rho. The calendar functions convert dates stored as
' hex-coded digits to day counts and back, either through Julian day numbers or through the .NET
' Date type.
Imports System.Math

Partial Public Class OptBrchngn
#Region " Leisen , Reimer und Binomialbaum programme   (ausweitung auf E und A stllg modelle) "
    ' =========================================================================================================================================================================
    ' NAME:       LeisenReimerCall                                                       'TAMERICAN.BAS  03
    ' =========================================================================================================================================================================
    Public Function LeisenReimerBinomial(ByVal Gr As Char, ByVal EAOr As Char, ByVal PC As Char, ByVal S As Single, ByVal X As Single, ByVal T As Single, ByVal r As Single, ByVal b As Single, ByVal v As Single, ByVal AzDiv As Integer, ByRef TDDiv As Single(), ByRef TBDiv As Single(), ByVal n As Integer) As Single()
        Dim OPc(10) As Single, dOPc(10) As Single
        Dim estock As Single, f, f_h, f_h_STframed As Single
        ' The tree pricer is called first, and a negative price is handed straight back;
        ' OPrsnbrchn treats a negative price as an error.
        OPc = LeisenReimerBinomialB(Gr, EAOr, PC, S, X, T, r, b, v, AzDiv, TDDiv, TBDiv, n)
        If OPc(0) < 0 Then Return OPc
        If Gr = "d"c Or Gr = "a"c Then
            ' The spot bump is 0.5 % of S, with a floor of 0.0005 so that a tiny spot still gives
            ' a nonzero step. For example, S = 139.11 gives a bump of about 0.6956.
            f = OPc(0) : estock = S * 1.005! - S : If estock < 0.0005 Then estock = 0.0005!
            dOPc = LeisenReimerBinomialB(Gr, EAOr, PC, S + estock, X, T, r, b, v, AzDiv, TDDiv, TBDiv, n) : f_h = dOPc(0)
            dOPc = LeisenReimerBinomialB(Gr, EAOr, PC, S - estock, X, T, r, b, v, AzDiv, TDDiv, TBDiv, n) : f_h_STframed = dOPc(0)
            Dim zy1 As Single = (f_h - f_h_STframed) / (estock + estock)
        End If
        If Gr = "a"c Then
            Dim zxy As Single = (f_h - (f + f) + f_h_STframed) / CSng(estock ^ 2)
            ' dOPc(0) is preset to the base price so that theta comes out as zero when T is 0.002
            ' years or less and the one-day repricing is skipped.
            dOPc(0) = OPc(0)
            Dim ScT As Single
            ' Theta is the price change over one calendar day (1/365 year), and the shortened
            ' maturity is clamped so it never goes below zero.
            If T > 0.002! Then ScT = T - (1.0! / 365.0!) : If ScT < 0.0! Then ScT = 0.0
            If T > 0.002! Then dOPc = LeisenReimerBinomialB(Gr, EAOr, PC, S, X, ScT, r, b, v, AzDiv, TDDiv, TBDiv, n)
            Dim zy2 As Single = dOPc(0) - OPc(0) : OPc(3) = zy2
            ' Vega is the price change for an absolute rise of 0.01 in v, which is one volatility
            ' point when v is a fraction.
            dOPc = LeisenReimerBinomialB(Gr, EAOr, PC, S, X, T, r, b, v + 0.01!, AzDiv, TDDiv, TBDiv, n)
            Dim zy3 As Single = dOPc(0) - OPc(0) : OPc(4) = zy3
            ' Rho moves the rate and the carry together by 0.01, so a carry equal to the rate
            ' stays equal to it.
            dOPc = LeisenReimerBinomialB(Gr, EAOr, PC, S, X, T, r + 0.01!, b + 0.01!, v, AzDiv, TDDiv, TBDiv, n)
            Dim zy5 As Single = dOPc(0) - OPc(0) : OPc(5) = zy5
        End If
        Return OPc
    End Function

    ' =========================================================================================================================================================================
    ' NAME:       LeisenReimerCall
    ' Der Parameter n muss ungerade sein
    ' =========================================================================================================================================================================
    Public Function LeisenReimerBinomialB(ByVal Gr As Char, ByVal EAOr As Char, ByVal PC As Char, ByVal Sz As Single, ByVal Xz As Single, ByVal Tz As Single, ByVal rz As Single, ByVal bz As Single, ByVal vz As Single, ByVal AzDiv As Integer, ByRef TDDiv As Single(), ByRef TBDiv As Single(), ByVal n As Integer) As Single()

        ' Inputs are widened to Double so the tree arithmetic runs in double precision; only the
        ' returned array is Single.
        Dim S As Double = Sz, X As Double = Xz, T As Double = Tz, r As Double = rz, b As Double = bz, v As Double = vz
        ' Leaves use indices 0 to n, so the n passed in may be at most 219; larger values make n
        ' Or 1 exceed the 220 upper bound.
        Dim f(220), opv(220) As Double : Dim OPc(10) As Single
        Dim z1, z2, z3, z4, p, q, a, b1, b2, dt, EME, z1s As Double, SMF As Double = 1.0!, z0, z1n, mu As Integer
        Dim i1, i2, i3 As Integer
        Dim TDiv(130) As Double

        For z1n = 0 To 6 : OPc(z1n) = 0.0! : Next z1n
        ' Calculationan dividende bonus/abzug
        If AzDiv > 0 Then
            ' Each dividend time in years is turned into a step index by truncating TDDiv/T·n,
            ' using n before it is made odd. For example, T = 1, n = 51 and a dividend at 0.3
            ' years give step 15. SMF multiplies (1 − yield) over all dividends.
            For z0 = 0 To AzDiv - 1
                TDiv(z0) = Int(TDDiv(z0) / T * n)
                SMF = SMF * (1.0! - TBDiv(z0))
            Next z0
        End If
        ' Binomialbaum anzahl abschnitte immer ungerade
        n = n Or 1
        If PC = "C" Then mu = 1 Else mu = -1
        ' z1 and z2 are d1 and d2 of the generalized Black–Scholes formula with carry b.
        z1 = (Log(S / X) + ((b + ((v ^ 2) / 2)) * T)) / (v * Sqrt(T))
        ' EME first holds the sign of z1; further down it is reused as the up-move factor.
        If z1 >= 0 Then EME = 1 Else EME = -1
        z2 = z1 - (v * Sqrt(T))
        If z2 >= 0 Then z3 = 1 Else z3 = -1
        ' p and q approximate the normal probabilities of z1 and z2 by a closed-form inversion
        ' that depends on n. The sign factors pick the side of 0.5 on which each result lies.
        z4 = (n + (1 / 3)) + (0.1 / (n + 1))
        q = (n + (1 / 6))
        p = 0.5! + (EME * (0.25! - (0.25! * Exp(-((z1 / z4) ^ 2) * q))) ^ 0.5!)
        q = 0.5! + (z3 * (0.25! - (0.25! * Exp(-((z2 / z4) ^ 2) * q))) ^ 0.5!)
        ' An extreme z1 or z2 can drive a probability to exactly zero, and q is a divisor below.
        ' In that case the option is valued at its intrinsic value.
        If p = 0.0 Or q = 0.0 Then
            If PC = "C"c Then
                z1s = S - X : If z1s < 0.0 Then z1s = 0.0
            Else
                z1s = X - S : If z1s < 0.0 Then z1s = 0.0
            End If
            OPc(0) = z1s : Return OPc
        End If
        dt = T / n
        b1 = q : b2 = 1.0 - b1
        ' When q is 1, b2 is zero and the down factor would divide by zero, so the function
        ' returns a price of 0.
        If b2 = 0.0 Then OPc(0) = 0.0! : Return OPc
        ' The up factor u = e^(b·dt)·p/q and the down factor d = (e^(b·dt) − q·u)/(1 − q) make the
        ' one-step expectation q·u + (1 − q)·d equal the carry growth e^(b·dt).
        EME = (Exp(b * dt) * p) / q
        a = (Exp(b * dt) - (b1 * EME)) / b2
        ' z4 is reused here as the one-step discount factor.
        z4 = Exp(-r * dt)
        ' Leaf j has j up moves and n − j down moves, and is scaled by SMF so every dividend is
        ' already taken out. For n = 3 the leaves are S·d³, S·u·d², S·u²·d and S·u³, each times
        ' SMF.
        For z0 = 0 To n
            opv(z0) = (S * (EME ^ z0)) * (a ^ (n - z0)) * SMF
            f(z0) = Max(0.0, (mu * (opv(z0) - X)))
        Next z0
        For i1 = n - 1 To 0 Step -1
            ' Meglchkeit amerk. Dividende
            If AzDiv > 0 Then
                For i2 = 0 To AzDiv - 1
                    If i1 = TDiv(i2) Then
                        For i3 = 0 To i1 + 1 : opv(i3) = opv(i3) / (1.0! - TBDiv(i2)) : Next i3
                    End If
                Next i2
            End If
            For i3 = 0 To i1
                ' The stock price one step earlier is the upper child divided by u, which avoids
                ' recomputing powers.
                opv(i3) = opv(i3 + 1) / EME
                ' The continuation value is the discounted mix of the two children, with weight q
                ' on the up child.
                z1s = ((b1 * f(i3 + 1)) + (b2 * f(i3))) * z4
                If EAOr = "E" Then
                    f(i3) = z1s
                Else
                    ' For American style the node keeps the larger of the continuation value and
                    ' immediate exercise; z2 is negated for puts so it holds X − S.
                    z2 = opv(i3) - X : If mu < 0 Then z2 = -z2
                    If z2 > z1s Then f(i3) = z2 Else f(i3) = z1s
                End If
            Next i3
            ' Calc Partablar derivative
            If Gr <> "k"c Then
                ' Delta and gamma are read off the tree itself. Layer 1 holds the nodes S·u and
                ' S·d, and layer 2 holds S·u², S·u·d and S·d², so differences of option values
                ' over these spacings give the slope and its change without extra pricing runs.
                If i1 = 2 And Gr = "a"c Then OPc(2) = ((((f(2) - f(1)) / ((S * (EME ^ 2)) - (S * EME * a))) - ((f(1) - f(0)) / ((S * EME * a) - (S * (a ^ 2))))) / (0.5 * ((S * (EME ^ 2)) - (S * (a ^ 2)))))
                If i1 = 1 And (Gr = "a"c Or Gr = "d"c) Then OPc(1) = (f(1) - f(0)) / ((S * EME) - (S * a))
            End If
        Next i1
        OPc(0) = f(0) : Return OPc

    End Function

    ' =========================================================================================================================================================================
    ' NAME:       BSAmericanApprox           'TAMERICAN.BAS  03
    ' =========================================================================================================================================================================
    Public Function BSAmericanApprox(ByVal Gr As Char, ByVal EAOr As Char, ByVal PC As Char, ByVal S As Double, ByVal X As Double, ByVal T As Double, ByVal r As Double, ByVal b As Double, ByVal v As Double) As Single()
        Dim OPc(10) As Single
        Dim dOPc(10) As Single : Dim estock, f, f_h, f_h_STframed, f_S, f_SS, f_T, f_v, f_r_b As Single
        ' The approximation wrapper uses the same bump sizes as the tree wrapper, but here delta
        ' is the central difference (f(S+h) − f(S−h))/2h.
        OPc = BSAmericanApproxB(Gr, EAOr, PC, S, X, T, r, b, v)
        If Gr = "d"c Or Gr = "a"c Then
            f = OPc(0) : estock = S * 1.005 - S : If estock < 0.0005 Then estock = 0.0005!
            dOPc = BSAmericanApproxB(Gr, EAOr, PC, S + estock, X, T, r, b, v) : f_h = dOPc(0)
            dOPc = BSAmericanApproxB(Gr, EAOr, PC, S - estock, X, T, r, b, v) : f_h_STframed = dOPc(0)
            f_S = (f_h - f_h_STframed) / (estock + estock) : OPc(1) = f_S
        End If
        If Gr = "a"c Then
            ' Gamma is the second difference (f(S+h) − 2f + f(S−h))/h².
            f_SS = (f_h - (f + f) + f_h_STframed) / (estock ^ 2) : OPc(2) = f_SS
            dOPc(0) = OPc(0)
            Dim ScT As Single
            If T > 0.002! Then ScT = CSng(T) - (1.0! / 365.0!) : If ScT < 0.0! Then ScT = 0.0
            If T > 0.002! Then dOPc = BSAmericanApproxB(Gr, EAOr, PC, S, X, ScT, r, b, v)
            f_T = dOPc(0) - OPc(0) : OPc(3) = f_T
            dOPc = BSAmericanApproxB(Gr, EAOr, PC, S, X, T, r, b, v + 0.01) : f_v = dOPc(0) - OPc(0) : OPc(4) = f_v
            dOPc = BSAmericanApproxB(Gr, EAOr, PC, S, X, T, r + 0.01, b + 0.01, v) : f_r_b = dOPc(0) - OPc(0)
            OPc(5) = f_r_b
        End If
        Return OPc
    End Function

    ''' <summary>
    ''' A put is priced through the call formula with spot and strike swapped, rate r − b and carry
    ''' −b. For example, a put with S = 139.11, X = 140 and r = b = 0.051 becomes a call with spot
    ''' 140, strike 139.11, r = 0 and b = −0.051.
    ''' </summary>
    Public Function BSAmericanApproxB(ByVal Gr As Char, ByVal EAOr As Char, ByVal PC As Char, ByVal S As Double, ByVal X As Double, ByVal T As Double, ByVal r As Double, ByVal b As Double, ByVal v As Double) As Single()
        Dim OPc(10) As Single
        If PC = "C"c Then
            OPc = BSAmericanCallApprox(S, X, T, r, b, v)
        Else
            OPc = BSAmericanCallApprox(X, S, T, r - b, -b, v)
        End If
        Return OPc
    End Function

    ' =========================================================================================================================================================================
    '  NAME: BSAmericanCallApprox
    '=========================================================================================================================================================================
    Public Function BSAmericanCallApprox(ByVal S As Double, ByVal X As Double, ByVal T As Double, ByVal r As Double, ByVal b As Double, ByVal v As Double) As Single()

        ' Beim Put werden S und X vertauscht (siehe BSAmericanApproxB)
        Dim OPc(10) As Single
        Dim h1, Q1, a1, a2, Sstern, St As Double
        Dim nGs As Integer
        For Sstern = 0 To 6 : OPc(nGs) = 0 : Next Sstern
        ' When the carry is at least the rate, early exercise of a call never pays, so the
        ' European generalized Black–Scholes value is returned.
        If (b >= r) Then OPc = GBlackScholes("C"c, S, X, T, r, b, v) : Return OPc

        ' Q1 is the positive root of (v²/2)·β² + (b − v²/2)·β − r = 0, which exceeds 1 whenever b
        ' < r.
        Q1 = (0.5 - b / (v ^ 2)) + Sqrt(((b / (v ^ 2) - 0.5) ^ 2) + (2 * r / (v ^ 2)))
        ' a1 is the exercise boundary for unlimited maturity and a2 the boundary at expiry. h1
        ' mixes them according to the remaining time.
        a1 = Q1 / (Q1 - 1) * X
        a2 = Max(X, r / (r - b) * X)
        h1 = -((b * T) + (2 * v * Sqrt(T))) * a2 / (a1 - a2)

        ' Ausuebungsgrenze
        Sstern = a2 + (a1 - a2) * (1 - Exp(h1))
        ' St scales the power term so that the value S^Q1·St equals Sstern − X at the boundary.
        St = (Sstern - X) * (Sstern ^ -Q1)

        ' At or above the boundary the call is exercised at once and is worth S − X.
        If S >= Sstern Then  ' Grenzbedingung
            OPc(0) = S - X : Return OPc
        End If

        ' The value below the boundary is the power term minus its knocked-out part, plus phi
        ' terms that add the payoffs S and −X on paths ending between the strike and the boundary
        ' without reaching the boundary first.
        OPc(0) = (St * (S ^ Q1)) - (St * phi(S, T, Q1, Sstern, Sstern, r, b, v)) _
            + (phi(S, T, 1, Sstern, Sstern, r, b, v)) - (phi(S, T, 1, X, Sstern, r, b, v)) - (X * (phi(S, T, 0, Sstern, Sstern, r, b, v))) _
            + (X * phi(S, T, 0, X, Sstern, r, b, v))

        Return OPc

    End Function


    ' =========================================================================================================================================================================
    ' NAME: phi
    '=========================================================================================================================================================================
    Private Function phi(ByVal S As Double, ByVal T As Double, ByVal gamma As Double, ByVal h As Double, ByVal i As Double, ByVal r As Double, ByVal b As Double, ByVal v As Double) As Double

        Dim kappa, Z5, d1 As Double
        ' phi is the discounted expectation of S^gamma at expiry, taken only over paths that end
        ' below h and never reach i before expiry. The kappa term removes the paths that touch i.
        Z5 = (-r + (gamma * b) + (0.5 * gamma * (gamma - 1) * (v ^ 2))) * T
        d1 = -(Log(S / h) + ((b + ((gamma - 0.5) * (v ^ 2))) * T)) / (v * Sqrt(T))
        kappa = ((2 * b) / (v ^ 2)) + (2 * gamma) - 1
        phi = Exp(Z5) * (S ^ gamma) * (CND(d1) - ((i / S) ^ kappa) * CND(d1 - ((2 * Log(i / S)) / (v * Sqrt(T)))))
        Return phi

    End Function

    ' =========================================================================================================================================================================
    ' Name: CND    Kumulative Normalverteilung
    ' =========================================================================================================================================================================
    Public Function CND(ByVal Y As Double) As Double

        ' The work is done in Single, so results carry about seven significant digits even though
        ' the signature uses Double.
        Dim X, XS, VRK As Single
        Const A1 As Double = 0.31938153, A2 As Double = -0.356563782, A3 As Double = 1.781477937
        Const A4 As Double = -1.821255978, A5 As Double = 1.330274429, Rsqrt2Pi As Double = 0.3989422803586201

        X = Y
        If X < 0 Then XS = -X Else XS = X
        ' Beyond |Y| = 37 the tail term underflows, so 0 or 1 is returned directly.
        If XS > 37 Then
            VRK = 0.0 : If X >= 0.0 Then VRK = 1.0 - VRK
            Return VRK
        End If
        ' This is a five-term polynomial in k = 1/(1 + 0.2316419·|x|). At x = 0, k = 1 and the
        ' coefficients sum to about 1.2533, so the result is 1 − 0.39894 × 1.2533 ≈ 0.5.
        Dim K As Single = 1.0! / CSng(1.0# + (0.2316419 * XS))
        Dim KK As Single = (K * K)
        Dim KKK As Single = (KK * K)
        Dim KKKK As Single = (KKK * K)
        Dim KKKKK As Single = (KKKK * K)
        VRK = (1.0# - ((Rsqrt2Pi * Exp(((-XS) * XS) * 0.5)) * ((A1 * K) + (A2 * KK) + (A3 * KKK) + (A4 * KKKK) + (A5 * KKKKK))))
        ' Negative arguments use the symmetry N(−x) = 1 − N(x).
        If X < 0.0 Then VRK = (1.0 - VRK)
        Return VRK

    End Function

    ' =========================================================================================================================================================================
    ' NAME:GBlackScholes
    ' =========================================================================================================================================================================
    Public Function GBlackScholes(ByVal CallPutFlag As Char, ByVal S As Double, ByVal X As Double, ByVal T As Double, ByVal r As Double, ByVal b As Double, ByVal v As Double) As Single()

        Dim d1, d2, z0, z1, z2, z3, Z4, Z5 As Double
        Dim OPc(10) As Single
        Dim zy1 As Double
        Dim aa As Integer = 0
        For aa = 0 To 6
            OPc(aa) = 0.0
        Next aa
        ' T and v must be positive because z0 is the divisor of d1.
        z0 = v * Sqrt(T) : d1 = (Log(S / X) + ((b + ((v ^ 2) / 2)) * T)) / z0 : d2 = d1 - z0
        ' z1 = e^((b−r)·T) discounts the spot for carry; b = r gives a plain stock and b = 0 a
        ' futures contract.
        z1 = Exp((b - r) * T) : z2 = Exp(-r * T) : z3 = CND(d1) : Z4 = CND(d2)
        If CallPutFlag = "C" Then
            Z5 = (S * z1 * z3) - (X * z2 * Z4) : zy1 = z1 * z3
        Else
            ' For a put, 1 − N(d) equals N(−d), and its delta is −e^((b−r)·T)·N(−d1).
            Z5 = (X * z2 * (1.0 - Z4)) - (S * z1 * (1.0 - z3)) : zy1 = -z1 * (1.0 - z3)
        End If
        OPc(0) = Z5 : OPc(1) = zy1
        Return OPc

    End Function

    ' =========================================================================================================================================================================
    ' NAME:BSModell  Auf die ursprungsfunktion bewerten
    '=========================================================================================================================================================================
    Public Function BSModell(ByVal Gr As Char, ByVal EAOr As Char, ByVal PC As Char, ByVal S As Double, ByVal X As Double, ByVal T As Double, ByVal r As Double, ByVal b As Double, ByVal v As Double) As Single()

        Dim f, f_h, f_h_STframed, f_S, f_SS, f_T, f_v, f_r_b As Single
        Dim OPc(10), dOPc(10) As Single
        Dim estock As Single

        ' The analytic price and delta from GBlackScholes are kept; the finite differences below
        ' add gamma, theta, vega and rho when Gr is "a".
        OPc = GBlackScholes(PC, S, X, T, r, b, v)
        If Gr = "k"c Then Return OPc
        If Gr = "d"c Or Gr = "a"c Then

            f = OPc(0) : estock = S * 1.005 - S : If estock < 0.0005 Then estock = 0.0005
            dOPc = GBlackScholes(PC, S + estock, X, T, r, b, v) : f_h = dOPc(0)
            dOPc = GBlackScholes(PC, S - estock, X, T, r, b, v) : f_h_STframed = dOPc(0)
            f_S = (f_h - f_h_STframed) / (estock + estock)
        End If

        If Gr = "a"c Then
            f_SS = (f_h - (f + f) + f_h_STframed) / CSng(estock ^ 2) : OPc(2) = f_SS
            dOPc(0) = OPc(0)
            Dim ScT As Single
            If T > 0.002! Then ScT = CSng(T) - (1.0! / 365.0!) : If ScT < 0.0! Then ScT = 0.0
            If T > 0.002! Then dOPc = GBlackScholes(PC, S, X, ScT, r, b, v)
            f_T = dOPc(0) - OPc(0) : OPc(3) = f_T
            dOPc = GBlackScholes(PC, S, X, T, r, b, v + 0.01) : f_v = dOPc(0) - OPc(0) : OPc(4) = f_v
            dOPc = GBlackScholes(PC, S, X, T, r + 0.01, b + 0.01, v) : f_r_b = dOPc(0) - OPc(0)
            OPc(5) = f_r_b
        End If
        Return OPc

    End Function
#End Region
#Region "Dtdf/DtneE/JD/GC  Kalender Funktionen"
    ' =========================================================================================================================================================================
    ' Julian day functions
    ' Datumswerte sind hexadezimal als JJJJMMTT kodiert (z.B. &H20230914),
    ' gueltig von &H19800101 (427819265) bis &H20501231 (542118449).
    ' =========================================================================================================================================================================
#Region "Date DPE  GC   Kalender Funktions"
    ' Tagesdifferenz Nd - St
    Public Function Dtdf(ByVal St As Integer, ByVal Nd As Integer) As Integer
        ' An out-of-range date gives 0, so a zero day count can also mean invalid input.
        If (St > 542118449) Or (St < 427819265) Or (Nd > 542118449) Or (Nd < 427819265) Then
            Return 0
        Else
            Dim IVMS As Double
            IVMS = JD(St) : Dtdf = JD(Nd) - IVMS
        End If
    End Function
    Public Function DtneE(ByVal St As Integer, ByVal Nt As Integer) As Integer
        If (St > 542118449) Or (St < 427819265) Then
            Return 0
        Else
            ' Offsets larger than 10000 days in either direction return the start date unchanged.
            If Math.Abs(Nt) > 10000 Then
                Return St
            Else
                Dim IVMS As Double = Nt : Dim ixc As Double = JD(St)
                ' Adds Nt days to the start date's Julian day and converts the result back to the
                ' hex-coded form.
                Return GC(ixc + IVMS)
            End If
        End If
    End Function

    ' =========================================================================================================================================================================
    ' Independent Julian day calculation
    ' =========================================================================================================================================================================
    Private Function JD(ByVal St As Integer) As Double

        ' Each byte holds two decimal digits as hex nibbles. The day byte 0x14 reads as 20, and
        ' subtracting 6 per tens digit gives 14.
        Dim dasut As Integer = ((St And 255)) - ((St >> 4 And 15) * 6)               ' Tag
        ' Month bytes 0x10 to 0x12 read as 16 to 18 and become 10 to 12; months below 10 already
        ' equal their byte.
        Dim Dasmo As Integer = (St >> 8 And 255) : If Dasmo >= 10 Then Dasmo = (Dasmo - 6) ' Monat
        Dim iv, zh, S1, zh1 As Integer
        zh = (St >> 16)                           ' Jahr
        S1 = 1
        iv = 0
        ' The four year nibbles are read as decimal digits, so 0x1999 gives 9 + 90 + 900 + 1000 =
        ' 1999.
        For zh1 = 0 To 3
            iv = iv + ((zh And 15) * S1)         ' Zahlenwert 1x 10x 100x 1000x
            S1 = S1 * 10
            zh = (zh >> 4)
        Next
        Dim N1 As Double = iv, N2 As Double = Dasmo, N3 As Double = dasut
        Dim N4 As Double, N5 As Double
        ' For every date in the accepted range N4 is positive, so the sign term and the following
        ' + 0.5 cancel.
        N4 = (100.0! * N1) + N2 - 190002.5
        ' The result is the Julian day at midnight plus 0.25; for example, 1 January 2000 gives
        ' 2451544.75. GC's rounding of JG + 1524 then lands on the same whole day as the usual
        ' int(JD + 0.5).
        N5 = (367.0! * N1) - Math.Floor(7.0! * (N1 + Math.Floor((N2 + 9.0!) / 12.0!)) / 4.0!) + Math.Floor((275.0! * N2) / 9.0!) _
          + N3 + 1721013.5 - ((0.5 * N4) / Math.Abs(N4)) + 0.5 + 0.25
        Return N5
    End Function
    ' =========================================================================================================================================================================
    ' Independent date calculation
    ' =========================================================================================================================================================================
    Private Function GC(ByVal rjd As Double) As Integer

        Dim xA, xB, xC, xD, xE, ja, jm, zh2 As Integer
        Dim JG As Double = rjd
        ' The Gregorian calendar correction applies from Julian day 2299161 on.
        If rjd >= 2299161 Then
            xA = Math.Floor((rjd - 1867216.25) / 36524.25)
            JG = rjd + 1 + xA - Math.Floor(xA / 4)
        End If
        xB = Math.Round(JG + 1524)
        xC = Math.Floor((xB - 122.1) / 365.25)
        xD = Math.Floor(365.25 * xC)
        xE = Math.Floor((xB - xD) / 30.6001)
        Dim IVa As Integer
        IVa = xB - xD - Math.Floor(30.6001 * xE) ' tag
        Dim Mtat As Integer, iroder As Integer
        ' xE values of 14 and 15 become months 1 and 2; smaller values give months 3 to 12.
        iroder = xE - 13 : If xE < 14 Then iroder = xE - 1
        ' January and February fall one year later in this count, so for months above 2 the offset
        ' is 4716 instead of 4715.
        ja = xC - 4715 : If iroder > 2 Then ja = xC - 4716
        Mtat = ja
        Dim i1, i2 As Integer : GC = 0
        ' The year is written back as four decimal digits in hex nibbles, so 1999 becomes 0x1999.
        For zh2 = 0 To 3
            i1 = Mtat : Mtat = Mtat \ 10
            i2 = (i1 - ((Mtat * 10))) << (zh2 * 4)
            GC = GC Or i2
        Next
        jm = iroder ' Monatszahl
        ' The month and day are turned back into two-digit bytes: 12 becomes 18 (0x12) and day 14
        ' becomes 14 + 6 = 20 (0x14).
        If jm >= 10 Then jm = jm + 6
        Dim ID As Integer = IVa + ((IVa \ 10) * 6)
        GC = (GC << 16) Or (jm << 8) Or ID
    End Function
#End Region
#Region "Alternative Date DPE  GC   Kalender Funktions"
    Public Function yyyDtdf(ByVal St As Integer, ByVal Nd As Integer) As Integer
        ' Berechnet den tag unterschied von Nd - St
        ' 
        Dim Jz As Integer, st1 As Integer, Tg As Integer, Jznd As Integer, Mond As Integer, Tgnd As Integer, tmp01, tmp02 As String
        ' Hex turns the coded date into its digit string, so positions 1–4, 5–6 and 7–8 hold year,
        ' month and day.
        tmp01 = Trim$(Str(Hex(St))) : tmp02 = Trim$(Str(Hex(Nd)))
        ' A zero date returns 1000000 as a marker instead of a day count.
        If St = 0 Or Nd = 0 Then yyyDtdf = 1000000 : Exit Function
        Jz = Val(Mid(tmp01, 1, 4)) : st1 = Val(Mid(tmp01, 5, 2)) : Tg = Val(Mid(tmp01, 7, 2))
        Jznd = Val(Mid(tmp02, 1, 4)) : Mond = Val(Mid(tmp02, 5, 2)) : Tgnd = Val(Mid(tmp02, 7, 2))
        Dim UnivDt, UnivDtNd As Date
        UnivDt = New Date(Jz, st1, Tg, 0, 0, 0)
        UnivDtNd = New Date(Jznd, Mond, Tgnd, 0, 0, 0)
        yyyDtdf = DateDiff(DateInterval.Day, UnivDt.Date, UnivDtNd.Date).ToString
    End Function
    Public Function yyyDtneE(ByVal St As Integer, ByVal nT As Integer) As Integer
        Dim batz As String = Str(Hex(St))
        ' Values below &H10000000, meaning fewer than eight hex digits, return the marker 1000000.
        If St < 268435456 Then yyyDtneE = 1000000 : Exit Function

        ' Str puts a leading space before a non-negative number; dropping it makes the year start
        ' at position 1.
        If Mid$(batz, 1, 1) = " " Then batz = Mid$(batz, 2, 8)
        Dim jhr4, mnd2, tgD2 As Integer
        jhr4 = Val(Mid(batz, 1, 4))
        mnd2 = Val(Mid(batz, 5, 2)) : tgD2 = Val(Mid(batz, 7, 2))
        Dim UnivDt As Date
        UnivDt = New Date(jhr4, mnd2, tgD2, 0, 0, 0)
        Dim neulst As String
        ' The Date becomes a string in the format dd.MM.yyyy; the Mid positions below
        ' expect the day first, then the month, then a four-digit year.
        neulst = DateAdd("d", nT, UnivDt).ToString("dd.MM.yyyy", System.Globalization.CultureInfo.InvariantCulture)
        ' The shifted date is rebuilt as year, month and day digits, then read as hex to get back
        ' the coded form.
        batz = Mid(neulst, 7, 4) & Mid(neulst, 4, 2) & Mid(neulst, 1, 2)
        yyyDtneE = Val("&H" & batz)

    End Function
#End Region
#End Region
End Class
