' Computes a value-at-risk style scenario result for the open option positions and plots the
' probability density and theta curves over a price grid. VARFunktion moves the underlying price
' up and down by a volatility-times-quantile step and reprices every eligible position. It gets
' the quantile from VtVAR and, in history mode, the volatility from IVATMS. It writes its results
' to Glvar fields. Vtfunktion builds the shared price grid GXULVT, which ends in a zero sentinel,
' and either fills the density curves through ProbaDens or hands over to Thetafunction, whose
' loops depend on that sentinel.
Partial Module GSentwS

    ''' <summary>
    ''' Returns "o" on success and "e" on failure, with any user message left in GP9BtxVAR. The
    ''' GP9BVVAR/GP9BMVAR pairs hold the worse and better one-step outcomes and their prices, and
    ''' the "n" pairs hold the same for the GP9Rz horizon.
    ''' </summary>
    Public Function VARFunktion(Prjd As Integer, Udlx As Single) As Char
        Dim MaxOP As Single, MinOP As Single, MaxOP1 As Single
        If Glvar.GP9BFlVAR = "i" Then VARFunktion = "e" : Exit Function
        If Glvar.GP9FkAps > 0 Then VARFunktion = "o" : Exit Function
        Dim T1, T2 As String
        Dim Hilfs3 As Integer
        Dim g1, g2, fl3, f4 As Single
        Dim lev, bee As Integer
        Dim Herg As Single
        T1 = "Calculation not possible!"
        T2 = "No hist. data!"
        Dim T3, T4 As String
        T3 = "Activate the crosshairs!"
        T4 = "Activate historical data!"
        Dim Astj As Integer = Glvar.GP9SEd
        ' The base level prices positions at Prjd; both shifted levels price them at this second
        ' date.
        Dim Prjdn1 As Integer = DtneE(Prjd, 1)
        ' All outputs are zeroed first, so an error exit leaves zeros rather than stale results.
        Glvar.GP9BMVAR = 0
        Glvar.GP9BVVAR = 0
        Glvar.GP9BMVARg = 0
        Glvar.GP9BVVARg = 0
        Glvar.GP9BMVARn = 0
        Glvar.GP9BVVARn = 0
        Glvar.GP9BMVARgn = 0
        Glvar.GP9BVVARgn = 0
        Glvar.GP9BtxVAR = ""

        ' The price starts from GP9Udlb, is replaced by Udlx when that exceeds 0.3, and in history
        ' mode by HDUl when that exceeds 0.1.
        Dim Udl As Single = Glvar.GP9Udlb
        If Udlx > 0.3 Then Udl = Udlx
        If Glvar.GP6Heai = "a" And Glvar.GP9BphVAR = "h" And Glvar.HDUl > 0.1 Then Udl = Glvar.HDUl
        If Glvar.GP6Heai = "i" And Glvar.GP9BphVAR = "h" Then Glvar.GP9BtxVAR = T4 : GoTo aufErr
        ' A day outside GP9GSt..GP9GEd fails without a message.
        If Prjd < Glvar.GP9GSt Or Prjd > Glvar.GP9GEd Then GoTo aufErr
        If Glvar.GP9BFlVAR = "i" Then GoTo aufErr

        If Prjd >= Astj Then Glvar.GP9BtxVAR = T1 : GoTo aufErr
        If Glvar.GP6Heai = "a" And Glvar.GP9BphVAR = "h" And Glvar.HDUl < 0.1 Then Glvar.GP9BtxVAR = T2 : GoTo aufErr

        ' History mode skips the crosshair checks and takes its volatility from IVATMS.
        If Glvar.GP9BphVAR = "h" Then GoTo aufrsrt

        If Udlx < 0.1 Then
            Glvar.GP9BtxVAR = T3
            GoTo aufErr
        End If

        If Glvar.GP9BphVAR = "p" And Glvar.GP4Fkai = "i" Then Glvar.GP9BtxVAR = T3 : GoTo aufErr

        Dim xVT, tx1, vt, vt1, TSVT As Single
        Dim UdlxP, Udlx1 As Single
        Dim FKZins1, FL1, FL2 As Single
        ' Dividing the volatility by 16 and scaling by 0.01 gives a one-step fraction; with IV 32
        ' and 95 % confidence, vt = 0.02, tx1 = 1.959 and vt1 = 0.03918.
        xVT = Glvar.GP7IVAk
        vt = xVT / 16 * 0.01
        tx1 = VtVAR(Glvar.GP9BCVAR)
        vt1 = vt * tx1

        ' Up and down moves are multiplicative, so at price 100 the up price is 103.918 and the
        ' down price is 100 / 1.03918 ≈ 96.23.
        UdlxP = Udl * (1 + vt1)
        Udlx1 = Udl / (1 + vt1)

        ' Level 1 is the base value, level 2 the up move and level 3 the down move; each sums the
        ' ges result over the 16 position slots.
        For lev = 1 To 3
            Herg = 0
            If lev = 1 Then Hilfs3 = Prjd
            If lev = 2 Or lev = 3 Then Hilfs3 = Prjdn1
            If lev = 1 Then TSVT = Udl
            If lev = 2 Then TSVT = UdlxP
            If lev = 3 Then TSVT = Udlx1

            For bee = 1 To 16

                ' A slot counts only if it is active, Prjd lies between its EOHdt and EVT, and it
                ' is not the slot EAPosi once EADatum is reached with both EAuserlb and EAusuebg
                ' set to 1.
                If Glvar.ETraa(bee) = "a" _
                    And Not (Prjd < Glvar.EOHdt(bee) Or Prjd > Glvar.EVT(bee)) _
                    And Not (Prjd >= Glvar.EADatum And Glvar.EAuserlb = 1 _
                    And Glvar.EAusuebg = 1 And bee = Glvar.EAPosi) _
                    Then

                    Dim xODat = OpzinStrukt(bee)
                    xODat.Prjd = Hilfs3
                    ' When the ECoBw flags match this slot's EKU within 0.01, the scenario price
                    ' for that slot is offset by GP9MCBGr.
                    If Glvar.ECoBw(0) = 1 And Glvar.ECoBw(1) = 1 _
                        And Math.Abs(Glvar.ECoBw(3) - Glvar.EKU(bee)) < 0.01 _
                    Then xODat.KUl = TSVT + Glvar.GP9MCBGr _
                    Else xODat.KUl = TSVT
                    xODat.Gr = "k"
                    xODat.VrfM = -1
                    xODat = OPrsnbrchn(xODat)

                    ' One failing position aborts the whole calculation instead of giving a
                    ' partial sum.
                    If xODat.Erg = "e" Then GoTo aufErr Else Herg = Herg + xODat.ges
                End If
            Next

            If lev = 1 Then MaxOP = Herg
            If lev = 2 Then MinOP = Herg
            If lev = 3 Then MaxOP1 = Herg
        Next
        GoTo aufcont

aufrsrt:
        ' The history volatility is shifted by the gap between GP7IVAk and GP7IVEk. If it falls
        ' outside 0.5 to 500, which includes the -1 error value, it is replaced by GP7IVEk.
        xVT = IVATMS(Prjd)
        Glvar.GVtIV = xVT
        Dim xdif As Single = Glvar.GP7IVAk - Glvar.GP7IVEk
        Glvar.GVtIVv = xdif
        If xVT >= 0 Then xVT = xVT + xdif
        If xVT < 0.5 Or xVT > 500 Then xVT = Glvar.GP7IVEk
        If xVT < 0 Then GoTo aufErr
        vt = xVT / 16 * 0.01
        tx1 = VtVAR(Glvar.GP9BCVAR)
        vt1 = vt * tx1

        UdlxP = Udl * (1 + vt1)
        Udlx1 = Udl / (1 + vt1)

        Dim suvt As Single
        For lev = 1 To 3
            Herg = 0
            If lev = 1 Then Hilfs3 = Prjd
            If lev = 2 Or lev = 3 Then Hilfs3 = Prjdn1
            If lev = 1 Then TSVT = Udl
            If lev = 2 Then TSVT = UdlxP
            If lev = 3 Then TSVT = Udlx1

            For bee = 1 To 16

                If Glvar.ETraa(bee) = "a" _
                    And Not (Prjd < Glvar.EOHdt(bee) Or Prjd > Glvar.EVT(bee)) _
                    And Not (Prjd >= Glvar.EADatum And Glvar.EAuserlb = 1 _
                    And Glvar.EAusuebg = 1 And bee = Glvar.EAPosi) _
                     Then

                    Dim xODat = OpzinStrukt(bee)
                    xODat.Prjd = Hilfs3
                    If Glvar.ECoBw(0) = 1 And Glvar.ECoBw(1) = 1 _
                        And Math.Abs(Glvar.ECoBw(3) - Glvar.EKU(bee)) < 0.01 _
                    Then suvt = TSVT + Glvar.GP9MCBGr _
                    Else suvt = TSVT
                    xODat.KUl = suvt
                    ' OpDaktual refreshes the position from historical data. KUl is assigned again
                    ' afterwards so the pricing always uses the scenario price.
                    xODat = OpDaktual(xODat, 0)
                    If xODat.Erg = "e" Then GoTo aufErr
                    xODat.KUl = suvt
                    xODat.Gr = "k"
                    xODat.VrfM = -1
                    xODat = OPrsnbrchn(xODat)
                    If xODat.Erg = "e" Then GoTo aufErr Else Herg = Herg + xODat.ges
                End If
            Next

            If lev = 1 Then MaxOP = Herg
            If lev = 2 Then MinOP = Herg
            If lev = 3 Then MaxOP1 = Herg
        Next


aufcont:

        ' Up to two underlying positions that are active and already held at Prjd add their own
        ' price change, scaled by EBBzvh × EBKA. The sign of that product is flipped for entries
        ' marked "b".
        Dim HVlb As Single = 0
        Dim HVla As Single = 0
        For bee = 1 To 2
            If Glvar.EBTraa(bee) = "a" _
             And Prjd >= Glvar.EBHdt(bee) _
              Then

                Dim ddx As Single = Glvar.EBBzvh(bee) * Glvar.EBKA(bee)
                If Glvar.EBbs(bee) = "b" Then ddx = -ddx
                HVlb = HVlb + ((Udl - UdlxP) * ddx)
                HVla = HVla + ((Udl - Udlx1) * ddx)
            End If
        Next
        ' Each result is the base value minus the shifted value plus the underlying term. With
        ' base 1000, up 1100, down 900 and no underlying, the up result is -100 and the down
        ' result is 100.
        MinOP = MaxOP - MinOP + HVlb
        MaxOP1 = MaxOP - MaxOP1 + HVla
        ' The smaller result goes to GP9BVVAR with its price and the other to the "g" pair; in the
        ' example above the up move, -100 at UdlxP, lands in GP9BVVAR.
        If MaxOP1 < MinOP Then
            Glvar.GP9BVVAR = CSng(MaxOP1)
            Glvar.GP9BMVAR = Udlx1
            Glvar.GP9BVVARg = CSng(MinOP)
            Glvar.GP9BMVARg = UdlxP
        Else
            Glvar.GP9BVVAR = CSng(MinOP)
            Glvar.GP9BMVAR = UdlxP
            Glvar.GP9BVVARg = CSng(MaxOP1)
            Glvar.GP9BMVARg = Udlx1
        End If

        ' A second, multi-day horizon runs only when GP9Rz exceeds 1.
        If Glvar.GP9Rz <= 1 Then GoTo rd30
        If Glvar.GP9BphVAR = "h" Then GoTo aufcont2

        If Udlx < 0.1 Then
            Glvar.GP9BtxVAR = T3
            GoTo aufErr
        End If

        xVT = Glvar.GP7IVAk
        ' The horizon step scales volatility by the square root of GP9Rz/365 and uses an
        ' exponential move. With Rz 36.5, IV 30 and quantile 1.644, f4 ≈ 0.156 and e1 ≈ 1.169.
        g1 = Glvar.GP9Rz / 365
        g1 = Math.Sqrt(g1)
        g2 = xVT * g1 * 0.01
        fl3 = VtVAR(Glvar.GP9BCVAR)
        f4 = g2 * fl3
        Dim e1 As Single = Math.Pow(2.718, f4)

        UdlxP = Udl * e1
        Udlx1 = Udl / e1
        Dim xPr() As Single = ErstDatFk(Udl)
        ' ErstDatFk must report a value of at least 1 in element 2 or element 7, otherwise the
        ' horizon results stay zero.
        If xPr(2) < 1 And xPr(7) < 1 Then GoTo aufcont9
        xPr = ErstDatFk(Udl)
        If xPr(2) > 0 Then FKZins1 = xPr(5) : xPr = ErstDatFk(UdlxP) : FL1 = xPr(6) : xPr = ErstDatFk(Udlx1) : FL2 = xPr(6)
        xPr = ErstDatFk(Udl)
        If xPr(7) > 0 Then FKZins1 = xPr(10) : xPr = ErstDatFk(UdlxP) : FL1 = xPr(11) : xPr = ErstDatFk(Udlx1) : FL2 = xPr(11)
        ' Both horizon values are taken relative to the value at the unshifted price, and the
        ' smaller again goes to the "n" pair.
        FL1 = FL1 - FKZins1 : FL2 = FL2 - FKZins1
        If FL2 < FL1 Then
            Glvar.GP9BVVARn = CSng(FL2)
            Glvar.GP9BMVARn = Udlx1
            Glvar.GP9BVVARgn = CSng(FL1)
            Glvar.GP9BMVARgn = UdlxP
        Else
            Glvar.GP9BVVARn = CSng(FL1)
            Glvar.GP9BMVARn = UdlxP
            Glvar.GP9BVVARgn = CSng(FL2)
            Glvar.GP9BMVARgn = Udlx1
        End If

aufcont9:
        GoTo rd30

aufcont2:
        If Glvar.GP9Rz <= 1 Then GoTo rd30
        g1 = Glvar.GP9Rz / 365
        g1 = Math.Sqrt(g1)
        ' Here xVT is still the history-derived volatility from aufrsrt, not GP7IVAk.
        g2 = xVT * g1 * 0.01
        fl3 = VtVAR(Glvar.GP9BCVAR)
        f4 = g2 * fl3
        e1 = Math.Pow(2.718, f4)

        UdlxP = Udl * e1
        Udlx1 = Udl / e1
        xPr = ErstDatFk(Udl)
        ' History mode additionally needs element 12 to be at least 1, and it takes its default
        ' base value from element 14.
        If (xPr(2) < 1 And xPr(7) < 1) OrElse xPr(12) < 1 Then GoTo aufcont15
        FKZins1 = xPr(14)
        xPr = ErstDatFk(Udl)
        If xPr(2) > 0 Then xPr = ErstDatFk(UdlxP) : FL1 = xPr(6) : xPr = ErstDatFk(Udlx1) : FL2 = xPr(6)

        If xPr(7) > 0 Then xPr = ErstDatFk(Udl) : FKZins1 = xPr(10) : xPr = ErstDatFk(UdlxP) : FL1 = xPr(11) : xPr = ErstDatFk(Udlx1) : FL2 = xPr(11)
        FL1 = FL1 - FKZins1
        FL2 = FL2 - FKZins1
        If FL2 < FL1 Then
            Glvar.GP9BVVARn = CSng(FL2)
            Glvar.GP9BMVARn = Udlx1
            Glvar.GP9BVVARgn = CSng(FL1)
            Glvar.GP9BMVARgn = UdlxP
        Else
            Glvar.GP9BVVARn = CSng(FL1)
            Glvar.GP9BMVARn = UdlxP
            Glvar.GP9BVVARgn = CSng(FL2)
            Glvar.GP9BMVARgn = Udlx1
        End If

aufcont15:

rd30:

        ' Both the success and the error exits call GSentw.GSeagb before returning; the two early
        ' returns at the top do not.
        GSentw.GSeagb()
        VARFunktion = "o"
        Exit Function

aufErr:
        GSentw.GSeagb()
        VARFunktion = "e"

    End Function

    ''' <summary>
    ''' Turns a confidence percentage into a normal quantile by linear interpolation in a table of
    ''' (quantile, percentage) pairs. For 97 % it interpolates between (2, 95.449) and (2.575, 99):
    ''' f = 1.551 / 3.551 ≈ 0.437, giving ≈ 2.251.
    ''' </summary>
    Private Function VtVAR(p As Single) As Single
        Try
            Dim p1, p2, Px1, Px2, f As Single
            Dim g As Integer
            Dim skl() As Single = {0.674, 50, 0.994, 68, 1, 68.268, 1.281, 80,
                1.644, 90, 1.959, 95, 2, 95.449, 2.575, 99, 3, 99.73, 3.29, 99.9,
                3.89, 99.99, 4, 99.993}
            ' Values below 50 and from 99.993 upward are clamped to the table ends.
            If p < 50 Then VtVAR = 0.674 : Exit Function
            If p >= 99.993 Then VtVAR = 4 : Exit Function
            ' The loop starts at the first percentage entry and stops at the first pair whose
            ' percentage reaches p. The previous pair supplies the lower bound.
            For g = 3 To skl.Length - 1 Step 2
                p1 = skl(g)
                p2 = skl(g - 1)
                Px2 = skl(g - 2)
                Px1 = skl(g - 3)
                If p1 >= p Then Exit For
            Next g
            f = (p - Px2) / (p1 - Px2)
            VtVAR = Px1 + (p2 - Px1) * f
        Catch ex As Exception
            ' Any exception yields the fixed fallback 1.01.
            VtVAR = 1.01
        End Try
    End Function

    ''' <summary>
    ''' Returns a volatility read for Prjd from the first active slot whose expiry equals GP9SEd, or
    ''' -1 on any failure.
    ''' </summary>
    Private Function IVATMS(Prjd As Integer) As Single
        Try
            Dim Zln As Integer = 0
            For bee = 1 To 16
                If Glvar.ETraa(bee) = "a" _
                    And Glvar.EVT(bee) = Glvar.GP9SEd Then
                    Zln = bee
                    Exit For
                End If
            Next
            If Zln = 0 Then Return -1
            Dim GKDP As OptBrchngn.ODaten
            GKDP = OpzinStrukt(Zln)
            GKDP.hdt = Prjd

            ' The basic record is refreshed for Prjd first, so that its KUl can seed the extended
            ' record.
            GKDP = OpDaktual(GKDP, 0)
            If GKDP.Erg = "e" Then Return -1

            Dim ERW As GSstrukt.ODaterw = OpzinStrukterw(Zln)

            ERW.Nlue = "i"
            ERW.hdt = Prjd
            ERW.Prjd = Prjd
            ERW.Stka = "a"
            ERW.IVa = "O"
            ERW.IVg = "i"
            ERW.Vrfa = "i"
            ERW.Ulk = GKDP.KUl
            ERW.KuIVa = "a"

            ERW = OpDaktualerw(ERW)

            If ERW.Erg = "e" Then Return -1

            IVATMS = ERW.KuIVB

        Catch ex As Exception
            IVATMS = -1
        End Try
    End Function

    ''' <summary>
    ''' Fills GYVtfE with the density at horizon GP9Sysl around the base price using GP7IVEk. It
    ''' fills GYVtfG with the density for the days from Prjd to GP9SEd, using the adjusted
    ''' volatility and the current or history price.
    ''' </summary>
    Public Function Vtfunktion(Prjd As Integer, ByRef Udlx As Single, GP9BFlVtfx As Char,
                               GP9FlVTx As Char) As Char
        Dim Udl As Single = Glvar.GP9Udlb
        Dim IVx As Single = Glvar.GP7IVEk
        If Glvar.ESeSe = "a" Then Vtfunktion = "e" : Exit Function
        If GP9BFlVtfx = "i" Then Vtfunktion = "e" : Exit Function
        If Glvar.GP9FkAps > 0 Then Vtfunktion = "o" : Exit Function
        Glvar.GVtIV = 0
        Dim xmxh As Integer = Glvar.GXmxh
        ' The grid has GXmxh evenly spaced prices from GeXu to GeXo, followed by a zero that every
        ' later loop uses as its terminator.
        Dim xinc As Single = (Glvar.GeXo - Glvar.GeXu) / (xmxh - 1)
        Dim i, i1 As Integer
        Dim Vtd As Single
        For i = 0 To xmxh - 1
            Glvar.GXULVT(i) = Glvar.GeXu + xinc * i
        Next
        Glvar.GXULVT(xmxh) = 0

        ' Both curves are preset to -1 up to and including the sentinel slot, so points that are
        ' not computed stay distinguishable.
        i = -1
        Do
            i = i + 1
            Glvar.GYVtfG(i) = -1
            Glvar.GYVtfE(i) = -1
        Loop Until Glvar.GXULVT(i) = 0

        IVx = Glvar.GP7IVEk
        If Udl <= 0.5 Then Vtfunktion = "e" : Exit Function
        If IVx < 0.5 Then Vtfunktion = "e" : Exit Function
        ' A zero in the first two grid slots would end the sentinel loops at once, so that is
        ' treated as an error.
        If Glvar.GXULVT(0) = 0 Or Glvar.GXULVT(1) = 0 Then Vtfunktion = "e" : Exit Function

        If GP9FlVTx = "T" Then
            Vtfunktion = Thetafunction(Prjd)
            Exit Function
        End If

        i = -1
        Do
            i = i + 1
            Glvar.GYVtfE(i) = ProbaDens(Glvar.GP9Sysl, Udl, IVx, Glvar.GXULVT(i))
        Loop Until Glvar.GXULVT(i) = 0

        ' The same GP7IVAk−GP7IVEk shift used by VARFunktion is applied to the volatility, with
        ' GP7IVEk as fallback outside 0.5 to 500.
        Vtd = Glvar.GP7IVAk - Glvar.GP7IVEk
        Glvar.GVtIVv = Vtd
        IVx = IVx + Vtd
        If IVx < 0.5 Or IVx > 500 Then IVx = Glvar.GP7IVEk

        If Udlx > 0.1 Then Udl = Udlx
        If Glvar.GP6Heai = "a" Then
            IVx = IVATMS(Prjd)
            Glvar.GVtIV = IVx
            If IVx >= 0 Then IVx = IVx + Vtd
            If IVx <= 0 Then Vtfunktion = "e" : Exit Function
        End If

        ' The price for the projected curve is HDUl in history mode, otherwise GP9FkAp when
        ' GP4Fkai is "a", else GP9Udlb.
        If Glvar.GP6Heai = "a" And Glvar.HDUl > 0 Then
            Udl = Glvar.HDUl
        Else
            If Glvar.GP4Fkai = "a" Then Udl = Glvar.GP9FkAp Else Udl = Glvar.GP9Udlb
        End If
        i1 = Dtdf(Prjd, Glvar.GP9SEd)

        i = -1
        Do
            i = i + 1
            Glvar.GYVtfG(i) = ProbaDens(i1, Udl, IVx, Glvar.GXULVT(i))
        Loop Until Glvar.GXULVT(i) = 0

        Vtfunktion = "o"
    End Function

    ''' <summary>
    ''' Returns the standard normal density of ln(Price/Mean) divided by the horizon volatility, so
    ''' its peak is 0.3989 at Price = Mean. With 365 days, volatility 20, mean 100 and price 110, z
    ''' ≈ 0.477 and the result is ≈ 0.356.
    ''' </summary>
    Public Function ProbaDens(Days As Integer, Mean As Single, Vola As Single, Price As Single) As Single
        Dim Gfktdf As Single
        Dim d1 As Single = Days
        Dim VolaG As Single = Vola * Math.Sqrt(d1 / 365.0) / 100
        ' Zero days or zero volatility give a flat zero curve instead of a division by zero.
        If VolaG = 0 Then ProbaDens = 0 : Exit Function
        Gfktdf = Math.Log(Price / Mean) / VolaG

        ProbaDens = Math.Exp(-(Gfktdf * Gfktdf / 2)) / Math.Sqrt(2 * Math.PI)
    End Function
    ''' <summary>
    ''' Builds the theta curves over the GXULVT grid for the position with the earliest expiry. It
    ''' stops at the zero sentinel that Vtfunktion sets, so it must run after the grid is built.
    ''' </summary>
    Public Function Thetafunction(Prjd As Integer) As Char
        Dim dta, i, ia, pa, Pr As Integer
        Dim Udf, Vt, Fkps As Single
        Dim X1GB As Single
        Dim xODat As OptBrchngn.ODaten

        X1GB = Glvar.GP9Sysl
        If Glvar.GP9Udlb <= 0.1 Then Thetafunction = "e" : Exit Function
        ' A stored theta price outside a quarter to four times GP9Udlb is reset to GP9Udlb.
        If Glvar.GP9Udlb > 0 And (Glvar.GTtaUdl <= Glvar.GP9Udlb / 4 Or Glvar.GTtaUdl > Glvar.GP9Udlb * 4) _
           Then Glvar.GTtaUdl = Glvar.GP9Udlb
        If Glvar.GP6Heai = "i" Then
            If Glvar.GTtaUdl < Glvar.GeXu Or Glvar.GTtaUdl > Glvar.GeXo Then
                Udf = Glvar.GP9Udlb
            Else
                Udf = Glvar.GTtaUdl
            End If
        Else
            If Glvar.HDUl <= 0.01 Then Thetafunction = "e" : Exit Function
            Vt = Glvar.GTtaUdl * 1.005
            Vt = Glvar.GTtaUdl / 1.005
            ' In history mode, a new HDUl replaces the stored price and is remembered in GTtaUdlA;
            ' otherwise the stored GTtaUdl is kept.
            If Glvar.HDUl <> Glvar.GTtaUdlA Then Glvar.GTtaUdlA = Glvar.HDUl : Udf = Glvar.HDUl Else Udf = Glvar.GTtaUdl
        End If
        Glvar.GTtaUdl = Udf

        ' The first pass finds the earliest EVT among active slots, and the second breaks ties by
        ' the earliest EOHdt; both start from the same fixed initial minimum.
        dta = 855642673
        For i = 1 To 16
            If Glvar.ETra(i) = "a" And Glvar.EVT(i) < dta Then dta = Glvar.EVT(i) : Pr = i
        Next i
        ia = 855642673
        For i = 1 To 16
            If Glvar.ETra(i) = "a" And Glvar.EVT(i) = dta And Glvar.EOHdt(i) < ia Then ia = Glvar.EOHdt(i) : Pr = i
        Next i

        Dim SiR(Glvar.GXmxh + 17 + 2) As Single
        ' SiR is filled by SerThAufb, and the 7th character of the position label selects its
        ' type.
        Dim Typ As Char = Mid(Glvar.EODtlbl(Pr), 7, 1)
        If SerThAufb(Glvar.EOHdt(Pr), Glvar.EVT(Pr), Glvar.ESt(Pr), Typ, SiR) = "e" Then Thetafunction = "e" : Exit Function
        xODat = OpzinStrukt(Pr)

        Dim ix2 As Single
        Dim RPR(5) As Single
        Dim L(4) As Single
        pa = 0
        ix2 = 0
