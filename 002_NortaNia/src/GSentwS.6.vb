' Module-level routines that turn per-slot option and bond data into value rows over the GXUl grid
' of underlying values, and then combine those rows into group totals. Every grid loop walks GXUl,
' or GXULVT in SerThAufb, until it reaches a zero entry, which acts as the terminator. SerThAufb
' interpolates values from strike series, SumDiv totals dividends for one ODaten record, and
' OPZerlegung splits a priced option value into its components. GYOEaw, GrArbitrage and
' GrArbitrageRT fill arbitrage arrays for up to 16 option slots and 2 bond slots and set the chart
' scale globals. GGruppieren then reads those arrays, including the GYOEa and GYBEa arrays that
' GYOEaw writes, so GYOEaw must run first for the totals to be current.
Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
Imports DVB = Microsoft.VisualBasic
Imports OptBrchngn
Partial Module GSentwS
    
    ''' <summary>
    ''' Gets the strike, CIV and PIV series from OptSer and returns "e" if any is flagged bad or
    ''' there are fewer than three strikes. Otherwise, for each GXULVT value it finds the strike
    ''' interval holding that value and writes the first element of LIpfk's result into IVs. IVs
    ''' must have room for every GXULVT index up to and including the zero terminator.
    ''' </summary>
    Private Function SerThAufb(ByVal Hdt As Integer, ByVal Vrf As Integer, ByVal Str As Single, ByVal EA As Char, ByRef IVs() As Single) As String
        Dim Stks() As Single
        Stks = OptSer(Hdt, Vrf, Str, EA, "Stk")
        ' A negative first element is the failure signal from OptSer.
        If Stks(0) < 0 Then
            SerThAufb = "e"
            Exit Function
        End If
        Dim CIVe() As Single
        CIVe = OptSer(Hdt, Vrf, Str, EA, "CIV")
        If CIVe(0) < 0 Then
            SerThAufb = "e"
            Exit Function
        End If
        Dim PIVe() As Single
        PIVe = OptSer(Hdt, Vrf, Str, EA, "PIV")
        If PIVe(0) < 0 Then
            SerThAufb = "e"
            Exit Function
        End If
        Dim vOb(2) As Single
        Dim y As Single
        Dim uh As Integer
        uh = Stks.Length - 1
        ' uh is the last index, so a two-strike series (uh = 1) is rejected.
        If uh < 2 Then
            SerThAufb = "e"
            Exit Function
        Else
            Dim i As Integer
            Dim j As Integer
            Dim vUb As Integer
            vUb = -1
            j = 0
            ' The body runs before the Until test, so the terminator's slot in IVs is also
            ' written.
            Do
                vUb = vUb + 1
                y = Glvar.GXULVT(vUb)
                IVs(vUb) = 0
                ' The search resumes at the last matched index j, which assumes GXULVT ascends; a
                ' value below an earlier match is not found and keeps 0.
                For i = j To uh - 1
                    ' Intervals are half-open. With strikes 90, 100 and 110, y = 100 matches i = 1
                    ' (100..110), while y = 110 matches nothing and its IVs entry stays 0. CIVe
                    ' and PIVe are indexed in step with Stks.
                    If Stks(i) <= y And Stks(i + 1) > y Then
                        If Glvar.GP9TPCu = "C" Then
                            vOb = LIpfk(y, Stks(i), Stks(i + 1), CIVe(i), CIVe(i + 1))
                        Else
                            vOb = LIpfk(y, Stks(i), Stks(i + 1), PIVe(i), PIVe(i + 1))
                        End If
                        IVs(vUb) = vOb(0)
                        j = i
                        Exit For
                    End If
                Next i
            Loop Until Glvar.GXULVT(vUb) = 0
        End If
        SerThAufb = "o"
    End Function
        
    ''' <summary>
    ''' Returns the dividend amount for ox, taking the third character of ODtlbl as the mode. Mode
    ''' "C" scales IDiv by a day ratio, mode "A" counts scheduled payments, and every other mode
    ''' returns 0.
    ''' </summary>
    Function SumDiv(ByRef ox As ODaten) As Single
        Dim IDv As Single
        IDv = ox.IDiv
        If IDv <= 0 Then
            SumDiv = 0
            Exit Function
        End If
        Dim Tfl As String
        Tfl = Mid(ox.ODtlbl, 3, 1)
        If Tfl = "C" Then
            Dim Dspc As Integer
            ' Example for mode "C": Dtdf(hdt,Vrf) = 200, Dtdf(Prjd,Vrf) = 50 and IDiv = 2 give 2 *
            ' 50 / 200 = 0.5.
            Dspc = Dtdf(ox.hdt, ox.Vrf)
            Dim Dsps As Single
            Dsps = Dspc
            Dim Dps As Integer
            Dps = Dtdf(ox.Prjd, ox.Vrf)
            ' A zero difference would make the divisor zero, so 0 is returned instead.
            If Dspc = 0 Then
                SumDiv = 0
                Exit Function
            Else
                Dim dFaktor As Single
                dFaktor = Dps / Dsps
                SumDiv = ox.IDiv * dFaktor
                Exit Function
            End If
        ElseIf Tfl = "E" Then
            SumDiv = 0
            Exit Function
        ElseIf Tfl <> "A" And Tfl <> "C" And Tfl <> "E" Then
            SumDiv = 0
            Exit Function
        End If
        Dim Dsp As Integer
        ' DDiv(0) is the start of the payment schedule; a zero start means there is nothing to
        ' count.
        Dsp = ox.DDiv(0)
        If Dsp = 0 Then
            SumDiv = 0
            Exit Function
        End If
        Dim Dfr As Integer
        ' Divfrq 1, 2 and 4 map to the DtneE step sizes 365, 183 and 91; any other value returns
        ' 0.
        Dfr = ox.Divfrq
        If Dfr = 0 Then
            SumDiv = 0
            Exit Function
        ElseIf Dfr = 1 Then
            Dfr = 365
        ElseIf Dfr = 2 Then
            Dfr = 183
        ElseIf Dfr = 4 Then
            Dfr = 91
        Else
            SumDiv = 0
            Exit Function
        End If
        Dim Dpj As Integer
        Dim Dvf As Integer
        Dpj = ox.Prjd
        Dvf = ox.Vrf
        Dim i As Integer
        i = Dsp
        ' Steps from DDiv(0) until the date passes Prjd, so the first counted date is the first
        ' one after Prjd. Any step result outside the fixed bounds aborts with 0.
        Do While i <= Dpj
            i = DtneE(i, Dfr)
            If i < 26804240 Or i > 558895665 Then
                SumDiv = 0
                Exit Function
            End If
        Loop
        ' If the first date after Prjd already lies beyond Vrf, no payment falls in the window.
        If i > Dvf Then
            SumDiv = 0
            Exit Function
        End If
        Dim Ste As Single
        Ste = 0
        ' Adds IDiv once per step date in (Prjd, Vrf]. Example: IDiv = 1.5 with two dates up to
        ' Vrf and a third beyond it gives 3.0.
        Do While i <= Dvf
            Ste = Ste + IDv
            i = DtneE(i, Dfr)
            If i < 26804240 Or i > 558895665 Then
                SumDiv = 0
                Exit Function
            End If
        Loop
        SumDiv = Ste
    End Function
        
    ''' <summary>
    ''' Copies OpzinStrukt(ji), overrides its dates, volatility, type, underlying and strike, then
    ''' prices it with OPrsnbrchn and fills a 7-element result. Index 0 is 1 only on success. Index
    ''' 5 holds the price at Prjd and index 6 the SumDiv total. Index 4 is the sum of indexes 2 and
    ''' 3.
    ''' </summary>
    Function OPZerlegung( _
    ByVal ji As Integer, _
    ByVal Hdtx As Integer, _
    ByVal Prjdx As Integer, _
    ByVal IVx As Single, _
    ByVal PCx As Char, _
    ByVal Udl As Single, _
    ByVal Strike As Single _
    ) As Single()
        ' All slots start at 0 so that every early exit returns a zero array with index 0 at 0,
        ' which callers can test.
        Dim Zerleg(6) As Single
        Zerleg(0) = 0
        Zerleg(1) = 0
        Zerleg(2) = 0
        Zerleg(3) = 0
        Zerleg(4) = 0
        Zerleg(5) = 0
        Zerleg(6) = 0
        Dim Oox As ODaten
        Dim zWia As Single
        Dim aftsn As Single
        Dim uFhJa As Single
        Dim SGjry As Single
        Dim divh As Single
        Dim IpotEnd As Single
        Oox = OpzinStrukt(ji)
        Oox.VrfM = -1
        Oox.hdt = Hdtx
        Oox.Prjd = Prjdx
        Oox.IV = IVx
        Oox.PC = PCx
        Oox.KUl = Udl
        Oox.Stk = Strike
        Oox.Gr = "k"
        Call ZaNbF(ji)
        ' The dividend total is stored before the volatility check, so even early returns carry
        ' index 6.
        divh = SumDiv(Oox)
        Zerleg(6) = divh
        Dim Udbn As Single 'Od-K bleibender Underlyingwert
        Udbn = Udl - divh
        Dim Tlbl As String
        Tlbl = Mid(Oox.ODtlbl, 3, 1)
        Dim oc3 As String
        oc3 = Mid(Oox.ODtlbl, 7, 1)
        ' A volatility of 0.2 or below returns with only index 6 filled.
        If Oox.IV <= 0.2 Then
            OPZerlegung = Zerleg
            Exit Function
        End If
        ' Mode "E" always takes the aTki <= 0 branch, because SumDiv returns 0 for it.
        If Tlbl = "A" Or Tlbl = "C" Or Tlbl = "E" Then
            Dim aTki As Single
            ' Oox has not changed since divh was computed, so aTki equals divh.
            aTki = SumDiv(Oox)
            If aTki <= 0 Then
                ' Prices twice: once with the record's own Zins, then with Zins set to 0. aftsn is
                ' the change in ZwHrr's result between the two runs. Example: uFhJa = 3.2 and
                ' SGjry = 2.9 give aftsn = 0.3 and index 4 = 3.2.
                Oox = OPrsnbrchn(Oox)
                If Oox.Erg = "e" Then
                    OPZerlegung = Zerleg
                    Exit Function
                End If
                ' Non-positive prices and prices above 100000000 are treated as 0.
                If Oox.Pr <= 0 Or Oox.Pr > 100000000 Then Oox.Pr = 0
                IpotEnd = Oox.Pr 'Aktueller Optionswert zum Stichtag Prjd
                uFhJa = ZwHrr(Oox.PC, Oox.Pr, Oox.Stk, Oox.KUl)
                zWia = IwHrr(Oox.PC, Oox.Stk, Oox.KUl)
                Oox.Zins = 0
                Oox = OPrsnbrchn(Oox)
                If Oox.Erg = "e" Then
                    OPZerlegung = Zerleg
                    Exit Function
                End If
                If Oox.Pr <= 0 Or Oox.Pr > 100000000 Then Oox.Pr = 0
                SGjry = ZwHrr(Oox.PC, Oox.Pr, Oox.Stk, Oox.KUl)
                aftsn = uFhJa - SGjry
                Zerleg(0) = 1
                Zerleg(1) = zWia
                Zerleg(2) = SGjry
                Zerleg(3) = aftsn
                Zerleg(4) = (SGjry + aftsn)
                Zerleg(5) = IpotEnd
                OPZerlegung = Zerleg
                Exit Function
            End If
            ' Prices on the underlying reduced by the dividend total, with IDiv cleared so the
            ' total is not counted again. The "C" block repeats the same two assignments.
            If aTki > 0 Then
                'Dividendenabzug kann gemacht werden
                'IpotEnd kann errechnet werden
                Oox.KUl = Udbn
                Oox.IDiv = 0
                If Tlbl = "C" Then
                    Oox.KUl = Udbn
                    Oox.IDiv = 0
                End If
                Oox = OPrsnbrchn(Oox)
                ' Unlike the branch above, a pricing error here zeroes the price and continues
                ' rather than returning.
                If Oox.Erg = "e" Then Oox.Pr = 0
                If Oox.Pr <= 0 Or Oox.Pr > 100000000 Then Oox.Pr = 0
                IpotEnd = Oox.Pr 'Aktueller Optionswert zum Stichtag Prjd
                uFhJa = ZwHrr(Oox.PC, Oox.Pr, Oox.Stk, Udbn)
                zWia = IwHrr(Oox.PC, Oox.Stk, Udbn)
                Oox.Zins = 0
                Oox = OPrsnbrchn(Oox)
                If Oox.Erg = "e" Then Oox.Pr = 0
                If Oox.Pr <= 0 Or Oox.Pr > 100000000 Then Oox.Pr = 0
                SGjry = ZwHrr(Oox.PC, Oox.Pr, Oox.Stk, Oox.KUl)
                aftsn = uFhJa - SGjry
                Zerleg(0) = 1
                ' Index 1 becomes the remainder, so indexes 1 and 4 add up to index 5. Example:
                ' IpotEnd = 5 and uFhJa = 3.2 give 1.8.
                Zerleg(1) = IpotEnd - (SGjry + aftsn)
                Zerleg(2) = SGjry
                Zerleg(3) = aftsn
                Zerleg(4) = (SGjry + aftsn)
                Zerleg(5) = IpotEnd
                OPZerlegung = Zerleg
                Exit Function
            End If
        Else
            'Der default wenn keine Sonderbehandlung
            Oox = OPrsnbrchn(Oox)
            If Oox.Erg = "e" Then
                OPZerlegung = Zerleg
                Exit Function
            End If
            If Oox.Pr <= 0 Or Oox.Pr > 100000000 Then Oox.Pr = 0
            zWia = IwHrr(Oox.PC, Oox.Stk, Oox.KUl)
            Dim Opstnd As Single
            Opstnd = Oox.Pr - zWia
            uFhJa = Opstnd
            SGjry = 0
            Zerleg(0) = 1
            Zerleg(1) = zWia
            Zerleg(2) = Opstnd
            Zerleg(3) = SGjry
            Zerleg(4) = uFhJa
            Zerleg(5) = Oox.Pr
            OPZerlegung = Zerleg
            Exit Function
        End If
        OPZerlegung = Zerleg
        Exit Function
        'Terminal Zerlegung eines Optionswertes in Zeit- und Innere Optionswerte
    End Function
    
    ''' <summary>
    ''' Dispatches on GP9BFlArb: "a" runs GrArbitrageRT and "i" runs GYOEaw. Any other flag returns
    ''' the default Char value.
    ''' </summary>
    Function RTGruArb() As Char
        If Glvar.GP9BFlArb = "a" Then
            RTGruArb = GrArbitrageRT()
        ElseIf Glvar.GP9BFlArb = "i" Then
            RTGruArb = GYOEaw()
        End If
        Exit Function
        'Setup Gruppe Arbitrage, real time
    End Function
    
    ''' <summary>
    ''' Clears the arbitrage rows of the active slots, reprices each active option slot at every
    ''' grid value, and evaluates each active bond slot through GYBZsb1. Each row entry is the
    ''' slot's stored value (ESH or ges) minus the recomputed one. Returns "e" on the first failure
    ''' or exception, and "o" otherwise.
    ''' </summary>
    Function GYOEaw() As Char
        Dim iu As Integer
        iu = 1
        Do
            If Glvar.ETraa(iu) = "a" Then
                Dim ZwV As Integer
                ZwV = -1
                ' The clear also covers the terminator index, because the write comes before the
                ' Until test.
                Do
                    ZwV = ZwV + 1
                    Glvar.GYOEa(ZwV, iu) = 0
                Loop Until Glvar.GXUl(ZwV) = 0
            End If
            iu = iu + 1
        Loop Until iu > 16
        iu = 1
        Do
            If Glvar.EBTraa(iu) = "a" Then
                Dim ZwV As Integer
                ZwV = -1
                Do
                    ZwV = ZwV + 1
                    Glvar.GYBEa(ZwV, iu) = 0
                Loop Until Glvar.GXUl(ZwV) = 0
            End If
            iu = iu + 1
        Loop Until iu > 2
        Dim DnaqLv As Single
        ' The offset is applied only to the slot whose EVT equals EXAPI2Lz. Example: EXAPIGU2 =
        ' 105 and EXAPIGU1 = 100 shift grid value 90 to 95 for that slot.
        If Glvar.EXAPIGU2 > 0 Then
            DnaqLv = Glvar.EXAPIGU2 - Glvar.EXAPIGU1
        Else
            DnaqLv = 0
        End If
        Dim Disi As Single
        Dim fBg As Integer
        fBg = HtDat()
        Dim Sze As Single
        Try
            iu = 1
            Do
                If Glvar.ETraa(iu) = "a" Then
                    Dim Oox As ODaten = New ODaten
                    Dim Dax As Integer
                    Dax = GrAPIO(iu).Prjd
                    OZeileAkt(iu, Dax, Oox)
                    If Oox.Erg = "e" Then
                        Dim I As Integer
                        I = 0
                        ' Falls back to Bghdt(1) when Bghdt(0) is after RegaDatum, and to Bghdt(0)
                        ' otherwise.
                        If Glvar.Bghdt(0) > Glvar.RegaDatum Then I = 1
                        OZeileAkt(iu, Glvar.Bghdt(I), Oox)
                        If Oox.Erg = "e" Then
                            GYOEaw = "e"
                            Exit Function
                        End If
                    End If
                    GrAPIO(iu).IDiv = Oox.IDiv
                    If Glvar.EXAPIGU2 > 0 And Glvar.EVT(iu) = Glvar.EXAPI2Lz Then
                        Disi = DnaqLv
                    Else
                        Disi = 0
                    End If
                    Dim vmi As Integer
                    ' GrAPIO(iu) is replaced by the pricing result, so VrfM is restored before and
                    ' after each run to keep it the same for every grid value.
                    vmi = GrAPIO(iu).VrfM
                    Sze = Glvar.ESH(iu)
                    Dim ViCxs As Integer
                    ViCxs = 0
                    ' This loop stops before the terminator, which keeps the 0 written by the
                    ' clear.
                    Do
                        GrAPIO(iu).VrfM = vmi
                        GrAPIO(iu).KUl = Glvar.GXUl(ViCxs) + Disi
                        GrAPIO(iu) = OPrsnbrchn(GrAPIO(iu))
                        GrAPIO(iu).VrfM = vmi
                        If GrAPIO(iu).Erg = "e" Then
                            GYOEaw = "e"
                            Exit Function
                        End If
                        ' Example: ESH = 10 and ges = 7.5 store 2.5.
                        Glvar.GYOEa(ViCxs, iu) = Sze - GrAPIO(iu).ges
                        ViCxs = ViCxs + 1
                    Loop Until Glvar.GXUl(ViCxs) = 0
                End If
                iu = iu + 1
            Loop Until iu > 16
        Catch ex As Exception
            GYOEaw = "e"
            Exit Function
        End Try
        Dim Hdtow As Integer
        Hdtow = Glvar.Bghdt(0)
        iu = 1
        Dim Dc As BDaten
        Dim Dcys As BDaten
        Do
            If Glvar.EBTraa(iu) = "a" Then
                ' An error already stored in a bond slot aborts the whole routine.
                If GrAPIB(iu).Erg = "e" Then
                    GYOEaw = "e"
                    Exit Function
                End If
                Dc = BwzinStrukt(iu)
                ' Sze is taken before HistDEbzv runs on Dc, which is moved to the Bghdt(0) date.
                Sze = Dc.ges
                Dc.Prjd = Hdtow
                HistDEbzv(Dc)
                ' A failed HistDEbzv skips the slot, leaving its cleared zeros rather than
                ' failing.
                If Dc.Erg <> "e" Then
                    Dcys = GrAPIB(iu)
                    Dcys.MDiv = Dc.MDiv
                    Dcys.ADiv = 0
                    Dim ViCxs As Integer
                    ViCxs = 0
                    Do
                        Glvar.GYBEa(ViCxs, iu) = Sze - GYBZsb1(Dcys, fBg, Glvar.GXUl(ViCxs))
                        ViCxs = ViCxs + 1
                    Loop Until Glvar.GXUl(ViCxs) = 0
                End If
            End If
            iu = iu + 1
        Loop Until iu > 2
        ' GrSerber("a") runs only when Updvbi is False.
        If Glvar.Updvbi = False Then GrSerber("a")
        GYOEaw = "o"
    End Function
        
    ''' <summary>
    ''' For each grid index, including the terminator, and each of the 16 option slots, this resets
    ''' GYArb and GYHeArb to -1. For active slots whose ESt is within 0.1 of the grid value, it
    ''' stores a ratio built from GYOZsb and tracks the largest ratio for scaling. When ske is "a",
    ''' no scale is set and the result is the default Char value.
    ''' </summary>
    Private Function GrArbitrage(ByVal Prjd As Integer, ByVal ske As Char) As Char
        Dim j As Integer
        Dim Syzr As Integer
        Dim herYb As Single
        Dim hea As Single
        Dim xR As Single
        Dim MaxXr As Single
        MaxXr = 0
        Dim bfOaqt As ODaten
        Dim heOaqt As ODaten
        ' At least two nonzero grid values are required.
        If Glvar.GXUl(0) = 0 Or Glvar.GXUl(1) = 0 Then
            GrArbitrage = "e"
            Exit Function
        End If
        Glvar.HDUl = 0
        Syzr = -1
        Do
            Syzr = Syzr + 1
            j = 1
            Do
                Glvar.GYArb(Syzr, j) = -1
                Glvar.GYHeArb(Syzr, j) = -1
                If Glvar.ETraa(j) = "a" Then
                    If Math.Abs(Glvar.ESt(j) - Glvar.GXUl(Syzr)) < 0.1 Then
                        bfOaqt = OpzinStrukt(j)
                        bfOaqt.VrfM = -1
                        herYb = GYOZsb(j, bfOaqt, Glvar.GWIVE(j), Prjd, Glvar.EKU(j), "m", "s")
                        ' Example: herYb = -6, EKA = 2 and EBzvO = 3 give xR = 1. With GP9BFlAS
                        ' set to "a", xR is just 6.
                        xR = Math.Abs(herYb)
                        xR = xR / Glvar.EKA(j)
                        xR = xR / Glvar.EBzvO
                        If Glvar.GP9BFlAS = "a" Then xR = Math.Abs(herYb)
                        Glvar.GYArb(Syzr, j) = xR
                        If xR > MaxXr Then MaxXr = xR
                        ' When the row lookup succeeds, the ratio is recomputed on that row's KUl
                        ' instead of EKU and overwrites the first value. HDUl ends with the KUl of
                        ' the last successful lookup, or 0 after a failed one.
                        If Glvar.GP6Heai = "a" Then
                            OZeileAkt(j, Prjd, heOaqt)
                            heOaqt.hdt = Prjd
                            heOaqt.hdt = Prjd
                            If heOaqt.Erg = "e" Then
                                Glvar.GYHeArb(Syzr, j) = -1
                                Glvar.GYArb(Syzr, j) = -1
                                Glvar.HDUl = 0
                            Else
                                If Glvar.GP9BFlAS = "i" Then Glvar.GYHeArb(Syzr, j) = heOaqt.Pr Else Glvar.GYHeArb(Syzr, j) = Math.Abs(heOaqt.ges)
                                Glvar.HDUl = heOaqt.KUl
                                hea = heOaqt.KUl
                                bfOaqt = OpzinStrukt(j)
                                bfOaqt.VrfM = -1
                                herYb = GYOZsb(j, bfOaqt, Glvar.GWIVE(j), Prjd, hea, "m", "s")
                                xR = Math.Abs(herYb)
                                xR = xR / Glvar.EKA(j)
                                xR = xR / Glvar.EBzvO
                                If Glvar.GP9BFlAS = "a" Then xR = Math.Abs(herYb)
                                Glvar.GYArb(Syzr, j) = xR
                                If xR > MaxXr Then MaxXr = xR
                            End If
                        End If
                    End If
                End If
                j = j + 1
            Loop Until j > 16
        Loop Until Glvar.GXUl(Syzr) = 0
        Dim TA(6) As Single
        Dim TAs(6) As Single
        If ske <> "a" Then
            TA(0) = 0
            TA(1) = MaxXr
            TA(2) = 0
            TA(3) = 0
            TA(4) = 0
            TAs = Gskalier(TA)
            GeYu = TAs(2)
            GeYo = TAs(3)
            GeYSk = TAs(4)
            GYdu = GeYu
            GYdo = GeYo
            GYdsk = GeYSk
            GrArbitrage = "o"
        End If
    End Function
    
    ''' <summary>
    ''' Copies each matching active slot's stored Pr, or its absolute ges, into GYRTArb without
    ''' repricing. Non-matching slots get 0. When GP4Skeai is not "a", the scale comes from an
    ''' all-zero TA. GeGraus always runs afterwards.
    ''' </summary>
    Private Function GrArbitrageRT() As Char
        Dim j As Integer
        Dim Syzr As Integer
        If Glvar.GXUl(0) = 0 Or Glvar.GXUl(1) = 0 Then
            GrArbitrageRT = "e"
            Exit Function
        End If
        Glvar.HDUl = 0
        Syzr = -1
        Do
            Syzr = Syzr + 1
            j = 1
            Do
                Glvar.GYRTArb(Syzr, j) = 0
                If Glvar.ETraa(j) = "a" Then
                    If Math.Abs(Glvar.ESt(j) - Glvar.GXUl(Syzr)) < 0.1 Then
                        If Glvar.GP9BFlAS = "i" Then
                            Glvar.GYRTArb(Syzr, j) = GrAPIO(j).Pr
                        Else
                            Glvar.GYRTArb(Syzr, j) = Math.Abs(GrAPIO(j).ges)
                        End If
                    End If
                End If
                j = j + 1
            Loop Until j > 16
        Loop Until Glvar.GXUl(Syzr) = 0
        Dim ske As Char = Glvar.GP4Skeai
        If ske <> "a" Then
            Dim TA(6) As Single
            Dim TAs(6) As Single
            TA(0) = 0
            TA(1) = 0
            TA(2) = 0
            TA(3) = 0
            TA(4) = 0
            TAs = Gskalier(TA)
            GeYu = TAs(2)
            GeYo = TAs(3)
            GeYSk = TAs(4)
            GYdu = GeYu
            GYdo = GeYo
            GYdsk = GeYSk
        End If
        Call GeGraus()
        GrArbitrageRT = "o"
    End Function
    
    ''' <summary>
    ''' For each grid index before the terminator, sums the option (16) and bond (2) slot arrays
    ''' into group totals, then adds the carry amount and the dividend amounts. A slot counts when
    ''' ETraa is "a" under GP3Fl6 "i", or when ETra is "a" under GP3Fl6 "a", because And binds
    ''' tighter than Or.
    ''' </summary>
    Sub GGruppieren()
        Dim ze As Single 'Cashbetrag Vortrag
        ze = 0
        If Glvar.GP9FlVtg = "a" Then ze = Glvar.EVortrag Else ze = 0
        Dim VtO As Integer
        Dim ES, EG, EV As Single 'Einzeloptionswerte
        Dim DGE, DGG, DGV As Single
        Dim PEG As Single
        Dim AEs As Single 'Arbitrageeffekt
        Dim DivSCa As Single
        Dim DivSVt As Single
        DivSCa = 0
        DivSVt = 0
        If Glvar.GP9FlDiv = "a"c Then
            DivSCa = Glvar.EDivG
            DivSVt = Glvar.EDivV
        End If
        ' Returns before any write if there are fewer than two nonzero grid values.
        If Glvar.GXUl(0) = 0 Or Glvar.GXUl(1) = 0 Then Exit Sub
        Dim iy As Integer
        iy = 0
        Do
            ES = 0
            EG = 0
            EV = 0
            DGE = 0
            DGG = 0
            DGV = 0
            PEG = 0
            AEs = 0
            VtO = 1
            Do
                If ETraa(VtO) = "a" And GP3Fl6 = "i" Or ETra(VtO) = "a" And GP3Fl6 = "a" Then
                    ES = ES + GYOEs(iy, VtO)
                    EG = EG + GYOGs(iy, VtO)
                    ' A slot enters the V totals only once GP9PD reaches its EOHdt date.
                    If GP9PD >= EOHdt(VtO) Then
                        EV = EV + GYOVs(iy, VtO)
                    End If
                    DGE = DGE + GYOEk(iy, VtO)
                    DGG = DGG + GYOGk(iy, VtO)
                    If GP9PD >= EOHdt(VtO) Then
                        DGV = DGV + GYOVk(iy, VtO)
                    End If
                    PEG = PEG + GYOGhs(iy, VtO)
                    AEs = AEs + GYOEa(iy, VtO)
                End If
                VtO = VtO + 1
            Loop Until VtO > 16
            VtO = 1
            Do
                If EBTraa(VtO) = "a" And GP3Fl6 = "i" Or EBTra(VtO) = "a" And GP3Fl6 = "a" Then
                    ES = ES + GYBEs(iy, VtO)
                    EG = EG + GYBGs(iy, VtO)
                    If GP9PD >= EBHdt(VtO) Then
                        EV = EV + GYBVs(iy, VtO)
                    End If
                    DGE = DGE + GYBEk(iy, VtO)
                    DGG = DGG + GYBGk(iy, VtO)
                    If GP9PD >= EBHdt(VtO) Then
                        DGV = DGV + GYBVk(iy, VtO)
                    End If
                    PEG = PEG + GYBGhs(iy, VtO)
                    AEs = AEs + GYBEa(iy, VtO)
                End If
                VtO = VtO + 1
            Loop Until VtO > 2
            ' The carry ze goes into every total. DivSCa goes into the G, Ghs and Ea totals, and
            ' DivSVt goes into the V totals.
            GYGEs(iy) = ES + ze
            GYGGs(iy) = EG + ze + DivSCa
            GYGVs(iy) = EV + ze + DivSVt
            GYGEk(iy) = DGE + ze
            GYGGk(iy) = DGG + ze + DivSCa
            GYGVk(iy) = DGV + ze + DivSVt
            GYGGhs(iy) = PEG + ze + DivSCa
            GYGEa(iy) = AEs + ze + DivSCa
            iy = iy + 1
        Loop Until GXUl(iy) = 0
        ' Subtracts a linear term from the totals selected by each flag. Example: GDhUdE = 100,
        ' GXUl = 95 and GDhDfk = 0.5 give Ders = 2.5.
        If GDhDfkt >= 0 And GP9PD >= GDhDat Then
            iy = 0
            Dim Ders As Single
            Do
                Ders = (GDhUdE - GXUl(iy)) * GDhDfk
                If GP9FlSM = "a" Then
                    GYGGs(iy) = GYGGs(iy) - Ders
                    GYGVs(iy) = GYGVs(iy) - Ders
                End If
                If GP6Smai = "a" Then
                    GYGGk(iy) = GYGGk(iy) - Ders
                    GYGVk(iy) = GYGVk(iy) - Ders
                End If
                If GP6Heai = "a" Then
                    GYGGhs(iy) = GYGGhs(iy) - Ders
                End If
                ' GYGEa is adjusted under either of two flag combinations that depend on Updvbi.
                If (Glvar.Updvbi = False) And (GP9FlAPI <> "i") Then
                    GYGEa(iy) = GYGEa(iy) - Ders
                End If
                If (Glvar.Updvbi = True) And (Glvar.EXAPIVdG = "a") Then
                    GYGEa(iy) = GYGEa(iy) - Ders
                End If
                iy = iy + 1
            Loop Until GXUl(iy) = 0
        End If
        ' Both loops leave iy at the terminator index, so these lines zero the terminator entry of
        ' every total.
        GYGEs(iy) = 0
        GYGGs(iy) = 0
        GYGVs(iy) = 0
        GYGEk(iy) = 0
        GYGGk(iy) = 0
        GYGVk(iy) = 0
        GYGGhs(iy) = 0
        GYGEa(iy) = 0
    End Sub
        
    ''' <summary>
    ''' Returns ETra itself (the same array reference) unless Ts is not "a" and GSeGtgai is "a". In
    ''' that case a fresh 18-entry array marks slots 1 to 16 as "i" and leaves indexes 0 and 17 at
    ''' the default Char value.
    ''' </summary>
    Function GGruppOpt(ByVal Ts As Char) As Char()
        Dim Ntd(17) As Char
        If Ts = "a" Then
            GGruppOpt = ETra
            Exit Function
        End If
        Dim i As Integer
        If Glvar.GSeGtgai = "u" Then
            GGruppOpt = ETra
        ElseIf Glvar.GSeGtgai = "i" Then
            GGruppOpt = ETra
        ElseIf Glvar.GSeGtgai = "a" Then
            For i = 1 To 16
                Ntd(i) = "i"
            Next i
            For i = 1 To 16
                If Glvar.ETra(i) = "a" Then
                    ' A slot becomes "a" when it is active in ETra and the flag for its EGO group
                    ' (1 to 4) is set. Example: EGO(3) = 2 with GSeGBai set to "a" marks slot 3.
                    If Glvar.EGO(i) = 1 And Glvar.GSeGAai = "a" OrElse _
                        Glvar.EGO(i) = 2 And Glvar.GSeGBai = "a" OrElse _
                        Glvar.EGO(i) = 3 And Glvar.GSeGCai = "a" OrElse _
                        Glvar.EGO(i) = 4 And Glvar.GSeGDai = "a" Then
                        Ntd(i) = "a"
                    End If
                End If
            Next i
            GGruppOpt = Ntd
        Else
            GGruppOpt = ETra
        End If
        'Setup Gruppe Optionen
    End Function
End Module
