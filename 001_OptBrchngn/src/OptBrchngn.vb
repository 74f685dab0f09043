' Drives the pricing models of the class from one ODaten record and solves for implied inputs.
' OPrsnbrchn reads dates, time to expiry, rate, volatility and dividends from the record, picks a
' model from characters 3 and 7 of ODtlbl, and writes price, sensitivities, position value and
' moneyness back. IVbrchn searches for the volatility that reproduces the record's price by
' calling OPrsnbrchn repeatedly. ImplZinsbrchn and ImplizDividende in turn call IVbrchn on a call
' and a put record until their implied volatilities agree. All results pass through record fields,
' with Erg set to "o" or "e" as the success flag.
Imports System.Math
Partial Public Class OptBrchngn
#Region " OPberechn,IVberechn,ImplZinsberechnung,ImplizDividendenberechnung "
    ' =========================================================================================================================================================================
    ' Option preisberechnungen     Sub OPrsnbrchn (ByRef zo as ODaten) OPb_common.vb     
    ' =========================================================================================================================================================================
    Public Sub OPrsnbrchn(ByRef zo As ODaten)
        Dim Anzfh As Integer
        Dim hdtadtmx As Integer = 542118449, hdtBhtndx As Integer = 427819265
        Dim dTau As Single
        Dim it, jt, kt As Integer
        ' The dividend date arrays hold at most seven entries, so DDiv may list at most seven
        ' dates before its first zero.
        Dim tDivDt(6) As Integer, tivgdjrgl(6) As Single
        Dim idtjt(130) As Integer, tjgzDbhfspt(130) As Single, Dvfkt(130) As Single
        Dim DivAzSum, hDvDvA, EP As Single, fDivCps As Integer
        Dim nGr As Integer = zo.DDiv.Length - 1
        Dim dmy As Integer, dmyB As Integer, DivAzB As Integer
        Dim OPc(10) As Single
        Dim Tau_As_Anfang As Single = 1.0, Zins_As_Anfang As Single = 0.0
        ' Erg starts as "o", and only the err path sets it to "e".
        zo.Erg = "o"


        ' hdt and Prjd stand in for each other when one is outside the valid date range. Prjd may
        ' not lie before hdt and is capped at the expiry Vrf.
        If zo.hdt < hdtBhtndx Or zo.hdt > hdtadtmx Then zo.hdt = zo.Prjd
        If zo.Prjd < hdtBhtndx Or zo.Prjd > hdtadtmx Then zo.Prjd = zo.hdt
        If zo.Prjd < hdtBhtndx Or zo.Prjd > hdtadtmx Then GoTo err
        If zo.Prjd < zo.hdt Then GoTo err
        If zo.Prjd > zo.Vrf Then zo.Prjd = zo.Vrf
        If zo.KUl < 0.1 Then GoTo err

        ' Anzfh counts days from Prjd to expiry, and fDivCps counts days from hdt to expiry; the
        ' "C" branch uses their ratio to prorate the dividend.
        Anzfh = Dtdf(zo.Prjd, zo.Vrf)
        fDivCps = Dtdf(zo.hdt, zo.Vrf)
        If zo.VrfM > 0 Then
            dmy = zo.VrfM
            ' VrfM is read as minutes to expiry over a 525600-minute year, so VrfM = 1440 gives
            ' 1/365.
            dTau = dmy / 525600.0!
        Else
            dTau = 0.0
            If zo.VrfU > 0 And zo.VrfU < 30000 Then
                Dim zscr1 As Integer, zscr2 As Integer, zscr3 As Integer, iTau As Integer
                ' VrfU is an hhmm expiry time. For Anzfh = 10 and VrfU = 1359 the count is 9·1440
                ' + 420 + 13·60 + 59 = 14219 minutes, so Tau ≈ 0.02705.
                zscr1 = Anzfh * 1440 - 1440 + 420
                zscr2 = zo.VrfU \ 100
                zscr3 = zo.VrfU - zscr2 * 100
                iTau = zscr1 + zscr2 * 60 + zscr3
                If iTau > 0 Then
                    Tau_As_Anfang = iTau / 525600.0!
                    GoTo TauKorrDon
                End If
                GoTo TauAnzfh
            End If
            ' Zero or negative days lead to the intrinsic-value path, and more than 11000 days is
            ' an error.
            If Anzfh <= 0 Then Anzfh = 0 : GoTo zeroW
            If Anzfh > 11000 Then GoTo err
        End If