Coolx:
        Glvar.GYVtfE(pa) = 0
        Glvar.GYVtfE(pa + 1) = 0
        ' The expiry curve uses GP9SSt as both dates and GP9Udlb as the price; element 4 of the
        ' OPZerlegung result is plotted, and ix2 tracks its maximum.
        If xODat.IV > 0.2 Then
            RPR = OPZerlegung(Pr, Glvar.GP9SSt, Glvar.GP9SSt, SiR(pa), _
            Glvar.GP9TPCu, Glvar.GP9Udlb, Glvar.GXULVT(pa))
            If RPR(0) = 0 Then Glvar.GYThEPr(pa) = 0 : Glvar.GYVtfE(pa) = 0 Else Glvar.GYThEPr(pa) = Glvar.EPr(Pr) : Glvar.GYVtfE(pa) = RPR(4)
            If Glvar.GYVtfE(pa) > ix2 Then ix2 = Glvar.GYVtfE(pa)
        End If

        pa = pa + 1
        If Glvar.GXULVT(pa) <> 0 Then GoTo Coolx
        Glvar.GP9TSkf = ix2

        ' With GP9FlVTvr "f", the curve is scaled so its maximum becomes 100. A maximum of 2.5
        ' gives factor 40, so 1.25 becomes 50.
        If Glvar.GP9FlVTvr = "f" And Glvar.GP9TSkf > 0 Then
            Fkps = 100 / Glvar.GP9TSkf
            pa = 0
