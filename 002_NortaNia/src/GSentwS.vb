' Builds the data for a payoff chart of up to 16 option positions and two base positions. GrSerber
' picks the active option and base selections and has GrSerXber lay out the x-axis of underlying
' prices in GXUl. It then fills per-position value rows at each of those prices for the E, G and V
' curve types through GYOEGVs and GYOEGVk, and finally regroups and writes the results. GXUl is
' shared state ending in a zero entry, and every fill loop here stops on that zero, so GrSerXber
' must run before GYOEGVs. When GP9BFlArb is "a", GrSerber takes the arbitrage path instead and
' computes no E, G or V rows.
Partial Module GSentwS
    Private OTDb As OTDatabaseModuleT.OTDatabaseT = New OTDatabaseModuleT.OTDatabaseT
    Private cbat As OTDatabaseModuleT.GMrkt
    Public XachseUeberDieZeit As String
    ''' <summary>
    ''' Working buffers for the smile path of GYOEGVs: volatilities and strikes are copied from the
    ''' OpDaktualerw result up to its first zero strike, so that list needs a zero within 1001
    ''' entries.
    ''' </summary>
    Private IVP(1000) As Single, IVB(1000) As Single, StkP(1000) As Single
    Private IVhlp As Single, HiIVATM As Single
    Public schgz As Integer = 0
    Public Sub GrSerber(ske As Char)
        ' With GP3Fl6 = "i", both the plain and the x selections are the "i" groups. Otherwise the
        ' plain selection is the "a" group while the x copies stay on "i". GrSerXber tests ETraax
        ' when deciding markers and labels.
        If GP3Fl6 = "i" Then
            ETraa = GGruppOpt("i")
            ETraax = ETraa
            EBTraa = GGruppBas("i")
            EBTraax = EBTraa
        Else
            ETraa = GGruppOpt("a")
            EBTraa = GGruppBas("a")
            ETraax = GGruppOpt("i")
            EBTraax = GGruppBas("i")
        End If
        If ske = "i" Then GSentw.Gphzoom()
        ' Must come before the value fills, because every row loop in GYOEGVs walks GXUl until its
        ' zero terminator.
        GrSerXber()
        If Updvbi And EXAPIVdG = "a" Then GYOEaw()
        ' The arbitrage branch writes its own output and returns, skipping all E/G/V rows and the
        ' regrouping below.
        If GP9BFlArb = "a" Then
            GrArbitrage(GP9PD, ske)
            Call GeGraus()
            Exit Sub
        End If
        GYOGhsw(GP9PD)
        Vtfunktion(GP9PD, SSmFk, GP9BFlVtf, GP9FlVT)
        ' Order is E (from GP9SSt), G (at GP9PD), then V (from GP9EVfi). E and the first V fill
        ' run only while GSserberf is "i", or, for V, also when an exercise is recorded. The last
        ' V call passes "U", so it recomputes only the base rows and keeps the option rows from
        ' any earlier V fill.
        If GSserberf = "i" Then GYOEGVs(GP9SSt, GP9PD, "E", "x")
        GYOEGVs(GP9PD, GP9PD, "G", "x")
        If GSserberf = "i" Then GYOEGVs(GP9EVfi, GP9PD, "V", "x")
        If GSserberf = "a" And EAuserlb = 1 And EAusuebg = 1 Then GYOEGVs(GP9EVfi, GP9PD, "V", "x")
        GYOEGVs(GP9EVfi, GP9PD, "V", "U")

        If GSserberf = "i" Then GYOEGVk(GP9SSt, GP9PD, "E", "x")
        GYOEGVk(GP9PD, GP9PD, "G", "x")
        If GSserberf = "i" Then GYOEGVk(GP9EVfi, GP9PD, "V", "x")
        If GSserberf = "a" And EAuserlb = 1 And EAusuebg = 1 Then GYOEGVk(GP9EVfi, GP9PD, "V", "x")
        GYOEGVk(GP9EVfi, GP9PD, "V", "U")

        ' After the first pass GSserberf is "i", so later calls always recompute the E and V
        ' curves as well.
        GSserberf = "i"
        GrFehlausschr("i")
        GrFehlausschr("a")
        ' GSeGtgai is forced to "u" for one extra grouping and GrYPGSk, then restored, so the
        ' final GGruppieren runs with the caller's setting.
        If ske = "i" Then
            Dim GSeGtgaix As Char = GSeGtgai
            GSeGtgai = "u"
            GGruppieren()
            GrYPGSk()
            GSeGtgai = GSeGtgaix
        End If
        GGruppieren()
        Wbfunktion(GP9PD, SSmFk)
        VARFunktion(GP9PD, SSmFk)
        Call GeGraus()
    End Sub
    ''' <summary>
    ''' Fills GXUl with chart prices from GeXu to GeXo, snapping grid points onto option strikes,
    ''' then sets buy/sell marker bits per point and a label per active option. Returns "o", or "e"
    ''' when the range is too narrow.
    ''' </summary>
    Private Function GrSerXber() As Char
        Dim poso(17) As Single
        Dim tezz As String
        Dim htz1, xmin, xmax, xinc As Single
        Dim zi, zip, z, zx, zex As Integer
        ' A range under 0.1 returns "e" without touching GXUl or the labels.
        If GeXo - GeXu < 0.1 Then
            GrSerXber = "e"
            Exit Function
        End If
        zi = -1
        z = 1
        ' Collects distinct strikes of options with ETra = "a". A strike is kept only at its last
        ' occurrence, because any later match within 0.0001 sets zip. zi ends at count minus 1, or
        ' -1 when there are none.
        Do While z <= 16
            zip = 0
            If ETra(z) = "a" Then
                For zx = z To 16
                    If ETra(zx) = "a" Then
                        If Math.Abs(ESt(z) - ESt(zx)) < 0.0001 And zx > z Then
                            zip = 1
                            Exit For
                        End If
                    End If
                Next
                If zip = 0 Then
                    zi += 1
                    poso(zi) = ESt(z)
                    poso(zi + 1) = 0
                End If
            End If
            z += 1
        Loop
        ' Exchange sort, ascending, over poso(0..zi).
        If zi > 0 Then
            For z = 0 To zi - 1
                For zx = z + 1 To zi
                    If poso(z) > poso(zx) Then
                        htz1 = poso(z)
                        poso(z) = poso(zx)
                        poso(zx) = htz1
                    End If
                Next zx
            Next z
        End If
        ' Example: GeXu 90, GeXo 110, GXmx 11 gives xinc 2 and a window of ±1. From 94 the next
        ' point is 96 with window [95,97), so a strike of 95.5 replaces it and the following
        ' target becomes 97.5.
        xinc = (GeXo - GeXu) / (GXmx - 1)
        Dim hhlpx As Single = xinc / 2
        GXUl(0) = GeXu
        z = 1
        Do
            htz1 = GXUl(z - 1) + xinc
            xmin = htz1 - hhlpx
            xmax = htz1 + hhlpx
            If zi < 0 Then
                GXUl(z) = htz1
                z += 1
            Else
                zip = 0
                For zx = 0 To zi
                    ' Each strike inside the window gets its own slot, so two close strikes both
                    ' appear. Filling stops once z reaches GXmx - 1.
                    If poso(zx) >= xmin And poso(zx) < xmax Then
                        GXUl(z) = poso(zx)
                        z += 1
                        zip = 1
                        If z >= GXmx - 1 Then Exit Do
                    End If
                Next zx
                If zip = 0 Then
                    GXUl(z) = htz1
                    z += 1
                End If
            End If
        Loop Until htz1 > GeXo Or z >= GXmx - 1
        ' Zero terminator that all later loops over GXUl rely on.
        GXUl(z) = 0
        zex = 0
        ' GrTxtm bit 1 marks a point whose strike belongs to a "b" option, bit 2 one for an "s"
        ' option; both bits can be set.
        Do
            GrTxtm(zex) = 0
            For z = 1 To 16
                ' Only options selected in ETraax whose EOHdt..EVT span contains GP9PD count.
                If ETraax(z) <> "a" Or GP9PD < EOHdt(z) Or GP9PD > EVT(z) Then
                    GoTo Loop1
                End If
                If Math.Abs(ESt(z) - GXUl(zex)) > 0.0001 Then GoTo Loop1
                If EObs(z) = "b" Then
                    GrTxtm(zex) = GrTxtm(zex) Or 1
                ElseIf EObs(z) = "s" Then
                    GrTxtm(zex) = GrTxtm(zex) Or 2
                End If