TauAnzfh:
        Tau_As_Anfang = Anzfh / 365
TauKorrDon:
        Dim v As Single, r As Single
        Dim nt As Char, ot As Char, iv As Single, hz As Single
        ' IV is given in percent, so 19.03 becomes 0.1903.
        iv = zo.IV / 100
        ' Character 3 of the label selects the rate and dividend treatment, and character 7
        ' selects the exercise style. For "DEAO35A_1A" both are "A".
        nt = Mid$(zo.ODtlbl, 3, 1)
        ot = Mid$(zo.ODtlbl, 7, 1)

        If dmy > 0 Then Tau_As_Anfang = dTau
        ' "A" uses the dividend schedule, "E" uses no dividends, "C" deducts a prorated dividend
        ' from spot, "F" sets rate and carry to zero, and "G", "H" and "I" use the cost-of-carry
        ' rate Coc. Any other character goes to zeroW, which fails unless the expiry day has been
        ' reached.
        If nt = "A" Then GoTo Astlg
        If nt = "E" Then GoTo Eaobrch
        If nt = "C" Then GoTo Abzug
        If nt = "F" Then GoTo Array0
        If nt = "G" Then GoTo Coc0
        If nt = "H" Then GoTo Cohoch
        If nt = "I" Then GoTo Cohoch
        GoTo zeroW