Coolyz:
            Glvar.GYVtfE(pa) = Glvar.GYVtfE(pa) * Fkps
            pa = pa + 1
            If Glvar.GXULVT(pa) <> 0 Then GoTo Coolyz
        End If

        ' In history mode, SiR is rebuilt starting from Prjd before the projected curve is
        ' computed.
        If Glvar.GP6Heai = "a" Then
            If Glvar.HDUl < 0.1 Then Thetafunction = "e" : Exit Function
            If SerThAufb(Prjd, Glvar.EVT(Pr), Glvar.ESt(Pr), Typ, SiR) = "e" Then Thetafunction = "e" : Exit Function
        End If

        xODat = OpzinStrukt(Pr)
        xODat.VrfM = -1
        Dim ldif As Single = Glvar.GP7IVAk - Glvar.GP7IVEk
        Glvar.GVtIV = IVATMS(Prjd)
        Glvar.GVtIVv = ldif

        ix2 = 0
        xODat.Gr = "k"
        xODat.hdt = Glvar.GP9SSt
        xODat.Prjd = Prjd
        Dim tzins As Single = ZaNbF(Pr)
        pa = 0
Coolxw:
        Glvar.GYVtfG(pa) = 0
        Glvar.GYVtfG(pa + 1) = 0
        Glvar.GYThfPr(pa) = 0
        Glvar.GYThfPr(pa + 1) = 0
        Glvar.GYThfIVat(pa) = 0
        Glvar.GYThfIVat(pa + 1) = 0
        If xODat.IV > 0.2 Then
            RPR = OPZerlegung(Pr, Glvar.GP9SSt, Prjd, SiR(pa), _
              Glvar.GP9TPCu, Udf, Glvar.GXULVT(pa))
            ' The OPZerlegung result elements are spread over the GYThf* arrays; a result whose
            ' element 0 is not positive leaves that point at zero.
            If RPR(0) > 0 Then
                Glvar.GYThGPr(pa) = RPR(4)
                Glvar.GYVtfG(pa) = RPR(4)
                Glvar.GYThfPr(pa) = RPR(4)
                Glvar.GYThfInWrt(pa) = RPR(1)
                Glvar.GYThfZins(pa) = RPR(3)
                Glvar.GYThfIVat(pa) = RPR(2)
                Glvar.GYThfPraem(pa) = RPR(5)
                Glvar.GYThfRestDiv = RPR(6)
            End If
            If Glvar.GYVtfE(pa) > ix2 Then ix2 = Glvar.GYVtfE(pa)
        End If

        pa = pa + 1
        If Glvar.GXULVT(pa) <> 0 Then GoTo Coolxw

        ' The projected curve is scaled by the expiry curve's maximum, GP9TSkf, so both curves
        ' share one scale and this one can exceed 100.
        If Glvar.GP9FlVTvr = "f" And Glvar.GP9TSkf > 0 Then
            Dim Fkpsw As Single = 100 / Glvar.GP9TSkf
            pa = 0