Loop1:
            Next z
            zex += 1
        Loop Until GXUl(zex) = 0
        ' GXUlEnd is the index of the last non-zero point, clamped to 0.
        GXUlEnd = zex - 1
        If GXUlEnd < 0 Then GXUlEnd = 0
        For z = 1 To 16
            ' The label joins number, EObs, EKA, EOPC, strike, expiry text, IV, price and ESH with
            ' "-".
            If ETraax(z) = "a" And GP9PD >= EOHdt(z) And GP9PD <= EVT(z) Then
                tezz = Format(z, "##") + "-"
                tezz += EObs(z) + "-"
                tezz += Format(EKA(z), "####") + "-"
                tezz += EOPC(z) + "-"
                tezz += "St." + Format(ESt(z), "0.##") + "-"
                tezz += "Ex." + DItS(EVT(z), 5) + "-"
                tezz += "IV " + Format(EIV(z), "0.00") + "-"
                tezz += "Pr." + Format(EPr(z), "0.00") + "-"
                tezz += "Gs." + Format(ESH(z), "0.00")
                Dim zes As String = EIdCtr(z)
                ' Appends at most 20 characters after the first "-" of EIdCtr, but only when that
                ' dash sits beyond the eighth character; otherwise nothing is appended.
                Dim zez As Integer = InStr(zes, "-")
                If zez > 8 Then
                    zes = "   -   " + Mid(zes, zez + 1, 20)
                Else
                    zes = ""
                End If
                tezz += zes
                GrTxtO(z) = tezz
            End If
        Next z
        GrSerXber = "o"
    End Function
    ''' <summary>
    ''' Fills value rows for curve type EGV (E, G or V) at every GXUl price. Options are filled
    ''' first (skipped when UDL is "U"), then the two base positions. Each value is the structure's
    ''' current total minus the value repriced at Strt and the shifted chart price. Returns "o", or
    ''' "e" when GXUl is not ready.
    ''' </summary>
    Private Function GYOEGVs(Strt As Integer, Strtx As Integer, EGV As Char, UDL As Char) As Char
        Dim zz As Single
        Dim z, zx As Integer
        Dim zbase, pOP As Single
        Dim zCB As Integer
        Dim XVG, LPrj As Single, IV1 As Integer
        Dim ODtn As OptBrchngn.ODaten
        Dim ODstrw As GSstrukt.ODaterw
        Dim IVaz As Single
        Dim DiffT, DiffG As Single
        Dim IVgz, NeSt, NDif As Single
        Dim EuAuv As Char
        Dim SBIV1 As GSstrukt.BDaten
        Dim DivSG, DivSV, DiffGx As Single
        Dim NDivT, DDivT As Integer
        Dim ADivx As Single
        ' At least two non-zero grid points are required.
        If GXUl(0) = 0 Or GXUl(1) = 0 Then
            GYOEGVs = "e" : Exit Function
        End If
        If UDL <> "U" Then
            ODtn = Nothing : ODstrw = Nothing
            If EGV = "E" Then
                EuAuv = "n"
            Else
                EuAuv = "m"
            End If
            ' With both flags set, the shift interpolates between ECoBw(2) and ECoBw(4). Example:
            ' 100 and 90, GP9Sysl 10, GP9Rz 4 gives NDif 1 and zbase 94.
            ECoBw = AGIT.ContBackw(ECtBwAEt, ECtBwAEZi, GP9PD)
            zCB = 0
            If ECoBw(0) = 1 And ECoBw(1) = 1 Then
                NDif = ECoBw(2) - ECoBw(4)
                NDif /= GP9Sysl
                zbase = ECoBw(2) - (NDif * (GP9Sysl - GP9Rz))
                zCB = 1
                GP9MCBGr = zbase
                ' E then uses ECoBw(2) itself and V uses ECoBw(4), while G keeps the interpolated
                ' value and records it in ECoBw(9).
                If EGV = "E" Then zbase = ECoBw(2)
                If EGV = "V" Then zbase = ECoBw(4)
                If EGV = "G" Then ECoBw(9) = zbase
            Else
                ECoBw(9) = 0
            End If
            For z = 1 To 16
                If ETra(z) <> "a" Then GoTo loop1
                ' Before the option's EOHdt its row is zero for every point.
                If Strt < EOHdt(z) Then
                    If EGV = "E" Then
                        zx = 0
                        Do
                            GYOEs(zx, z) = 0
                            zx += 1
                        Loop Until GXUl(zx) = 0
                        GoTo loop1
                    ElseIf EGV = "G" Then
                        zx = 0
                        Do
                            GYOGs(zx, z) = 0
                            zx += 1
                        Loop Until GXUl(zx) = 0
                        GoTo loop1
                    ElseIf EGV = "V" Then
                        zx = 0
                        Do
                            GYOVs(zx, z) = 0
                            zx += 1
                        Loop Until GXUl(zx) = 0
                        GoTo loop1
                    End If
                End If
                ' The exercised position gets a flat row of EPr × EKA × EBzvO for E and G. V makes
                ' the same check against Strtx below.
                If Strt >= EADatum And EAuserlb = 1 And EAusuebg = 1 And z = EAPosi Then
                    pOP = EPr(z) * EKA(z) * EBzvO
                    If EGV = "E" Then
                        zx = 0
                        Do
                            GYOEs(zx, z) = pOP
                            zx += 1
                        Loop Until GXUl(zx) = 0
                        GoTo loop1
                    ElseIf EGV = "G" Then
                        zx = 0
                        Do
                            GYOGs(zx, z) = pOP
                            zx += 1
                        Loop Until GXUl(zx) = 0
                        GoTo loop1
                    End If
                End If
                If EGV = "V" And Strtx >= EADatum And EAuserlb = 1 And EAusuebg = 1 And z = EAPosi Then
                    pOP = EPr(z) * EKA(z) * EBzvO
                    zx = 0
                    Do
                        GYOVs(zx, z) = pOP
                        zx += 1
                    Loop Until GXUl(zx) = 0
                    GoTo loop1
                End If
                XVG = 0
                ' The price shift applies only to options with the same EVT as option ECoBw(7).
                If ECoBw(0) = 1 And ECoBw(1) = 1 Then
                    Dim zzCx As Integer = ECoBw(7)
                    Dim zzCv As Integer = EVT(zzCx)
                    If EVT(z) = zzCv Then
                        XVG = zbase
                    Else
                        XVG = 0
                    End If
                End If
                ODtn = GSstrukt.OpzinStrukt(z)
                ODtn.VrfM = -1
                ODtn.Prjd = Strt
                zz = ODtn.ges
                LPrj = GYOZsb(z, ODtn, EIV(z), EOHdt(z), EKU(z), EuAuv, "s")
                DiffT = LPrj - zz
                DiffG = DiffT
                ' For G and V, the opening-price difference is scaled by the remaining days.
                ' Example: Ta1 60, Ta2 30 and a difference of 2 give DiffG 1. E uses it unscaled.
                If EGV = "G" Or EGV = "V" Then
                    Dim Ta1 As Integer = DtDf(EOHdt(z), EVT(z))
                    Dim Ta2 As Integer = DtDf(Strt, EVT(z))
                    DiffG = (LPrj - zz) / Ta1
                    DiffG *= Ta2
                End If
                ' Constant-volatility path: reprices with GWIVE(z) and adds DiffG.
                If GP9FlSml = "i" Then
                    zx = 0
                    Do
                        pOP = zz - GYOZsb(z, ODtn, GWIVE(z), Strt, GXUl(zx) + XVG, EuAuv, "s")
                        If EGV = "E" Then GYOEs(zx, z) = pOP + DiffG
                        If EGV = "G" Then GYOGs(zx, z) = pOP + DiffG
                        If EGV = "V" Then GYOVs(zx, z) = pOP + DiffG
                        zx += 1
                    Loop Until GXUl(zx) = 0
                    ' For G, also stores one value at price HDUl in GrMHeOPr.
                    If EGV = "G" And ESeSe = "i" And GP6Heai = "a" And HDUl > 0 Then
                        If EOHdt(z) = Strt And Math.Abs(GWIVE(z) - EIV(z)) < 0.1 Then
                            GrMHeOPr(z) = 0 : GrMHeIV(z) = IVhlp
                        Else
                            GrMHeOPr(z) = zz - GYOZsb(z, ODtn, GWIVE(z), Strt, HDUl + XVG, "m", "s")
                            GrMHeIV(z) = IVhlp
                        End If
                    End If
                End If
                ' Smile path: each grid price gets its own volatility from SSmlIVb, and no DiffG
                ' correction is added.
                If GP9FlSml = "a" Then
                    IV1 = EOHdt(z)
                    ODstrw = GSstrukt.OpzinStrukterw(z)
                    ODstrw.Prjd = IV1
                    ODstrw.Stka = "a"
                    ODstrw.IVa = EOPC(z)
                    If GP9FlSmsm = "a" Then
                        ODstrw.IVg = "a"
                    Else
                        ODstrw.IVg = "i"
                    End If
                    ODstrw = GSstrukt.OpDaktualerw(ODstrw)
                    ' Copies up to and including the first zero strike.
                    Dim i As Integer = -1
                    Do
                        i += 1
                        IVP(i) = ODstrw.IV(i)
                        IVB(i) = IVP(i)
                        StkP(i) = ODstrw.Stks(i)
                    Loop Until StkP(i) = 0
                    IVaz = ODtn.Stk
                    SSmlIVWI(z)
                    zx = 0
                    Do
                        NeSt = GXUl(zx) + XVG
                        IVgz = SSmlIVb(IV1, IV1, EKU(z), NeSt, IVaz, EuAuv, z, "s")
                        ' A result of 0 or less leaves ODtn.IV as it was, possibly the previous
                        ' grid point's value.
                        If IVgz > 0 Then ODtn.IV = IVgz
                        pOP = zz - GYOZsb(z, ODtn, GWIVE(z), Strt, NeSt, "n", "s")
                        If EGV = "E" Then GYOEs(zx, z) = pOP
                        If EGV = "G" Then GYOGs(zx, z) = pOP
                        If EGV = "V" Then GYOVs(zx, z) = pOP
                        zx += 1
                    Loop Until GXUl(zx) = 0
                    If EGV = "G" And ESeSe = "i" And GP6Heai = "a" And HDUl > 0 Then
                        If EOHdt(z) = Strt And Math.Abs(GWIVE(z) - EIV(z)) < 0.1 Then
                            GrMHeOPr(z) = 0 : GrMHeIV(z) = ODtn.IV
                        Else
                            IVgz = SSmlIVb(IV1, IV1, EKU(z), HDUl + XVG, IVaz, EuAuv, z, "s")
                            If IVgz > 0 Then ODtn.IV = IVgz
                            pOP = zz - GYOZsb(z, ODtn, GWIVE(z), Strt, HDUl + XVG, "n", "s")
                            GrMHeOPr(z) = pOP
                            GrMHeIV(z) = ODtn.IV
                        End If
                    End If
                End If
