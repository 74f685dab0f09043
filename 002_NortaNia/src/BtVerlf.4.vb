' Builds the position's profit-and-loss curves and its chart choices from the per-underlying
' option table XOTDb. YaDtF is the entry point: it fills each active option deal's start state in
' opkS with SuOdt and OPb.OPrsnbrchn, copies opkS and bpkS into the working copies opkG and bpkG,
' and then runs once for every date. For each date, SysBerDK revalues the working copies at many
' underlying prices, ZLaZg turns each result into profit against the start state, and eTAusw reads
' the break-even and extreme prices into the YH0* arrays. ArbAna separately reads or linearly
' interpolates one option's IV or premium, and the combo-box handlers pick which option series the
' chart shows.
Imports System.Windows.Forms.DataVisualization.Charting
Imports OptBrchngn

Partial Public Class BtVerlf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills od from the XOTDb(Ix) table in three steps: find the expiry entry by Vrf and label,
    ''' then the strike, then copy IV, premium, dividends, rate and the signed total value. It
    ''' leaves od.Erg as "e" whenever any lookup fails.
    ''' </summary>
    Private Sub SuOdt(ByRef od As ODaten, ByVal Ix As Int32)         'Optionsgeschäft suchen
        Dim ODtlbl As String
        Dim i As Int32, j As Int32, k As Int32, Ls As Int32
        Dim ro As String, PC As Char, IDCtr As String, ddt As String, Vrf As String, Stk As String, Str As Single
        Dim a As String, Stra As Single

        od.Erg = "e"
        If XOTDb(Ix).iOpt Is Nothing Then Exit Sub
        If Ix > XOTDb.Length - 1 Then Exit Sub
        'OTDb auslesen
        Vrf = HItStr(od.Vrf)             'Die übergebenen Datenwerte
        Stk = SiToStr(od.Stk)
        PC = od.PC
        IDCtr = od.IdCtr
        Str = Vals(Stk)
        ODtlbl = od.ODtlbl
        ' Characters 5 and 6 of the label are replaced by "__" on both sides, so "ABCDxyEF" and
        ' "ABCDzwEF" match: only those two positions are ignored.
        ODtlbl = Mid(ODtlbl, 1, 4) + "__" + Mid(ODtlbl, 7, 2)
        Dim test As Int32 = 0

        Ls = XOTDb(Ix).iOpt.Length
        If Ls > 0 Then
            For i = 0 To Ls - 1
                If Vrf = XOTDb(Ix).iOpt(i).Vrf Then
                    ro = XOTDb(Ix).iOpt(i).Dtbl
                    ro = Mid(ro, 1, 4) + "__" + Mid(ro, 7, 2)
                    If ODtlbl = ro Then
                        test = 1 : Exit For
                    End If
                End If
            Next
            ' After the Exit For, i still holds the index of the matching expiry entry, and later
            ' lines use it.
            If test = 0 Then Exit Sub
            test = 0
            Ls = XOTDb(Ix).iOpt(i).Str.Length
            If Ls > 0 Then

                For k = 0 To Ls - 1
                    Stra = Vals(XOTDb(Ix).iOpt(i).Str(k))
                    ' Strikes are compared as numbers with a small tolerance, so "100" and "100.0"
                    ' match.
                    If Math.Abs(Str - Stra) < 0.00001 Then
                        test = 1 : Exit For
                    End If
                Next
                ' Only for these two exchange settings, a strike miss falls back to matching the
                ' contract id in the call or put id list; any other setting fails here.
                If test = 0 And (EBrse = "FBRSE_10" Or BUlBrse = "B3") Then

                    For k = 0 To Ls - 1
                        If PC = "C" Then
                            a = XOTDb(Ix).iOpt(i).CId(k)
                        Else
                            a = XOTDb(Ix).iOpt(i).PId(k)
                        End If
                        If a = IDCtr Then
                            test = 1 : Exit For
                        End If
                    Next
                    If test = 0 Then Exit Sub
                End If
                If test = 0 Then Exit Sub
                ' k is the offer index found by either search, and it selects IV and premium from
                ' the call or put columns.
                If od.PC = "C" Then
                    od.IV = Vals(XOTDb(Ix).iOpt(i).CIV(k))
                    od.Pr = Vals(XOTDb(Ix).iOpt(i).CPr(k))
                Else
                    od.IV = Vals(XOTDb(Ix).iOpt(i).PIV(k))
                    od.Pr = Vals(XOTDb(Ix).iOpt(i).PPr(k))
                End If

                ' Dividends are copied only when both target arrays have at least 4 slots; each
                ' entry also zeroes the next slot, so the copied list ends with a 0 marker.
                If Not (od.DDiv.Length < 4 Or od.BDiv.Length < 4) Then
                    Ls = XOTDb(Ix).LDv.Dt.Length
                    If Ls <= 0 Then
                        od.DDiv(0) = 0 : od.BDiv(0) = 0.0
                    Else
                        For j = 0 To Ls - 1
                            ddt = Trim(XOTDb(Ix).LDv.Dt(j))
                            If Not (ddt = "" Or ddt = " " Or ddt = "0") Then
                                ' Dividend dates and amounts are stored as hex digit strings, so
                                ' "&H" is prepended before parsing; a blank entry or "0" gives 0.
                                od.DDiv(j) = Vali("&H" + ddt)
                            Else
                                od.DDiv(j) = 0
                            End If
                            ddt = Trim(XOTDb(Ix).LDv.Dv(j))
                            If Not (ddt = "" Or ddt = " " Or ddt = "0") Then
                                od.BDiv(j) = Vali("&H" + ddt)
                            Else
                                od.BDiv(j) = 0.0
                            End If
                            od.DDiv(j + 1) = 0 : od.BDiv(j + 1) = 0
                        Next
                    End If
                End If
                ddt = Trim(XOTDb(Ix).iOpt(i).iDiv(k))
                If ddt = "" Or ddt = " " Or ddt = "0" Then
                    od.IDiv = 0
                Else
                    od.IDiv = Vals(ddt)
                End If

                ' The valuation date and the holding date are set to the table's date for Ix, and
                ' both KUl and UBgl take the table's underlying price OBgl.
                od.Gr = "k" : od.hdt = XDt(Ix) : od.Prjd = XDt(Ix)
                od.KUl = Vals(XOTDb(Ix).iOpt(i).OBgl)
                od.UBgl = od.KUl
                od.Zins = Vals(XOTDb(Ix).iOpt(i).Zins)
                ' Premium × Ka × BzvhO gives the deal's value, and "b" flips the sign, so a bought
                ' deal carries a negative value.
                od.ges = od.Pr * od.Ka * od.BzvhO
                If od.bs = "b" Then od.ges = -od.ges
                od.Erg = "o"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets bd's value from the underlying's price (Typ "U") or from a matching KFt entry's FPr,
    ''' and marks bd.Erg "o" only on success.
    ''' </summary>
    Private Sub SuBdt(ByRef bd As BDaten, ByVal Ix As Int32, ByVal eIx As Int32)         'Bewertungsgeschäft suchen
        Dim ubg As Int32, i As Int32
        Dim Vrf As String, Stk As String, Ubfw As Single

        bd.Erg = "e"
        If Ix > XOTDb.Length - 1 Then Exit Sub
        ' The default price is the general value for Ix, which is kept for Typ "U" when the table
        ' has fewer than two option entries.
        Ubfw = Vals(FAbgx(XOTDb(Ix)))
        If bd.Typ = "U" Then
            If XOTDb(Ix).iOpt.Length >= 2 Then
                ' With two or more entries, the deal's own index eIx takes OBgl from entry 0, and
                ' any other index takes it from entry 1.
                If Ix = eIx Then Ubfw = Vals(XOTDb(Ix).iOpt(0).OBgl) Else Ubfw = Vals(XOTDb(Ix).iOpt(1).OBgl)
            End If
        Else
            Vrf = HItStr(bd.Vrf)        'Die übergebenen Datenwerte
            Stk = bd.UFDtlBl
            Dim test As Int32 = 0
            ubg = XOTDb(Ix).KFt.Length
            If ubg <= 0 Then Exit Sub
            For i = 0 To ubg - 1
                ' Both Vrf and the label must match, and the first match wins; without a match
                ' bd.Erg stays "e".
                If Vrf = XOTDb(Ix).KFt(i).Vrf And XOTDb(Ix).KFt(i).Dtbl = Stk Then
                    Ubfw = Vals(XOTDb(Ix).KFt(i).FPr)
                    test = 1 : Exit For
                End If
            Next
            If test = 0 Then Exit Sub
        End If
        bd.Prjd = XDt(Ix)
        ' Same value rule as for options: price × Ka × Bzvh, negated for "b".
        bd.ges = Ubfw * bd.Ka * bd.Bzvh
        If bd.bs = "b" Then bd.ges = -bd.ges
        bd.Erg = "o"

    End Sub

    '***Kalkulation für Arbitragen*********************************************************
    'Eingabe: Ix: Index des Underlying
    '           ZNr: Index der Folgezeile
    '           Ofs: Zahlenwert, um den die Berechnung verschoben wird
    '           EAO: Buchstabe für Call oder Put im Datumslabel
    '           TAB: bestimmt, ob in der Seitentabelle (S) gesucht wird
    'Ausgabe: Array: (0) = 1 -> es hat funktioniert, (1) = Wert; sonst (0) = 0

    Private Function ArbAna(ByVal Ix As Int32, ByVal ZNr As Int32, ByVal Ofs As Single,
                                ByVal EAO As Char, ByVal PrIV As Char, ByVal TAB As String) As Single()

        Dim Ival As Single, KoasStr As Single, KoasPr As Single, Underlg As String
        Dim Koas1 As Single, Koas2 As Single
        Dim Gev(1) As Single
        Dim Str As Single, Pr As Single
        Dim i As Int32, a As String
        Dim Stre As Single
        Dim Fd As Single, ddt As String

        '************************Fehlerbedingungen**************************************************
        Gev(0) = 0.0 : Gev(1) = 0.0 : ArbAna = Gev
        ' Every early exit returns Gev as (0, 0), and callers test element 0 for success.
        If ZNr = 0 Then Exit Function
        If Not XOTDb(Ix).Erg = "Data" Then Exit Function
        Ival = Vals(FAbgx(XOTDb(Ix)))
        If Ival <= 0 Then Exit Function
        ' Dates are hex integers whose digits read as the date, so they compare in the same order
        ' as the digit strings; the start date comes from the first underlying's table, XOTDb(0).
        Dim BegDt As Int32 = Vali("&H" + XOTDb(0).VWI.Hdt)            'Grenzen für Buchungsdaten
        If BegDt < &H19801230 Or BegDt > &H21001230 Then Exit Function
        ddt = XOTDb(Ix).VWI.Hdt
        Dim ODt As Int32 = Vali("&H" + ddt)
        If ODt < &H19801230 Or ODt > &H21001230 Then Exit Function
        Dim Dt As Int32 = EVT(ZNr)
        If Dt < &H19800101 Or Dt > &H20501231 Then Exit Function
        Dim DtStr As String = Trim(Hex(Dt))
        ' NDD counts the days from the first table's date to the expiry, NDU from this
        ' underlying's date to the expiry; both feed the time scaling below.
        Dim NDD As Int32 = Dtdf(BegDt, Dt)

        Dim NDU As Int32 = Dtdf(ODt, Dt)
        If NDU <= 4 Then NDU = NDU

        '****************************Kalkulationssatz suchen*********************************
        Dim ML As Int32 = XOTDb(Ix).iOpt.Length - 1
        If ML < 0 Then Exit Function
        Dim DtIdx As Int32 = -1, IDRr As String
        ' The expiry entry must match the hex text of Dt, and character 7 of its label must equal
        ' EAO.
        For i = 0 To ML
            If DtStr = XOTDb(Ix).iOpt(i).Vrf Then
                a = XOTDb(Ix).iOpt(i).Dtbl
                a = Mid(a, 7, 1)                          'auf den Buchstaben kürzen (Call oder Put)
                If EAO = CChar(a) Then DtIdx = i : Exit For
            End If
        Next
        If DtIdx < 0 Then Exit Function
        ' At least two strikes are needed, because interpolation uses the neighbouring pair S1 and
        ' S1 + 1.
        Dim IMt As Int32 = XOTDb(Ix).iOpt(DtIdx).Str.Length - 1 'Max.Index der Angebote
        If IMt < 1 Then Exit Function
        ' In the side table, only an exact hit is used: the contract id when BSeg is "10",
        ' otherwise the strike within 0.001. The first hit returns at once.
        If TAB = "S" Then                                  'Wenn in der Seitentabelle gerechnet wird
            Dim IDCtr As String = EIdCtr(ZNr)

            For i = 0 To IMt
                If XOTDb(Ix).VWI.BSeg = "10" Then
                    If EOPC(ZNr) = "C" Then
                        IDRr = XOTDb(Ix).iOpt(DtIdx).CId(i)
                    Else
                        IDRr = XOTDb(Ix).iOpt(DtIdx).PId(i)
                    End If
                    If IDRr <> IDCtr Then Continue For
                Else
                    Pr = Vals(XOTDb(Ix).iOpt(DtIdx).Str(i))
                    If Math.Abs(ESt(ZNr) - Pr) > 0.001 Then Continue For                'kein Volltreffer
                End If
                ' AwP1BFlIPr "I" reads implied volatility and any other value reads the premium; a
                ' negative number fails.
                If AwP1BFlIPr = "I" Then                               'jetzt haben wir einen Treffer
                    If EOPC(ZNr) = "C" Then
                        Underlg = XOTDb(Ix).iOpt(DtIdx).CIV(i)
                    Else
                        Underlg = XOTDb(Ix).iOpt(DtIdx).PIV(i)
                    End If
                Else
                    If EOPC(ZNr) = "C" Then
                        Underlg = XOTDb(Ix).iOpt(DtIdx).CPr(i)
                    Else
                        Underlg = XOTDb(Ix).iOpt(DtIdx).PPr(i)
                    End If
                End If
                Pr = Val(Underlg)
                If Pr < 0 Then Exit Function
                Gev(0) = 1.0 : Gev(1) = Pr : Return Gev
            Next
            Return Gev
        End If

        '**********************************Strike und Prämie finden******************************
        Dim S1 As Int32
        Dim eFib As Single

        eFib = Ofs
        ' With "a", the percentage shift is scaled by the square root of NDD / NDU: Ival 100, Ofs
        ' 5, NDD 36, NDU 9 gives sqrt(4) = 2, eFib 2.5, Ival 102.5. NDU of 0 sets eFib to 0.
        If AwP1BFll = "a" Then
            eFib = Math.Abs(eFib)
            eFib = Math.Sqrt(CSng(NDD) / CSng(NDU))               'Quadratwurzel
            If NDU > 0 Then
                eFib = Ofs / eFib
            Else
                eFib = 0
            End If
            Fd = Ival / 100.0
            Ival = Ival + Fd * eFib
        Else
            ' Otherwise Ofs is a plain percentage: Ival 100 and Ofs 3 give 103.
            Fd = Ival / 100.0
            Ival = Ival + Fd * Ofs
        End If
        S1 = -1
        ' The bracket search assumes ascending strikes: with strikes 90, 100 and 110, an Ival of
        ' 95 stops at S1 = 0.
        For i = 0 To IMt
            Str = Vals(XOTDb(Ix).iOpt(DtIdx).Str(i))
            ' When no bracket is found before the last strike, S1 becomes the second-to-last
            ' index, so an Ival of 80 or 120 is extrapolated from the 100/110 pair.
            If IMt = i Then S1 = i - 1 : If i >= 0 Then Exit For Else Exit Function
            Stre = Vals(XOTDb(Ix).iOpt(DtIdx).Str(i + 1))
            If Str <= Ival And Stre > Ival Then S1 = i : Exit For
        Next
        If S1 < 0 Then Return Gev                  'nix gefunden
        KoasStr = Vals(XOTDb(Ix).iOpt(DtIdx).Str(S1))  'zwischen diesem Strike und S1 + 1
        KoasPr = Vals(XOTDb(Ix).iOpt(DtIdx).Str(S1 + 1))
        ' Only "I" and "P" fill Koas1 and Koas2; any other flag leaves them 0, and the check below
        ' then returns failure.
        If AwP1BFlIPr = "I" Then
            If EOPC(ZNr) = "C" Then
                Koas1 = Vals((XOTDb(Ix).iOpt(DtIdx).CIV(S1)))
                Koas2 = Vals((XOTDb(Ix).iOpt(DtIdx).CIV(S1 + 1)))
            Else
                Koas1 = Vals((XOTDb(Ix).iOpt(DtIdx).PIV(S1)))
                Koas2 = Vals((XOTDb(Ix).iOpt(DtIdx).PIV(S1 + 1)))
            End If
        End If
        If AwP1BFlIPr = "P" Then
            If EOPC(ZNr) = "C" Then
                Koas1 = Vals((XOTDb(Ix).iOpt(DtIdx).CPr(S1)))
                Koas2 = Vals((XOTDb(Ix).iOpt(DtIdx).CPr(S1 + 1)))
            Else
                Koas1 = Vals((XOTDb(Ix).iOpt(DtIdx).PPr(S1)))
                Koas2 = Vals((XOTDb(Ix).iOpt(DtIdx).PPr(S1 + 1)))
            End If
        End If

        If Koas1 <= 0 Or Koas2 <= 0 Or KoasStr <= 0 Or KoasPr <= 0 Then
            Return Gev
        End If

        ' Two nearly equal strikes would make the slope meaningless, so this fails.
        If Math.Abs(KoasStr - KoasPr) < 0.01 Then Exit Function 'keine Differenz
        ' Strikes 100 and 110 with prices 5 and 3 at Ival 102.5 give a slope of -0.2 and a result
        ' of 4.5; a result of 0 or below counts as failure.
        Pr = Linintrpl(KoasStr, KoasPr, Koas1, Koas2, Ival)
        If Pr <= 0 Then Exit Function
        Gev(0) = 1.0 : Gev(1) = Pr
        Return Gev
    End Function

    '************************************************************************************************************
    Private Sub IhlFi(ByVal az As Int32)            'Werte auf ungültige Daten übertragen
        ' Walks rows 0 to az, remembering the last valid row, and overwrites each row marked
        ' invalid in XH0 with it. Open, high, low, close and base all take the remembered base
        ' value b, while G, IA and IB are copied. Invalid rows before any valid row receive 0.
        Dim G As Single, O As Single, H As Single, l As Single, c As Single, b As Single, IA As Single, IB As Single
        Dim i As Int32
        If az <= 0 Then Exit Sub
        For i = 0 To az
            If XH0(i) = 0 Then
                G = YH0G(i) : O = YH0Op(i) : H = YH0Hi(i) : l = YH0Lo(i) : c = YH0Cl(i) : b = YH0Bg(i) : IA = YH0IA(i) : IB = YH0IB(i)
            End If
            If XH0(i) > 0 Then
                YH0G(i) = G : YH0Op(i) = b : YH0Hi(i) = b : YH0Lo(i) = b : YH0Cl(i) = b : YH0Bg(i) = b : YH0IA(i) = IA : YH0IB(i) = IB
            End If
        Next
    End Sub
    '****************************************************************************************************************
    '---Parameter: PsIx = Datumindex
    '----Return: 1: ok, 0: nicht ermittelt
    Private Function YaDtF(ByVal PsIx As Int32) As Int32
        ' Returns 1 when the curves for all dates were evaluated and slots 0 and 1 of YH0PEs hold
        ' results; every failure path goes through Ersat1.
        Dim i As Int32, Ix As Int32, j As Int32, Dt As Int32
        Dim KUl As Single, Gel As Single, BHIx As Int32, BNIx As Int32, iat As Int32
        Dim Dek As Single, eFib As Single, Eaf As Single

        ' The "i" setting returns 0 without marking YH0PEs.
        If AwP1BFlT = "i" Then YaDtF = 0 : Exit Function
        If XDt.Length < 0 Or XH0eIx < 0 Then GoTo Ersat1
        If PsIx < 0 Or PsIx > XH0LuDIX Then GoTo Ersat1
        ' PsIx is clamped to XH0lgDIx, and the date at that index must be valid, because option
        ' data is looked up there.
        If PsIx > XH0lgDIx Then PsIx = XH0lgDIx
        If XH0(PsIx) > 0 Then GoTo Ersat1                   'Datum ist ungültig

        Dim Acdif As Int32 = 1
Nex1:
        ' Loop over the 16 option slots; a slot marked "i" is skipped, and any other slot must
        ' resolve, or the whole evaluation fails.
        If ETra(Acdif) = "i" Then GoTo Nex2
        Ix = -1
        ' A deal needs a valid date on or after its own date EOHdt, otherwise the evaluation
        ' fails.
        For j = 0 To XH0lgDIx             'Index Abrechungsdatum 
            If XH0(j) > 0 Then Continue For
            If EOHdt(Acdif) <= XDt(j) Then Ix = j : Exit For   'Ab Vertragsdatum
        Next
        If Ix < 0 Then GoTo Ersat1
        ' The start structure is built, then completed from the option table at date PsIx; its IV
        ' and dividends are copied back before pricing.
        opkS(Acdif) = OpzinStrukt(Acdif)
        opkn = opkS(Acdif)
        SuOdt(opkn, PsIx)               'Suchen in OTDB
        If opkn.Erg = "e" Then GoTo Ersat1
        opkS(Acdif).IV = opkn.IV
        opkS(Acdif).DDiv = opkn.DDiv
        opkS(Acdif).BDiv = opkn.BDiv
        opkS(Acdif).IDiv = opkn.IDiv
        ' OPb.OPrsnbrchn prices the start state, and the value in opkS(Acdif).ges is the reference
        ' that ZLaZg later compares against.
        opkS(Acdif) = OPb.OPrsnbrchn(opkS(Acdif))
        If opkS(Acdif).Erg = "e" Then GoTo Ersat1
Nex2:   Acdif += 1
        If Acdif <= 16 Then GoTo Nex1

        Acdif = 1
Nex5:
        ' Only the two valuation-deal slots are checked here, and only those marked "a".
        If EBTra(Acdif) = "a" Then
            Ix = -1
            For j = 0 To XH0lgDIx                 'Index Abrechungsdatum 
                If XH0(j) > 0 Then Continue For
                If EBHdt(Acdif) <= XDt(j) Then Ix = j : Exit For   'Ab Vertragsdatum
            Next
            If Ix < 0 Then GoTo Ersat1
            bpkS(Acdif) = BwzinStrukt(Acdif)
        End If
        Acdif += 1                          'Max 2 Geschäfte
        If Acdif < 3 Then GoTo Nex5

        ' Working copies start equal to the start states; SysBerDK then changes only the working
        ' copies.
        For Acdif = 1 To 16
            If ETra(Acdif) = "a" Then opkG(Acdif) = opkS(Acdif)
        Next
        For Acdif = 1 To 2
            If EBTra(Acdif) = "a" Then bpkG(Acdif) = bpkS(Acdif)
        Next

        Dim n1 As Single = 0.0
        ' The price grid for every date spans the first date's base value divided by 1.3 up to
        ' that value times 1.3.
        Dim KUe As Single = YH0Bg(0) * 1.3F : Dim KUu As Single = YH0Bg(0) / 1.3F
        Dim Ivt As Single = YH0Bg(0) / 200.0
        Dim Ga(2) As Single
        Dim Eb1(300) As Single, Lb1(300) As Single
        'Über die Datumsbereiche iterieren
        If AwP1BFlVtg = "a" Then n1 = EVortrag
        For i = 0 To XH0LuDIX
            Dt = XDt(i)                          'Datum feststellen
            ' Gel is the first date's base price, and eFib is the profit at that price on date Dt.
            Gel = YH0Bg(0) : KUl = YH0Bg(0)
            Ga = SysBerDK(Dt, Gel)
            If Ga(0) < 1.0 Then GoTo Ersat1
            eFib = ZLaZg(n1)
            KUl = KUu : iat = 0 : Dek = 1000000.0 : BHIx = -1 : BNIx = -1
            Do While KUl < KUe
                ' BHIx records the grid index nearest to Gel, measured before this point is
                ' stored.
                If Math.Abs(Gel - KUl) < Dek Then Dek = Math.Abs(Gel - KUl) : BHIx = iat
                Ga = SysBerDK(Dt, KUl)
                If Ga(0) < 1 Then GoTo Ersat1
                Eaf = ZLaZg(n1)
                Eb1(iat) = Eaf : Lb1(iat) = KUl : Ivt = KUl / 200.0
                ' Each step grows the price by 0.5 %, so the grid has about 106 points, well
                ' inside the 301-slot arrays.
                KUl = KUl + Ivt : iat += 1
                ' The first step past Gel is pulled back onto Gel, so Gel itself is a grid point
                ' and BHIx finds it at distance 0.
                If BNIx < 0 And KUl > Gel Then KUl = Gel : BNIx = 1
            Loop
            ' iat becomes the last filled index, which eTAusw uses as z.
            iat -= 1
            If BHIx < 0 OrElse eTAusw(i, Eb1, Lb1, iat, BHIx, eFib) = 0 Then GoTo Ersat1
        Next
        ' eTAusw sets the slot after its own to -1, so both slots hold results only after
        ' evaluation has reached date index 1.
        If YH0PEs(0) = -1 Or YH0PEs(1) = -1 Then
            YaDtF = 0
        Else
            YaDtF = 1
        End If
        Exit Function

Ersat1:
        ' Marking slot 0 with -1 signals to readers of YH0PEs that no curve is available.
        YH0PEs(0) = -1
        YaDtF = 0
    End Function

    '---Summe der Gegenwerte zum Datum Dt beim Kurs Ku berechnen
    '----Return: (0) = 1 wenn ok, (1) = Summe
    Private Function SysBerDK(ByVal Dt As Int32, ByVal Ku As Single) As Single()
        ' Sums the values of all active deals already started by Dt, with the underlying at Ku;
        ' any failed option valuation returns (0, 0).
        Dim i As Int32, Gg As Single, Dk As Single
        Dim Gg2(2) As Single
        Gg2(0) = 0.0 : Gg2(1) = 0.0
        '----Aktuelle Summe bestimmen
        Dk = 0.0
        For i = 1 To 16
            ' Deals whose date EOHdt is after Dt are neither revalued nor counted.
            If ETra(i) = "a" AndAlso EOHdt(i) <= Dt Then
                opkG(i).Prjd = Dt                     'Das neue Bewertungsdatum anpassen  
                opkG(i).KUl = Ku
                opkG(i).VrfM = -1
                opkG(i) = OPb.OPrsnbrchn(opkG(i))
                If opkG(i).Erg = "e" Then Return Gg2
                Dk += opkG(i).ges                 'Den Wert des Geschäftes zur bisherigen Summe hinzurechnen
            End If
        Next
        For i = 1 To 2
            If EBTra(i) = "a" AndAlso EBHdt(i) <= Dt Then
                ' A valuation deal's value is linear in the price, with the same "b" sign rule as
                ' in SuBdt.
                Gg = Ku * EBKA(i) * EBBzvh(i)
                If EBbs(i) = "b" Then
                    Gg = -Gg                                        'Die Richtung des Bewertungsgeschäftes regeln
                End If
                bpkG(i).ges = Gg
                Dk += Gg
            End If
        Next
        Gg2(0) = 1.0 : Gg2(1) = Dk
        Return Gg2
    End Function

    '----Differenz der Gegenwerte zum Ausgangswert plus Vortrag
    Private Function ZLaZg(ByVal GVPsIx As Single) As Single
        ' Profit is the start value minus the working value: a bought option valued -5 at the
        ' start and -7 now gives 2. GVPsIx is added as the carry.
        Dim Aca As Int32, ygl As Single
        ygl = 0.0

        For Aca = 1 To 16
            If ETra(Aca) = "a" Then
                ' A deal counts only when its working copy is dated no earlier than its start
                ' state.
                If opkG(Aca).Prjd >= opkS(Aca).Prjd Then
                    ygl = ygl + opkS(Aca).ges - opkG(Aca).ges
                End If
            End If
        Next

        For Aca = 1 To 2
            If EBTra(Aca) = "a" Then
                If bpkG(Aca).Prjd >= bpkS(Aca).Prjd Then
                    ygl = ygl + bpkS(Aca).ges - bpkG(Aca).ges
                End If
            End If
        Next

        Return ygl + GVPsIx
    End Function

    ''' <summary>
    ''' Reads a profit curve GVE over prices GVK (indices 0 to z, current point ki) and stores
    ''' break-even prices, the nearby maximum and the minimum of the positive region for date Ix.
    ''' Each stage found sets a bit in YH0PEs(Ix).
    ''' </summary>
    Private Function eTAusw(ByVal Ix As Int32, ByRef GVE() As Single, ByRef GVK() As Single, ByVal z As Int32, ByVal ki As Int32, ByVal GVBs As Single) As Int32
        eTAusw = 0
        Dim tE As Single = GVK(z), a0 As Single = GVK(0)
        Dim b As Single, PE As Single
        Dim tah, tau, tnp, tnu As Single
        ' Searching on both sides needs at least two points below and above ki; otherwise 0 is
        ' returned.
        If ki < 2 Or ki > z - 2 Then Exit Function

        YH0GOG(Ix) = 0.0 : YH0GUG(Ix) = 0.0
        YH0VOG(Ix) = 0.0 : YH0VUG(Ix) = 0.0
        YH0MGG(Ix) = 0.0 : YH0MVG(Ix) = 0.0
        Dim Skrt As Int32 = 0
        ' Loss boundaries and the maximum are searched for the first date, and for later dates
        ' only when the current profit is not negative.
        If Not (Ix > 0 And GVBs < 0) Then
            Dim i1, n1, n2, Gab As Int32
            Gab = 1
            ' Upward search for the first non-positive profit; the zero crossing between it and
            ' the point below becomes the upper break-even (bit 1).
            For n1 = ki + 1 To z
                If GVE(n1) <= 0.0 Then
                    tah = GVK(n1) : tau = GVK(n1 - 1)
                    tnu = GVE(n1) : tnp = GVE(n1 - 1)
                    b = LinInterp(tah, tau, tnu, tnp) : Skrt = Skrt Or 1 : Exit For
                End If
            Next
            ' After an unbroken For loop, n1 is z + 1, so "not found" uses the top grid price and
            ' clears Gab.
            If n1 > z Then b = tE : Gab = 0
            YH0GOG(Ix) = b
            ' Same search downward (bit 2); without a hit, the lowest grid price is used.
            For n1 = ki - 1 To 0 Step -1
                If GVE(n1) <= 0.0 Then
                    tau = GVK(n1) : tah = GVK(n1 + 1)
                    tnp = GVE(n1) : tnu = GVE(n1 + 1)
                    b = LinInterp(tah, tau, tnu, tnp) : Skrt = Skrt Or 2 : Exit For
                End If
            Next
            If n1 < 0 Then b = a0 : Gab = 0
            YH0GUG(Ix) = b
            YH0PEs(Ix) = Skrt : YH0PEs(Ix + 1) = -1
            ' For later dates, an open side ends the evaluation as success.
            If Ix > 0 And Gab = 0 Then eTAusw = 1 : Exit Function
            If Gab <> 0 Then '----Maximum ermitteln
                ' Hill-climbing: first upward while the profit rises, then downward while it
                ' exceeds the best value so far, giving the local maximum around ki (bit 4).
                PE = -100000000.0 : i1 = ki
                For n2 = ki To z
                    If Not (GVE(n2) > PE) Then Exit For
                    PE = GVE(n2) : i1 = n2
                Next
                For n2 = ki - 1 To 0 Step -1
                    If Not (GVE(n2) > PE) Then Exit For
                    PE = GVE(n2) : i1 = n2
                Next
                YH0MGG(Ix) = GVK(i1)
                Skrt = Skrt Or 4 : YH0PEs(Ix) = Skrt : YH0PEs(Ix + 1) = -1
                If Ix > 0 Then eTAusw = 1 : Exit Function
            End If
        End If
        '---noch schauen wo die Mulde ist
        Dim i3, n3, n4, Gbc As Int32
        ' The positive region is bounded the same way, using the first positive profit above (bit
        ' 16) and below (bit 32).
        Gbc = 1
        For n3 = ki + 1 To z
            If GVE(n3) > 0.0 Then
                tah = GVK(n3) : tau = GVK(n3 - 1)
                tnu = GVE(n3) : tnp = GVE(n3 - 1)
                b = LinInterp(tah, tau, tnu, tnp) : Skrt = Skrt Or 16 : Exit For
            End If
        Next
        If n3 > z Then b = tE : Gbc = 0
        YH0VOG(Ix) = b
        For n3 = ki - 1 To 0 Step -1
            If GVE(n3) > 0.0 Then
                tau = GVK(n3) : tah = GVK(n3 + 1)
                tnp = GVE(n3) : tnu = GVE(n3 + 1)
                b = LinInterp(tah, tau, tnu, tnp) : Skrt = Skrt Or 32 : Exit For
            End If
        Next
        If n3 < 0 Then b = a0 : Gbc = 0
        YH0VUG(Ix) = b
        YH0PEs(Ix) = Skrt : YH0PEs(Ix + 1) = -1
        ' Without both boundaries, the minimum is not searched, but the result still counts as
        ' success.
        If Gbc = 0 Then eTAusw = 1 : Exit Function
        '----Das Minimum im positiven Bereich finden
        PE = 100000000.0 : i3 = ki
        ' Mirror of the maximum search: descend while the profit falls, in both directions (bit
        ' 64).
        For n4 = ki To z
            If Not (GVE(n4) < PE) Then Exit For
            PE = GVE(n4) : i3 = n4
        Next
        For n4 = ki - 1 To 0 Step -1
            If Not (GVE(n4) < PE) Then Exit For
            PE = GVE(n4) : i3 = n4
        Next
        Skrt = Skrt Or 64
        YH0PEs(Ix) = Skrt : YH0PEs(Ix + 1) = -1
        YH0MVG(Ix) = GVK(i3) : eTAusw = 1
    End Function

    '----Nullstelle der Geraden durch (uw, uk) und (ow, ok)
    Private Function LinInterp(ByVal ok As Single, ByVal uk As Single, ByVal ow As Single, ByVal uw As Single) As Single
        ' Interpolates the price at profit 0 from points (uw, uk) and (ow, ok): prices 100 and 101
        ' with profits 2 and -2 give 100.5. Profits closer than 0.1 give the midpoint.
        Dim qb As Single
        If Math.Abs(ow - uw) < 0.1 Then
            qb = (ok + uk) * 0.5                                        'fast waagerecht: Mittelwert
        Else
            qb = (ok - uk) / (ow - uw)                                  'Steigung
            qb = uk + (-uw) * qb
        End If

        Return qb
    End Function

    ''' <summary>
    ''' Linear value at wt on the line through (ux, uy) and (ox, oy); equal x values or an exception
    ''' return 0, which callers treat as failure.
    ''' </summary>
    Private Function Linintrpl(ByVal ux As Single, ByVal ox As Single, ByVal uy As Single, ByVal oy As Single, ByVal wt As Single) As Single
        Try
            Dim c, d, st As Single
            c = oy - uy : d = ox - ux
            If Math.Abs(d) < 0.00001 Then Return 0.0
            st = c / d
            Linintrpl = uy + st * (wt - ux)                        'Linearer Wert im Punkt wt
        Catch ex As Exception
            Return 0.0
        End Try
        Return Linintrpl
    End Function

    ''' <summary>
    ''' Refills both option lists with a header item followed by one line per active option deal:
    ''' number, C/P, strike and date.
    ''' </summary>
    Private Sub AwP1C1A_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles AwP1C2A.MouseDown, AwP1C1A.MouseDown
        If Grst = 0 Then Exit Sub                   'Erst starten, wenn die Positionsübersicht aktiviert ist
        If BtFlE = "a" Then Exit Sub                'Ereignisse stoppen, solange bearbeitet wird
        AwP1C1A.Items.Clear() : AwP1C2A.Items.Clear()
        AwP1C1A.Items.Add(" " + Txta.TAusw2 + "A")        'Text aus Auswertungstitel
        AwP1C2A.Items.Add(" " + Txta.TAusw2 + "B")

        Dim i As Int32, a As String
        For i = 1 To 16
            If ETra(i) = "a" Then
                ' One-digit numbers get a leading space so that every line starts with the number
                ' in two characters, as the selection handler expects.
                If i < 10 Then
                    a = " " + i.ToString + " " + EOPC(i).ToString + " " + Format(ESt(i), "0.####") + " - " + DItS(EVT(i), 7)
                Else
                    a = "" + i.ToString + " " + EOPC(i).ToString + " " + Format(ESt(i), "0.####") + " - " + DItS(EVT(i), 7)
                End If
                AwP1C1A.Items.Add(a) : AwP1C2A.Items.Add(a)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Item 0 is the header, so YH0OpA stays 0 unless an option line is chosen; the chart series
    ''' are then rebuilt.
    ''' </summary>
    Private Sub AwP1C1A_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles AwP1C1A.SelectedIndexChanged
        If Grst = 0 Then Exit Sub       'Erst starten, wenn die Positionsübersicht aktiviert ist
        If BtFlE = "a" Then Exit Sub    'Ereignisse stoppen, solange bearbeitet wird
        YH0OpA = 0
        If AwP1C1A.SelectedIndex > 0 Then                                       'die gewählte Option
            ' The text is trimmed and its first two characters are parsed: " 7 C ..." gives 7 and
            ' "12 C ..." gives 12.
            YH0OpA = Val(Trim(Mid(Trim(AwP1C1A.Text), 1, 2)))
        End If

        SerErst(1) : SerienYinit() : Serienbefln() : BtNlt.Start()                  'Im Graphen neu anlegen
    End Sub
End Class