Astlg:
        If nt = "A" Then Zins_As_Anfang = zo.Zins
        ' From here on v holds the interest rate and r the carry, fed into the models' r and b
        ' slots; the volatility is iv.
        v = Zins_As_Anfang / 100
        r = v
        If zo.DDiv(0) > hdtadtmx Or zo.DDiv(0) < hdtBhtndx Then
            GoTo DivAzOk
        End If
        ' Dividenden - Arrays korrigieren, sortieren usw.
        For it = 0 To nGr
            ' The dividend list ends at the first zero after index 0.
            If it > 0 And zo.DDiv(it) = 0 Then nGr = it - 1 : Exit For
        Next it
        ' With the next loop, each dividend date is shifted by whole years to its first
        ' anniversary on or after Prjd. The shifted dates are written back into zo.DDiv, which
        ' changes the caller's array.
        For it = 0 To nGr
            dmyB = zo.DDiv(it)
            While dmyB > zo.Prjd
                dmyB = pmJahr(dmyB, -1)
            End While
            zo.DDiv(it) = pmJahr(dmyB, 1)
        Next it
        For it = 0 To nGr
            jt = zo.DDiv(it)
            While jt < zo.Prjd
                jt = pmJahr(jt, 1)
            End While
            tDivDt(it) = jt
            ' Every dividend date is given the same amount, IDiv.
            tivgdjrgl(it) = zo.IDiv
        Next it
        ' A simple exchange sort puts the dates in ascending order.
        If nGr > 0 Then
            For it = 0 To nGr - 1
                For jt = 0 To nGr - 1
                    If tDivDt(jt) > tDivDt(jt + 1) Then
                        kt = tDivDt(jt)
                        tDivDt(jt) = tDivDt(jt + 1)
                        tDivDt(jt + 1) = kt
                    End If
                Next jt
            Next it
        End If
        If tDivDt(0) <= zo.Vrf Then
            ' Array wird nur aufgebaut, wenn div zahltag <= Verfallstag
            jt = 0 : kt = 0 : DivAzB = 0
            ' The cash dividend is turned into a fraction of spot, so 1.48 / 139.11 ≈ 0.01064.
            hDvDvA = tivgdjrgl(0) / zo.KUl
            ' The sorted dates are repeated year after year until one falls after expiry. Setting
            ' kt to −10 makes the next increment leave it negative, which ends the outer loop.
            ' DivAzB counts the dates that fall on or before expiry.
            While kt >= 0
                For it = 0 To nGr
                    idtjt(jt) = pmJahr(tDivDt(it), kt)
                    Dvfkt(jt) = hDvDvA
                    If idtjt(jt) <= zo.Vrf Then
                        DivAzB = DivAzB + 1
                    Else
                        kt = -10 : Exit For
                    End If
                    jt = jt + 1
                Next it
                kt = kt + 1
            End While
            ' Nach Dividendenarray schliessen und queschnitt alle in day/365 umrechnen
            idtjt(jt) = 0 : Dvfkt(jt) = 0.0
            If DivAzB > 0 Then
                ' If the total yield exceeds 50 %, every entry is set to 0.5/DivAzB. For example,
                ' 60 dividends of 0.01 give 0.6, and each becomes about 0.00833.
                If DivAzB * hDvDvA > 0.5 Then
                    ' Zu viel Dividendenheike! Anpassen, sonst Problem bei IVbrchn
                    it = 0
                    Do
                        Dvfkt(it) = 0.5! / DivAzB
                        it = it + 1
                    Loop While idtjt(it) <> 0
                End If
                For it = 0 To DivAzB - 1
                    ' The dividend times are measured in years from Prjd, as the tree expects.
                    jt = Dtdf(zo.Prjd, idtjt(it))
                    tjgzDbhfspt(it) = jt / 365.0!
                Next it
                If ot <> "A"c Then
                    ' European options instead deduct the summed cash dividends from spot, capped
                    ' at half the spot. For example, 4 × 1.48 = 5.92 lowers 139.11 to 133.19.
                    EP = DivAzB * tivgdjrgl(0)
                    If EP > zo.KUl / 2 Then EP = zo.KUl / 2
                    ' TAMERICAN.BAS berechnet immer E/A Prms
                    OPc = BSModell(zo.Gr, ot, zo.PC, zo.KUl - EP, zo.Stk, Tau_As_Anfang, v, r, iv)
                    GoTo Optpr
                End If

                ' Leisen Reiner Astl Binom.Baum.
                OPc = LeisenReimerBinomial(zo.Gr, ot, zo.PC, zo.KUl, zo.Stk, Tau_As_Anfang, v, r, iv, DivAzB, tjgzDbhfspt, Dvfkt, zo.nIter)
                If OPc(0) >= 0 Then GoTo Optpr
                GoTo err
            End If
        End If
        ' Astl bewertung sonst keine divi bzw. fehler in div arr
DivAzOk:
        ' Without a usable schedule, American puts with AiBi = "B" go through the tree, other
        ' American options through the approximation, and European options through BSModell.
        If ot = "A"c Then
            If zo.PC = "P"c And zo.AiBi = "B"c Then
                DivAzB = 0
                OPc = LeisenReimerBinomial(zo.Gr, ot, zo.PC, zo.KUl, zo.Stk, Tau_As_Anfang, v, r, iv, DivAzB, tjgzDbhfspt, Dvfkt, zo.nIter)
                If OPc(0) >= 0 Then GoTo Optpr
                GoTo err
            End If
            OPc = BSAmericanApprox(zo.Gr, ot, zo.PC, zo.KUl, zo.Stk, Tau_As_Anfang, v, r, iv)
            GoTo Optpr
        End If
        If ot <> "E"c Then GoTo err
        OPc = BSModell(zo.Gr, ot, zo.PC, zo.KUl, zo.Stk, Tau_As_Anfang, v, r, iv)
        GoTo Optpr
