' Computes values for chart output from global arrays rather than parameters: curves along GXUl,
' the strike and IV tables StkP, IVP and IVB, and the position slots EB* and E*. GrYPGSk scales
' the Y axis from the three GYG*s curves. ErstDatFk interpolates those and further curves at one
' underlying value, sums per-position deltas from OPb.OPrsnbrchn, and packs everything into a
' 33-slot parameter array. SSmlIVb reads an IV from the four strikes around a scaled point and can
' add a skew term measured against an ATM level; SSmlIVWI rebuilds IVB from IVP, and SSmlIVb reads
' IVB whenever md is not "n". DhUdleb writes an underlying position into a free EB slot, then
' reruns input, computation and output in that order. Every scan over StkP, GXUl, GXULVT and
' GYWbXa stops at the first zero entry.
Imports System.Math
Imports OptBrchngn

Partial Module GSentwS

    'wird der IV Gruppe UA? zugewiesen


    Public Function GGruppBas(ByVal Ts As Char) As Char()

        'GetGruppBasis

        Dim Gb(3) As Char
        ' Returns flags for the two EB slots. The result is a new array only when Ts is not "a"
        ' and GSeGtgai is "a"; in every other case it is the EBTra array itself rather than a
        ' copy, so a caller that writes into the result changes EBTra.
        Dim k As Integer


        'Grundeinstellungen
        If Ts = "a" Then
            GGruppBas = EBTra
            Return GGruppBas
        End If
        If GSeGtgai = "u" Then
            GGruppBas = EBTra
            Return GGruppBas
        End If
        If GSeGtgai = "i" Then
            GGruppBas = EBTra
            Return GGruppBas
        End If

        'Gruppenbasis wird generiert
        If GSeGtgai = "a" Then

            ' Slots 1 and 2 start as "i". Indices 0 and 3 of Gb are never set and stay Chr(0).
            For k = 1 To 2
                Gb(k) = "i"
            Next k

            For k = 1 To 2

                ' A slot becomes "a" only if EBTra marks it "a" and the group named by EGB(k) is
                ' also "a"; 1 to 4 map to GSeGAai through GSeGDai, and any other EGB value leaves
                ' "i". Example: EBTra(1) "a", EGB(1) 3 and GSeGCai "a" give Gb(1) "a".
                If EBTra(k) = "a" Then
                    If EGB(k) = 1 And GSeGAai = "a" Then Gb(k) = "a"
                    If EGB(k) = 2 And GSeGBai = "a" Then Gb(k) = "a"
                    If EGB(k) = 3 And GSeGCai = "a" Then Gb(k) = "a"
                    If EGB(k) = 4 And GSeGDai = "a" Then Gb(k) = "a"
                End If
            Next k

            GGruppBas = Gb
            Return GGruppBas
        End If


        'Vorgabe
        GGruppBas = EBTra
        Return GGruppBas

    End Function


    Public Sub GrYPGSk()
        ' i6 and i8 collect the largest and smallest curve values. They are Integers that start at
        ' 0, so the range always includes zero, and each Single is rounded when it is stored.
        Dim i6 As Integer = 0
        Dim i8 As Integer = 0
        Dim k As Integer
        Dim y(6) As Single
        Dim h As Single

        'Gruppierung Y-Pg mit Skalierung

        Dim rxw(6) As Single



        'Extreme bestimmen
        k = 0
        ' The body runs before the test, so index 0 is always read. The scan stops at the first k
        ' where GXUl(k) is 0, which keeps the curves aligned with their X values.
        Do
            If GYGEs(k) > i6 Then i6 = GYGEs(k)
            If GYGGs(k) > i6 Then i6 = GYGGs(k)
            If GYGVs(k) > i6 Then i6 = GYGVs(k)
            If GYGEs(k) < i8 Then i8 = GYGEs(k)
            If GYGGs(k) < i8 Then i8 = GYGGs(k)
            If GYGVs(k) < i8 Then i8 = GYGVs(k)
            k += 1
        Loop While Not GXUl(k) = 0

        ' Pads each end by an eighth of the span. Example: max 80 and min -40 give h 15, so the
        ' axis input becomes -55 to 95.
        h = (i6 - i8) / 8

        i6 = i6 + h
        i8 = i8 - h

        'Skalierung
        y(0) = i8
        y(1) = i6
        y(2) = 0
        y(3) = 0
        y(4) = 0
        ' Only elements 0 and 1 carry input. Elements 2, 3 and 4 of the result are taken as lower
        ' bound, upper bound and scale step.
        rxw = GSentwG.Gskalier(y)
        GeYu = rxw(2)
        GeYo = rxw(3)
        GeYSk = rxw(4)


        ' The same three values are mirrored into GYdu, GYdo and GYdsk.
        GYdu = GeYu
        GYdo = GeYo
        GYdsk = GeYSk



    End Sub

    Private Function GYOZsb(ByVal OZnr As Integer, ByVal zo As ODaten, ByVal GwIVe As Single, ByVal Datumg As Integer, ByVal Kurs As Single, ByVal mb As Char, ByVal siko As Char) As Single
        ' Values one position at date Datumg and price Kurs through OPb.OPrsnbrchn with group "k".
        ' Returns zo.ges, or 0 when the calculation reports "e".
        Dim OPLg As Single
        Dim IVw As Single


        ' Past zo.Vrf the calculation is pinned to date zo.Vrf and price GP9Tb1k. If GP9Tb1k is
        ' below 0.1, the function returns 0 without calling the pricer.
        If Datumg > zo.Vrf Then

            'GP9Tb1k !!!

            If GP9Tb1k < 0.1 Then
                GYOZsb = 0
                Exit Function
            End If

            Datumg = zo.Vrf
            Kurs = GP9Tb1k

        End If

        ' With siko "s" the IV is taken without a lookup: GwIVe for mb "m", otherwise the
        ' position's own zo.IV. Any other siko fetches both rate and IV from Smerst for this
        ' position and date.
        If siko = "s" Then
            If mb = "m" Then
                IVw = GwIVe
            Else
                IVw = zo.IV
            End If
        Else

            zo.Zins = Smerst.Zinsabgr(OZnr, Datumg)
            ' A negative IV from IVAbgriff falls back to zo.IV.
            IVw = Smerst.IVAbgriff(OZnr, Datumg, Kurs)

            'dev
            If IVw < 0 Then IVw = zo.IV

            If mb = "m" Then
                'geprueft 11.10.2004
            End If

        End If

        'dev
        IVhlp = IVw
        ' The IV actually used is also left in IVhlp, so it can be read after the call.
        zo.IV = IVw

        zo.Prjd = Datumg
        zo.KUl = Kurs
        zo.Gr = "k"
        ' The result is assigned back to zo, so Erg and ges are read from what the pricer returns.
        zo = OPb.OPrsnbrchn(zo)
        If zo.Erg = "e" Then
            OPLg = 0
        Else
            OPLg = zo.ges
        End If

        GYOZsb = OPLg
        Return GYOZsb

    End Function

    Private Function SSmlIVb(ByVal Hdt As Integer, ByVal Prjd As Integer, ByVal KUhdt As Single, ByVal KUPrjd As Single, ByVal RStk As Single, ByVal md As Char, ByVal z As Integer, ByVal VT As Char) As Single

        'md - s = stw / n = neue Sim /
        'VT - h = ende Hdg-Zeitraum /
        Dim k As Integer
        ' Returns an IV at a point derived from KUhdt, RStk and KUPrjd, read from StkP with IVs
        ' from IVP (md "n") or IVB. Unless GP9BFlBer is "i", a second read at KUPrjd, minus an ATM
        ' level, is added as a skew term. A result of -1 means no value could be formed.
        Dim x(6) As Single
        Dim y(6) As Single
        Dim Br As Single
        Dim a As Single
        Dim bs As Single
        Dim c As Single
        Dim d As Single
        Dim e As Single
        Dim v As Single
        Dim w As Single
        Dim PGink As Single

        'VT='e'  Hdg-Zeitraum Pos.ende

        '                                                            (+ delta-KU)* delta-KU *vklg.fz.
        'Gss IVb-Likelihood-Kalk.  : IVkl = IVskl(KU0/Hf0/KUt/Hft) + IVstr(KU0/Hf0/KUt/Hft - IVATM(KUt/Hft)
        'Hierbei ist delta-KU = Gwkl.   *   (KUg(KU0/Hf0/KUt/Hft - KU0)*vklg.fz.

        'Bestimmung des delta-KU-Punkts Null

        Br = (KUPrjd - RStk) / KUPrjd
        ' With the line before, Br equals KUhdt * RStk / KUPrjd. Example: KUhdt 100, RStk 99 and
        ' KUPrjd 110 give Br 90.
        Br = KUhdt - KUhdt * Br
        ' Points outside 0.1 to 10,000,000 are rejected.
        If Br < 0.1 Or Br > 10000000 Then
            SSmlIVb = -1
            Exit Function
        End If
        ' At least four non-zero strikes are required, because every read uses four neighbouring
        ' points.
        If StkP(0) = 0 Or StkP(1) = 0 Or StkP(2) = 0 Or StkP(3) = 0 Then
            SSmlIVb = -1   'ohne Kursbewegung bleibt die gesamte Optionsriege auf NULL
            Exit Function
        End If

        ' Finds the first index whose strike is zero or at least Br. Stepping back one gives the
        ' last strike below Br.
        k = -1
        Do
            k = k + 1
        Loop Until StkP(k) = 0 Or StkP(k) >= Br
        k = k - 1

        ' Shifts k so that the window k-1 to k+2 holds four non-zero strikes. Example: strikes 80,
        ' 90, 100, 110, 120, then 0, with Br 115. The scan stops at 120 (index 4), so k is 3;
        ' StkP(5) is 0, so k becomes 2 and the window is 90 to 120.
        If k < 1 Then
            k = 1
        ElseIf StkP(k) = 0 Then
            k = k - 3
        ElseIf StkP(k + 1) = 0 Then
            k = k - 2
        ElseIf StkP(k + 2) = 0 Then
            k = k - 1
        End If

        ' If the window starts at index 0 and that strike is below a fiftieth of KUhdt, the window
        ' moves one strike up.
        If StkP(k - 1) < KUhdt / 50 And k = 1 Then k = k + 1

        x(1) = StkP(k - 1)
        x(2) = StkP(k)
        x(3) = StkP(k + 1)
        x(4) = StkP(k + 2)

        'aufteilen ob der IV des Tages Prjd für die akt. Gr. genutzt wird

        If md = "n" Then        'NEUE SIM
            y(1) = IVP(k - 1)
            y(2) = IVP(k)
            y(3) = IVP(k + 1)
            y(4) = IVP(k + 2)
        Else
            y(1) = IVB(k - 1)
            y(2) = IVB(k)
            y(3) = IVB(k + 1)
            y(4) = IVB(k + 2)
        End If

        'Bestimmung IVskl-Likelihood-Kalk. für der Punkt
        If Br >= x(4) Then
            a = y(4)
            bs = x(4) - x(3)
            c = Br - x(4)
            d = (y(4) - y(3)) / (x(4) - x(3))
            e = ((y(4) + d * (Br - x(4))) * bs + a * c) / (bs + c)

        ElseIf Br < x(1) / 4 Then
            ' Below a quarter of the lowest window strike, the value is fixed at y(2).
            e = y(2)

        ElseIf Br < x(1) Then

            ' Between that limit and x(1), the same blend is used with the slope of the first
            ' segment.
            a = y(1)
            bs = x(2) - x(1)
            c = x(1) - Br
            d = (y(1) - y(2)) / (x(2) - x(1))
            e = ((y(1) + d * (x(1) - Br)) * bs + a * c) / (bs + c)

        Else        'Br>=x(1) Br<x(4): Normal
            ' Inside the window, SmKintp works on all four points.
            e = SmKintp(x, y, Br)
        End If

        ' With GP9BFlBer "i", e is returned with no skew term.
        If GP9BFlBer = "i" Then     'keine IVstr-Berichtigung

            SSmlIVb = e

        Else

            'IVstr

            Br = KUPrjd

            ' The second pass repeats the window search at KUPrjd. Its low-strike check still
            ' compares against KUhdt/50.
            k = -1
            Do
                k = k + 1
            Loop Until StkP(k) = 0 Or StkP(k) >= Br

            k = k - 1


            If k < 1 Then
                k = 1
            ElseIf StkP(k) = 0 Then
                k = k - 3
            ElseIf StkP(k + 1) = 0 Then
                k = k - 2
            ElseIf StkP(k + 2) = 0 Then
                k = k - 1
            End If

            If StkP(k - 1) < KUhdt / 50 And k = 1 Then k = k + 1

            x(1) = StkP(k - 1)
            x(2) = StkP(k)
            x(3) = StkP(k + 1)
            x(4) = StkP(k + 2)


            ' v is the ATM level the skew is measured against: GIVATM for md "n", otherwise
            ' GIVaeATM. Inside the window, VT "h" replaces it with HiIVATM.
            If md = "n" Then        'NEUE SIM
                y(1) = IVP(k - 1)
                y(2) = IVP(k)
                y(3) = IVP(k + 1)
                y(4) = IVP(k + 2)
                v = GIVATM(z)
            Else
                y(1) = IVB(k - 1)
                y(2) = IVB(k)
                y(3) = IVB(k + 1)
                y(4) = IVB(k + 2)
                v = GIVaeATM(z)
            End If

            'Bestimmung IVskl-Likelihood-Kalk. für der Punkt
            If Br >= x(4) Then
                a = y(4)
                bs = x(4) - x(3)
                c = Br - x(4)
                d = (y(4) - y(3)) / (x(4) - x(3))
                w = ((y(4) + d * (Br - x(4))) * bs + a * c) / (bs + c)

            ElseIf Br < x(1) / 4 Then
                w = y(2)

            ElseIf Br < x(1) Then

                a = y(1)
                bs = x(2) - x(1)
                c = x(1) - Br
                d = (y(1) - y(2)) / (x(2) - x(1))
                w = ((y(1) + d * (x(1) - Br)) * bs + a * c) / (bs + c)

            Else        'Br>=x(1) Br<x(4): Normal

                If VT = "h" Then v = HiIVATM    'in VT='s' liegt Hiva im Raum k vor
                w = SmKintp(x, y, Br)

            End If

            ' PGink is the distance of the IV at KUPrjd from the ATM level. For VT "s" it is
            ' raised by 20 percent before being added to e. Example: w 0.28 and v 0.25 with VT "s"
            ' give 0.036.
            PGink = w - v

            If VT = "s" Then    'im Hülle Zeitraum wird Hf-String stärker einbezogen
                PGink = PGink * 1.2
            End If

            SSmlIVb = e + PGink

        End If

    End Function

    Private Sub SSmlIVWI(ByVal z As Integer)


        ' Rebuilds IVB from IVP for index z. Each IV is first shifted by GIVaeATM(z) - GIVATM(z);
        ' then its distance from GIVaeATM(z) is scaled by GSWIVE(z).
        Dim i As Integer
        Dim IVAT As Single
        Dim IVSTR As Single
        Dim WI As Single
        'NEUE SIM

        IVSTR = GIVaeATM(z) - GIVATM(z)
        IVAT = GIVaeATM(z)
        WI = GSWIVE(z)

        'IVbeob
        i = -1
        ' Both loops also process the entry whose strike is 0, because the test follows the body.
        Do
            i += 1
            IVB(i) = IVP(i) + (IVSTR)

        Loop While Not StkP(i) = 0

        i = -1
        Do
            i += 1
            ' Example: IVP 0.30, GIVATM 0.25, GIVaeATM 0.27 and WI 0.5 give 0.32 after the first
            ' loop, then 0.27 + 0.05 * 0.5 = 0.295.
            IVB(i) = IVAT + (IVB(i) - IVAT) * WI

        Loop While Not StkP(i) = 0
        ' i now points at the terminating zero strike, and its IVB entry is set to 0.
        IVB(i) = 0

    End Sub

    Function DhUdleb(ByVal Datum As Integer, ByVal Udl As Single, ByVal Dhf As Single) As Char
        '
        ' Graphik 9 - Eingabe Dividendenzahlung
        Dim Keb As Integer
        ' Enters a buy or sell of the underlying, sized by Dhf, at date Datum and price Udl into
        ' the first free EB slot. Returns "e" with a step message when refused, "o" otherwise.
        Dim Bz As Single
        Dim Anz As Integer

        '=================================================================
        ' Ersten Termin ueberpruefen
        If Bghdt(0) < GP9PD Then
            Msgbtxt = TGS_141
            StepMsg.StepMsgT()
            DhUdleb = "e"
            Exit Function
        End If

        '=================================================================
        ' Aktive Optionen bearbeiten
        If EBTra(1) = "a" And EBTra(2) = "a" Then
            ' Both EB slots are already "a", so no slot is free.
            Msgbtxt = TGS_140
            StepMsg.StepMsgT()
            DhUdleb = "e"
            Exit Function
        End If

        '=================================================================
        ' Erste Uebertragungsposition ermitteln
        Keb = 1
        ' Slot 1 is used unless it is already "a".
        If EBTra(1) = "a" Then Keb = 2

        '=================================================================
        ' Bezugswert der Dividendenzahlung
        Bz = 0.01
        ' Bz steps by factors of ten with the size of Dhf, so for magnitudes of 10 or more Anz
        ' lands between 100 and 1000. Example: Dhf -250 gives Bz 1, Anz 250 and EBbs "s".
        If Abs(Dhf) >= 10 Then
            Bz = 0.1
        End If
        If Abs(Dhf) >= 100 Then
            Bz = 1
        End If
        If Abs(Dhf) >= 1000 Then
            Bz = 10
        End If
        If Abs(Dhf) >= 10000 Then
            Bz = 100
        End If
        ' CInt rounds to the nearest integer, with ties going to even, so any remainder finer than
        ' Bz is not kept.
        Anz = CInt(Abs(Dhf) / Bz)

        '=================================================================
        ' Eintragung der Position
        EBTra(Keb) = "a"
        EBbs(Keb) = "b"
        If Dhf < 0 Then EBbs(Keb) = "s"
        EBTyp(Keb) = "U"
        EBHdt(Keb) = Datum
        EBKU(Keb) = Udl
        EBBzvh(Keb) = Bz
        EBKA(Keb) = Anz
        EBLz(Keb) = 10000
        EBzins(Keb) = 0

        '=================================================================
        ' Eingabe Kreditzins
        Call Eingb.Eingabe("B", 2, "Zins", "0", "")

        '==================================================================
        ' VALUES EINES UMBUCHUNGSDATENSATZES im Transit bereithalten (V-VALU)
        GP9BFlLE = "i"
        ' The GDh* values are cleared and GDhDfkt is set to -1 before GrSerber and GSeagb
        ' recompute. The output call comes last so that it shows the recomputed state.
        GDhDfk = 0
        GDhUdE = 0
        GDhDat = 0
        GDhDfkt = -1
        Call GrSerber("a")
        GSentw.GSeagb()

        '=================================================================
        ' Ausgabe der Eingabeposition
        Call Ausgabe.Ausg()

        DhUdleb = "o"

    End Function

    Public Function ErstDatFk(ByVal Udl As Single) As Single()

        'Cursorpos erkannt
        'Termindatum anhand Cursorpos gefunden
        'Ausgabeart gemaess Eingabe ermittelt
        'Termindatumfkt gerechnet
        'Parameter für Dialogfeld

        Dim k As Single
        ' Index 0 is 1 once any section filled values, and index 1 holds the field count Dazu.
        ' Sections put flags at 2, 7, 12, 15 and 18, where -1 means not shown. Index 23 holds the
        ' widest formatted value.
        Dim ipar(32) As Single
        Dim ipt(2) As Single
        Dim Dazu As Single
        Dim EZ As ODaten
        Dim EZm As ODaten
        Dim ke As Single
        Dim s As Single
        Dim m As Single
        Dim l As Single
        Dim dgP As Single
        Dim dgH As Single
        Dim GrA0 As ODaten  ' URSPRUENGLICHE DATENSTRUKTUR
        Dim zBZ2 As Single
        Dim k1 As Integer
        Dim k2 As Integer
        Dim x1 As Single
        Dim x2 As Single
        Dim y1 As Single
        Dim y2 As Single

        Dim ip As Integer

        Dim k3a As Integer
        Dim laen As Integer

        Dim Tara As String

        '=================================================================
        GP9FkAp = 0
        ' Each early return hands back this array with its -1 flags. GP9FkAp stays 0; it is set to
        ' Udl only at the normal end.
        For ip = 0 To 31
            ipar(ip) = 0
        Next ip
        ipar(0) = -1
        ipar(2) = -1
        ipar(7) = -1
        ipar(12) = -1
        ipar(15) = -1
        ipar(18) = -1
        ipar(21) = -1
        If GP9BFlArb = "a" Then  'Arbeitsabbruch verlangt !
            ErstDatFk = ipar
            Return ErstDatFk
        End If

        '=================================================================
        'und liegt Udl ausserhalb  Filterbereich ab
        If Udl = 0 Or GXUl(0) <= 0 Or GXUl(1) <= 0 Or Udl < GXUl(0) Then
            ErstDatFk = ipar
            Return ErstDatFk
        End If


        'Ohne daktive Position: Underlying und wi-Planung activ, Ausgabe mit Y-diff Buy/Sell/VK?
        If ActiveOpt() = 0 Then
            ' Without active options only the underlying's delta is shown in each selected part.
            ' Dazu counts the rows of the selected parts, as below.
            dgP = DeltaUnderl(GP9PD)

            ' Each selected section gets the same underlying delta dgP and adds 5, 5, 3 or 3
            ' fields. ipar(0) and ipar(1) are set, but ipar(23) and GP9FkAp are not.
            If GP9FlSM = "a" Then

                'Underl
                ipar(5) = GVUnderl(Udl, GP9PD)
                '                             deltaPos
                ipar(3) = dgP
                ipar(0) = 1
                ipar(2) = 1
                Dazu = 5
            End If

            'SMai
            If GP6Smai = "a" Then

                'deltaPos - del-Underl
                ipar(8) = dgP
                ipar(7) = 1
                ipar(0) = 1
                Dazu = Dazu + 5

            End If

            If GP6Heai = "a" Then

                'deltaPos - del-Underl
                ipar(13) = dgP
                ipar(12) = 1
                ipar(0) = 1
                Dazu = Dazu + 3

            End If


            'API Vorg.Bestdg
            If EXAPIVdG = "a"c Then
                ipar(16) = dgP
                ipar(15) = 1
                ipar(0) = 1
                Dazu = Dazu + 3
            End If


            ipar(1) = Dazu
            ErstDatFk = ipar
            Return ErstDatFk
        End If

        '=================================================================
        'Y1,2 bestimmen
        ip = -1
        ' Finds the GXUl segment that contains Udl, with both ends inclusive; the last pair tested
        ' is the one before the zero terminator. Example: GXUl 80, 90, 100, 0 tests 80-90 and
        ' 90-100. A Udl above the last X returns the array unfilled.
        Do
            ip = ip + 1
            x1 = GXUl(ip)
            x2 = GXUl(ip + 1)


            If Udl >= x1 And Udl <= x2 Then
                k1 = ip
                k2 = ip + 1
                GoTo Y12gef
            End If

        Loop While Not GXUl(ip + 2) = 0

        ErstDatFk = ipar
        Return ErstDatFk

