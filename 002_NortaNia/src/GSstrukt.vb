' Moves option and underlying data between per-row global arrays (indexed by row z) and the
' structure records ODaterw, OptBrchngn.ODaten and BDaten. It also refreshes those records from
' the B-prefixed historical table globals for one date. The refresh functions first look the date
' up in Bghdt and then call EztaTsta. They read the tables only if EztaTsta does not return "No
' Data", and they then look up the expiry in BVD or BFVD and the strike in Bst. Every builder and
' refresher reports its status in Erg: "o" on success, "e" when a lookup or check fails. Callers
' must test Erg before using the record. OPbGr, OPbIV and AOZIVNb build a record for a row, hand
' it to OPb and write the results back into the row globals.
Option Explicit On
Imports System.Math
Module GSstrukt
    Public GrAPIO(17) As OptBrchngn.ODaten
    Public GrAPIB(3) As BDaten
    Public CBoptF(17) As CBopt
    Public CBbswF(3) As CBbsw
    Public IVATMasS() As IVATMaS
    ''' <summary>
    ''' Bundles a BDaten record with its row number BZnr, two single-character flags, bid, ask and
    ''' fees; nothing in this module reads or writes it.
    ''' </summary>
    Structure CBbsw
        Dim CBBGai As Char
        Dim CBBTra As Char
        Dim EStB As Integer
        Dim altStB As Integer
        Dim StrAnz As Integer
        Dim Bid As Single
        Dim Ask As Single
        Dim Spesen As Single
        Dim BD As BDaten
        Dim BZnr As Integer
    End Structure
    ''' <summary>
    ''' Option counterpart of CBbsw: holds an OptBrchngn.ODaten record with its row number OZnr, the
    ''' same price and fee fields, and two flags.
    ''' </summary>
    Structure CBopt
        Dim CBGai As Char
        Dim CBTra As Char
        Dim EStO As Integer
        Dim altStO As Integer
        Dim StrAnz As Integer
        Dim Bid As Single
        Dim Ask As Single
        Dim Spesen As Single
        Dim OD As OptBrchngn.ODaten
        Dim OZnr As Integer
    End Structure
    ''' <summary>
    ''' Stks, OPr, IDiv, IV and IdCtr are parallel arrays indexed by strike position, and the first
    ''' zero in Stks ends the list. The "a"/"i" and letter flags choose which stages of OpDaktualerw
    ''' run. Nlue skips the date checks, Stka loads strikes, IVa sets the IV source, IVg smooths the
    ''' IV curve and KuIVa computes KuIVB.
    ''' </summary>
    Public Structure ODaterw 'Struktur für die Berechnungsart mit  Real  und varabler Anzahl von Optionen zu einem  Basiswert
        Dim Nlue As Char   'true für Nulleinstellung
        Dim PC As Char     'call oder put
        Dim Boerse As String
        Dim hdt As Integer
        Dim Markt As String
        Dim ISIN As String
        Dim Prjd As Integer 'Das Datum in der Zukunft
        Dim Stk As Single
        Dim Vrf As Integer 'Verfalldatum der Option
        Dim Ulk As Single
        Dim Stka As Char
        Dim Stkt As Single
        Dim Stkh As Single
        Dim Stks() As Single
        Dim OPr() As Single
        Dim IDiv() As Single
        Dim IVa As Char    'Ivol
        Dim IVg As Char    'IV.klars t 
        Dim IV() As Single
        Dim KuIVa As Char
        Dim KuIVB As Single
        Dim Vrfa As Char
        Dim Vrfl As Integer
        Dim Vrfk As Integer
        Dim Vrfs() As Integer
        Dim IdCtr() As String
        Dim IdCtrt As String
        Dim IdCtrh As String
        Dim IdCtrz As String
        Dim OGruppe As Char
        Dim Erg As Char    'o für OK, e für Error
    End Structure
    ''' <summary>
    ''' Filled from row globals by BwzinStrukt and refreshed by BwpDaktual. BDiv and DDiv are
    ''' parallel dividend amount and date arrays, ended by the first zero date; ges holds the signed
    ''' total value.
    ''' </summary>
    Structure BDaten 'Struktur für die Berechnungsart mit allen Optionen zu einem  Basiswert
        Dim EB1 As Char    'Für die Berechnung deraktuellen Basiswertrenditen und der Spezial Dividenden
        Dim EB2 As Char
        Dim UFDtlBl As String
        Dim Boerse As String
        Dim hdt As Integer
        Dim Markt As String
        Dim ISIN As String
        Dim Prjd As Integer
        Dim DSyE As Integer 'Das EndDatum für die Berechnung der Spezial Dividenden
        Dim Vrf As Integer
        Dim Lzt As Integer
        Dim Zins As Single
        Dim Typ As Char
        Dim Bzvh As Single
        Dim Ka As Integer
        Dim DDiPD As Integer
        Dim NDivT As Integer
        Dim DDiv() As Integer
        Dim BDiv() As Single
        Dim IDiv As Single
        Dim FDiv As Single
        Dim Divfrq As Integer
        Dim ATbDz As Integer   'wird auf die verbleibende Börsentage bis zum  nächsten Dividendentag  gesetzt(BDtertg im Modul BDival)
        Dim ADiv As Single
        Dim MDiv As Single
        Dim Ulo As Single
        Dim Ulh As Single
        Dim Ull As Single
        Dim Ulc As Single
        Dim UBgl As Single
        Dim KUl As Single
        Dim bs As Char     'b für buy, s für sell
        Dim ges As Single  'Gesamte Kaufsumme oder  verkaufsprämie
        Dim BGruppe As Char       'Zuweisung zu einer Gruppe 1 für Brenner 2 für Hedger 3 für Arbitrage
        Dim Erg As Char    'o für OK, e für Error
    End Structure
    Structure IVATMaS
        Dim Erg As String
        Dim EATyp As Char
        Dim IV As Single
        Dim LziT As Integer
        Dim Vrf As Integer
        Dim GTxt As String
    End Structure
    ''' <summary>
    ''' Snapshot of the group selection globals, filled by GrSchb; GrSim slots 1 to 4 carry the four
    ''' GSeG flags.
    ''' </summary>
    Structure OBGruppe
        Dim EGai As Char
        Dim EGO() As Integer
        Dim EGB() As Integer
        Dim ETra() As Char
        Dim EBTra() As Char
        Dim GSeGtgai As Char
        Dim ETraa() As Char
        Dim EBTraa() As Char
        Dim GrSim() As Char
    End Structure
    ''' <summary>
    ''' Copies the group globals into a new OBGruppe, then overwrites GrSim(1) to GrSim(4) with
    ''' GSeGAai to GSeGDai. Slot 0 is left as copied, and the GrSim array needs at least five
    ''' elements or the writes fail with an index error.
    ''' </summary>
    Public Function GrSchb() As OBGruppe
        With GrSchb
            .EGai = EGai
            .EGO = EGO
            .EGB = EGB
            .ETra = ETra
            .EBTra = EBTra
            .GSeGtgai = GSeGtgai
            .ETraa = ETraa
            .EBTraa = EBTraa
            .GrSim = GrSim
            .GrSim(1) = GSeGAai
            .GrSim(2) = GSeGBai
            .GrSim(3) = GSeGCai
            .GrSim(4) = GSeGDai
        End With
    End Function
    ''' <summary>
    ''' Seeds an ODaterw for row z from the row globals. It allocates fresh arrays of 1001 slots,
    ''' and 61 for Vrfs, each starting empty because index 0 holds the zero terminator. Every stage
    ''' flag is set to "i", so OpDaktualerw runs only its date checks until the caller switches
    ''' flags. Prjd comes from DtneE applied to the expiry EVT(z) and the negated ELz(z). The
    ''' neighbour strikes Stkt and Stkh start equal to the option strike.
    ''' </summary>
    Public Function OpzinStrukterw(z As Integer) As ODaterw 'Einlesen aller Daten mit Anzahl der Strikes aus  den Eingabedaten( Wird in  OTBauswahl für die Berechnung verwendet)
        Dim Stks(1000) As Single
        Dim OPr(1000) As Single
        Dim IDiv(1000) As Single
        Dim IV(1000) As Single
        Dim IdCtr(1000) As String
        Dim Vrfs(60) As Integer
        With OpzinStrukterw
            ' A zero at index 0 marks each list as empty, so any scan that stops at Stks = 0 ends
            ' immediately.
            Stks(0) = 0
            IDiv(0) = 0
            Vrfs(0) = 0
            IdCtr(0) = ""
            .Nlue = "i"
            .Boerse = EBrse 'Die Boerse
            .hdt = EOHdt(z)   'Bewertungs oder Bezugstag
            .Markt = EMarkt 'Der Markt der Bewertung ann ti oder close
            .ISIN = EISIN
            .Prjd = DtneE(EVT(z), -ELz(z))
            .Stk = ESt(z)
            .Vrf = EVT(z)  'Verfalldatum der Option
            .Ulk = EKU(z)  'Kurs des Basiswerts
            .PC = EOPC(z)  'Call =c  /Put =p
            .Stka = "i"
            .Stkt = ESt(z)
            .Stkh = .Stkt
            .Stks = Stks
            .OPr = OPr
            .IDiv = IDiv
            .IdCtr = IdCtr
            .IdCtrz = EIdCtr(z)
            .IVa = "i"
            .IVg = "i"
            .IV = IV
            .KuIVa = "i"
            .KuIVB = 0
            .Vrfa = "i"
            .Vrfl = EVT(z)
            .Vrfk = EVT(z)
            .Vrfs = Vrfs
            .OGruppe = ETraa(z)       'Zuweisung zu einer Gruppe 1 für Brenner 2 für Hedger 3 für Arbitrage
            .Erg = "o"
        End With
    End Function
    ''' <summary>
    ''' Runs up to five stages on op in a fixed order: date checks, strike loading, IV edge filling,
    ''' IV smoothing and IV at the underlying price. It then locates the option's own strike and its
    ''' neighbours. Each stage depends on the strike list left by the previous one. Any failure
    ''' returns op at once with Erg = "e", keeping whatever arrays were already changed.
    ''' </summary>
    Public Function OpDaktualerw(op As ODaterw) As ODaterw 'Überprüfung der Daten mit Anzahl der Strikes aus  den Eingabedaten( Wird in  OTBauswahl für die Berechnung verwendet)
        With OpDaktualerw
            ' With Nlue = "a" all three checks are skipped. Otherwise Prjd must appear in Bghdt
            ' before its first zero entry and within index 5000, must not lie after the expiry,
            ' and EztaTsta must deliver data for the valuation day hdt.
            If op.Nlue <> "a" Then
                Dim a As Integer
                a = -1
                Do
                    a = a + 1
                    If Bghdt(a) = op.Prjd Then
                        Exit Do
                    ElseIf Bghdt(a) = 0 Or a >= 5000 Then
                        op.Erg = "e"
                        OpDaktualerw = op
                        Exit Function
                    End If
                Loop
                If op.Prjd > op.Vrf Then
                    op.Erg = "e"
                    OpDaktualerw = op
                    Exit Function
                End If
                ' The last argument 0 is the vg value; OpDaktual passes its own vg here instead.
                If EztaTsta(EFxq, op.Boerse, op.hdt, op.ISIN, EeaOT, 0) = "No Data" Then
                    op.Erg = "e"
                    OpDaktualerw = op
                    Exit Function
                End If
            End If
            Dim wb As Integer
            Dim i As Integer
            Dim s As Single
            Dim i2 As Integer
            ' Finds the expiry index wb in BVD, checking at most 60 entries. It then copies row wb
            ' of Bst into Stks until a zero strike, taking contract ids from BPId for PC = "P" and
            ' from BCId for any other PC value, since the comparison is case-sensitive.
            If op.Stka = "a" Then
                wb = -1
                Do
                    wb = wb + 1
                    If BVD(wb) = op.Vrf Then
                        Exit Do
                    ElseIf wb >= 59 Or BVD(wb) = 0 Then
                        op.Erg = "e"
                        OpDaktualerw = op
                        Exit Function
                    End If
                Loop
                i = -1
                Do
                    i = i + 1
                    s = Bst(wb, i)
                    op.Stks(i) = s
                    If op.PC = "P" Then
                        op.IdCtr(i) = BPId(wb, i)
                    Else
                        op.IdCtr(i) = BCId(wb, i)
                    End If
                    ' IVa = "O" takes call IV and price for strikes at or above Ulk and put data
                    ' below. For example, with Ulk = 100, strike 95 reads BIVP/BPP and strike 100
                    ' reads BIVC/BCP. "P" and "C" force one side. Any other non-"i" letter fills
                    ' IDiv only.
                    If op.IVa <> "i" Then
                        op.IDiv(i) = BID(wb, i)
                        If op.IVa = "O" Then
                            If s >= op.Ulk Then
                                op.IV(i) = BIVC(wb, i)
                                op.OPr(i) = BCP(wb, i)
                            Else
                                op.IV(i) = BIVP(wb, i)
                                op.OPr(i) = BPP(wb, i)
                            End If
                        ElseIf op.IVa = "P" Then
                            op.IV(i) = BIVP(wb, i)
                            op.OPr(i) = BPP(wb, i)
                        ElseIf op.IVa = "C" Then
                            op.IV(i) = BIVC(wb, i)
                            op.OPr(i) = BCP(wb, i)
                        End If
                    End If
                    ' The arrays hold 1000 entries (0 to 999), so a table row with no zero strike
                    ' by index 999 is rejected instead of overrunning.
                    If i >= 999 Then
                        op.Erg = "e"
                        OpDaktualerw = op
                        Exit Function
                    End If
                Loop Until s = 0
                ' i now points at the zero strike, and every parallel array is cleared at that
                ' slot so all lists end at the same index; i2 keeps that index, which equals the
                ' strike count.
                op.Stks(i) = 0
                op.IDiv(i) = 0
                op.IV(i) = 0
                op.OPr(i) = 0
                op.IdCtr(i) = ""
                i2 = i
            End If
            Dim n As Integer
            ' Fills the IV edges. i4 is the first and i5 the last index with positive IV. Slots up
            ' to i4 get IV(i4), and slots from i5 to the terminator get IV(i5), after which the
            ' terminator slot is reset to 0. Zeros between i4 and i5 stay. Example: IV
            ' 0,0,20,22,0,0 with the terminator at 6 gives i4 = 2, i5 = 3 and 20,20,20,22,22,22,0.
            ' If no IV is positive, Erg = "e".
            If op.IVa <> "i" Then
                i = -1
                Dim i4 As Integer = -1       'Setzen der Marker I4 und I5
                Dim i5 As Integer = -1
                Do
                    i = i + 1
                    s = op.IV(i)
                    If s > 0 And i4 < 0 Then i4 = i
                    If s > 0 And i4 >= 0 Then i5 = i
                Loop Until op.Stks(i) = 0
                If i4 < 0 Or i5 < 0 Then
                    op.Erg = "e"
                    OpDaktualerw = op
                    Exit Function
                End If
                i2 = i
                s = op.IV(i4)
                For n = 0 To i4
                    op.IV(n) = s
                Next n
                s = op.IV(i5)
                For n = i5 To i2
                    op.IV(n) = s
                Next n
                op.IV(i2) = 0
            End If
            ' i2 holds the terminator index from the stages above, or 0 if neither ran; Nlue = "a"
            ' forces 10 so the strike-count test below passes.
            If op.Nlue = "a" Then
                i2 = 10
            End If
            ' Smoothing needs IVg = "a" and more than eight strikes. Strikes and IVs are copied
            ' into st/iv shifted up by two slots, leaving room for points extrapolated below the
            ' first strike.
            If op.IVg = "a" And i2 > 8 Then  'Klärung Vola Gamma(S)einschl.  2. Strike mit Nulv ebe
                Dim st(1000) As Single
                Dim iv(1000) As Single
                Dim x, y, z As Single
                Dim iv2, iv3 As Single
                Dim a2 As Single
                Dim a1 As Integer
                Dim ncp As Integer
                Dim sm As Single
                Dim a(6) As Single
                Dim b(6) As Single
                i = -1
                Do
                    i = i + 1
                    st(i + 2) = op.Stks(i)
                    iv(i + 2) = op.IV(i)
                Loop Until op.Stks(i) = 0
                i2 = i
                ' A first strike of 0.1 or less is replaced, and three points are extrapolated
                ' below st(3) using the spacing and IV slope of st(3), st(4). The spacing is
                ' capped at a quarter of st(3), and y is rescaled to keep the slope. Example: st
                ' 100, 110 and iv 30, 28 give x = 10, y = 2, so st(2..0) = 90, 80, 70 and iv(2..0)
                ' = 32, 34, 36.
                If st(2) <= 0.1 Then   'Nulvol nur erster Strike
                    x = st(4) - st(3)
                    y = iv(3) - iv(4)
                    sm = y / x
                    If x > st(3) / 4 Then
                        x = st(3) / 4
                        y = sm * x
                    End If
                    st(2) = st(3) - x
                    st(1) = st(2) - x
                    st(0) = st(1) - x
                    iv(2) = iv(3) + y
                    iv(1) = iv(2) + y
                    iv(0) = iv(1) + y
                Else    'Nulvol 2strike unm
                    x = st(3) - st(2)
                    y = iv(2) - iv(3)
                    sm = y / x
                    If x > st(2) / 4 Then
                        x = st(2) / 4
                        y = sm * x
                    End If
                    st(1) = st(2) - x
                    st(0) = st(1) - x
                    iv(1) = iv(2) + y
                    iv(0) = iv(1) + y
                End If
                ' i is the terminator index in op.Stks, so st(i+1) is the last real strike. Two
                ' points are extrapolated above it with the last spacing and IV step, overwriting
                ' the shifted zero terminator. Example: last strikes 140, 150 with iv 24, 23 give
                ' st 160, 170 and iv 22, 21.
                x = st(i + 1) - st(i)
                st(i + 2) = st(i + 1) + x
                st(i + 3) = st(i + 2) + x
                y = iv(i + 1) - iv(i)
                iv(i + 2) = iv(i + 1) + y
                iv(i + 3) = iv(i + 2) + y
                ' The extrapolated points are clamped to a strike of at least 0.1 and an IV of at
                ' least 1, so a steep slope cannot produce zero or negative values.
                For n = 0 To i + 3
                    If st(n) <= 0.1 Then st(n) = 0.1
                    If iv(n) < 1 Then iv(n) = 1
                Next n
                ' sm is the IV drop per strike unit between st(3) and st(4), and a2 is 100 times
                ' the absolute change from the slope one step lower. When a2/sm exceeds 100, ncp =
                ' 3 keeps the three lowest points out of the smoothing sweeps.
                iv2 = iv(3) - iv(4)  'Abschätzung der Krümmung
                z = st(4) - st(3)
                sm = iv2 / z
                iv3 = iv(2) - iv(3)
                x = st(3) - st(2)
                a2 = (iv3 / x - sm) * 100
                If a2 < 0 Then a2 = -a2
                If a2 / sm > 100 Then
                    ncp = 3
                Else
                    ncp = 0
                End If
                ' Six passes, each with a forward and a backward sweep. Every iv(wb) is replaced
                ' by SmKintp evaluated at st(wb) from the two neighbours on each side, with wb
                ' itself left out. The forward sweep ends after the last real strike, because
                ' op.Stks(wb-2) is the unshifted strike at st(wb). The backward sweep runs from
                ' there down to index 2 + ncp.
                For a1 = 1 To 6
                    wb = 2 + ncp
                    Do
                        a(1) = st(wb - 2)
                        a(2) = st(wb - 1)
                        a(3) = st(wb + 1)
                        a(4) = st(wb + 2)
                        b(1) = iv(wb - 2)
                        b(2) = iv(wb - 1)
                        b(3) = iv(wb + 1)
                        b(4) = iv(wb + 2)
                        iv(wb) = SmKintp(a, b, st(wb))
                        wb = wb + 1
                    Loop Until op.Stks(wb - 2) = 0 Or wb > 990
                    wb = wb - 1
                    Do
                        a(1) = st(wb - 2)
                        a(2) = st(wb - 1)
                        a(3) = st(wb + 1)
                        a(4) = st(wb + 2)
                        b(1) = iv(wb - 2)
                        b(2) = iv(wb - 1)
                        b(3) = iv(wb + 1)
                        b(4) = iv(wb + 2)
                        iv(wb) = SmKintp(a, b, st(wb))
                        wb = wb - 1
                    Loop Until wb = 1 + ncp
                Next a1
                ' Only real strikes are copied back (iv(i+2) to op.IV(i)), so the extrapolated
                ' points are discarded and the terminator IV stays as it was.
                i = 0   'Rückübertragung nach Tab
                Do
                    op.IV(i) = iv(i + 2)
                    i = i + 1
                Loop Until op.Stks(i) = 0 Or i > 990
            End If
            ' KuIVa = "a" computes KuIVB, the IV at the underlying price Ulk. This requires Ulk
            ' between 0.1 and 10,000,000 and at least four nonzero strikes in slots 0 to 3.
            If op.KuIVa = "a" Then
                Dim uk As Single
                uk = op.Ulk
                If uk < 0.1 Or uk > 10000000 Then
                    op.Erg = "e"
                    OpDaktualerw = op
                    Exit Function
                End If
                If op.Stks(0) = 0 Or op.Stks(1) = 0 Or op.Stks(2) = 0 Or op.Stks(3) = 0 Then
                    op.Erg = "e"
                    OpDaktualerw = op
                    Exit Function
                End If
                Dim sv2 As Single
                Dim i2v As Integer
                Dim x(6) As Single
                Dim y(6) As Single
                ' i2v becomes the index of the last real strike, and wb the first strike at or
                ' above uk, or the terminator if none.
                wb = -1
                Do
                    wb = wb + 1
                Loop Until op.Stks(wb) = 0
                i2v = wb - 1
                wb = -1
                Do
                    wb = wb + 1
                Loop Until op.Stks(wb) = 0 Or op.Stks(wb) >= uk
                ' Below the first strike the first IV is used. If the first strike is a
                ' placeholder under 0.11, an underlying below the second strike takes the second
                ' IV.
                If uk < op.Stks(0) Then
                    sv2 = op.IV(0)
                ElseIf op.Stks(0) < 0.11 And uk < op.Stks(1) Then
                    sv2 = op.IV(1)
                Else
                    ' Picks a four-strike window wb-1 to wb+2 that stays inside the list. Example:
                    ' strikes 80, 90, 100, 110, 120 and uk = 105 give wb = 3, clamped to i2v - 2 =
                    ' 2, so the window is 90 to 120 and SmKintp evaluates it at 105.
                    If wb = 0 Then
                        wb = 1
                    Else
                        If wb > i2v - 2 Then : wb = i2v - 2 : End If
                        If op.Stks(wb) = 0 Then : wb = wb - 3 : End If
                    End If
                    x(1) = op.Stks(wb - 1)
                    x(2) = op.Stks(wb)
                    x(3) = op.Stks(wb + 1)
                    x(4) = op.Stks(wb + 2)
                    If uk < x(1) Then
                        uk = x(1)
                        sv2 = y(1)
                    ElseIf uk > x(4) Then
                        uk = x(4)
                        sv2 = op.IV(wb + 2)
                    Else
                        y(1) = op.IV(wb - 1)
                        y(2) = op.IV(wb)
                        y(3) = op.IV(wb + 1)
                        y(4) = op.IV(wb + 2)
                        sv2 = SmKintp(x, y, uk)
                    End If
                End If
                op.KuIVB = sv2
            End If
            ' Locates the option's own strike index wb. On "FBRSE_10", or when BUlBrse is "B3", it
            ' matches the contract id IdCtrz, and if that fails it takes the strike closest to
            ' Stk. Other exchanges need a strike exactly equal to Stk as a Single, otherwise Erg =
            ' "e".
            If op.Boerse = "FBRSE_10" Or BUlBrse = "B3" Then
                wb = -1
                Do
                    wb = wb + 1
                    ' Without a match the loop stops at the terminator or at index 999, so the
                    ' comparison below decides whether the id was found.
                    If op.IdCtrz = op.IdCtr(wb) Then Exit Do
                Loop Until wb >= 999 Or op.Stks(wb) = 0
                If op.IdCtrz <> op.IdCtr(wb) Then
                    wb = -1
                    Dim diffb As Single = 1000000000
                    Dim diffi As Integer = -1
                    ' The nearest-strike scan also compares the terminator slot (strike 0).
                    ' Because diffb starts at 1e9, the first strike is taken unless its distance
                    ' is at least that large, which is the only way diffi stays -1.
                    Do
                        wb = wb + 1
                        Dim difft As Single = Abs(op.Stk - op.Stks(wb))
                        If difft < diffb Then
                            diffb = difft
                            diffi = wb
                        End If
                    Loop Until op.Stks(wb) = 0
                    If diffi >= 0 Then
                        wb = diffi
                    Else
                        op.Erg = "e"
                        OpDaktualerw = op
                        Exit Function
                    End If
                End If
            Else
                wb = -1
                Do
                    wb = wb + 1
                    If op.Stks(wb) = 0 Then
                        op.Erg = "e"
                        OpDaktualerw = op
                        Exit Function
                    End If
                Loop Until op.Stks(wb) = op.Stk
            End If
            ' Stkt and Stkh become the strikes directly below and above wb, together with their
            ' contract ids. At the first or last strike the option's own strike stands in, for
            ' example strikes 90, 100, 110 with wb at 110 give Stkt 100 and Stkh 110.
            If wb > 0 Then
                op.Stkt = op.Stks(wb - 1)
                op.IdCtrt = op.IdCtr(wb - 1)
            Else
                op.Stkt = op.Stk
                op.IdCtrt = op.IdCtr(0)
            End If
            If op.Stks(wb + 1) > 0 Then
                op.Stkh = op.Stks(wb + 1)
                op.IdCtrh = op.IdCtr(wb + 1)
            Else
                op.Stkh = op.Stk
                op.IdCtrh = op.IdCtr(wb)
            End If
            op.Erg = "o"
            OpDaktualerw = op
        End With
    End Function

    ''' <summary>
    ''' Builds an ODaten for option row z entirely from row and global values, without any table
    ''' lookup. The price is the row's own EPr(z), and Gr defaults to "k" (price calculation). OPbGr
    ''' and OPbIV both start from this record.
    ''' </summary>
    Public Function OpzinStrukt(z As Integer) As OptBrchngn.ODaten  'Übertragen Optionsdaten von generellen globalen Variablen in die Optionsstruktur
        Dim wb As Single
        Dim a As Integer
        Dim nExD(60) As Single
        Dim nExD1(60) As Integer
        With OpzinStrukt
            .ODtlbl = EODtlbl(z)
            .EB1 = EBUr1
            .EB2 = EBUr2
            .Boerse = EBrse 'Die Boerse
            .hdt = EOHdt(z)   'Bewertungs oder Bezugstag
            .Markt = EMarkt 'Der Markt der Bewertung ann ti oder close
            .ISIN = EISIN
            .BzvhO = EBzvO
            ' Copies dividends up to and including the first zero date; the arrays hold 61
            ' entries, so more than 60 dividends fail with an index error.
            a = -1
            Do
                a = a + 1
                nExD(a) = EExD(a)
                nExD1(a) = EExDD(a)
            Loop Until EExDD(a) = 0
            .BDiv = nExD
            .DDiv = nExD1
            .FDiv = EIDF 'Die Fester( cash) Dividende beider nacheinander ablaufender Dividenden
            .Divfrq = EDfrq
            .nIter = Bmiter
            .AiBi = BAiBi
            .Ulo = BOpen
            .Ulh = BHigh
            .Ull = BLow
            .Ulc = BClose
            .UBgl = EKU(z)
            .ATbDz = EATbeD
            ' EAOr takes the seventh character of the row label (Mid counts from 1).
            .EAOr = Mid(EODtlbl(z), 7, 1)
            .bs = EObs(z)
            .PC = EOPC(z)  'Call =c  /Put =p
            .KUl = EKU(z)  'Kurs des Basiswerts
            .Vrf = EVT(z)  'Verfalldatum der Option
            .VrfM = EVTM(z)
            .Stk = ESt(z)  'Strikepreis der Option
            .Pr = EPr(z)      'Preis der Option
            .Ka = EKA(z)
            .IdCtr = EIdCtr(z)
            ' ges is price times count times BzvhO, made negative for a buy. Example: 2.5 × 10 ×
            ' 100 = 2500, so a buy gives -2500 and a sell gives 2500.
            wb = .Pr * .Ka * .BzvhO
            If .bs = "b" Then wb = -wb  'Bei Buy oder butwrite ist das Gesamtergebnis negativ
            .ges = wb  'Gesamte Kaufsumme oder  Verkaufsprämie
            .Lzt = ELz(z)  'Lautzeit der Option in Tagen
            .IV = EIV(z)
            .Zins = EZins(z)
            .Coc = ECoc
            .IDiv = EOdiv(z)
            .Prjd = DtneE(EVT(z), -ELz(z))
            .Gr = "k"
            .EOAIMR = EOAIMR
            .OAITM = "O"
            .OGruppe = ETraa(z)
            .Erg = "o"
        End With
    End Function
    ''' <summary>
    ''' Writes an ODaten back to row z, covering only the listed fields; dividends, Greeks, Prjd and
    ''' ges are not stored in the row globals.
    ''' </summary>
    Public Sub StruktinOpz(Zu As OptBrchngn.ODaten, z As Integer)  'Übertragen Optionsdaten von Optionsstruktur in generelle globale Variablen
        EODtlbl(z) = Zu.ODtlbl
        EOHdt(z) = Zu.hdt
        EOdiv(z) = Zu.IDiv
        EObs(z) = Zu.bs
        EOPC(z) = Zu.PC  'Call =c  /Put =p
        EKU(z) = Zu.KUl  'Kurs des Basiswerts
        EVT(z) = Zu.Vrf  'Verfalldatum der Option
        ESt(z) = Zu.Stk
        EPr(z) = Zu.Pr      'Preis der Option
        EKA(z) = Zu.Ka
        ELz(z) = Zu.Lzt
        EIV(z) = Zu.IV
        EZins(z) = Zu.Zins
        ETraa(z) = Zu.OGruppe
        Zu.Erg = "o"
    End Sub
    ''' <summary>
    ''' Refreshes op from the historical tables for its valuation day hdt. hdt must appear in Bghdt,
    ''' and EztaTsta must return data. The expiry must appear in BVD and the strike must be found in
    ''' Bst. Price, IV, interest, days and dividends are then replaced from the table slot (t, wb),
    ''' and any failed step returns Erg = "e".
    ''' </summary>
    Public Function OpDaktual(op As OptBrchngn.ODaten, vg As Integer) As OptBrchngn.ODaten  'Optionsdaten aus  Historischer  Tabelle im Aktuellen Tag übertragen
        Dim wb As Integer
        Dim t As Integer
        Dim a As Integer
        Dim nExD(60) As Single
        Dim nExD1(60) As Integer
        Dim s As Single
        wb = -1
        Do
            wb = wb + 1
            If Bghdt(wb) = op.hdt Then
                Exit Do
            ElseIf Bghdt(wb) = 0 Or wb >= 5000 Then
                op.Erg = "e"
                OpDaktual = op
                Exit Function
            End If
        Loop
        ' hdt is clamped to the expiry only after the Bghdt search, so that search uses the
        ' unclamped date.
        If op.hdt > op.Vrf Then
            op.hdt = op.Vrf
        End If
        If EztaTsta(EFxq, op.Boerse, op.hdt, op.ISIN, EeaOT, vg) = "No Data" Then
            op.Erg = "e"
            OpDaktual = op
            Exit Function
        End If
        t = -1
        Do
            t = t + 1
            If BVD(t) = op.Vrf Then
                Exit Do
            ElseIf t >= 59 Or BVD(t) = 0 Then
                op.Erg = "e"
                OpDaktual = op
                Exit Function
            End If
        Loop
        ' On "FBRSE_10", or when BUlBrse is "B3", the strike is found by contract id, checking
        ' call ids for PC = "C" and put ids otherwise. op.Stk is then overwritten with the table
        ' strike. The id is compared before the zero-strike test, so the terminator slot is also
        ' checked.
        If op.Boerse = "FBRSE_10" Or BUlBrse = "B3" Then
            Dim IdOp As String
            Dim IdGef As Boolean = False
            IdOp = op.IdCtr
            wb = -1
            Do
                wb = wb + 1
                If op.PC = "C" Then
                    If BCId(t, wb) = IdOp Then
                        op.Stk = Bst(t, wb)
                        IdGef = True
                        Exit Do
                    End If
                Else
                    If BPId(t, wb) = IdOp Then
                        op.Stk = Bst(t, wb)
                        IdGef = True
                        Exit Do
                    End If
                End If
                s = Bst(t, wb)
            Loop Until wb >= 999 Or s = 0
            If Not IdGef Then
                op.Erg = "e"
                OpDaktual = op
                Exit Function
            End If
        Else
            ' Other exchanges need a table strike exactly equal to op.Stk; reaching a zero strike
            ' or index 999 first gives Erg = "e".
            wb = -1
            Do
                wb = wb + 1
                s = Bst(t, wb)
                If s <> op.Stk Then
                    If wb >= 999 Or s = 0 Then
                        op.Erg = "e"
                        OpDaktual = op
                        Exit Function
                    End If
                Else
                    Exit Do
                End If
            Loop
        End If
        op.ODtlbl = BODtlbl(t)
        op.EB1 = BUr1
        op.EB2 = BUr2
        a = -1
        Do
            a = a + 1
            nExD(a) = BDi(a)
            nExD1(a) = BDt(a)
        Loop Until BDt(a) = 0
        op.BDiv = nExD
        op.DDiv = nExD1
        op.FDiv = FTDiv
        op.Divfrq = BDifrq
        op.nIter = Bmiter
        op.AiBi = BAiBi
        op.Ulo = BOpen
        op.Ulh = BHigh
        op.Ull = BLow
        op.Ulc = BClose
        op.UBgl = BBgndlg
        op.ATbDz = BTex
        op.KUl = BSA(t)   'Korrigieter Kurs des Basiswerts
        ' Price and IV come from the call columns only for uppercase "C"; any other PC reads the
        ' put columns.
        If op.PC = "C" Then
            op.Pr = BCP(t, wb)
            op.IV = BIVC(t, wb)
        Else
            op.Pr = BPP(t, wb)
            op.IV = BIVP(t, wb)
        End If
        ' ges is recomputed with the new table price, using the same sign rule as OpzinStrukt.
        op.ges = op.Ka * op.BzvhO * op.Pr
        If op.bs = "b" Then op.ges = -op.ges  'Bei Buy oder butwrite ist das Gesamtergebnis negativ
        op.Lzt = BLt(t)  'Lautzeit der Option in Tagen
        op.Zins = Bz(t)
        op.IDiv = BID(t, wb)
        op.Erg = "o"
        OpDaktual = op
    End Function
    ''' <summary>
    ''' Builds a BDaten for underlying row z from row and global values. Vrf and Prjd are derived
    ''' from the expiry only for Typ "F". For any other type Vrf is 0 and Prjd is the valuation day.
    ''' </summary>
    Public Function BwzinStrukt(z As Integer) As BDaten  'Übertragen Basiswerte von generellen Variablen in die Struktur
        Dim wb As Single
        Dim a As Integer
        Dim nExD(60) As Single
        Dim nExD1(60) As Integer
        With BwzinStrukt
            .Boerse = EBrse  'Die Boerse
            .hdt = EBHdt(z)   'Bewertungs oder Bezugstag
            .Markt = EMarkt 'Der Markt der Bewertung ann ti oder close
            .ISIN = EISIN
            .EB1 = EBUr1  'Für die Berechnung deraktuellen Basiswertrenditen und der Spezial Dividenden
            .EB2 = EBUr2
            .UFDtlBl = EUFDtlbl(z)
            .Typ = EBTyp(z)
            .Bzvh = EBBzvh(z)
            .Ka = EBKA(z)
            a = -1
            Do
                a = a + 1
                nExD(a) = EExD(a)
                nExD1(a) = EExDD(a)
            Loop Until EExDD(a) = 0
            .BDiv = nExD
            .DDiv = nExD1
            .FDiv = EIDF 'Die Fester( cash) Dividende beider nacheinander ablaufender Dividenden
            .Divfrq = EDfrq
            .ATbDz = EATbeD   'wird auf die verbleibende Börsentage bis zum  nächsten Dividendentag  gesetzt(BDtertg im Modul BDival)
            .Ulo = BOpen
            .Ulh = BHigh
            .Ull = BLow
            .Ulc = BClose
            .bs = EBbs(z) 'b für Buy, s für Sell
            If .Typ = "F" Then : .Vrf = EBVT(z) : Else : .Vrf = 0 : End If   'Verfalldatum der Option
            .KUl = EBKU(z)  'Kurs des Basiswerts
            .UBgl = EBKU(z)
            ' UBgl replaces the row price only when EBBglg(z) is between 0.1 and 10,000,000 and
            ' within a factor of two of KUl. Example: with KUl = 100, 180 is used, but 250 leaves
            ' UBgl at 100.
            If EBBglg(z) > 0.1 And EBBglg(z) < 10000000 Then
                If EBBglg(z) > .KUl / 2 And EBBglg(z) < .KUl * 2 Then
                    .UBgl = EBBglg(z)
                End If
            End If
            ' Signed total value, price × count × Bzvh, negative for a buy; 50 × 20 × 1 bought
            ' gives -1000.
            wb = .KUl * .Ka * .Bzvh
            If .bs = "b" Then wb = -wb   'Bei Buy oder butwrite ist das Gesamtergebnis negativ
            .ges = wb  'Gesamte Kaufpreis
            .Lzt = EBLz(z)  'Lautzeit der Option in Tagen
            .Zins = EBzins(z)
            If .Typ = "F" Then
                .Prjd = DtneE(EBVT(z), -EBLz(z))
            Else
                .Prjd = EBHdt(z)
            End If
            .BGruppe = EBTraa(z)       'Zuweisung zu einer Gruppe 1 für Brenner 2 für Hedger 3 für Arbitrage
            .DSyE = GP9SEd
            .DDiPD = 0
            .NDivT = 0
            .Erg = "o"
        End With
    End Function
    ''' <summary>
    ''' Writes a BDaten back to underlying row z. EBVT(z) is set from Vrf only for Typ "F" and is
    ''' zeroed otherwise, mirroring BwzinStrukt.
    ''' </summary>
    Public Sub StruktinBwz(ZB As BDaten, z As Integer)  'Übertragen Basiswerte von Struktur in generelle Globale Variablen
        EBHdt(z) = ZB.hdt   'Bewertungs oder Bezugstag
        ZB.Markt = EMarkt 'Der Markt der Bewertung ann ti oder close
        EUFDtlbl(z) = ZB.UFDtlBl 'Bezugsdate ts : möglichst nächster Fälligkeitetag nach Stichdatum("cper")
        EBTyp(z) = ZB.Typ
        EBBzvh(z) = ZB.Bzvh
        EBKA(z) = ZB.Ka
        EBbs(z) = ZB.bs 'b für Buy, s für Sell
        If ZB.Typ = "F" Then : EBVT(z) = ZB.Vrf : Else : EBVT(z) = 0 : End If
        EBKU(z) = ZB.KUl
        EBBglg(z) = ZB.UBgl
        EBLz(z) = ZB.Lzt
        EBzins(z) = ZB.Zins
        EBTraa(z) = ZB.BGruppe       'Zuweisung zu einer Gruppe 1 für Brenner 2 für Hedger 3 für Arbitrage
        ZB.Erg = "o"
    End Sub
    ''' <summary>
    ''' Refreshes an underlying record from the tables for its date Prjd, which must appear in
    ''' Bghdt. Dividend and price-range globals are always copied. Typ "U" takes its price from
    ''' BBgndlg with zero interest and days. Typ "F" takes price, interest, days and label from the
    ''' BFVD expiry slot. Any other type keeps its price.
    ''' </summary>
    Public Function BwpDaktual(op As BDaten) As BDaten
        Dim nExD(60) As Single
        Dim nExD1(60) As Integer
        Dim wb As Integer
        Dim pd As Integer  'Basisdatum zur Berechnung der Synthetischen Kurse
        wb = -1
        Do
            wb = wb + 1
            If Bghdt(wb) = op.Prjd Then
                Exit Do
            ElseIf Bghdt(wb) = 0 Or wb >= 5000 Then
                op.Erg = "e"
                BwpDaktual = op : Exit Function
            End If
        Loop
        ' For a future whose valuation day lies after its expiry, the expiry date is passed to
        ' EztaTsta instead of Prjd.
        pd = op.Prjd   'Basisdatum zur Berechnung der Synthetischen Kurse
        If op.Typ = "F" Then
            If op.hdt > op.Vrf Then
                pd = op.Vrf
            End If
        End If
        If EztaTsta(EFxq, op.Boerse, pd, op.ISIN, EeaOT, 0) = "No Data" Then
            op.Erg = "e"
            BwpDaktual = op : Exit Function
        End If
        With op
            .EB1 = BUr1
            .EB2 = BUr2
            ' wb is reused here as the dividend index, copying up to and including the first zero
            ' date into the 61-slot arrays.
            wb = -1
            Do
                wb = wb + 1
                nExD(wb) = BDi(wb)
                nExD1(wb) = BDt(wb)
            Loop Until BDt(wb) = 0
            .BDiv = nExD
            .DDiv = nExD1
            .FDiv = FTDiv 'Die Fester( cash) Dividende beider nacheinander ablaufender Dividenden
            .Divfrq = BDifrq
            .Ulo = BOpen
            .Ulh = BHigh
            .Ull = BLow
            .Ulc = BClose
            .UBgl = BBgndlg
            .ATbDz = BTex
            If .Typ = "U" Then
                .KUl = BBgndlg
                .Zins = 0
                .Lzt = 0
                .UFDtlBl = BDtlbl
            End If
            If .Typ = "F" Then
                ' The future's expiry must be found in BFVD within 60 entries; its index then
                ' selects the price, interest, days and label.
                wb = -1
                Do
                    wb = wb + 1
                    If BFVD(wb) = op.Vrf Then
                        Exit Do
                    ElseIf wb >= 59 Or BFVD(wb) = 0 Then
                        op.Erg = "e"
                        BwpDaktual = op : Exit Function
                    End If
                Loop
                .KUl = BF(wb)  'Kurs des Basiswerts
                .Zins = BFZ(wb)
                .Lzt = BFLt(wb)  'Lautzeit der Option in Tagen
                .UFDtlBl = BFDtlbl(wb)
            End If
            ' ges is recomputed after the price update, negative for a buy.
            .ges = op.Ka * op.Bzvh * op.KUl
            If op.bs = "b" Then .ges = -.ges   'Bei Buy oder butwrite ist das Gesamtergebnis negativ
            .Erg = "o"
        End With
        BwpDaktual = op
    End Function

    ''' <summary>
    ''' Builds a record for row znr, sets Gr, and runs OPb.OPrsnbrchn. It returns 0 when Erg = "e",
    ''' and otherwise returns the resulting price. For any Gr other than "k", it also stores Delta,
    ''' Gamma, Vega, Theta and OAITM into the row globals.
    ''' </summary>
    Public Function OPbGr(znr As Integer, Gr As Char) As Single  'Parameter oder Preis als optionsberechnung
        Dim OD As OptBrchngn.ODaten
        OD = OpzinStrukt(znr)
        OD.Gr = Gr  'Klärung Parameter oder preis berechnung
        OD = OPb.OPrsnbrchn(OD)
        If OD.Erg = "e" Then
            OPbGr = 0
        Else
            Dim p As Single
            p = OD.Pr
            If Gr = "k" Then  'Kalkulation ist Gr = "k" d;h; Preisermittlung. Die Parameter dienen nur zur Ergebnisanzeige
                OPbGr = p
            Else  'sonst Gleichsetzen von Parameter und Preis
                EDelta(znr) = OD.Delta
                EGamma(znr) = OD.Gamma
                EVega(znr) = OD.Vega
                ETheta(znr) = OD.Theta
                EOAIM(znr) = OD.OAITM
                OPbGr = p           'Das eigentliche Ergebnis der Beobachtungsart keleines programms
            End If
        End If
    End Function
    ''' <summary>
    ''' Sets Prjd to the valuation day before the IV calculation. A price of 0.001 or less, or any
    ''' exception from OPb.OpIVneub, stores the fixed IV 1.5 instead of a computed one.
    ''' </summary>
    Public Sub OPbIV(znr As Integer)
        Dim OD As OptBrchngn.ODaten
        OD = OpzinStrukt(znr)
        OD.Prjd = OD.hdt   'Heutiges Datum
        Try
            If Glvar.EPr(znr) <= 0.001 Then
                Glvar.EIV(znr) = 1.5
            Else
                OD = OPb.OpIVneub(OD)
                Glvar.EIV(znr) = OD.IV
            End If
        Catch ex As Exception
            Glvar.EIV(znr) = 1.5
        End Try
    End Sub
    ''' <summary>
    ''' For j &gt; 0 with ETra(j) = "a", only row j is handled, and only if its IV is zero. In every
    ''' other case rows 1 to 16 are scanned, and each "a" row with zero IV gets OPbIV, so rows 0 and
    ''' 17 are never filled.
    ''' </summary>
    Public Sub AOZIVNb(j As Integer)   'erstellen der fehlenden IV für die Restlichen  Zeilen (General)
        If j > 0 And ETra(j) = "a" Then
            If EIV(j) = 0 Then OPbIV(j)
        Else
            Dim i1 As Integer = 1
            Do
                If ETra(i1) = "a" And EIV(i1) = 0 Then OPbIV(i1)  'Restliche logifes fehlende Zeilen
                i1 = i1 + 1
            Loop Until i1 > 16
        End If
    End Sub
End Module