Coolyy:
            Glvar.GYVtfG(pa) = Glvar.GYVtfG(pa) * Fkpsw
            pa = pa + 1
            If Glvar.GXULVT(pa) <> 0 Then GoTo Coolyy
        End If

        Glvar.GP9TtarfP = Glvar.GP9TSkf
        Thetafunction = "o"
    End Function

    ''' <summary>
    ''' Returns EZins for an active slot whose label has A, E or C as its 3rd character, otherwise
    ''' 0.
    ''' </summary>
    Public Function ZaNbF(Zln As Integer) As Single
        If Glvar.ETra(Zln) <> "a" Then Return 0

        Dim h As String = Mid(Glvar.EODtlbl(Zln), 3, 1)
        If h = "A" Or h = "E" Or h = "C" Then
            Return Glvar.EZins(Zln)
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Subtracts the intrinsic value from an option price. A call at 12 with strike 100 and
    ''' underlying 110 gives 2; any PC other than "C" or "P" leaves the price unchanged.
    ''' </summary>
    Public Function ZwHrr(PC As Char, OPr As Single, Strike As Single, Underl As Single) As Single

        If PC = "C" AndAlso Underl > Strike Then OPr = OPr - (Underl - Strike)
        If PC = "P" AndAlso Underl < Strike Then OPr = OPr - (Strike - Underl)
        Return OPr

    End Function
    ''' <summary>
    ''' Intrinsic value of a call ("C") or put ("P"). A put with strike 100 and underlying 90 gives
    ''' 10, and out of the money or another PC gives 0.
    ''' </summary>
    Public Function IwHrr(PC As Char, Strike As Single, Underl As Single) As Single
        Dim IWert As Single = 0
        If PC = "C" AndAlso Underl > Strike Then IWert = Underl - Strike
        If PC = "P" AndAlso Underl < Strike Then IWert = Strike - Underl
        Return IWert

    End Function

End Module