Y12gef:

        '=================================================================
        ' Funktionsauswahl N drt. Rueck
        If GP9FlSM = "a" Then

            If GP9FlSml = "i" Then
                ipar(2) = 1
            Else
                ipar(2) = 2
            End If

            ' LIpfk is evaluated between (x1,y1) and (x2,y2) at Udl, and element 0 is taken as the
            ' value.
            y1 = GYGEs(k1)
            y2 = GYGEs(k2)
            ipt = LIpfk(Udl, x1, x2, y1, y2)

            'Eigenverl Kaufposi
            ipar(4) = ipt(0)
            'Eigenverl SV-Postn
            y1 = GYGGs(k1)
            y2 = GYGGs(k2)

            ipt = LIpfk(Udl, x1, x2, y1, y2)

            ipar(5) = ipt(0)
            'Eigenverl
            ipar(3) = ipt(1)

            ' ipar(3) first gets element 1 of the GYGGs lookup and is then replaced by the summed
            ' delta dgP.
            dgP = 0

            ' Sums Delta * Ka * BzvhO over slots 1 to 16 marked "a", valued at GP9PD with price
            ' Udl. Skipped are slots outside EOHdt to EVT, slot EAPosi from EADatum on when
            ' EAuserlb and EAusuebg are both 1, and calculations that report "e".
            For ip = 1 To 16
                If ETraa(ip) <> "a" Then GoTo EZPosges1
                EZm = GSstrukt.OpzinStrukt(ip)
                EZm.Prjd = GP9PD
                If EZm.Prjd < EOHdt(ip) Or EZm.Prjd > EVT(ip) Then GoTo EZPosges1
                If EZm.Prjd >= EADatum And EAuserlb = 1 And EAusuebg = 1 And ip = EAPosi Then GoTo EZPosges1

                ' When ECoBw(0) and ECoBw(1) are 1 and EKU of the slot matches ECoBw(3) within
                ' 0.01, the price is shifted by GP9HCBGr.
                If ECoBw(0) = 1 And ECoBw(1) = 1 And Abs(ECoBw(3) - EKU(ip)) < 0.01 Then
                    EZm.KUl = Udl + GP9HCBGr
                Else
                    EZm.KUl = Udl
                End If

                EZm.Gr = "d"
                EZm.IV = GWIVE(ip)
                EZm.VrfM = EVTM(ip)

                EZm = OPb.OPrsnbrchn(EZm)
                If EZm.Erg = "e" Then GoTo EZPosges1
                zBZ2 = EZm.Ka * EZm.BzvhO
                s = EZm.Delta * zBZ2
                dgP = dgP + s