Eaobrch:
        DivAzB = 0
        Zins_As_Anfang = zo.Zins
        v = Zins_As_Anfang / 100
        r = v
        ' Rate and carry are equal here, so an American call is worth its European value and falls
        ' through to BSModell.
        If ot = "A"c Then
            If zo.PC = "P" Then
                If zo.AiBi = "B"c Then
                    DivAzB = 0
                    OPc = LeisenReimerBinomial(zo.Gr, ot, zo.PC, zo.KUl, zo.Stk, Tau_As_Anfang, v, r, iv, DivAzB, tjgzDbhfspt, Dvfkt, zo.nIter)
                    If OPc(0) >= 0 Then GoTo Optpr
                    GoTo err
                End If
                OPc = BSAmericanApprox(zo.Gr, ot, zo.PC, zo.KUl, zo.Stk, Tau_As_Anfang, v, r, iv)
                GoTo Optpr
            End If
        End If
        OPc = BSModell(zo.Gr, ot, zo.PC, zo.KUl, zo.Stk, Tau_As_Anfang, v, r, iv)
        GoTo Optpr
Abzug:
        If ot <> "E" And ot <> "A" Then GoTo zeroW
        ' The dividend is prorated by the share of days left, so IDiv = 1.48 with 10 of 20 days
        ' remaining deducts 0.74.
        EP = 0.0 : If fDivCps > 0 Then EP = zo.IDiv / fDivCps * Anzfh
        hz = zo.KUl
        ' A deduction of three quarters of spot or more is replaced by one quarter of spot.
        If hz - EP <= hz / 4 Then EP = hz / 4
        Zins_As_Anfang = zo.Zins
        v = Zins_As_Anfang / 100
        r = v
        If ot = "E" Then GoTo Oww
        If zo.PC = "C" Then GoTo Oww
        If zo.AiBi = "B"c Then
            DivAzB = 0
            OPc = LeisenReimerBinomial(zo.Gr, ot, zo.PC, zo.KUl - EP, zo.Stk, Tau_As_Anfang, v, r, iv, DivAzB, tjgzDbhfspt, Dvfkt, zo.nIter)
            If OPc(0) >= 0 Then GoTo Optpr
            GoTo err
        End If
        OPc = BSAmericanApprox(zo.Gr, ot, zo.PC, zo.KUl - EP, zo.Stk, Tau_As_Anfang, v, r, iv)
        GoTo Optpr
Oww:
        OPc = BSModell(zo.Gr, ot, zo.PC, zo.KUl - EP, zo.Stk, Tau_As_Anfang, v, r, iv)
        If OPc(0) >= 0 Then GoTo Optpr
        ' A negative European value is set to zero.
        OPc(0) = 0 : GoTo Optpr
Array0:
        v = 0.0 : r = 0.0
        If ot = "E"c Then GoTo Eobrch
        OPc = BSAmericanApprox(zo.Gr, ot, zo.PC, zo.KUl, zo.Stk, Tau_As_Anfang, v, r, iv)
        GoTo Optpr
Eobrch:
        OPc = BSModell(zo.Gr, ot, zo.PC, zo.KUl, zo.Stk, Tau_As_Anfang, v, r, iv)
        GoTo Optpr

Coc0:
        Zins_As_Anfang = zo.Zins : v = Zins_As_Anfang / 100 : r = 0.0
        ' A zero or negative Coc prices with zero rate and carry; otherwise Zins is the rate and
        ' Coc the carry.
        If zo.Coc <= 0.0 Then Zins_As_Anfang = 0.0 : v = 0.0 : r = 0.0 Else Zins_As_Anfang = zo.Zins : v = Zins_As_Anfang / 100 : r = zo.Coc / 100
        If ot = "E"c Then GoTo Eobrch2
        OPc = BSAmericanApprox(zo.Gr, ot, zo.PC, zo.KUl, zo.Stk, Tau_As_Anfang, v, r, iv)
        GoTo Optpr