loop1:
            Next z
        End If
        SBIV1 = Nothing
        DivSG = 0
        DivSV = 0
        NDivT = 0
        DDivT = 0
        If EGV = "G" Then EDivG = 0
        If EGV = "V" Then EDivV = 0
        ' Base positions run for any UDL. Without a recorded interpolation zCB stays 0, so XVG is
        ' 0.
        For z = 1 To 2
            If EBTra(z) <> "a" Then GoTo loop2
            If Strt < EBHdt(z) Then
                If EGV = "E" Then
                    zx = 0
                    Do
                        GYBEs(zx, z) = 0
                        zx += 1
                    Loop Until GXUl(zx) = 0
                    GoTo loop2
                ElseIf EGV = "G" Then
                    zx = 0
                    Do
                        GYBGs(zx, z) = 0
                        zx += 1
                    Loop Until GXUl(zx) = 0
                    GoTo loop2
                ElseIf EGV = "V" Then
                    zx = 0
                    Do
                        GYBVs(zx, z) = 0
                        zx += 1
                    Loop Until GXUl(zx) = 0
                    GoTo loop2
                End If
            End If
            ' The base is shifted only when its EBKU matches ECoBw(3) within 0.01.
            If zCB = 1 And Math.Abs(ECoBw(3) - EBKU(z)) < 0.01 Then
                XVG = zbase
            Else
                XVG = 0
            End If
            SBIV1 = GSstrukt.BwzinStrukt(z)
            SBIV1.Prjd = Strt
            ' The call fills the SBIV1 fields read below: NDivT, DDiPD, Zins, ges and ADiv.
            OPb.GYBZvb(SBIV1)
            ' NDivT keeps the last positive count across both bases. DDivT becomes 1 if any base
            ' has a positive DDiPD.
            If SBIV1.NDivT > 0 Then NDivT = SBIV1.NDivT
            If SBIV1.DDiPD > 0 Then DDivT = 1
            EBzins(z) = SBIV1.Zins
            zz = SBIV1.ges
            zx = 0
            Do
                pOP = zz - OPb.GYBZsb1(SBIV1, Strt, GXUl(zx) + XVG)
                If EGV = "E" Then GYBEs(zx, z) = pOP
                If EGV = "G" Then GYBGs(zx, z) = pOP
                If EGV = "V" Then GYBVs(zx, z) = pOP
                zx += 1
            Loop Until GXUl(zx) = 0
            ADivx = 0
            If GP9FlDiv = "a" Then ADivx = SBIV1.ADiv
            If EGV = "G" And ESeSe = "i" And GP6Heai = "a" And HDUl > 0 Then
                GrMHeBPr(z) = zz - OPb.GYBZsb1(SBIV1, Strt, HDUl + XVG) + ADivx
            End If
            ' G sums ADiv over all included bases into EDivG.
            If EGV = "G" Then
                DivSG += SBIV1.ADiv
                EDivG = DivSG
            End If
            ' V sums only bases whose EBHdt is on or before Strtx.
            If EGV = "V" And EBHdt(z) <= Strtx Then
                DivSV += SBIV1.ADiv
                EDivV = DivSV
            End If
loop2:
        Next z
        DiffGx = EDivG
        ' For these exchange settings, EDivBov replaces the summed G dividend passed on.
        If EBrse = "FBRSE_10" Or BUlBrse = "B3" Then DiffGx = EDivBov
        DivGVAusschreiben(EGV, DiffGx, EDivV, DDivT, NDivT)
        GYOEGVs = "o"
    End Function
End Module