EZPosges1:
            Next ip

            '=================================================================
            ' Underl.Veraenderung simulieren
            dgP = dgP + DeltaUnderl(EZm.Prjd)

            '=================================================================
            ' Veraenderungen des Haltedauerzinses anfuegen
            dgP = dgP + DeltaHdgAnz()

            ipar(3) = dgP

            y1 = GYGVs(k1)
            y2 = GYGVs(k2)
            ipt = LIpfk(Udl, x1, x2, y1, y2)
            ipar(6) = ipt(0)

            'deltaPos             deltaPos-WI
            ipar(21) = ipar(2)
            ' ipar(21) and ipar(22) are overwritten by each later section. They end with the last
            ' one that ran: 1 or 2 here, 3 for M, 4 for He, 5 for API.
            ipar(22) = ipar(3)

            Dazu = 5

        End If

        '=================================================================
        ' Funktionsauswahl M
        If GP6Smai = "a" Then
            ' Same pattern using the GYG*k curves. ipar(8) keeps element 1 of the GYGGk lookup and
            ' is not replaced by a summed delta.
            ipar(7) = 1
            y1 = GYGEk(k1)
            y2 = GYGEk(k2)
            ipt = LIpfk(Udl, x1, x2, y1, y2)
            ipar(9) = ipt(0)
            y1 = GYGGk(k1)
            y2 = GYGGk(k2)
            ipt = LIpfk(Udl, x1, x2, y1, y2)
            ipar(10) = ipt(0)
            ipar(8) = ipt(1)
            y1 = GYGVk(k1)
            y2 = GYGVk(k2)
            ipt = LIpfk(Udl, x1, x2, y1, y2)
            ipar(11) = ipt(0)

            '     deltaPos
            ipar(21) = 3
            ipar(22) = ipar(8)

            Dazu = Dazu + 5
        End If

        '=================================================================
        ' Funktionsauswahl: He (nur GPos)
        If GP6Heai = "a" Then

            ' ipar(13) starts with element 1 of the GYGGhs lookup. It is replaced by the summed
            ' dgH only if the loop completes; an "e" from OpDaktual or the pricer jumps to HeEnde
            ' and keeps the interpolated value.
            ipar(12) = 1
            'EigenV Kap C
            y1 = GYGGhs(k1)
            y2 = GYGGhs(k2)
            ipt = LIpfk(Udl, x1, x2, y1, y2)
            ipar(14) = ipt(0)
            ipar(13) = ipt(1)

            If ipar(12) >= 0 Then

                'Eigenverl SV-Postn
                For ip = 1 To 16
                    If ETraa(ip) <> "a" Then GoTo EZPosges5
                    If GP9PD < EOHdt(ip) Or GP9PD > EVT(ip) Then GoTo EZPosges5
                    If GP9PD >= EADatum And EAuserlb = 1 And EAusuebg = 1 And ip = EAPosi Then GoTo EZPosges5
                    ' Here the date checks come before the structure is built. OpDaktual refreshes
                    ' the structure for GP9PD before it is priced with group "a".
                    EZ = GSstrukt.OpzinStrukt(ip)
                    EZ.Prjd = GP9PD
                    EZ.hdt = GP9PD
                    EZ = GSstrukt.OpDaktual(EZ, 0)
                    If EZ.Erg = "e" Then GoTo HeEnde

                    If ECoBw(0) = 1 And ECoBw(1) = 1 And Abs(ECoBw(3) - EKU(ip)) < 0.01 Then
                        EZ.KUl = Udl + GP9HCBGr
                    Else
                        EZ.KUl = Udl
                    End If

                    EZ.Gr = "a"

                    EZ.VrfM = -1

                    EZ = OPb.OPrsnbrchn(EZ)
                    If EZ.Erg = "e" Then GoTo HeEnde
                    zBZ2 = EZ.Ka * EZ.BzvhO
                    s = EZ.Delta * zBZ2
                    dgH = dgH + s