Eobrch2: OPc = BSModell(zo.Gr, ot, zo.PC, zo.KUl, zo.Stk, Tau_As_Anfang, v, r, iv) : GoTo Optpr
Cohoch:
        If zo.Coc <= 0.0 Then Zins_As_Anfang = 0.0 : v = 0.0 : r = 0.0 Else Zins_As_Anfang = zo.Zins : v = Zins_As_Anfang / 100 : r = zo.Coc / 100
        If ot = "E"c Then GoTo Eobrch2
        OPc = BSAmericanApprox(zo.Gr, ot, zo.PC, zo.KUl, zo.Stk, Tau_As_Anfang, v, r, iv)
        GoTo Optpr
zeroW:
        ' Intrinsic value is allowed only when exactly zero days remain; delta is +1 or −1 in the
        ' money and 0 otherwise.
        If Anzfh <> 0 Then GoTo err
        For it = 1 To 6 : OPc(it) = 0.0 : Next it
        If zo.PC = "C"c Then
            If zo.KUl > zo.Stk Then OPc(0) = zo.KUl - zo.Stk : OPc(1) = 1.0 Else OPc(0) = 0.0 : OPc(1) = 0.0
        Else
            If zo.KUl < zo.Stk Then OPc(0) = zo.Stk - zo.KUl : OPc(1) = -1.0 Else OPc(0) = 0.0 : OPc(1) = 0.0
        End If
        OPc(2) = 0.0 : OPc(3) = 0.0 : OPc(4) = 0.0 : OPc(5) = 0.0

Optpr:  zo.Pr = OPc(0)
        ' When bs is "b" the sensitivities are stored as computed; any other value negates them.
        If zo.bs = "b"c Then
            zo.Delta = OPc(1) : zo.Gamma = OPc(2) : zo.Theta = OPc(3) : zo.Vega = OPc(4) : zo.Rho = OPc(5)
        Else
            zo.Delta = -OPc(1) : zo.Gamma = -OPc(2) : zo.Theta = -OPc(3) : zo.Vega = -OPc(4) : zo.Rho = -OPc(5)
        End If
        ' The position value is price × BzvhO × Ka, with the sign flipped when bs is "b". For
        ' example, 13.4 × 100 × 1 gives −1340.
        DivAzSum = OPc(0) * zo.BzvhO * zo.Ka : If zo.bs = "b"c Then DivAzSum = -DivAzSum
        zo.ges = DivAzSum
        ' The at-the-money band is spot ± EOAIMR percent. Spot 139.11 with EOAIMR = 2 gives 136.33
        ' to 141.89 exclusive, so strike 140 is "A".
        Dim zrp As Single = zo.KUl / 100 * zo.EOAIMR, oAtmX As Single = zo.KUl + zrp, iAtmN As Single = zo.KUl - zrp
        If zo.Stk > iAtmN And zo.Stk < oAtmX Then zo.OAITM = "A" : Exit Sub
        zo.OAITM = "I"
        If zo.PC = "C"c And zo.Stk >= oAtmX Then zo.OAITM = "O"
        If zo.PC = "P"c And zo.Stk <= iAtmN Then zo.OAITM = "O"
        Exit Sub
