''' <summary>
''' Keeps a set of up to 16 option rows and 2 base legs, held in shared E-prefixed arrays, aligned
''' with the B-prefixed tables that are read after each EztaTsta call. The Agae procedures build or
''' re-align rows in two steps: a series index comes from IOFiols, IOFiolsv or IOFiolsf, and a
''' strike index from IOFioss or IOFiolsst. Price, term, volatility, rate and dividend are then
''' copied from the tables, and Agaedef and AgaedefH fill unused rows from the last active one. Full
''' refreshes end with GesGr, then GesPoGr for totals, then EwritesS, which records S-prefixed
''' reference values and flags differences. Neusynchronisation and NeusynGrfk move the set to a new
''' EHdt: GewVerBer values the held positions there, CleanInput nets duplicate rows and rebuilds
''' through AgaedefH, and the EztaTsta inputs saved on entry are loaded again afterwards. KorrVerf,
''' KorrDivTerm, ContBackw and CtBwHistE adjust expiries, dividend entries and a two-expiry
''' continuation value.
''' </summary>
Module AGIT
    Private OTDb As New OTDatabaseModuleT.OTDatabaseT()
    ''' <summary>
    ''' Holds the market table last loaded by SuCtID; because it is module-level, the table stays
    ''' after that call returns.
    ''' </summary>
    Private cbaty As OTDatabaseModuleT.GMrkt

    ''' <summary>
    ''' Builds a default set from the tables for the current EHdt. All 16 option rows become the
    ''' same bought row with EOPC "C" and one contract, and both base legs become bought U legs with
    ''' one contract. The settings copied first, EBDtlbl through EBzvF, must be in place before the
    ''' rows are filled, because ESH and the base multiplier below read EBzvO.
    ''' </summary>
    Public Sub Agae()

        EBDtlbl = BDtlbl
        EBUr1 = BUr1
        EBUr2 = BUr2
        EATbeD = BTex
        EDfrq = BDifrq

        ' EVortrag and the NeuSynchrBov totals EVortrBov and EDivBov start at 0, so no earlier
        ' carried amount survives a fresh build.
        EHV = 20.0
        EHVT = 90.0
        EHVnF = 20.0
        EHVnFT = 90.0
        Ehve = "S"
        EVortrag = 0.0
        EDivBov = 0.0
        EVortrBov = 0.0
        EIDF = FTDiv
        EBzvO = BzvO
        EBzvF = BzvF

        Dim s As Integer
        ' All 60 dividend slots, indices 0 to 59, are copied whole, zero entries included;
        ' KorrDivTerm ends its scan of such an array at the first zero entry.
        For s = 0 To 59
            EExDD(s) = BDt(s)
            EExD(s) = BDi(s)
        Next s

        ' hf is the series index that IOFiols returns for the value 90, which is the same kind of
        ' value that is later kept in ELz and passed back to IOFiols by Agaedef.
        Dim hf As Integer = IOFiols(EHdt, 90)
        Dim Vert As Integer = BVD(hf)
        ' The third IOFioss argument carries the percentage distance of strike to underlying in
        ' Agaedef and EwritesS; here it is 0, paired with BSA(hf).
        Dim Stp As Integer = IOFioss(BSA(hf), hf, 0)
        Dim Strike As Single = Bst(hf, Stp)

        ' All 16 rows get identical contents taken from the single index pair hf and Stp.
        For s = 1 To 16
            ETra(s) = "a"
        Next s
        For s = 1 To 16
            EObs(s) = "b"
        Next s
        For s = 1 To 16
            EOPC(s) = "C"
        Next s
        For s = 1 To 16
            EOHdt(s) = EHdt
        Next s
        For s = 1 To 16
            EKU(s) = BSA(hf)
        Next s
        For s = 1 To 16
            ESt(s) = Strike
        Next s
        For s = 1 To 16
            EVT(s) = Vert
        Next s
        For s = 1 To 16
            EPr(s) = BCP(hf, Stp)
        Next s
        For s = 1 To 16
            EIdCtr(s) = BCId(hf, Stp)
        Next s
        For s = 1 To 16
            EKA(s) = 1
        Next s
        For s = 1 To 16
            ' Bought rows carry a negative ESH, equal to price times contracts times EBzvO: EPr
            ' 2.5, one contract and EBzvO 100 give -250. GesPoGr recomputes ESH with the same sign
            ' rule.
            ESH(s) = -(EPr(s) * EKA(s)) * EBzvO
        Next s
        For s = 1 To 16
            ELz(s) = BLt(hf)
        Next s
        For s = 1 To 16
            EIV(s) = BIVC(hf, Stp)
        Next s
        For s = 1 To 16
            EZins(s) = Bz(hf)
        Next s
        For s = 1 To 16
            EOdiv(s) = BID(hf, Stp)
        Next s
        For s = 1 To 16
            EODtlbl(s) = BODtlbl(hf)
        Next s

        ' Both base legs start as bought U legs with EBVT 0, and their EBKU and EBBglg both take
        ' BBgndlg.
        For s = 1 To 2
            EBTra(s) = "a"
        Next s
        For s = 1 To 2
            EBbs(s) = "b"
        Next s
        For s = 1 To 2
            EBTyp(s) = "U"
        Next s
        For s = 1 To 2
            EBHdt(s) = EHdt
        Next s
        For s = 1 To 2
            EBVT(s) = 0
        Next s

        For s = 1 To 2
            EBKU(s) = BBgndlg
        Next s
        For s = 1 To 2
            EBBglg(s) = BBgndlg
        Next s
        ' The base multiplier follows EBzvO only when EBzvO lies above 0 and at most 1000; 0,
        ' negative values and larger values leave 1.0. EBzvO 100 gives 100, while 5000 gives 1.
        For s = 1 To 2
            EBBzvh(s) = 1.0
            If EBzvO > 0.0 And EBzvO <= 1000.0 Then
                EBBzvh(s) = EBzvO
            End If
        Next s

        For s = 1 To 2
            EBKA(s) = 1 ' Kontrakte
        Next s
        For s = 1 To 2
            EBLz(s) = 0 ' Restlaufzeit
        Next s

        For s = 1 To 2
            EBzins(s) = 0.0 ' ZinsZuschlag
        Next s

        For s = 1 To 2
            EUFDtlbl(s) = BDtlbl
        Next s

        EGai = "i"

        ' EGai and the EGO and EGB flags are later copied into SGai, SGO and SGB by EwritesS.
        For s = 1 To 16
            EGO(s) = 1
        Next s
        For s = 1 To 2
            EGB(s) = 1
        Next s
        For s = 1 To 2
            EBwDelta(s) = 1
        Next s

        ' GesGr runs first for the active rows, then GesPoGr builds the totals from the row
        ' values, then EwritesS records the reference values; each full refresh in this module
        ' keeps this order.
        GesGr()
        GesPoGr()
        EwritesS("")
    End Sub
    ''' <summary>
    ''' Re-aligns every active row to the current EHdt. Each row keeps its term value ELz and its
    ''' percentage distance of strike to underlying, and unused rows and base legs are then filled
    ''' from the last active one. BzvInputAlt saves the multiplier in effect before the reload, so
    ''' base legs still on it can be moved to the new one.
    ''' </summary>
    Public Sub Agaedef()
        Dim BzvInputAlt As Single = EBzvO

        ' EztaTsta is called for EHdt before any B-prefixed value below is read.
        EztaTsta(EFxq, EBrse, EHdt, EISIN, EeaOT, 0)

        EBDtlbl = BDtlbl
        EBUr1 = BUr1
        EBUr2 = BUr2
        EATbeD = BTex
        EDfrq = BDifrq

        EVortrag = 0.0
        EDivBov = 0.0
        EVortrBov = 0.0
        EIDF = FTDiv
        EBzvO = BzvO
        EBzvF = BzvF

        Dim s, hf, li As Integer
        For s = 0 To 59
            EExDD(s) = BDt(s)
            EExD(s) = BDi(s)
        Next s
        Dim Zlp As Integer = 0

        ' Anzahl Tage falsch zu Aktienkurs korrigieren
        ' Laufzeit aktualisieren
        Dim EKUcall As Single
        Dim LzC As Integer

        ' Only rows marked "a" are re-priced. Zlp ends as the highest active row number, or 0 when
        ' no row is active.
        For s = 1 To 16
            If ETra(s) = "a" Then
                LzC = ELz(s)
                li = IOFiols(EHdt, LzC)
                ' The strike distance is taken in percent of the stored underlying price: EKU 100
                ' and ESt 110 give 10. That 10 goes to IOFioss together with the new BSA(li).
                EKUcall = 100.0 * (ESt(s) - EKU(s)) / EKU(s)
                hf = IOFioss(BSA(li), li, EKUcall)
                EOHdt(s) = EHdt
                EKU(s) = BSA(li)
                EVT(s) = BVD(li)
                ESt(s) = Bst(li, hf)
                ' EOPC "C" reads the BCP, BIVC and BCId tables; any other value reads BPP, BIVP
                ' and BPId.
                If EOPC(s) = "C" Then
                    EPr(s) = BCP(li, hf)
                Else
                    EPr(s) = BPP(li, hf)
                End If
                ELz(s) = BLt(li)
                If EOPC(s) = "C" Then
                    EIV(s) = BIVC(li, hf)
                Else
                    EIV(s) = BIVP(li, hf)
                End If
                If EOPC(s) = "C" Then
                    EIdCtr(s) = BCId(li, hf)
                Else
                    EIdCtr(s) = BPId(li, hf)
                End If
                EZins(s) = Bz(li)
                EOdiv(s) = BID(li, hf)
                EODtlbl(s) = BODtlbl(li)
                Zlp = s
            End If
        Next s


        ' Each row not marked "a" takes all values of row Zlp, including EOPC, EObs and EKA, so
        ' every unused row matches the last active one.
        For s = 1 To 16
            If ETra(s) <> "a" And Zlp > 0 Then
                EOHdt(s) = EOHdt(Zlp)
                EKU(s) = EKU(Zlp)
                EVT(s) = EVT(Zlp)
                ESt(s) = ESt(Zlp)
                EPr(s) = EPr(Zlp)
                ELz(s) = ELz(Zlp)
                EOPC(s) = EOPC(Zlp)
                EZins(s) = EZins(Zlp)
                EObs(s) = EObs(Zlp)
                EKA(s) = EKA(Zlp)
                EIV(s) = EIV(Zlp)
                EOdiv(s) = EOdiv(Zlp)
                EODtlbl(s) = EODtlbl(Zlp)
            End If
        Next s

        ' null Setzen
        For s = 1 To 16
            ' When no row is active, each unused row is reset through Eingabe. The call is made
            ' twice per row, and any exception it throws is dropped so the loop goes on to the
            ' next row.
            If ETra(s) <> "a" And Zlp = 0 Then
                ' Parameter null setzen Handlesversion (a,V,ZL)
                Try
                    Eingabe("O"c, s, "Typ", " ", "")
                    Eingabe("O"c, s, "Typ", " ", "")
                Catch ex As Exception

                End Try
            End If
        Next s

        Zlp = 0

        ' Sc is 2 percent of Bbgndlg, and when BSA(1) lies within that band it replaces Bbgndlg as
        ' the entry price. Bbgndlg 100 gives Sc 2, so a BSA(1) of 101 is used but 103 is not.
        Dim Sc As Single = Bbgndlg / 50

        ' negative Basiswerte
        For s = 1 To 2
            ' A U leg may be turned into an F leg here, before the type tests below.
            CMEnurFUTURES(s)

            If EBTyp(s) = "U" And EBTra(s) = "a" Then
                EUFDtlbl(s) = EBDtlbl
                EBKU(s) = Bbgndlg
                If Math.Abs(Bbgndlg - BSA(1)) < Sc Then EBKU(s) = BSA(1)
                EBHdt(s) = EHdt
                ' A base leg still on the old multiplier takes the new one. A leg on another
                ' multiplier keeps it and has its contracts scaled by new / old: old 100, new 10
                ' and 50 contracts give 5. Without an old multiplier (0) the contracts stay.
                If BzvInputAlt = EBBzvh(s) Then
                    EBBzvh(s) = BzvO
                ElseIf BzvInputAlt <> 0 Then
                    Dim Fa As Single
                    Fa = BzvO / BzvInputAlt
                    Fa *= CSng(EBKA(s))
                    EBKA(s) = CInt(Fa)
                End If
                If EBbs(s) = "b" Then
                    EBwDelta(s) = 1
                Else
                    EBwDelta(s) = -1
                End If
                Zlp = s
            ElseIf EBTyp(s) = "F" And EBTra(s) = "a" Then
                LzC = EBLz(s)
                li = IOFiolsf(EHdt, LzC)
                EUFDtlbl(s) = BFDtlbl(li)
                EBBglg(s) = BFBgl(li)
                EBVT(s) = BFVD(li)
                EBKU(s) = BF(li)
                EBzins(s) = BFZ(li)
                EBLz(s) = BFLt(li)
                EBHdt(s) = EHdt
                EBBzvh(s) = EBzvF
                If EBbs(s) = "b" Then
                    EBwDelta(s) = 1
                Else
                    EBwDelta(s) = -1
                End If
                Zlp = s
            End If
        Next s

        ' Unused base legs copy the last active leg Zlp; an F leg also takes expiry, term, rate
        ' and EBBglg. When no leg is active, each one gets the default U leg with one bought
        ' contract.
        For s = 1 To 2
            If EBTra(s) <> "a" And Zlp > 0 And EBTyp(s) = "U" Then
                EBTyp(s) = EBTyp(Zlp)
                EBBzvh(s) = EBBzvh(Zlp)
                EUFDtlbl(s) = EUFDtlbl(Zlp)
                EBKU(s) = EBKU(Zlp)
                EBHdt(s) = EBHdt(Zlp)
                EBbs(s) = EBbs(Zlp)
                EBwDelta(s) = EBwDelta(Zlp)
                EBKA(s) = EBKA(Zlp)
            ElseIf EBTra(s) <> "a" And Zlp > 0 And EBTyp(s) = "F" Then
                EBTyp(s) = EBTyp(Zlp)
                EBbs(s) = EBbs(Zlp)
                EBKA(s) = EBKA(Zlp)
                EBBzvh(s) = EBBzvh(Zlp)

                EUFDtlbl(s) = EUFDtlbl(Zlp)
                EBBglg(s) = EBBglg(Zlp)
                EBVT(s) = EBVT(Zlp)
                EBKU(s) = EBKU(Zlp)
                EBzins(s) = EBzins(Zlp)
                EBLz(s) = EBLz(Zlp)
                EBHdt(s) = EBHdt(Zlp)
                EBwDelta(s) = EBwDelta(Zlp)

            ElseIf Zlp = 0 Then
                ' The default repeats the rules of Agae: the multiplier is EBzvO when it lies in
                ' (0, 1000] and 1.0 otherwise, and the 2 percent band decides the entry price.
                EBTyp(s) = "U"
                EBBzvh(s) = 1.0
                If EBzvO > 0.0 And EBzvO <= 1000.0 Then
                    EBBzvh(s) = EBzvO
                End If
                EUFDtlbl(s) = EBDtlbl
                EBKU(s) = Bbgndlg
                If Math.Abs(Bbgndlg - BSA(1)) < Sc Then EBKU(s) = BSA(1)
                EBHdt(s) = EHdt
                EBbs(s) = "b"
                EBKA(s) = 1
                If EBbs(s) = "b" Then
                    EBwDelta(s) = 1
                Else
                    EBwDelta(s) = -1
                End If
            End If
        Next s


        GesGr()
        GesPoGr()
        EwritesS("")

    End Sub

    ''' <summary>
    ''' Moves the set to the current EHdt; CleanInput calls it after changing EHdt. Each active
    ''' row's term becomes ELz plus Dtdf(EHdt, EOHdt(s)), and EOHdt is then set to EHdt. Unlike
    ''' Agaedef, this leaves EVortrag and the base multipliers as they are, and EDVstrtg records
    ''' whether any strike or expiry moved.
    ''' </summary>
    Public Sub AgaedefH() 'EVT Anzahl Tage


        EztaTsta(EFxq, EBrse, EHdt, EISIN, EeaOT, 0)

        EBDtlbl = BDtlbl
        EBUr1 = BUr1
        EBUr2 = BUr2
        EATbeD = BTex
        EDfrq = BDifrq
        EIDF = FTDiv
        EBzvO = BzvO
        EBzvF = BzvF

        Dim s, hf, li, AplSetzDifTage, ZlDif As Integer
        For s = 0 To 59
            EExDD(s) = BDt(s)
            EExD(s) = BDi(s)
        Next s

        Dim Zlp As Integer = 0
        ' EDVstrtg starts as "ident" and becomes "Diff" once any active row lands on a strike that
        ' differs by more than 1/500, or on another EVT.
        EDVstrtg = "ident"

        Dim CEKU, EKUp As Single, ErklVt, CTdf As Integer

        For s = 1 To 16
            If ETra(s) = "a" Then
                CEKU = ESt(s) 'Bezugsgröße
                ErklVt = EVT(s)
                CTdf = Dtdf(EHdt, EOHdt(s))
                ZlDif = ELz(s) + CTdf
                li = IOFiols(EHdt, ZlDif) 'lz Wert in Tagen Index Laufzeit
                ' With EGTransfstk "STa", the percentage distance of ESt below EKU is applied to
                ' Bbgndlg: EKU 100 and ESt 90 pass -10. Otherwise the old strike is searched with
                ' offset 0. CleanInput sets "STi" first, so its rebuild takes the second path.
                If EGTransfstk = "STa" Then
                    EKUp = 100.0 * (EKU(s) - ESt(s)) / EKU(s)
                    hf = IOFioss(Bbgndlg, li, -(EKUp))
                Else
                    hf = IOFioss(ESt(s), li, 0)
                End If

                EOHdt(s) = EHdt
                EKU(s) = BSA(li)
                EVT(s) = BVD(li)
                ESt(s) = Bst(li, hf)
                If EOPC(s) = "C" Then
                    EPr(s) = BCP(li, hf)
                Else
                    EPr(s) = BPP(li, hf)
                End If
                ELz(s) = BLt(li)
                If EOPC(s) = "C" Then
                    EIV(s) = BIVC(li, hf)
                Else
                    EIV(s) = BIVP(li, hf)
                End If
                If EOPC(s) = "C" Then
                    EIdCtr(s) = BCId(li, hf)
                Else
                    EIdCtr(s) = BPId(li, hf)
                End If
                EZins(s) = Bz(li)
                EOdiv(s) = BID(li, hf)
                EODtlbl(s) = BODtlbl(li)
                ' The strike test uses the 1/500 tolerance of UnterschiedEundS, while the expiry
                ' test is an exact comparison.
                If UnterschiedEundS(CEKU, ESt(s)) < 0 Then EDVstrtg = "Diff"
                If ErklVt <> EVT(s) Then EDVstrtg = "Diff"
                Zlp = s

            End If
        Next s

        For s = 1 To 16
            If ETra(s) <> "a" And Zlp > 0 Then
                EOHdt(s) = EOHdt(Zlp)
                EKU(s) = EKU(Zlp)
                EVT(s) = EVT(Zlp)
                ESt(s) = ESt(Zlp)
                EPr(s) = EPr(Zlp)
                ELz(s) = ELz(Zlp)
                EOPC(s) = EOPC(Zlp)
                EZins(s) = EZins(Zlp)
                EObs(s) = EObs(Zlp)
                EKA(s) = EKA(Zlp)
                EIV(s) = EIV(Zlp)
                EOdiv(s) = EOdiv(Zlp)
                EODtlbl(s) = EODtlbl(Zlp)
            End If
        Next s

        For s = 1 To 16
            If ETra(s) <> "a" And Zlp = 0 Then
                ' Parameter null setzen Handlesversion (a,V,ZL)
                Try
                    Eingabe("O"c, s, "Typ", " ", "")
                    Eingabe("O"c, s, "Typ", " ", "")
                Catch ex As Exception

                End Try
            End If
        Next s
        Zlp = 0
        Dim Sc As Single = Bbgndlg / 50

        ' negative Basiswerte
        For s = 1 To 2
            CMEnurFUTURES(s)

            If EBTyp(s) = "U" And EBTra(s) = "a" Then
                EUFDtlbl(s) = EBDtlbl
                EBKU(s) = Bbgndlg
                If Math.Abs(Bbgndlg - BSA(1)) < Sc Then EBKU(s) = BSA(1)
                EBHdt(s) = EHdt

                If EBbs(s) = "b" Then
                    EBwDelta(s) = 1
                Else
                    EBwDelta(s) = -1
                End If
                Zlp = s
            ElseIf EBTyp(s) = "F" And EBTra(s) = "a" Then
                ' F legs get the same term shift as the option rows, with EBHdt in place of EOHdt.
                AplSetzDifTage = Dtdf(EHdt, EBHdt(s))
                ZlDif = EBLz(s) + AplSetzDifTage
                li = IOFiolsf(EHdt, ZlDif)
                EUFDtlbl(s) = BFDtlbl(li)
                EBBglg(s) = BFBgl(li)
                EBVT(s) = BFVD(li)
                EBKU(s) = BF(li)
                EBzins(s) = BFZ(li)
                EBLz(s) = BFLt(li)
                EBHdt(s) = EHdt

                If EBbs(s) = "b" Then
                    EBwDelta(s) = 1
                Else
                    EBwDelta(s) = -1
                End If
                Zlp = s
            End If
        Next s

        For s = 1 To 2
            If EBTra(s) <> "a" And Zlp > 0 And EBTyp(s) = "U" Then
                EBTyp(s) = EBTyp(Zlp)
                EBBzvh(s) = EBBzvh(Zlp)
                EUFDtlbl(s) = EUFDtlbl(Zlp)
                EBKU(s) = EBKU(Zlp)
                EBHdt(s) = EBHdt(Zlp)
                EBbs(s) = EBbs(Zlp)
                EBwDelta(s) = EBwDelta(Zlp)
                EBKA(s) = EBKA(Zlp)
            ElseIf EBTra(s) <> "a" And Zlp > 0 And EBTyp(s) = "F" Then
                EBTyp(s) = EBTyp(Zlp)
                EBbs(s) = EBbs(Zlp)
                EBKA(s) = EBKA(Zlp)
                EBBzvh(s) = EBBzvh(Zlp)
                EUFDtlbl(s) = EUFDtlbl(Zlp)
                EBBglg(s) = EBBglg(Zlp)
                EBVT(s) = EBVT(Zlp)
                EBKU(s) = EBKU(Zlp)
                EBzins(s) = EBzins(Zlp)
                EBLz(s) = EBLz(Zlp)
                EBHdt(s) = EBHdt(Zlp)
                EBwDelta(s) = EBwDelta(Zlp)
            ElseIf Zlp = 0 Then
                EBTyp(s) = "U"
                EBBzvh(s) = 1.0
                If EBzvO > 0.0 And EBzvO <= 1000.0 Then
                    EBBzvh(s) = EBzvO
                End If
                EUFDtlbl(s) = EBDtlbl
                EBKU(s) = Bbgndlg
                If Math.Abs(Bbgndlg - BSA(1)) < Sc Then EBKU(s) = BSA(1)
                EBHdt(s) = EHdt
                EBbs(s) = "b"
                EBKA(s) = 1
                If EBbs(s) = "b" Then
                    EBwDelta(s) = 1
                Else
                    EBwDelta(s) = -1
                End If
            End If
        Next s

        GesGr()
        GesPoGr()
        EwritesS("")

    End Sub

    ''' <summary>
    ''' Re-prices each row not marked "i" against the data of its own EOHdt rather than EHdt. The
    ''' series comes from the row's remaining term, and the strike index comes from the old strike
    ''' value through IOFiolst. A snapshot is written first. If any row's data is "No Data",
    ''' Strategiefilelesen(Tp_14, 0) is called and the method returns without GesGr, GesPoGr or
    ''' EwritesS.
    ''' </summary>
    Public Sub AgaedefHx() 'Update
        Strategiefileschreiben("$Snapshot", 0)

        EDVstrtg = "ident"

        For s As Integer = 1 To 16
            If Not ETra(s) = "i" Then
                Dim ErgEz As String
                ErgEz = EztaTsta(EFxq, EBrse, EOHdt(s), EISIN, EeaOT, 0)
                If ErgEz = "No Data" Then
                    Strategiefilelesen(Tp_14, 0)
                    Exit Sub
                End If
                EBDtlbl = BDtlbl
                EBUr1 = BUr1
                EBUr2 = BUr2
                EATbeD = BTex
                EDfrq = BDifrq
                EIDF = FTDiv
                EBzvO = BzvO
                EBzvF = BzvF
                Dim j As Integer
                For j = 0 To 59
                    EExDD(j) = BDt(j)
                    EExD(j) = BDi(j)
                Next j

                Dim CEKU As Single, ErklVt, CTdf, hf, li As Integer

                ' CEKU and ErklVt keep the values from before the reload for the EDVstrtg checks
                ' at the end of the row; EOHdt itself is not changed by this method.
                CEKU = ESt(s)
                ErklVt = EVT(s)
                CTdf = Dtdf(EOHdt(s), EVT(s)) 'Anzahl Tage ab AnlageDatum bzw. EHdt bis Verfall der Opt/Future
                li = IOFiols(EOHdt(s), CTdf) 'Index Anzahl Tage
                hf = IOFiolsst(ESt(s), li) 'Index Strike Preise
                EKU(s) = BSA(li)
                EVT(s) = BVD(li)
                ESt(s) = Bst(li, hf)
                If EOPC(s) = "C" Then
                    EPr(s) = BCP(li, hf)
                Else
                    EPr(s) = BPP(li, hf)
                End If
                ELz(s) = BLt(li)
                If EOPC(s) = "C" Then
                    EIV(s) = BIVC(li, hf)
                Else
                    EIV(s) = BIVP(li, hf)
                End If
                If EOPC(s) = "C" Then
                    EIdCtr(s) = BCId(li, hf)
                Else
                    EIdCtr(s) = BPId(li, hf)
                End If
                EZins(s) = Bz(li)
                EOdiv(s) = BID(li, hf)
                EODtlbl(s) = BODtlbl(li)

                If UnterschiedEundS(CEKU, ESt(s)) < 0 Then
                    EDVstrtg = "Diff"
                End If
                If ErklVt <> EVT(s) Then
                    EDVstrtg = "Diff"
                End If
            End If
        Next s

        GesGr()
        GesPoGr()
        EwritesS("")

    End Sub

    ''' <summary>
    ''' Re-prices one row in place against the data at its EOHdt, keeping its expiry and strike: the
    ''' series is found from the old EVT with IOFiolsv, and the strike from the old ESt with
    ''' IOFiolsst. It returns "e" without changing anything when EztaTsta gives "No Data", and "o"
    ''' otherwise. Totals are not refreshed here.
    ''' </summary>
    Public Function AgaedefI(Zlnr As Integer) As Char
        ' Zeilenupdate

        Dim STbez As Single, ErklVt, hf, li As Integer
        STbez = ESt(Zlnr) 'Bezugsgröße
        ErklVt = EVT(Zlnr) 'Verfallsdatum

        Dim ergEz As String
        ergEz = EztaTsta(EFxq, EBrse, EOHdt(Zlnr), EISIN, EeaOT, 0)
        If ergEz = "No Data" Then
            AgaedefI = "e"
            Exit Function
        End If

        EDVstrtg = "ident"

        li = IOFiolsv(ErklVt) 'Findet den Index der beim Durchlauf entsprechenden Verfall den entsprechenden IndexDatum IOFiolsv

        hf = IOFiolsst(STbez, li) 'Finden Zuordnung Strike Index
        EKU(Zlnr) = BSA(li)
        EVT(Zlnr) = BVD(li)
        ESt(Zlnr) = Bst(li, hf)
        If EOPC(Zlnr) = "C" Then
            EPr(Zlnr) = BCP(li, hf)
        Else
            EPr(Zlnr) = BPP(li, hf)
        End If
        ELz(Zlnr) = BLt(li)
        If EOPC(Zlnr) = "C" Then
            EIV(Zlnr) = BIVC(li, hf)
        Else
            EIV(Zlnr) = BIVP(li, hf)
        End If
        If EOPC(Zlnr) = "C" Then
            EIdCtr(Zlnr) = BCId(li, hf)
        Else
            EIdCtr(Zlnr) = BPId(li, hf)
        End If
        EZins(Zlnr) = Bz(li)
        EOdiv(Zlnr) = BID(li, hf)
        EODtlbl(Zlnr) = BODtlbl(li)

        If UnterschiedEundS(STbez, ESt(Zlnr)) < 0 Then
            EDVstrtg = "Diff"
        End If

        If ErklVt <> EVT(Zlnr) Then
            EDVstrtg = "Diff"
        End If

        ' EDStk and EDVerf flag per row, by exact comparison, whether the strike or the expiry
        ' moved: 0 when unchanged, 1 otherwise. A strike move inside the 1/500 tolerance sets
        ' EDStk to 1 but leaves EDVstrtg at "ident".
        If STbez = ESt(Zlnr) Then
            EDStk(Zlnr) = 0
        Else
            EDStk(Zlnr) = 1
        End If
        If ErklVt = EVT(Zlnr) Then
            EDVerf(Zlnr) = 0
        Else
            EDVerf(Zlnr) = 1
        End If
        AgaedefI = "o"
    End Function

    ''' <summary>
    ''' Like AgaedefI, but the caller supplies the series index li, so the expiry is not searched.
    ''' There is no "No Data" check and no expiry comparison, and EDVerf is not set.
    ''' </summary>
    Public Sub AgaedefJ(Zlnr As Integer, li As Integer)
        ' Zeilenupdate

        Dim STbez As Single, hf As Integer
        STbez = ESt(Zlnr) 'Bezugsgröße
        EztaTsta(EFxq, EBrse, EOHdt(Zlnr), EISIN, EeaOT, 0)

        EDVstrtg = "ident"

        hf = IOFiolsst(STbez, li) 'Finden Zuordnung Strike Index
        EKU(Zlnr) = BSA(li)
        EVT(Zlnr) = BVD(li)
        ESt(Zlnr) = Bst(li, hf)
        If EOPC(Zlnr) = "C" Then
            EPr(Zlnr) = BCP(li, hf)
        Else
            EPr(Zlnr) = BPP(li, hf)
        End If
        ELz(Zlnr) = BLt(li)
        If EOPC(Zlnr) = "C" Then
            EIV(Zlnr) = BIVC(li, hf)
        Else
            EIV(Zlnr) = BIVP(li, hf)
        End If
        If EOPC(Zlnr) = "C" Then
            EIdCtr(Zlnr) = BCId(li, hf)
        Else
            EIdCtr(Zlnr) = BPId(li, hf)
        End If
        EZins(Zlnr) = Bz(li)
        EOdiv(Zlnr) = BID(li, hf)
        EODtlbl(Zlnr) = BODtlbl(li)

        If UnterschiedEundS(STbez, ESt(Zlnr)) < 0 Then
            EDVstrtg = "Diff"
        End If

        If STbez = ESt(Zlnr) Then
            EDStk(Zlnr) = 0
        Else
            EDStk(Zlnr) = 1
        End If
    End Sub
    ''' <summary>
    ''' Turns a U base leg into an F leg when characters 9 and 10 of EBDtlbl are "2D"; other leg
    ''' types and other labels are left unchanged. Mid returns an empty string when the label is
    ''' shorter than 9 characters, so a short label cannot match.
    ''' </summary>
    Private Sub CMEnurFUTURES(BZln As Integer)

        If Mid(EBDtlbl, 9, 2) = "2D" And EBTyp(BZln) = "U" Then
            EBTyp(BZln) = "F"
        End If
    End Sub
    ''' <summary>
    ''' Sets a row from the series whose BVD equals the row's EVT and from the strike index si given
    ''' by the caller. The scan stops only at a matching BVD entry, so EVT(Zlnr) must be one of the
    ''' BVD values for the data loaded for EOHdt(Zlnr).
    ''' </summary>
    Public Sub AgaedefK(Zlnr As Integer, si As Integer)

        EztaTsta(EFxq, EBrse, EOHdt(Zlnr), EISIN, EeaOT, 0)

        Dim s As Integer = 0
        Do
            If EVT(Zlnr) = BVD(s) Then Exit Do
            s += 1
        Loop

        EKU(Zlnr) = BSA(s)
        EVT(Zlnr) = BVD(s)
        ESt(Zlnr) = Bst(s, si)
        If EOPC(Zlnr) = "C" Then
            EPr(Zlnr) = BCP(s, si)
        Else
            EPr(Zlnr) = BPP(s, si)
        End If
        ELz(Zlnr) = BLt(s)
        If EOPC(Zlnr) = "C" Then
            EIV(Zlnr) = BIVC(s, si)
        Else
            EIV(Zlnr) = BIVP(s, si)
        End If
        If EOPC(Zlnr) = "C" Then
            EIdCtr(Zlnr) = BCId(s, si)
        Else
            EIdCtr(Zlnr) = BPId(s, si)
        End If
        EZins(Zlnr) = Bz(s)
        EOdiv(Zlnr) = BID(s, si)
        EODtlbl(Zlnr) = BODtlbl(s)
    End Sub
    ''' <summary>
    ''' Moves a row to another strike within the series whose BVD equals EVT(Zlnr); the strike index
    ''' is looked up from Strike with IOFiolsst. EKU, EVT and ELz are not rewritten.
    ''' </summary>
    Public Sub AgaedefL(Zlnr As Integer, Strike As Single)
        ' Zeilenupdate

        Dim s, si As Integer
        EztaTsta(EFxq, EBrse, EOHdt(Zlnr), EISIN, EeaOT, 0)
        s = 0
        ' The scan also stops at the first zero BVD entry. The method shows "Step inaktiv" through
        ' StepMsg and leaves the row unchanged only when s reaches 60 or more.
        Do
            If EVT(Zlnr) = BVD(s) Or BVD(s) = 0 Then Exit Do
            s += 1
        Loop
        If s >= 60 Then
            Msgbtxt = "Step inaktiv"
            StepMsg.StepMsgT()
            Exit Sub
        End If
        si = IOFiolsst(Strike, s) 'Finden Zuordnung Strike Index
        ESt(Zlnr) = Bst(s, si)
        If EOPC(Zlnr) = "C" Then
            EPr(Zlnr) = BCP(s, si)
        Else
            EPr(Zlnr) = BPP(s, si)
        End If
        If EOPC(Zlnr) = "C" Then
            EIV(Zlnr) = BIVC(s, si)
        Else
            EIV(Zlnr) = BIVP(s, si)
        End If
        If EOPC(Zlnr) = "C" Then
            EIdCtr(Zlnr) = BCId(s, si)
        Else
            EIdCtr(Zlnr) = BPId(s, si)
        End If
        EZins(Zlnr) = Bz(s)
        EOdiv(Zlnr) = BID(s, si)
        EODtlbl(Zlnr) = BODtlbl(s)
    End Sub

    ''' <summary>
    ''' Moves the set forward to a new EHdt and books the gain or loss of the held positions into
    ''' the carried amount. The target is the latest opening value of all active rows when the
    ''' earliest expiry is not after Bghdt(0), and DynSetl(DS) otherwise. The carried amount comes
    ''' from GewVerBer, or from NeuSynchrBov for the fixed EBrse and BUlBrse codes, and CleanInput
    ''' then sets EHdt, rebuilds and nets rows. Nothing is moved when ESeSe is "a" or no row is
    ''' active.
    ''' </summary>
    Public Sub Neusynchronisation(ByVal DS As String)
        Dim s, ghdt, Zl As Integer
        Dim gbhdt As String
        Dim BrseB As String, hdtB As Integer, TisinB As String, eaotB As Char
        Dim tBuf(5) As Single
        ' For the fixed EBrse and BUlBrse codes the snapshot is written here; for all others
        ' CleanInput writes it, so a run that reaches CleanInput writes it once.
        If EBrse = "FBRSE_10" Or BUlBrse = "B3" Then Strategiefileschreiben("$Snapshot", 0)

        ' The four EztaTsta inputs are saved because the calls below load data for other values;
        ' they are passed back at the end.
        BrseB = EBrse
        hdtB = EHdt
        TisinB = EISIN
        eaotB = EeaOT

        If ESeSe <> "a" Then
            For s = 1 To 16
                If ETra(s) = "a" Then
                    ' Setting s to -1 marks that an active row was found. A loop that runs to the
                    ' end leaves s at 17, so the test below is true only after the marker.
                    s = -1
                    Exit For
                End If
            Next s
            If s <= 0 Then
                ' Setla starts at 553652785, the upper bound of the range checks in this module.
                ' It becomes the smallest EVT among active option rows and the smallest EBVT among
                ' active F legs.
                Dim Setla As Integer = 553652785
                For s = 1 To 16
                    If ETra(s) = "a" And EVT(s) < Setla Then Setla = EVT(s)
                Next s
                For s = 1 To 2
                    If EBTra(s) = "a" And EBTyp(s) = "F" And EBVT(s) < Setla Then Setla = EBVT(s)
                Next s

                ' Bghdt(0) is read only when Bgahdt does not return "No Data"; without it nothing
                ' is moved, but the reload at the end still runs.
                gbhdt = Bgahdt(EFxq, EBrse)
                If Not gbhdt = "No Data" Then
                    ghdt = Bghdt(0)
                    Dim TArrClsBg() As Single
                    If Setla <= ghdt Then
                        'Newsync normal
                        ReDim TArrClsBg(4)
                        ' Zl becomes the latest EOHdt of an active option row, or EBHdt of an
                        ' active base leg of any type.
                        Zl = 0
                        For s = 1 To 16
                            If ETra(s) = "a" And EOHdt(s) > Zl Then
                                Zl = EOHdt(s)
                            End If
                        Next s
                        For s = 1 To 2
                            If EBTra(s) = "a" And EBHdt(s) > Zl Then
                                Zl = EBHdt(s)
                            End If
                        Next s

                        gbhdt = EztaTsta(EFxq, EBrse, Zl, EISIN, EeaOT, 0)
                        If Not gbhdt = "No Data" Then
                            If Not gbhdt = "No Data" Then
                                If EBrse = "FBRSE_10" Or BUlBrse = "B3" Then
                                    TArrClsBg = NeusynchrBovespa.NeuSynchrBov(Zl)
                                    ' A first element below 0.1 from NeuSynchrBov counts as no
                                    ' result and changes nothing. Otherwise element 4 is added to
                                    ' EVortrBov and element 2 to EDivBov, and the new EVortrBov is
                                    ' passed to CleanInput.
                                    If Not TArrClsBg(0) < 0.1 Then
                                        GP9FlDiv = "i"
                                        tBuf(1) = 0.0
                                        tBuf(0) = EVortrBov + TArrClsBg(4)
                                        EVortrBov += TArrClsBg(4)
                                        EDivBov += TArrClsBg(2)
                                        gbhdt = CleanInput(Zl, tBuf(0))
                                    End If
                                Else
                                    ' GewVerBer signals failure with -1 in element 1; only a
                                    ' result with 0 in element 1 reaches CleanInput.
                                    tBuf = GewVerBer(Zl)
                                    If Not tBuf(1) < -0.5 Then
                                        gbhdt = CleanInput(Zl, tBuf(0))
                                    End If
                                End If
                            End If
                        End If
                    Else
                        Zl = DynSetl(DS)
                        ' The result of DynSetl is used only between 427819265 and 542118449, the
                        ' same bounds that NeusynGrfk checks.
                        If Zl >= 427819265 And Zl <= 542118449 Then
                            gbhdt = EztaTsta(EFxq, EBrse, Zl, EISIN, EeaOT, 0)
                            If Not gbhdt = "No Data" Then
                                If EBrse = "FBRSE_10" Or BUlBrse = "B3" Then
                                    TArrClsBg = NeusynchrBovespa.NeuSynchrBov(Zl)
                                    If Not TArrClsBg(0) < 0.1 Then
                                        GP9FlDiv = "i"
                                        tBuf(1) = 0.0
                                        tBuf(0) = EVortrBov + TArrClsBg(4)
                                        EVortrBov += TArrClsBg(4)
                                        EDivBov += TArrClsBg(2)
                                        gbhdt = CleanInput(Zl, tBuf(0))
                                    End If
                                Else
                                    tBuf = GewVerBer(Zl)
                                    If Not tBuf(1) < -0.5 Then
                                        gbhdt = CleanInput(Zl, tBuf(0))
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If

                ' Aktienstand merken und EWahrung zurückstellen
                gbhdt = EztaTsta(EFxq, BrseB, hdtB, TisinB, eaotB, 0)
                ' Loading again with the saved inputs and calling Bgahdt return EztaTsta's state
                ' to what it was on entry; EHdt keeps the value that CleanInput set.
                gbhdt = Bgahdt(EFxq, BrseB)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Picks the target for Neusynchronisation when an expiry lies after Bghdt(0). It returns
    ''' Bghdt(1) only when DS is not "D", Bghdt(1) is non-zero and inside its accepted range, and
    ''' the latest opening value of the active rows is neither equal to Bghdt(0) nor after Bghdt(1).
    ''' Every other case returns Bghdt(0).
    ''' </summary>
    Private Function DynSetl(ByVal DS As String) As Integer
        Dim HiLiHd, s As Integer

        If DS = "D" Then 'Daytrading
            DynSetl = Bghdt(0)
            Exit Function
        End If

        ' The accepted range for Bghdt(1) is above 427819265 and at most 542118448.
        If Not Bghdt(1) <= 542118448 Or Not Bghdt(1) > 427819265 Then
            DynSetl = Bghdt(0)
            Exit Function
        End If

        If Bghdt(1) = 0 Then
            DynSetl = Bghdt(0)
            Exit Function
        End If

        HiLiHd = 0
        For s = 1 To 16
            If ETra(s) = "a" And EOHdt(s) > HiLiHd Then
                HiLiHd = EOHdt(s)
            End If
        Next s
        For s = 1 To 2
            If EBTra(s) = "a" And EBHdt(s) > HiLiHd Then
                HiLiHd = EBHdt(s)
            End If
        Next s

        If HiLiHd = Bghdt(0) Then
            DynSetl = Bghdt(0)
            Exit Function
        End If

        If HiLiHd > Bghdt(1) Then
            DynSetl = Bghdt(0)
            Exit Function
        End If

        If HiLiHd <= Bghdt(1) Then
            DynSetl = Bghdt(1)
            Exit Function
        End If

        DynSetl = Bghdt(0)
    End Function

    ''' <summary>
    ''' Values the held positions at Hdt and returns three elements. Element 0 is the summed gain or
    ''' loss plus EVortrag; element 1 is 0 on success, or -1 with element 0 at 0 when a needed price
    ''' is missing. Only active rows opened on or before Hdt count. As a side effect, two active U
    ''' legs with different multipliers are both set to the smaller one.
    ''' </summary>
    Public Function GewVerBer(ByVal Hdt As Integer) As Single()

        ' The market table is requested with Hdt as a trimmed hex string; the KFt lookup below
        ' compares expiries in the same hex form.
        Dim GKtab As OTDatabaseModuleT.GMrkt = IORtn.GesMrktLadS(EFxq, EBrse, Trim(Hex(Hdt)), EISIN, RegKfA)

        Dim gbTl As Single, AkkVortrag As Single, diw As Single
        Dim OptNr As Integer, hfi As Integer, cs As Integer, MinVT As Integer
        Dim tBuf(2) As Single
        AkkVortrag = 0.0
        OptNr = 0
        ' MinVT starts at the upper bound 553652785 so the first counted row sets it, and OptNr
        ' keeps the row with the earliest EVT.
        MinVT = 553652785

        For cs = 1 To 16
            If ETra(cs) = "a" And EOHdt(cs) <= Hdt Then
                If EVT(cs) < MinVT Then
                    MinVT = EVT(cs)
                    OptNr = cs
                End If

                ' In the OptDbEh result, index 1 holds the value for EOPC "C", index 2 the value
                ' for any other EOPC, and index 7 the value used for gbTl below. "No Data" in
                ' index 0 stops the whole valuation.
                Dim tail() As String = OptDbEh(Hdt, EVT(cs), ESt(cs), CStr(EeaOTvh), EOPC(cs), cs)

                If tail(0) = "No Data" Then
                    tBuf(0) = 0
                    tBuf(1) = -1
                    Return tBuf
                End If
                Dim tlm As String
                If EOPC(cs) = "C" Then
                    tlm = tail(1)
                Else
                    tlm = tail(2)
                End If

                ' The gain is the current value minus EPr, times contracts and EBzvO, and is
                ' negated for sold rows. Bought at 2.0, now 3.5, with 2 contracts and EBzvO 100,
                ' it is 300; the sold row gives -300.
                diw = (Vals(tlm) - EPr(cs)) * EKA(cs) * EBzvO
                If EObs(cs) = "s" Then diw = -diw
                AkkVortrag += diw
            End If
        Next cs
        'Future
        gbTl = Vals(GKtab.ABg.ABgl)
        ' When Hdt is the earliest expiry itself, gbTl is taken from index 7 of that row's OptDbEh
        ' result instead of from ABgl.
        If OptNr > 0 Then
            If Hdt = EVT(OptNr) Then
                gbTl = Vals(OptDbEh(Hdt, EVT(OptNr), ESt(OptNr), CStr(EeaOTvh), EOPC(OptNr), OptNr)(7))
            End If
        End If

        If EBTra(1) = "a" And EBTra(2) = "a" And EBTyp(1) = "U" And EBTyp(2) = "U" Then

            If Not EBBzvh(1) = EBBzvh(2) Then
                Dim FakBz As Single
                ' The leg with the larger multiplier is rescaled. Multipliers 10 and 100 with 3
                ' contracts on leg 2 give a factor of 10, so leg 2 becomes 30 contracts at
                ' multiplier 10. The new values are written to EBKA and EBBzvh, and CInt rounds
                ' fractional counts to a whole number.
                If EBBzvh(1) < EBBzvh(2) Then
                    FakBz = EBBzvh(2) / EBBzvh(1)
                    EBKA(2) = CInt(EBKA(2) * FakBz)
                    EBBzvh(2) = EBBzvh(1)
                Else
                    FakBz = EBBzvh(1) / EBBzvh(2)
                    EBKA(1) = CInt(EBKA(1) * FakBz)
                    EBBzvh(1) = EBBzvh(2)
                End If
            End If
        End If

        'Basepositions unabhängig von Future Gegengeschäft
        For cs = 1 To 2
            If EBTyp(cs) = "U" Then
                If EBTra(cs) = "a" Then
                    If EBHdt(cs) <= Hdt Then
                        ' A U leg gains gbTl minus EBKU per unit: entry 50, gbTl 55, 2 contracts
                        ' and multiplier 100 give 1000, negated when sold.
                        diw = (gbTl - EBKU(cs)) * EBKA(cs) * EBBzvh(cs)
                        'Verkaufs Objekt Invers
                        If EBbs(cs) = "s" Then
                            diw = -diw
                        End If
                        AkkVortrag += diw
                    End If

                End If
            End If
        Next cs
        'Fondsposition
        For cs = 1 To 2
            If EBTyp(cs) <> "U" Then
                If EBTra(cs) = "a" Then
                    If EBHdt(cs) <= Hdt Then
                        gbTl = EBKU(cs)
                        ' EBVT is turned into the same trimmed hex form as the Vrf field of the
                        ' KFt entries, so the two can be compared as strings.
                        Dim TwVt As String = Trim(Hex(EBVT(cs)))

                        Dim FMax As Integer = GKtab.KFt.Length
                        ' An empty KFt list while an active non-U leg exists is a failure, with -1
                        ' in element 1.
                        If FMax <= 0 Then
                            tBuf(0) = 0
                            tBuf(1) = -1
                            Return tBuf
                        End If

                        For hfi = 0 To FMax - 1
                            If TwVt = GKtab.KFt(hfi).Vrf Then Exit For
                        Next hfi
                        ' After the loop, hfi equals FMax only when no entry matched.
                        If hfi >= FMax Then
                            tBuf(0) = 0
                            tBuf(1) = -1
                            Return tBuf
                        End If
                        diw = (Vals(GKtab.KFt(hfi).FPr) - gbTl) * EBKA(cs) * EBBzvh(cs)
                        'Verkaufs Objekt Invers
                        If EBbs(cs) = "s" Then
                            diw = -diw
                        End If
                        AkkVortrag += diw
                    End If

                End If
            End If
        Next cs

        ' EVortrag is added so that CleanInput can store the result as the new EVortrag.
        tBuf(0) = AkkVortrag + EVortrag
        tBuf(1) = 0.0
        GewVerBer = tBuf

    End Function

    ''' <summary>
    ''' Moves the set to Hdt and nets duplicate rows. It sets EHdt, rebuilds all rows through
    ''' AgaedefH with strikes kept by value, and stores Vortrag as EVortrag. It then merges rows
    ''' with the same strike, EVT and EOPC into the first of them. It returns "o.k.".
    ''' </summary>
    Private Function CleanInput(ByVal Hdt As Integer, ByVal Vortrag As Single) As String

        ' Outside the fixed EBrse and BUlBrse codes, the snapshot is written here, before EHdt
        ' changes.
        If Not EBrse = "FBRSE_10" And Not BUlBrse = "B3" Then Strategiefileschreiben("$Snapshot", 0)

        CleanInput = "o.k."
        ' EGTransfstk "STi" makes AgaedefH look strikes up by value instead of by percentage
        ' distance.
        EGTransfstk = "STi"
        EGTransform = "Ti"

        EHdt = Hdt
        AgaedefH()
        EVortrag = Vortrag

        ' doppelpositionen finden und mengenmässig auslöschen
        For s As Integer = 1 To 16
            ' The net quantity counts bought contracts as positive and sold ones as negative. Row
            ' 16 has no later rows to merge and is skipped.
            Dim BzhvT As Integer = 0
            If Not ETra(s) = "i" Then
                If Not s = 16 Then
                    If EObs(s) = "b" Then
                        BzhvT = EKA(s)
                    Else
                        BzhvT = -(EKA(s))
                    End If
                    Dim j As Integer = s + 1
                    Do While j <= 16
                        If Not ETra(j) = "i" Then
                            ' Rows match only when strike, EVT and EOPC are all equal; the EOHdt,
                            ' price and other fields of the later rows are dropped.
                            If ESt(s) = ESt(j) And EVT(s) = EVT(j) And EOPC(s) = EOPC(j) Then
                                If EObs(j) = "b" Then
                                    BzhvT += EKA(j)
                                Else
                                    BzhvT -= EKA(j)
                                End If
                            End If
                        End If
                        j += 1
                    Loop

                    ' Example: row 2 bought 3 and row 5 sold 5 of the same option, giving a net of
                    ' -2. Row 2 becomes sold 2 and row 5 is marked "i". A net of 0 leaves row 2
                    ' bought with 0 contracts.
                    EKA(s) = Math.Abs(BzhvT)
                    If BzhvT >= 0 Then EObs(s) = "b" Else EObs(s) = "s"
                    ' The second pass marks the matched rows "i" only after summing, so the sum
                    ' still sees all of them.
                    j = s + 1
                    Do While j <= 16
                        If Not ETra(j) = "i" Then
                            If ESt(s) = ESt(j) And EVT(s) = EVT(j) And EOPC(s) = EOPC(j) Then
                                ETra(j) = "i"
                            End If
                        End If
                        j += 1
                    Loop
                End If
            End If
        Next s

        ' doppelpositionen finden und mengenmässig auslöschen Basis
        For s As Integer = 1 To 2
            ' Base legs are netted the same way, with only the pair 1 and 2. Two U legs need equal
            ' EBBzvh; two F legs also need equal EBVT.
            Dim BzhvT As Integer = 0
            If Not EBTra(s) = "i" Then
                If Not s = 2 Then
                    If EBbs(s) = "b" Then
                        BzhvT = EBKA(s)
                    Else
                        BzhvT = -(EBKA(s))
                    End If
                    Dim j As Integer = s + 1
                    Do While j <= 2
                        If Not EBTra(j) = "i" Then

                            If EBTyp(s) = "U" And EBTyp(j) = "U" And EBBzvh(s) = EBBzvh(j) Then
                                If EBbs(j) = "b" Then
                                    BzhvT += EBKA(j)
                                Else
                                    BzhvT -= EBKA(j)
                                End If
                            ElseIf EBTyp(s) = "F" And EBTyp(j) = "F" And EBVT(s) = EBVT(j) And EBBzvh(s) = EBBzvh(j) Then
                                If EBbs(j) = "b" Then
                                    BzhvT += EBKA(j)
                                Else
                                    BzhvT -= EBKA(j)
                                End If
                            End If
                        End If
                        j += 1
                    Loop

                    EBKA(s) = Math.Abs(BzhvT)
                    If BzhvT >= 0 Then EBbs(s) = "b" Else EBbs(s) = "s"
                    j = s + 1
                    Do While j <= 2
                        If Not EBTra(j) = "i" Then
                            If EBBzvh(s) = EBBzvh(j) Then
                                If EBTyp(s) = "U" And EBTyp(j) = "U" Then
                                    EBTra(j) = "i"
                                ElseIf EBTyp(s) = "F" And EBTyp(j) = "F" And EBVT(s) = EBVT(j) Then
                                    EBTra(j) = "i"
                                End If
                            End If
                        End If
                        j += 1
                    Loop
                End If
            End If
        Next s
    End Function


    ''' <summary>
    ''' Moves the set to a given hdt. hdt must lie between 427819265 and 542118449 and EztaTsta must
    ''' find data for it; otherwise only the reload at the end runs. For the fixed EBrse and BUlBrse
    ''' codes, the NeuSynchrBov result updates the carried amounts and EHdt stays as it is. For
    ''' other codes, GewVerBer and CleanInput move the set to hdt.
    ''' </summary>
    Public Sub NeusynGrfk(ByVal hdt As Integer)

        Dim brse As String, hdtB As Integer, ges As String
        Dim haenge As Char
        Dim tBuf(5) As Single, TArrClsBg(4) As Single

        brse = EBrse
        hdtB = EHdt
        ges = EISIN
        haenge = EeaOT

        If Not (hdt < 427819265 Or hdt > 542118449) AndAlso EztaTsta(EFxq, EBrse, hdt, EISIN, EeaOT, 0) <> "No Data" Then
            Strategiefileschreiben("$Snapshot", 0)
            If EBrse = "FBRSE_10" Or BUlBrse = "B3" Then
                TArrClsBg = NeusynchrBovespa.NeuSynchrBov(hdt)
                If Not TArrClsBg(0) < 0.1 Then
                    GP9FlDiv = "i"
                    GP9FlVtg = "a"
                    tBuf(1) = 0.0
                    tBuf(0) = EVortrBov + TArrClsBg(4)
                    EVortrBov += TArrClsBg(4)
                    EDivBov += TArrClsBg(2)
                    ' In this branch EVortrag becomes the total EVortrBov and GP9FlVtg is set to
                    ' "a"; no rows are rebuilt.
                    EVortrag = EVortrBov
                End If
            Else
                tBuf = GewVerBer(hdt)
                If Not tBuf(1) < -0.5 Then
                    Dim Gh As Single = tBuf(0)
                    ' With GP9FlDiv "a", EDivG is added to the carried amount before CleanInput
                    ' stores it as EVortrag.
                    If GP9FlDiv = "a" Then
                        Gh += EDivG
                    End If
                    CleanInput(hdt, Gh)
                End If
            End If
        End If

        ' Aktienstand merken und EWahrung zurückstellen
        EztaTsta(EFxq, brse, hdtB, ges, haenge, 0)
        ' Loading the saved inputs again returns EztaTsta's state to what it was on entry.
        Bgahdt(EFxq, brse)

    End Sub

    ''' <summary>
    ''' Returns the net cash of opening all active positions: bought rows and legs count as
    ''' negative, sold ones as positive. Buying 2 options at 3.0 with EBzvO 100 gives -600. Selling
    ''' one leg at 50 with multiplier 100 adds 5000, so the result is 4400.
    ''' </summary>
    Public Function GewVerlInvest() As Single
        Dim k2 As Single, diw As Single
        k2 = 0.0
        For s As Integer = 1 To 16
            If ETra(s) = "a" Then
                diw = EPr(s) * EKA(s) * EBzvO
                If EObs(s) = "b" Then
                    k2 -= diw
                Else
                    k2 += diw
                End If
            End If
        Next s
        'Future

        For s As Integer = 1 To 2
            If EBTra(s) = "a" Then
                ' Base legs use their opening price EBKU times contracts times EBBzvh, whatever
                ' their type.
                diw = EBKU(s) * EBKA(s) * EBBzvh(s)
                'Future immer Eröffnungs Kurs
                If EBbs(s) = "b" Then
                    k2 -= diw
                Else
                    k2 += diw
                End If
            End If
        Next s
        GewVerlInvest = k2
    End Function

    ''' <summary>
    ''' Resets base leg Zlnr to a U leg at Bbgndlg as loaded for its EBHdt. EBBglg is set equal to
    ''' the price, and the multiplier follows the rule used in Agae. Contracts, side and EBHdt are
    ''' kept.
    ''' </summary>
    Public Sub Agaebw(Zlnr As Integer)
        EztaTsta(EFxq, EBrse, EBHdt(Zlnr), EISIN, EeaOT, 0)
        EBTyp(Zlnr) = "U"
        EBKU(Zlnr) = Bbgndlg
        EBBglg(Zlnr) = Bbgndlg
        EBBzvh(Zlnr) = 1.0
        If EBzvO > 0.0 And EBzvO <= 1000.0 Then
            EBBzvh(Zlnr) = EBzvO
        End If
        EUFDtlbl(Zlnr) = BDtlbl
    End Sub
    ''' <summary>
    ''' Turns base leg Zlnr into an F leg for its EBHdt. Price, EBBglg, expiry, term and rate come
    ''' from the series that IOFiolsf returns for its term value, and the multiplier becomes EBzvF.
    ''' </summary>
    Public Sub Agaebwf(Zlnr As Integer)

        EztaTsta(EFxq, EBrse, EBHdt(Zlnr), EISIN, EeaOT, 0)
        ' A term of 0 is replaced by 90 before the lookup, the same default term that Agae uses
        ' for option rows.
        If EBLz(Zlnr) = 0 Then EBLz(Zlnr) = 90
        Dim li As Integer = IOFiolsf(EBHdt(Zlnr), EBLz(Zlnr))
        EBTyp(Zlnr) = "F"
        EBKU(Zlnr) = BF(li)
        EBBglg(Zlnr) = BFBgl(li)
        EBVT(Zlnr) = BFVD(li)
        EBLz(Zlnr) = BFLt(li)
        EBzins(Zlnr) = BFZ(li)
        EBBzvh(Zlnr) = EBzvF
        EUFDtlbl(Zlnr) = BFDtlbl(li)
    End Sub

    ''' <summary>
    ''' Like Agaebwf, but the caller supplies the series index li, and EBTyp and EBBzvh are left
    ''' unchanged.
    ''' </summary>
    Public Sub Agaebv(Zlnr As Integer, li As Integer)

        EztaTsta(EFxq, EBrse, EBHdt(Zlnr), EISIN, EeaOT, 0)
        EBKU(Zlnr) = BF(li)
        EBBglg(Zlnr) = BFBgl(li)
        EBVT(Zlnr) = BFVD(li)
        EBLz(Zlnr) = BFLt(li)
        EBzins(Zlnr) = BFZ(li)
        EUFDtlbl(Zlnr) = BFDtlbl(li)

    End Sub

    ''' <summary>
    ''' Moves expiries onto the ones listed in the loaded tables, and runs only when ESeSe is not
    ''' "a". For each row not marked "i", the BVD entry closest by Dtdf is found; non-U base legs
    ''' use BFVD. When it is at most 3 away, the row moves to it and its term is recomputed from its
    ''' opening value. Option rows with EVT outside 427819265 to 553652785 are marked "i", while
    ''' base legs outside that range are skipped.
    ''' </summary>
    Public Sub KorrVerf()

        If Not ESeSe = "a" Then

            Dim s As Integer, Sche As Integer, AlVt As Integer, NxVt As Integer, Diff As Integer, OlDiff As Integer
            Dim tOlDiff As Integer = 0
            Dim tr As Integer = 0
            Dim tDif As Integer = 0
            For s = 1 To 16
                If Not ETra(s) = "i" Then
                    If Not EztaTsta(EFxq, EBrse, EOHdt(s), EISIN, EeaOT, 0) = "No Data" Then
                        Sche = 0
                        AlVt = EVT(s)
                        NxVt = EVT(s)
                        OlDiff = 100000
                        If AlVt < 427819265 Or AlVt > 553652785 Then
                            ETra(s) = "i"
                            Continue For
                        End If
                        ' The list is scanned up to its first zero entry. OlDiff starts at 100000,
                        ' so any real distance replaces it.
                        Do While BVD(Sche) <> 0
                            If BVD(Sche) < 427819265 Or BVD(Sche) > 553652785 OrElse AlVt = BVD(Sche) Then Continue For
                            Diff = Dtdf(AlVt, BVD(Sche))
                            Diff = Math.Abs(Diff)
                            If Diff < OlDiff Then
                                OlDiff = Diff
                                NxVt = BVD(Sche)
                            End If
                            Sche += 1
                        Loop
                        ' A distance of 3 moves the row; a distance of 4 leaves it as it is.
                        If OlDiff <= 3 Then 'Sicherheitphase
                            tOlDiff = EVT(s)
                            tr = NxVt
                            EVT(s) = NxVt
                            ELz(s) = Dtdf(EOHdt(s), NxVt)
                            tDif = ELz(s)
                        End If
                    End If
                End If
            Next s
            ' tOlDiff, tr and tDif hold the old expiry, the new expiry and the term of the last
            ' row moved in the loop above. Rows marked "i" with that old expiry get the same new
            ' values.
            If tOlDiff > 0 Then
                For s = 1 To 16
                    If ETra(s) = "i" And tOlDiff = EVT(s) Then
                        EVT(s) = tr
                        ELz(s) = tDif
                    End If
                Next s
            End If

            tOlDiff = 0
            tr = 0
            tDif = 0

            For s = 1 To 2
                If Not EBTra(s) = "i" Then
                    If Not EBTyp(s) = "U" Then
                        If Not EztaTsta(EFxq, EBrse, EBHdt(s), EISIN, EeaOT, 0) = "No Data" Then
                            Sche = 0
                            AlVt = EBVT(s)
                            NxVt = EBVT(s)
                            OlDiff = 100000
                            If AlVt < 427819265 Or AlVt > 553652785 Then
                                Continue For
                            End If
                            Do While BFVD(Sche) <> 0
                                If BFVD(Sche) < 427819265 Or BFVD(Sche) > 553652785 OrElse AlVt = BFVD(Sche) Then Continue For
                                Diff = Dtdf(AlVt, BFVD(Sche))
                                Diff = Math.Abs(Diff)
                                If Diff < OlDiff Then
                                    OlDiff = Diff
                                    NxVt = BFVD(Sche)
                                End If
                                Sche += 1
                            Loop
                            If OlDiff <= 3 Then 'Sicherheitphase
                                tOlDiff = EBVT(s)
                                tr = NxVt
                                EBVT(s) = NxVt
                                EBLz(s) = Dtdf(EBHdt(s), NxVt)
                                tDif = EBLz(s)
                            End If
                        End If
                    End If
                End If
            Next s
            If tOlDiff > 0 Then
                For s = 1 To 2
                    If EBTra(s) = "i" And tOlDiff = EBVT(s) Then
                        EBVT(s) = tr
                        EBLz(s) = tDif
                    End If
                Next s
            End If

        End If
    End Sub

    ''' <summary>
    ''' Rolls each entry of EExDD by steps of 365 through DtneE until it is at or after the passed
    ''' EHdt. It then sorts the entries in ascending order, keeping each EExD amount alongside its
    ''' entry. The parameters take the names of the module-wide fields, so inside this method those
    ''' names refer to the passed arrays and value.
    ''' </summary>
    Public Sub KorrDivTerm(ByRef EExDD() As Integer, ByRef EExD() As Single, ByVal EHdt As Integer)
        Dim s, Si As Integer, ilz, MDt, TProd As Integer, Dat As Integer
        Dim jw As Integer = -1
        Dim Stf As Single
        s = 0
        ' The list ends at the first zero entry, which must exist within the array. An entry
        ' outside 427819265 to 553652785 ends the method at once, leaving earlier entries rolled
        ' and nothing sorted.
        Do While EExDD(s) <> 0
            Dat = EExDD(s)
            If Dat < 427819265 Or Dat > 553652785 Then Exit Sub
            ' The entry is stepped back until it is below EHdt, then forward until it is no longer
            ' below EHdt, so entries from either side end on the first step that is not below
            ' EHdt.
            Do While Dat >= EHdt
                Dat = DtneE(Dat, -365)
            Loop
            Do While Dat < EHdt
                Dat = DtneE(Dat, 365)
            Loop
            EExDD(s) = Dat
            jw = s
            s += 1
        Loop
        EExDD(s) = 0
        EExD(s) = 0.0


        ' Sortierung von EExDD(ü)
        If Not jw < 1 Then
            ' jw is the last index filled, so zero or one entry needs no sort. Otherwise a bubble
            ' sort over indices 0 to jw swaps each amount together with its entry.
            MDt = jw - 1
            For s = 0 To MDt
                TProd = jw - 1
                For Si = 0 To TProd
                    If EExDD(Si) > EExDD(Si + 1) Then
                        ilz = EExDD(Si)
                        EExDD(Si) = EExDD(Si + 1)
                        EExDD(Si + 1) = ilz
                        Stf = EExD(Si)
                        EExD(Si) = EExD(Si + 1)
                        EExD(Si + 1) = Stf
                    End If
                Next Si
            Next s
        End If

    End Sub
    ''' <summary>
    ''' Finds the contract id for option row Pi in the market table for its EOHdt. It first finds
    ''' the iOpt entry whose Vrf equals EVT in hex and whose Dtbl shares the 7th character of
    ''' EODtlbl, then the strike within 0.00001 of ESt. It returns the CId or PId by EOPC, "No Data"
    ''' when the table is missing, and "-" when the table is empty or nothing matches.
    ''' </summary>
    Public Function SuCtID(ByVal Pi As Integer) As String
        ' Suche Kontrakt Identnummer.
        Dim sChdt, szHdt, stClm As String
        Dim Lmk As Single, mlz As Single
        Dim li, hf As Integer, AV As String, OPC As Char


        sChdt = Trim(Hex(EOHdt(Pi)))
        Lmk = ESt(Pi)
        szHdt = Trim(Hex(EVT(Pi)))
        AV = Mid(EODtlbl(Pi), 7, 1)
        OPC = EOPC(Pi)
        cbaty = IORtn.GesMrktLadS(EFxq, EBrse, sChdt, EISIN, RegKfA)

        If cbaty.Erg = "No Data" Then
            SuCtID = "No Data"
            Exit Function
        End If

        Dim clL As Integer = cbaty.iOpt.Length - 1
        Dim stmp As String
        If clL < 0 Then
            SuCtID = "-"
            Exit Function
        End If
        stmp = "e"
        ' li and hf keep the matched index after Exit For. If nothing matches, stmp stays "e" and
        ' the id lookup is skipped.
        For li = 0 To clL
            If cbaty.iOpt(li).Vrf = szHdt Then
                If Mid(cbaty.iOpt(li).Dtbl, 7, 1) = AV Then
                    stmp = "o"
                    Exit For
                End If
            End If
        Next li

        If Not stmp = "e" Then
            clL = cbaty.iOpt(li).Str.Length - 1
            stmp = "e"
            For hf = 0 To clL
                mlz = Vals(cbaty.iOpt(li).Str(hf))
                If Math.Abs(mlz - Lmk) < 0.00001 Then
                    stmp = "o"
                    Exit For
                End If
            Next hf
        End If

        If Not stmp = "e" Then
            If OPC = "C" Then
                stClm = cbaty.iOpt(li).CId(hf)
            Else
                stClm = cbaty.iOpt(li).PId(hf)
            End If
            SuCtID = stClm
            Exit Function
        End If
        SuCtID = "-"
    End Function
    ''' <summary>
    ''' Calls OPbGr for each active row; every full refresh calls it before GesPoGr, which sums
    ''' EDelta, EGamma, EVega and ETheta.
    ''' </summary>
    Public Sub GesGr()
        Dim cs As Integer

        For cs = 1 To 16
            If ETra(cs) = "a" Then
                OPbGr(cs, "a"c)
            End If
        Next cs
    End Sub
    ''' <summary>
    ''' Sums the position: EG1 values over active option rows, EG2 values over active base legs, and
    ''' EG3 values as the overall totals.
    ''' </summary>
    Public Sub GesPoGr()


        'Gesamtposition Greek
        EG1KT = 0.0
        EG1SH = 0.0
        EG1Delta = 0.0
        EG1Theta = 0.0
        EG1Gamma = 0.0
        EG1Vega = 0.0
        Dim s As Integer
        Dim SubMe As Single
        For s = 1 To 16
            If ETra(s) = "a" Then
                ' ESH is rewritten for active rows only: buying 2 at 1.5 with EBzvO 100 gives
                ' -300, and selling gives +300.
                SubMe = EPr(s) * EBzvO * EKA(s)
                If EObs(s) = "b" Then
                    ESH(s) = -SubMe
                Else
                    ESH(s) = SubMe
                End If
            End If
        Next s

        For s = 1 To 16
            If ETra(s) = "a" Then
                ' EG1KT adds contracts without a sign, so 2 bought and 3 sold give 5.
                EG1KT += EKA(s)
                EG1SH += ESH(s)
                ' Example: EDelta 0.5, EBzvO 100 and 2 contracts add 100 to EG1Delta.
                EG1Delta += EDelta(s) * EBzvO * EKA(s)
                EG1Gamma += EGamma(s) * EBzvO * EKA(s)
                EG1Vega += EVega(s) * EBzvO * EKA(s)
                EG1Theta += ETheta(s) * EBzvO * EKA(s)
            End If
        Next s

        ' Gesamtposition Underlyings
        EG2SH = 0.0
        EG2Delta = 0.0
        For s = 1 To 2
            If EBTra(s) = "a" Then
                EBSH(s) = 0.0
                ' Only U legs add to EG2SH, with bought legs negative; other leg types add delta
                ' but no amount.
                If EBTyp(s) = "U" Then
                    EBSH(s) = EBKU(s) * EBBzvh(s) * EBKA(s)
                    'Verkaufs Objekt Invers
                    If EBbs(s) = "b" Then
                        EBSH(s) = -EBSH(s)
                    End If
                    EG2SH += EBSH(s)
                End If
                ' Every leg type except "V" adds its delta: 3 bought contracts at multiplier 100
                ' give +300, and sold ones give -300.
                If Not EBTyp(s) = "V" Then
                    If EBbs(s) = "b" Then
                        EBwDelta(s) = 1
                    Else
                        EBwDelta(s) = -1
                    End If
                    EG2Delta += EBwDelta(s) * EBBzvh(s) * EBKA(s)
                End If
            End If
        Next s

        ' Gesamtposition Gesamt 3
        EG3SH = EG1SH + EG2SH + EVortrag
        ' Gamma, vega and theta come from option rows only, so the overall figures equal the EG1
        ' ones; EG3SH above also adds EVortrag.
        EG3Delta = EG1Delta + EG2Delta
        EG3Gamma = EG1Gamma
        EG3Vega = EG1Vega
        EG3Theta = EG1Theta
    End Sub

    ''' <summary>
    ''' Stores S-prefixed reference values, compares them with the current E values, and returns
    ''' "o.k." or "diff", setting ESVergleich to match. Each active row's reference is read again
    ''' from the data at its EOHdt, using ELz and the percentage distance of ESt to EKU. Base legs
    ''' take their references from the current tables. A difference beyond 1/500, a changed expiry,
    ''' or a price flagged in SiPr gives "diff". EwritesSa is "a" while the method runs and "i"
    ''' afterwards.
    ''' </summary>
    Public Function EwritesS(ByVal vers As String) As String
        Dim od As OptBrchngn.ODaten, ends As String
        Dim di As Integer = 0, s As Integer

        EwritesSa = "a"

        EztaTsta(EFxq, EBrse, EHdt, EISIN, EeaOT, 0)

        ' Strategie Werte auf gelesene initialisieren
        SBrse = EBrse
        ' The settings and the row status arrays are taken over first, so the checks below start
        ' from the current E values.
        SHdt = EHdt
        SMarkt = EMarkt
        SBzvO = EBzvO
        Shve = Ehve
        SHV = EHV
        SHVT = EHVT
        SHVnF = EHVnF
        SHVnFT = EHVnFT
        SVortrag = EVortrag
        SExDD = EExDD
        SExD = EExD

        SATbeD = EATbeD
        SDfrq = EDfrq
        SIDF = EIDF

        SGai = EGai
        SGO = EGO
        SGB = EGB

        STra = ETra
        SObs = EObs
        SOPC = EOPC
        SOHdt = EOHdt
        SKA = EKA

        Dim iHd As Integer
        iHd = EHdt
        ' The data for each active row's own EOHdt is loaded, and iHd follows that value so that
        ' IOFiols uses the same one.
        For s = 1 To 16
            If ETra(s) = "a" Then
                EztaTsta(EFxq, EBrse, EOHdt(s), EISIN, EeaOT, 0)

                ' Handels PV verwenden
                If EOHdt(s) <> iHd Then
                    iHd = EOHdt(s)
                    EztaTsta(EFxq, EBrse, iHd, EISIN, EeaOT, 0)
                End If

                ' Alte Werte aktualiseren
                Dim ix As Integer, lw As Integer, Kur As Single, df As Single, SKer As Single, PKur As Single
                Dim OZl As Integer, IVBw As Single, ZsBw As Single, divw As Single

                ix = IOFiols(iHd, ELz(s))
                Kur = EKU(s)
                ' Example: EKU 50 and ESt 55 give a df of 10, the same percentage form that
                ' Agaedef passes to IOFioss.
                df = (ESt(s) - Kur) * 100.0 / Kur
                lw = IOFioss(Kur, ix, df)

                SKer = BSA(ix)
                SVT(s) = BVD(ix)
                SSt(s) = Bst(ix, lw)
                If EOPC(s) = "C" Then
                    PKur = BCP(ix, lw)
                Else
                    PKur = BPP(ix, lw)
                End If
                OZl = BLt(ix)

                If EOPC(s) = "C" Then
                    IVBw = BIVC(ix, lw)
                Else
                    IVBw = BIVP(ix, lw)
                End If

                ZsBw = Bz(ix)

                divw = BID(ix, lw)

                SKU(s) = SKer
                SPr(s) = PKur
                SLz(s) = OZl

                SIV(s) = IVBw
                SZins(s) = ZsBw
                SOdiv(s) = divw

            End If
            ' SiPr is reset for all 16 rows, and only the price check below sets it to 1.
            SiPr(s) = 0
            If ETra(s) = "a" Then
                If ESeSe = "i" Then ' nicht Setup
                    If EBrse = "FBRSE_10" Or BUlBrse = "B3" Then
                        ' temporäre Überbewertung suchen (uninteressant bei höherer Option)
                        If Not ECoc <> 0.0 Then
                            ' EuropOption
                            If Not ELz(s) <= 0 And Not ELz(s) > 7000 Then ' schützt vor overflow exc.
                                If Not EIV(s) < 6.0 And Not EIV(s) > 150.0 Then ' Startwert 20.0
                                    ' normale spanne benötigt IV akt.obs.Kurs
                                    Dim ITw As Single = CSng(365.0 / ELz(s))
                                    ITw = CSng(Math.Sqrt(ITw))
                                    ' ITw is 1 plus three times EIV scaled by the square root of
                                    ' ELz/365, in percent. EIV 20 and ELz 365 give 1.6, so only
                                    ' strikes between EKU/1.6 and EKU*1.6 are checked. ELz 91.25
                                    ' gives 1.3.
                                    ITw = 1.0 + 3.0 * (EIV(s) / ITw) / 100.0

                                    If Not (ESt(s) < (EKU(s) / ITw)) Then
                                        If Not (ESt(s) > (EKU(s) * ITw)) Then
                                            ' normale spanne erreicht insufizient für weitere ermittlung.
                                            ' siehe Motorik EtoPriceD
                                            od = OpzinStrukt(s)
                                            ' The price from OPrsnbrchn is compared with EPr, and
                                            ' an "e" result skips the row.
                                            od = OPrsnbrchn(od)
                                            If Not od.Erg = "e" Then
                                                Dim mihi As Single = od.Pr
                                                Dim haro As Single = EPr(s)

                                                ' mihi ends as the larger price and haro as the
                                                ' smaller. A ratio above 4, such as 0.4 against 2.0,
                                                ' flags the row and makes the result "diff".
                                                If mihi < haro Then
                                                    haro = mihi
                                                    mihi = EPr(s)
                                                End If
                                                If haro < (mihi / 4.0) Then
                                                    SiPr(s) = 1
                                                    di = -1
                                                Else
                                                    If haro > (mihi * 4.0) Then
                                                        SiPr(s) = 1
                                                        di = -1
                                                    End If
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Next s

        ' Basisdaten sichern um Veränderung festzustellen.

        For s = 1 To 2
            ' Basis Werte
            SBTra(s) = EBTra(s)
            SBbs(s) = EBbs(s)
            SBTyp(s) = EBTyp(s)
            SBHdt(s) = EBHdt(s)
            SBVT(s) = EBVT(s)
            SBKU(s) = EBKU(s)
            SBBzvh(s) = EBBzvh(s)
            SBKA(s) = EBKA(s)
            SBLz(s) = EBLz(s)
            SBzins(s) = EBzins(s)
        Next s


        ' For each leg not marked "i", the reference price and multiplier are replaced by current
        ' table values, and F legs also get rate and term. The loop stops at the first leg whose
        ' EztaTsta result is not "Data", or whose type is neither U nor F. Any exception is
        ' dropped.
        Try
            For s = 1 To 2
                If Not EBTra(s) = "i" Then

                    ' Vergleich Werte
                    If Not EztaTsta(EFxq, EBrse, EBHdt(s), EISIN, EeaOT, 0) = "Data" Then
                        Exit For
                    End If
                    If EBTyp(s) = "U" Then
                        SBKU(s) = Bbgndlg
                        SBBzvh(s) = BzvO
                    Else
                        If EBTyp(s) = "F" Then
                            Dim hfi As Integer = IOFiolsf(EBHdt(s), EBLz(s)) 'Anzahl Tage bis Lauf ende 
                            SBKU(s) = BF(hfi)
                            SBzins(s) = BFZ(hfi)
                            SBBzvh(s) = BzvF
                            SBLz(s) = BFLt(hfi)
                        Else
                            Exit For
                        End If

                    End If
                End If

            Next s
        Catch ex As Exception

        End Try

        SGai = EGai
        SGO = EGO
        SGB = EGB


        ' Vergleich in Zeilen
        For s = 1 To 16
            ' Reference and current row values are compared within the 1/500 tolerance, and the
            ' expiry must match exactly.
            If ETra(s) = "a" Then
                If UnterschiedEundS(EOHdt(s), SOHdt(s)) < 0 Then di = -1
                If UnterschiedEundS(EKU(s), SKU(s)) < 0 Then di = -1
                If Not EVT(s) = SVT(s) Then di = -1
                If UnterschiedEundS(ESt(s), SSt(s)) < 0 Then
                    di = -1
                End If
                If UnterschiedEundS(EPr(s), SPr(s)) < 0 Then
                    di = -1
                End If
                If UnterschiedEundS(ELz(s), SLz(s)) < 0 Then
                    di = -1
                End If
                If UnterschiedEundS(EIV(s), SIV(s)) < 0 Then
                    di = -1
                End If
                If UnterschiedEundS(EZins(s), SZins(s)) < 0 Then
                    di = -1
                End If
                If UnterschiedEundS(EOdiv(s), SOdiv(s)) < 0 Then
                    di = -1
                End If
            End If
        Next s

        ' The first base difference ends the scan, since one is enough for "diff". Rate and
        ' multiplier are compared for F legs only.
        For s = 1 To 2
            If Not EBTra(s) = "i" Then
                If UnterschiedEundS(EBKU(s), SBKU(s)) < 0 Then
                    di = -1
                    Exit For
                End If
                If UnterschiedEundS(EBLz(s), SBLz(s)) < 0 Then
                    di = -1
                    Exit For
                End If
                If EBTyp(s) = "F" Then
                    If UnterschiedEundS(EBzins(s), SBzins(s)) < 0 Then
                        di = -1
                        Exit For
                    End If
                    If UnterschiedEundS(EBBzvh(s), SBBzvh(s)) < 0 Then
                        di = -1
                        Exit For
                    End If
                End If

            End If

        Next s

        ends = "o.k."
        ESVergleich = "o.k."
        If di = -1 Then
            ends = "diff"
            ESVergleich = "Differenz"
        End If
        EwritesSa = "i"
        EwritesS = ends
    End Function

    Public Function UnterschiedEundS(ByVal Wt1 As Single, ByVal Wt2 As Single) As Integer
        ' 0 wenn Wt1 und Wt2 in einem Intervall von 1:500 liegen
        ' -1 wenn nicht.
        Dim grWT As Single, kle As Single
        Dim zurueck As Integer = 0

        ' Two values of 0 give a kle of 0, which is not above 0, so 0 is returned.
        If Wt1 >= Wt2 Then
            grWT = Wt1
            kle = Wt1 - Wt2
        Else
            grWT = Wt2
            kle = Wt2 - Wt1
        End If
        ' The tolerance is relative to the size of the larger value. 100 and 100.1 differ by 0.1,
        ' which is under 100.1 / 500 = 0.2002, so 0 is returned. 100 and 101 differ by 1, so -1
        ' is returned.
        If kle > Math.Abs(grWT / 500.0) Then
            zurueck = -1
        End If

        UnterschiedEundS = zurueck
    End Function

    ''' <summary>
    ''' Computes the gap between two option expiries. It needs ESeSe other than "a", a 3rd character
    ''' of EBDtlbl found in "H;F;", and no active base leg. Every active row must have characters 3
    ''' and 4 of EODtlbl in "HO;FO;". There must be exactly two distinct EVT values among the rows
    ''' counted, and one shared EOHdt. On success, element 2 is the later row's EKU or refreshed KUl
    ''' minus the earlier row's, and elements 6 to 8 hold both row numbers and the earlier value.
    ''' </summary>
    Public Function ContBackw(CtBwAEt As Single, CtBwAEZi As Single, ByVal Prjd As Integer) As Single()
        'CtBwAEt Daten In
        'CtBwAEZi Zinsen

        'ContBackw 
        '0 Ergebnis
        '1 Status
        '2 Aktienkursdifferenz 
        '3 Dividendensumme 
        '4 CtBwAEt 
        '5 CtBwAEZi 
        '6 da, eigen position 
        '7 dis, disp Position 
        '8 t(da,hdt) 
        '9 Ta(dis,hdt)

        Dim Drift As Single = 20.0
        ' ContW has 16 slots, and only elements 0 to 9 are written.
        Dim ContW(15) As Single
        Dim PAkKurs, OptDiv, OAEt, OAEZi As Single
        Dim rc, zi1, zi2, d1, d2, s As Integer, l1, l2 As Integer
        Dim vppt1 As String
        Dim vppt2 As String
        Dim vppt As String = "H;F;"
        Dim vppu As String = "HO;FO;"

        If Not ESeSe = "a" Then
            vppt1 = Mid(EBDtlbl, 3, 1)
            If InStr(vppt, vppt1) > 0 Then
                l1 = 0
                l2 = 0
                PAkKurs = 0
                OptDiv = 0
                zi1 = 0
                zi2 = 0
                ' The first active base leg decides the result and ends the method: a 4th
                ' character of EUFDtlbl other than "_" goes to cb1, and "_" goes to cb.
                For s = 1 To 2
                    If EBTra(s) = "a" Then
                        If Not Mid(EUFDtlbl(s), 4, 1) = "_" Then GoTo cb1
                        GoTo cb
                    End If
                Next s

                ' laufende Auslaufswerte
                Dim ivb As Integer = 0
                Dim aTsu, altHdt As Integer
                aTsu = 1
                For s = 1 To 16
                    If ETra(s) = "a" Then
                        ' aTsu stays 1 only when every active row's EOHdt equals RegaDatum.
                        ' Otherwise both chosen rows are refreshed to EHdt with OpDaktual below.
                        If Not EOHdt(s) = RegaDatum Then aTsu = 0
                        ivb = 1
                        vppt2 = Mid(EODtlbl(s), 3, 2)
                        If InStr(vppu, vppt2) <= 0 Then GoTo cb
                    End If
                Next s

                If ivb = 0 Then GoTo cb

                d1 = 0
                d2 = 0
                For s = 1 To 16

                    If ETra(s) = "a" Then
                        ' Rows opened after a positive Prjd are left out of the expiry count, and
                        ' a Prjd of 0 or less counts all rows. zi1 and zi2 keep the first row seen
                        ' for each expiry.
                        If Not (Prjd > 0 And Prjd < EOHdt(s)) Then
                            If d1 = 0 Then
                                d1 = EVT(s)
                                PAkKurs = EKU(s)
                                zi1 = s

                            ElseIf Not EVT(s) = d1 Then
                                If d2 = 0 Then
                                    d2 = EVT(s)
                                    OptDiv = EKU(s)
                                    zi2 = s
                                ElseIf Not EVT(s) = d2 Then
                                    GoTo cb1

                                End If
                            End If
                        End If
                    End If
                Next s

                ' A single expiry, a third expiry, or differing EOHdt values among the active rows
                ' all lead to cb1.
                If d2 = 0 Then
                    GoTo cb1 'nur eine Kollonne
                End If

                altHdt = 0
                For s = 1 To 16
                    If ETra(s) = "a" Then
                        If altHdt = 0 Then
                            altHdt = EOHdt(s)
                        ElseIf Not altHdt = EOHdt(s) Then
                            altHdt = 0
                            Exit For
                        End If
                    End If
                Next s
                If altHdt = 0 Then
                    GoTo cb1
                End If
                If Not aTsu = 1 Then
                    Dim od As OptBrchngn.ODaten
                    od = OpzinStrukt(zi1)
                    od.hdt = EHdt
                    od.Prjd = EHdt

                    od = OpDaktual(od, 0)

                    If od.Erg = "e" Then
                        GoTo cb1
                    End If
                    PAkKurs = od.KUl
                    od = OpzinStrukt(zi2)
                    od.hdt = EHdt
                    od.Prjd = EHdt

                    od = OpDaktual(od, 0)
                    If od.Erg = "e" Then
                        GoTo cb1
                    End If
                    OptDiv = od.KUl

                End If

                ' The pair is ordered so that d1, zi1 and PAkKurs belong to the earlier EVT, and
                ' OptDiv holds the later row's value.
                If d1 > d2 Then ' dd2 wird fällig.
                    rc = d1
                    d1 = d2
                    d2 = rc
                    rc = zi1
                    zi1 = zi2
                    zi2 = rc
                    Dim rc2 As Single = PAkKurs
                    PAkKurs = OptDiv
                    OptDiv = rc2
                End If

                ContW(0) = 1.0
                ContW(1) = 1.0
                ContW(2) = OptDiv - PAkKurs

                ContW(3) = OptDiv
                ' With CtBwAEZi under 0.5, the given CtBwAEt is kept unless it exceeds Drift
                ' percent of PAkKurs. PAkKurs 50 gives a limit of 10, so 12 is replaced by the
                ' computed gap and element 5 is set to 1. Otherwise the gap is used directly.
                If CtBwAEZi < 0.5 Then
                    'FD; FS;
                    OAEt = CtBwAEt
                    OAEZi = 0.0
                    If Math.Abs(OAEt) > (PAkKurs / 100.0 * Drift) Then
                        OAEt = OptDiv - PAkKurs
                        OAEZi = 1.0
                    End If
                Else
                    'BD;
                    OAEt = OptDiv - PAkKurs
                    OAEZi = 1.0
                End If

                ContW(4) = OAEt
                ContW(5) = OAEZi
                ContW(6) = zi1
                ContW(7) = zi2
                ContW(8) = PAkKurs
                ContW(9) = ContW(2)
                ContBackw = ContW
                Exit Function
            End If
        End If
' cb returns 0 in elements 0 and 1 and passes both inputs through. PAkKurs is still 0 on every
' path that reaches cb.
cb:
        ContW(0) = 0.0
        ContW(1) = 0.0
        ContW(2) = 0.0
        ContW(3) = 0.0
        'OAEt, OAEZi
        ContW(4) = CtBwAEt
        ContW(5) = CtBwAEZi

        ContW(6) = 0.0
        ContW(7) = 0.0
        ContW(8) = PAkKurs
        ContW(9) = 0.0
        ContBackw = ContW
        Exit Function
' cb1 returns 1 in element 0 but 0 in element 1 and passes the inputs through; element 8 holds
' whatever PAkKurs was read before the jump.
cb1:
        ContW(0) = 1.0
        ContW(1) = 0.0
        ContW(2) = 0.0
        ContW(3) = 0.0
        'OAEt, OAEZi
        ContW(4) = CtBwAEt
        ContW(5) = CtBwAEZi

        ContW(6) = 0.0
        ContW(7) = 0.0
        ContW(8) = PAkKurs
        ContW(9) = 0.0
        ContBackw = ContW
    End Function

    ''' <summary>
    ''' Evaluates the gap at Prjd from ECoBw. It returns 0 unless elements 0, 1, 6 and 7 are all
    ''' non-zero. In elements 6 and 7, a positive number names an option row refreshed with
    ''' OZeileAkt, and a negative one the base leg of its absolute value refreshed with BwpDaktual.
    ''' The result is the second KUl minus the first, stored with both values in ECoBw elements 10
    ''' to 12; an "e" result returns 0 and leaves those elements unchanged.
    ''' </summary>
    Public Function CtBwHistE(ByVal Prjd As Integer) As Single
        ' Ergebnis Continousback
        If ECoBw(0) = 0.0 Then
            CtBwHistE = 0.0
            Exit Function
        End If
        If ECoBw(1) = 0.0 Then
            CtBwHistE = 0.0
            Exit Function
        End If
        If ECoBw(6) = 0.0 Then
            CtBwHistE = 0.0
            Exit Function
        End If
        If ECoBw(7) = 0.0 Then
            CtBwHistE = 0.0
            Exit Function
        End If

        Dim od As OptBrchngn.ODaten = Nothing, bw As GSstrukt.BDaten, cslb As Integer, s As Integer, lt As Single = 0.0
        Dim rt(2) As Single

        rt(0) = 0.0
        rt(1) = 0.0

        For s = 1 To 2
            If s = 1 Then
                cslb = CInt(ECoBw(6))
            Else
                cslb = CInt(ECoBw(7))
            End If
            If cslb > 0 Then
                ' Feld
                OZeileAkt(cslb, Prjd, od)
                If od.Erg = "e" Then
                    CtBwHistE = 0
                    Exit Function
                End If
                If s = 1 Then
                    rt(0) = od.KUl
                Else
                    rt(1) = od.KUl
                End If
            Else
                ' Future
                cslb = -(cslb)
                ' The negated number selects the base leg, and its data is refreshed with both hdt
                ' and Prjd set to Prjd.
                bw = BwzinStrukt(cslb)
                bw.hdt = Prjd
                bw.Prjd = Prjd

                bw = BwpDaktual(bw)
                If bw.Erg = "e" Then
                    CtBwHistE = 0
                    Exit Function
                End If
                If s = 1 Then
                    rt(0) = bw.KUl
                Else
                    rt(1) = bw.KUl
                End If

            End If
        Next s
        lt = rt(1) - rt(0)
        ECoBw(10) = lt
        ECoBw(11) = rt(0)
        ECoBw(12) = rt(1)
        CtBwHistE = lt
    End Function

    ''' <summary>
    ''' Returns a display name. Empty input stays empty, and names under 3 characters are returned
    ''' as given. For a fixed set of exact UISIN values, a stored name that starts with a space
    ''' replaces Ges; any other UISIN returns Ges unchanged.
    ''' </summary>
    Public Function KvCsv(ByVal UISIN As String, ByVal Ges As String) As String
        ' Bereinigung von unerwünschten Kürzeln aus dem Firmennamen.
        ' Problem der Identen Zeichenfolge für Ausgabestring

        If Ges = "" Then
            KvCsv = ""
            Exit Function
        End If

        If Ges.Length < 3 Then
            KvCsv = Ges
            Exit Function
        End If

        If UISIN = "CH0102484968" Then
            Ges = " Julius Bär Gruppe"
        ElseIf UISIN = "AT0000APOST4" Then
            Ges = " Österreichische Post"
        ElseIf UISIN = "DE0005810055" Then
            Ges = " Deutsche Börse"
        ElseIf UISIN = "DE000KC01000" Then
            Ges = " Klöckner & Co"
        ElseIf UISIN = "DE0007042301" Then
            Ges = " RHÖN-KLINIKUM"
        ElseIf UISIN = "DE0007493991" Then
            Ges = " Ströer Media"
        ElseIf UISIN = "CH0025238863" Then
            Ges = " Kühne & Nagel"
        ElseIf UISIN = "CH0010570759" Then
            Ges = " Lindt & Sprüngli N"
        ElseIf UISIN = "CH0010570767" Then
            Ges = " Lindt & Sprüngli (PS)"
        ElseIf UISIN = "CH0319416936" Then
            Ges = " Flughafen Zürich"
        ElseIf UISIN = "DE0005565204" Then
            Ges = " Dürr"
        ElseIf UISIN = "DE0008402215" Then
            Ges = " Hannover Rück"
        ElseIf UISIN = "DE0008430026" Then
            Ges = " Münchener Rück"
        ElseIf UISIN = "DE000A1K0235" Then
            Ges = " SÜSS MicroTec"
        ElseIf UISIN = "DE0007297004" Then
            Ges = " Südzucker"
        End If


        KvCsv = Ges
    End Function

End Module