EZPosges5:
                Next ip

                '=================================================================
                ' Underl.Veraenderung simulieren
                dgH = dgH + DeltaUnderl(GP9PD)


                '=================================================================
                ' Veraenderungen des Haltedauerzinses anfuegen
                dgH = dgH + DeltaHdgAnz()

                ipar(13) = dgH
            End If
HeEnde:

            ipar(21) = 4
            ipar(22) = ipar(13)

            Dazu = Dazu + 3
        End If

        '=================================================================
        ' Funktionsauswahl API
        If EXAPIVdG = "a"c Then
            ' Sums the deltas of the GrAPIO structures, priced with group "d", into l; slots are
            ' selected and skipped as in the N section.
            ipar(15) = 1
            'EigenV Kap A
            y1 = GYGEa(k1)
            y2 = GYGEa(k2)
            ipt = LIpfk(Udl, x1, x2, y1, y2)
            ipar(17) = ipt(0)
            ipar(16) = ipt(1)


            l = 0


            For ip = 1 To 16
                If ETraa(ip) <> "a" Then GoTo EZPosges25
                GrA0 = GrAPIO(ip)

                If GrA0.Prjd < EOHdt(ip) Or GrA0.Prjd > EVT(ip) Then GoTo EZPosges25
                If GrA0.Prjd >= EADatum And EAuserlb = 1 And EAusuebg = 1 And ip = EAPosi Then GoTo EZPosges25

                If ECoBw(0) = 1 And ECoBw(1) = 1 And Abs(ECoBw(3) - EKU(ip)) < 0.01 Then
                    GrA0.KUl = Udl + GP9HCBGr
                Else
                    GrA0.KUl = Udl
                End If

                GrA0.Gr = "d"
                GrA0.VrfM = EVTM(ip)

                GrA0 = OPb.OPrsnbrchn(GrA0)

                If GrA0.Erg = "e" Then GoTo EZPosges25
                zBZ2 = GrA0.Ka * GrA0.BzvhO
                ke = GrA0.Delta * zBZ2
                l = l + ke