err:
        ' On this path the record keeps its previous Pr and sensitivities; only Erg changes.
        For it = 1 To 6 : OPc(it) = 0.0 : Next it : zo.Erg = "e"
    End Sub
    Private Function pmJahr(ByVal dt As Integer, ByVal pm As Integer) As Integer           ' + oder - 1 Jahr
        If pm = 0 Then pmJahr = dt : Exit Function
        Dim xl1 As String = Hex(dt)
        ' The first four hex digits are read as a decimal year and shifted by pm. For example,
        ' digits "19991231" with pm = 1 become "20001231", which are read back as hex.
        xl1 = Trim$(CStr(Fix(CSng(Mid(xl1, 1, 4)) + pm))) & Mid(xl1, 5, 4)
        pmJahr = Val("&H" & xl1)
    End Function
    ' 
    '=======================================================================================================================================================================
    ' Implizite volatr end    Sub IVbrchnung(ByRef zo as ODaten) IVberechn.vb
    ' =======================================================================================================================================================================
    Public Sub IVbrchn(ByRef zo As ODaten)
        Dim Anzfhr As Integer = 8
        Dim TFd As Single, zsIV As Single, hbdadtw As Single, Atms As Single, hvrflg As Single, Timres As Single, IDivb As Single, zoIgr As Char
        Dim ishr As Integer, ecl As Single, nos As Integer

        ' The target price, dividend, Gr and nIter are saved because each OPrsnbrchn call
        ' overwrites Pr, and the search changes Gr and nIter.
        nos = zo.nIter : TFd = zo.Pr : IDivb = zo.IDiv : zoIgr = zo.Gr
        If zo.Prjd >= zo.Vrf And zo.VrfM <= 0 Then GoTo IoW
        ' The scan prices without sensitivities and with only 7 tree steps.
        zo.Gr = "k" : zo.nIter = 7 : hbdadtw = 0
        Do
            ishr = ishr + 1
            ' The volatility is raised in steps of 15 points from 0 until the model price exceeds
            ' the target. For example, a crossing between 15 and 30 gives the bracket [15, 30];
            ' passing 500 points counts as failure.
            zsIV = hbdadtw : hbdadtw = hbdadtw + 15 : zo.IV = hbdadtw : OPrsnbrchn(zo)
        Loop Until (zo.Pr > TFd Or hbdadtw > 500)
        If hbdadtw > 500 Then
            zo.Gr = zoIgr : zo.nIter = nos : zo.Pr = TFd : zo.IDiv = IDivb : zo.Erg = "e" : zo.IV = 1.5
            Exit Sub
        End If
        ' The search starts at the bracket midpoint with a quarter-width step, so [15, 30] gives
        ' 22.5 with a step of 3.75.
        Atms = (hbdadtw + zsIV) / 2
        hvrflg = (hbdadtw - zsIV) / 4
        ishr = -1
        ' Nine halving steps follow, and a failed pricing pushes the volatility upward.
        Do
            ishr = ishr + 1 : zo.IV = Atms : OPrsnbrchn(zo)
            If zo.Erg = "e"c Then
                Atms = Atms + hvrflg : zo.IV = Atms : hvrflg = hvrflg / 2
            Else
                If TFd > zo.Pr Then Atms = Atms + hvrflg Else Atms = Atms - hvrflg
                hvrflg = hvrflg / 2
            End If
        Loop While ishr < Anzfhr
        ' The full step count is restored before the final pricing.
        zo.nIter = nos
        If zo.Erg = "e"c Then
            OPrsnbrchn(zo)
            If zo.Erg = "e"c Then GoTo xErr
        End If

        OPrsnbrchn(zo)
        Dim tfp As Single, iv As Single, tfv As Single
        tfv = zo.Pr : iv = zo.IV
        ecl = iv
        If zo.Erg = "e"c Then GoTo chk
        ' A secant step refines the result. For example, price 13.0 at 20 and 13.1 at 20.1 with
        ' target 13.4 give tfs = −0.25 and a result of 20.4.
        tfp = iv + hvrflg : zo.IV = tfp : OPrsnbrchn(zo) : Timres = zo.Pr
        If zo.Erg = "e"c Then GoTo chk
        If Abs(tfv - TFd) < 0.001 Then GoTo chk
        Dim tfs As Single = (Timres - tfv) / (tfv - TFd)
        If tfs = 0 Then GoTo chk
        Dim tffp As Single = (tfp - iv) / tfs : ecl = iv - tffp
chk:
        ' Results below 1.5 volatility points count as failure.
        If ecl < 1.5 Then GoTo xErr
        zo.IV = ecl : zo.Gr = zoIgr : zo.nIter = nos : zo.Pr = TFd : zo.IDiv = IDivb : zo.Erg = "o" : Exit Sub