EZPosges25:
            Next ip

            '=================================================================
            ' Underl.Veraenderung simulieren
            l = l + DeltaUnderl(GrA0.Prjd)

            '=================================================================
            ' Veraenderungen des Haltedauerzinses anfuegen
            l = l + DeltaHdgAnz()

            ipar(16) = l

            ipar(21) = 5
            ipar(22) = ipar(16)


            Dazu = Dazu + 3
        End If

        '==================================================================
        ' Funktionsauswahl V N Termin
        If GP9BFlVtf = "a" Then
            ' k3a adds 1 or 5 extra fields to Dazu, depending on which trend variant filled
            ' values.
            k3a = 0

            ipar(18) = 1
            ipar(19) = 0
            ipar(20) = 0

            '==================================================================
            ' Standardlinie bestimmen

            If Udl >= GXULVT(0) Then

                ' Segments here are half-open: GXULVT(ip) <= Udl < GXULVT(ip+1). Setting ip to -1
                ' after a hit ends the loop. A Udl at or beyond the last X leaves ipar(19) and
                ' ipar(20) at 0.
                ip = -1
                Do
                    ip = ip + 1
                    If Udl >= GXULVT(ip) And Udl < GXULVT(ip + 1) Then

                        'Vertikallinie oder Punkttermine: immer die tatsaechlichen (Parallellinien)
                        ipt = LIpfk(Udl, GXULVT(ip), GXULVT(ip + 1), GYVtfE(ip), GYVtfE(ip + 1))
                        ipar(19) = ipt(0)

                        ipt = LIpfk(Udl, GXULVT(ip), GXULVT(ip + 1), GYVtfG(ip), GYVtfG(ip + 1))
                        ipar(20) = ipt(0)


                        '==================================================================
                        ' Bestimmung der Tendenzverlaeufe
                        If GP4Fkai = "a" And GP9BFlVtf = "a" And GP9FlVT = "T" And GP9FlVTvr = "f" Then

                            'Tendenzverlauf
                            ipt = LIpfk(Udl, GXULVT(ip), GXULVT(ip + 1), GYThEPr(ip), GYThEPr(ip + 1))
                            s = ipt(0)

                            ipt = LIpfk(Udl, GXULVT(ip), GXULVT(ip + 1), GYThGPr(ip), GYThGPr(ip + 1))
                            m = ipt(0)

                            ' s becomes the percent change from the E value to the G value.
                            ' Example: 50 and 55 give 10; an E value under 0.001 gives 0.
                            If s < 0.001 Then
                                s = 0
                            Else
                                s = (m - s) / (s / 100)
                            End If
                            ipar(29) = s

                            k3a = 1

                        End If


                        '==================================================================
                        ' Bestimmung Tendenzverlauf im Deltamodell
                        If GP4Fkai = "a" And GP9BFlVtf = "a" And GP9FlVT = "T" And GP9FlVTvr = "r" Then

                            ' This variant marks ipar(18) as 2 and fills ipar(24) to ipar(28).
                            ipar(18) = 2
                            'Hdg-Wert x
                            Tara = GTtaUdl
                            ipt = LIpfk(Udl, GXULVT(ip), GXULVT(ip + 1), GYThfPr(ip), GYThfPr(ip + 1))
                            ipar(26) = ipt(0)   'lin. int.

                            ipt = LIpfk(Udl, GXULVT(ip), GXULVT(ip + 1), GYThfIVat(ip), GYThfIVat(ip + 1))
                            ipar(27) = ipt(0)   'lin. int.

                            ipt = LIpfk(Udl, GXULVT(ip), GXULVT(ip + 1), GYThfZins(ip), GYThfZins(ip + 1))
                            ipar(28) = ipt(0)   'lin. int.

                            ipt = LIpfk(Udl, GXULVT(ip), GXULVT(ip + 1), GYThfPraem(ip), GYThfPraem(ip + 1))
                            ipar(24) = ipt(0)

                            ipt = LIpfk(Udl, GXULVT(ip), GXULVT(ip + 1), GYThfInWrt(ip), GYThfInWrt(ip + 1))
                            ipar(25) = ipt(0)


                            k3a = 5

                        End If

                        ip = -1
                    End If
                Loop Until GXULVT(ip + 1) = 0 Or ip < 0

            End If

            Dazu = Dazu + 3 + k3a
        End If

        '==================================================================
        ' Funktionsauswahl Wandel
        If GP9BFlWb = "a" Then
            ' This section sets ipar(18) back to 1 and overwrites ipar(19) and ipar(20) if the
            ' previous section also ran.
            ipar(18) = 1
            If Udl >= GYWbXa(0) Then
                ip = -1
                Do
                    ip = ip + 1

                    If Udl >= GYWbXa(ip) And Udl < GYWbXa(ip + 1) Then
                        'Vertikallinie oder Punkttermine: immer die tatsaechlichen (Parallellinien)
                        ipt = LIpfk(Udl, GYWbXa(ip), GYWbXa(ip + 1), GYWbVt(ip), GYWbVt(ip + 1))
                        ' Values are shifted by 0.2 and scaled by 500. Example: 0.25 gives 25.
                        ipar(19) = (ipt(0) - 0.2) * 500

                        ipt = LIpfk(Udl, GYWbXa(ip), GYWbXa(ip + 1), GYWbFb(ip), GYWbFb(ip + 1))
                        ipar(20) = (ipt(0) - 0.2) * 500

                        ip = -1
                    End If
                Loop Until GYWbXa(ip + 1) = 0 Or ip < 0
            End If

            Dazu = Dazu + 3
        End If

        '=================================================================
        ' Keine Funktion auserwaehlt?
        If ipar(2) = -1 And ipar(7) = -1 And ipar(12) = -1 And ipar(15) = -1 And ipar(18) = -1 Then
            ' No section flag was set, so the array returns without a width and without setting
            ' GP9FkAp.
            ErstDatFk = ipar
            Return ErstDatFk
        End If

        '=================================================================
        ' Laenge der Ausgabefelder bestimmen
        ipar(1) = Dazu
        ipar(0) = 1
        laen = 0
        ' ipar(23) is the longest two-decimal rendering over indices 0 to 31, including its own 0
        ' at this point. Example: -1234.5 formats as -1234.50, length 8.
        For ip = 0 To 31
            k = Len(Format(ipar(ip), "0.00"))
            If k > laen Then laen = k
        Next ip
        ipar(23) = laen

        '=================================================================

        GP9FkAp = Udl
        ErstDatFk = ipar
        Return ErstDatFk


    End Function


End Module