IoW:
        zo.Erg = "o" : zo.IV = 0 : Exit Sub
xErr: zo.Gr = zoIgr : zo.nIter = nos : zo.Pr = TFd : zo.IDiv = IDivb : zo.Erg = "e" : zo.IV = 1.5
    End Sub
    ' 
    ' =========================================================================================================================================================================
    ' Is zinsberechnung Sub ImplZinsberechng (ByRef zo as ODaten) ImplZinsB.vb
    ' =========================================================================================================================================================================
    Public Sub ImplZinsbrchn(ByRef zo As ODaten)
        Dim oP, oC As ODaten, TFpt, zsTFpt As Single, iv, zsiv, Vltlty, zoZins, Zinsr As Single
        Dim ish As Integer, Erg As Char
        ' The call target comes from Pr and the put target from PrP; the coarse scan uses 34 steps
        ' for both.
        TFpt = zo.Pr : zsTFpt = zo.PrP : oC = zo : oP = zo : oP.Pr = zsTFpt : oP.PC = "P" : oP.nIter = 34 : oC.nIter = 34
        Zinsr = -0.1
        ish = -1
' The rate is scanned from 0 upward in 0.1-point steps, up to 25, until both solves succeed and
' the put volatility exceeds the call volatility.
iLoop: ish = ish + 1 : Zinsr = Zinsr + 0.1!
        oP.Zins = Zinsr : oP.Pr = zsTFpt : IVbrchn(oP) : zsiv = oP.IV
        oC.Zins = Zinsr : oC.Pr = TFpt : IVbrchn(oC) : iv = oC.IV
        Erg = "e" : If oP.Erg = "o"c And oC.Erg = "o"c Then If zsiv > iv Then Erg = "o" Else Erg = "e"
        If Erg = "e"c And Zinsr < 25 Then GoTo iLoop
        If Erg = "e"c Then GoTo baba
        zoZins = Zinsr : oP.nIter = zo.nIter : oC.nIter = zo.nIter
        ' Bisection starts 0.05 below the found rate with steps of 0.025, 0.0125 and so on for 20
        ' rounds. It raises the rate while the put volatility is below the call volatility and
        ' never goes below zero.
        Vltlty = 0.05! : Zinsr = Zinsr - 0.05!
        For ish = 1 To 20
            Vltlty = Vltlty / 2 : If Zinsr < 0.0 Then Zinsr = 0.0
            oP.Zins = Zinsr : oP.Pr = zsTFpt : IVbrchn(oP) : zsiv = oP.IV
            oC.Zins = Zinsr : oC.Pr = TFpt : IVbrchn(oC) : iv = oC.IV
            Erg = "o" : If oP.Erg = "e"c Or oC.Erg = "e" Then Erg = "e" : Exit For
            If zsiv < iv Then Zinsr = Zinsr + Vltlty Else Zinsr = Zinsr - Vltlty
        Next ish
        ' If a solve fails during bisection, the rate from the coarse scan is kept.
        If Erg = "e"c Then Zinsr = zoZins
        zo.Erg = "o" : zo.Zins = Zinsr : Exit Sub
baba:
        zo.Erg = "e" : zo.Zins = 0.0
    End Sub
    ' 
    ' =========================================================================================================================================================================
    ' Indizierte Dividende Sub ImplizDividndbrchg (ByRef zo as ODaten)   ImplizDivB.vb
    ' =========================================================================================================================================================================
    Public Sub ImplizDividende(ByRef zo As ODaten)
        Dim cD, staD, WowA As Single
        Dim cda, pda As ODaten, ixc As Integer, IVlty As Single, ixd As Integer, ixa As Integer
        Dim hzins As Single, rlzt As Integer, StPre, MTRGRZe As Single
        Dim E_Div_Fak As Single, pziv As Single

        ' WowA is spot − strike + put price − call price, the dividend suggested by put–call
        ' parity without interest.
        WowA = zo.KUl - (zo.Stk - zo.PrP + zo.Pr)
        ixd = 0 : hzins = zo.Zins : rlzt = zo.Lzt : StPre = zo.KUl : MTRGRZe = StPre / 10000
        cda = zo : cda.PC = "C" : pda = zo : pda.Pr = zo.PrP : pda.PC = "P"

        If Mid$(zo.ODtlbl, 3, 1) = "C" Then
            ' EuropDivEuropOption
            E_Div_Fak = StPre / 200 * hzins * (rlzt / 365.0!)
            cD = WowA + E_Div_Fak : If cD > StPre / 2 Then cD = StPre / 2
            IVlty = cD
            For ixc = 1 To 24
                ' The step halves each round, but after a failed solve it shrinks only by 10 %.
                If ixd = 0 Then IVlty = IVlty / 2 Else IVlty = IVlty * 0.9! : ixd = 0
                pziv = cD : cda.IDiv = cD : Call IVbrchn(cda) : pda.IDiv = cD : Call IVbrchn(pda)
                If cda.Erg = "e" Then cD = cD + IVlty : ixd = 1 : GoTo baba1
                If pda.Erg = "e" Then cD = cD - IVlty : ixd = 1 : GoTo baba1
                ' The dividend is lowered when the put volatility is below the call volatility; a
                ' failed call solve raises it and a failed put solve lowers it.
                If pda.IV < cda.IV Then cD = cD - IVlty Else cD = cD + IVlty
baba1:
                ' The search stops early once both volatilities agree within 0.0001.
                If ixc < 24 Then If cda.Erg = "o" And pda.Erg = "o" Then If Abs(cda.IV - pda.IV) < 0.0001 Then GoTo baba
            Next ixc
baba:
            ' The result is the dividend tried in the last completed round, raised to zero if
            ' negative.
            If pziv < 0.0! Then pziv = 0.0!
            zo.IDiv = pziv
            If cda.Erg = "o"c And pda.Erg = "o"c Then zo.Erg = "o" Else zo.Erg = "e"
        End If


        If Mid$(zo.ODtlbl, 3, 1) = "A" Then
            ' cD starts one full step below zero, so the first tried value is clamped to 0. Steps
            ' begin at spot/500, about 0.278 for spot 139.11.
            staD = zo.KUl / 250 : cD = -staD
            For ixa = 0 To 5
                staD = staD / 2
                ' The dividend rises until the call volatility exceeds the put volatility, for at
                ' most 51 steps, then backs off by up to three half-steps.
                For ixc = 1 To 51
                    cD = cD + staD : If cD < 0 Then cD = 0
                    cda.IDiv = cD : Call IVbrchn(cda) : pda.IDiv = cD : Call IVbrchn(pda)
                    If cda.IV > pda.IV Then GoTo baba4
                    If ixc > 50 Then GoTo baba4
                    If pda.Erg = "e" Then GoTo baba4
                Next ixc
baba4:
                If cD <= 0.0 Then cD = 0.0
                staD = staD / 2
                For ixc = 1 To 3
                    cD = cD - staD : If cD < 0 Then cD = 0
                    cda.IDiv = cD : Call IVbrchn(cda) : pda.IDiv = cD : Call IVbrchn(pda)
                    If cda.IV < pda.IV Then GoTo baba5
                    If ixc >= 3 Then GoTo baba5
                    If cD <= 0.0 Then GoTo baba8
                Next ixc
baba5:
                If cD <= 0.0 Then cD = 0.0
baba8:
                ' Up to six rounds shrink the step, stopping once it falls below spot/10000 with
                ' both solves successful.
                If cda.Erg = "o"c And pda.Erg = "o"c And staD < MTRGRZe Then Exit For
            Next ixa
            If cda.Erg = "o"c And pda.Erg = "o"c Then zo.Erg = "o" Else zo.Erg = "e"
            If cD < 0.0 Then cD = 0.0 : zo.Erg = "e"
            zo.IDiv = cD
        End If
    End Sub
#End Region
End Class
