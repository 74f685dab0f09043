' Moves a Bovespa position held in the shared E* arrays from the trading day it was valued on to a
' new one, and reports the value changes. NeuSynchrBov first runs UnderlSynchBov, which loads each
' day's market with GesMrktLadS and uses UnderlGVDivid to split the underlying's change into price
' gain and dividend. It then runs OptSynchBov, which locates each option by its id at the old day
' with OpLzSt and at the new day with OpNrDat. Both steps write the new day's values into the
' shared arrays, and NeuSynchrBov restores the saved underlying fields when either fails.
' BovNsyAnzg runs the same underlying comparison without write-back for display, and DelBov clears
' stored results. Day keys are integers whose hex digits are the text keys of the market data, so
' Hex and Vali("&H" ...) convert between the two.
Imports OTDatabaseModuleT

Module NeusynchrBovespa '22.09.19 Durch synchronem Optionspreis muss Endkurs ergänzt werden 
    Dim OTDb As New OTDatabaseT
    ''' <summary>
    ''' Returns six values: [0] 1 on success, [1] underlying price gain, [2] underlying dividend,
    ''' [3] option gain, [4] = [1]+[3] and [5] = [1]+[2]+[3]; on failure all are 0. For example, a
    ''' gain of 100, a dividend of 20 and options at −30 give [4] 70 and [5] 90.
    ''' </summary>
    Public Function NeuSynchrBov(HTNsy As Integer) As Single() 'LaufzeitAnzeigeBov auf neuen Underlyingtag synchronisieren
        Dim BUls(5) As Single '0 Fehler 1 Durchslf 2 Underl 3 Opt nur in Diagnosetbl. 4 Kurs 5 Endkurs
        BUls(0) = 0 : BUls(1) = 0 : BUls(2) = 0 : BUls(3) = 0
        '------------- Synchronisieren Underl ----------------------------
        Dim sHdt = {EBHdt(0), EBHdt(1), EBHdt(2)}
        Dim sKU = {EBKU(0), EBKU(1), EBKU(2)}
        Dim sZins = {EBzins(0), EBzins(1), EBzins(2)}
        Dim sLz = {EBLz(0), EBLz(1), EBLz(2)}
        Dim KsvMworg() As Single = UnderlSynchBov(HTNsy, 1)
        Dim i As Single
        ' A failed underlying sync skips the options; either failure restores the underlyings.
        Dim VerDiv() As Single = KsvMworg
        If KsvMworg(0) <> 0 Then VerDiv = OptSynchBov(HTNsy) '--------- Optionen synchron machen ----------
        If VerDiv(0) = 0 Then
            For k = 1 To 2
                EBHdt(k) = sHdt(k) : EBKU(k) = sKU(k) : EBzins(k) = sZins(k) : EBLz(k) = sLz(k)
            Next k
            Return BUls
        End If
        BUls(0) = 1 '---------- Zurückgeben Ergebnisse
        i = KsvMworg(1) : BUls(1) = i
        i = KsvMworg(2) : BUls(2) = i
        i = VerDiv(1) : BUls(3) = i
        i = KsvMworg(1) + VerDiv(1) : BUls(4) = i
        i = KsvMworg(1) + KsvMworg(2) + VerDiv(1) : BUls(5) = i
        EztaTsta(EFxq, EBrse, HTNsy, EISIN, EeaOTvh, 0) ' Neuanfang weißen Blättern ermöglichen
        Return BUls
    End Function
    ''' <summary>
    ''' With SDR = 1, the underlying fields are rewritten for the new day, and positions already
    ''' valued after HTNy are skipped. With SDR = 0 (BovNsyAnzg), nothing is written and no position
    ''' is skipped. Returns [0] 1 with the summed price gain and dividend. A missing market or a
    ''' failed UnderlGVDivid returns [0] = 0, possibly after an earlier position was already
    ''' rewritten.
    ''' </summary>
    Private Function UnderlSynchBov(HTNy As Integer, SDR As Integer) As Single() 'Underlying synchronisieren, SDR = 1 2 ET Ausübungen
        Dim BUls(3) As Single '0 = 1 erfolgreich 1 VG-Div 2 Vorw-Div
        BUls(0) = 0 : BUls(1) = 0 : BUls(2) = 0
        ' GESa is the market of the target day HTNy; GESn is loaded for each position at its own
        ' stored day.
        Dim GESa As GMrkt = GesMrktLadS(EFxq, EBrse, Trim(Hex(HTNy)), EISIN, RegKfA) 'Ursprüngliche aktuelle aktuell gefahrene GV-Hdtg 
        If GESa.Erg = "No Data" Then Return BUls
        Dim GESn As New GMrkt 'Neuer Bewertungstag
        Dim VgDNeu(3) As Single
        Dim Dvg, Dvw As Single : Dvg = 0 : Dvw = 0
        Dim Hdt As Integer
        For i = 1 To 2 'Alle Betrachtungsmärkte durchlaufen
            If Not (EBTra(i) = "a" And SDR = 1 And EBHdt(i) > HTNy) Then
                If EBTra(i) = "a" Then
                    Hdt = EBHdt(i)
                    GESn = GesMrktLadS(EFxq, EBrse, Trim(Hex(Hdt)), EISIN, RegKfA)
                    If GESn.Erg = "No Data" Then
                        BUls(0) = 0
                        Return BUls 'ET-Abgang zw.d.Damals u.jetzt
                    End If
                    ' The old-day market goes in as EUbat and the target-day market as cbat.
                    VgDNeu = UnderlGVDivid(GESn, GESa, i) 'UnderlGVDivid sorgt automatisch dafür, dass Uls synch gemacht wird
                    If VgDNeu(0) = 0 Then Return BUls 'UnderlGVDivid fehlgeschlagen, möglicherweise Wechsel auf UEB?
                    Dvg = Dvg + VgDNeu(1)
                    Dvw = Dvw + VgDNeu(2)
                    If SDR = 1 Then
                        EBHdt(i) = HTNy : EBKU(i) = VgDNeu(3) : EBzins(i) = VgDNeu(4)
                        If EBTyp(i) = "F" Then EBLz(i) = Dtdf(HTNy, EBVT(i))
                    End If
                End If
            End If
        Next i
        BUls(0) = 1 : BUls(1) = Dvg : BUls(2) = Dvw
        Return BUls
    End Function

    ''' <summary>
    ''' Compares position iz between two markets: EUbat from the day it was last valued and cbat
    ''' from the target day. Returns [0] 1 on success, [1] price gain, [2] dividend effect, [3]
    ''' target-day underlying price and, for futures, [4] the rate. Only types U and F can succeed;
    ''' any other type ends with [0] = 0.
    ''' </summary>
    Private Function UnderlGVDivid(ByRef EUbat As GMrkt, ByRef cbat As GMrkt, ByVal iz As Integer) As Single()
        Dim cKU As Single = EBKU(iz)
        Dim SLVgD(5) As Single 'Das Return-Array VgDnew 0 Okay 1 Sldiff(Kursgewinn) 2 SidivDiff(Dividende)
        SLVgD(0) = 0 : SLVgD(1) = 0 : SLVgD(2) = 0 : SLVgD(3) = 0 : SLVgD(4) = 0
        Dim HdTNr As String = cbat.VWI.Hdt 'Hilfsvariable für Hdt in Dez.
        ' HTn is the target day; the warrant chosen below must expire on or after it.
        Dim HTn As Integer = Vali("&H" & HdTNr)
        Dim VerfTxU, PrsIdU As String
        Dim VaTxD, VhTxD, VaTxU As Integer
        Dim StrPsd, StrPsu As String
        If Not EBTyp(iz) = "F" Then '------------- U-Schein oder NULL-OS Underlying bewerten -----------
            Dim AnzUs As Integer = EUbat.iOpt.Length - 1
            If AnzUs < 0 Then Return SLVgD
            VaTxD = &H25001231
            VhTxD = 0
            ' Chooses the series with the earliest expiry not before HTn; if the sentinel start
            ' value survives, no series qualified.
            For iu = 0 To AnzUs
                VerfTxU = EUbat.iOpt(iu).Vrf 'Verfalltext in Dezimalzahl
                VaTxU = Vali("&H" & VerfTxU)
                If VaTxU >= HTn AndAlso VaTxU < VaTxD Then 'NO- Optionsschein muss noch laufen
                    VaTxD = VaTxU
                    VhTxD = iu
                End If
            Next iu
            If VaTxD = &H25001231 Then Return SLVgD 'Gültig NO-Optionsschein nicht gefunden
            AnzUs = EUbat.iOpt(VhTxD).Str.Length - 1
            If AnzUs < 0 Then Return SLVgD
            Dim vlo As Integer
            ' Takes the middle strike of that series at (count − 1) \ 2, so 5 strikes give index 2
            ' and 4 strikes give index 1.
            If AnzUs = 0 Then vlo = 0 Else vlo = AnzUs \ 2
            StrPsu = EUbat.iOpt(VhTxD).Str(vlo)
            PrsIdU = EUbat.iOpt(VhTxD).PId(vlo)
            ' Only the first 12 characters of the put id are compared, both here and in the search
            ' below.
            PrsIdU = Trim(Mid(PrsIdU, 1, 12)) : If PrsIdU = "" Then Return SLVgD
            AnzUs = cbat.iOpt.Length - 1 : If AnzUs < 0 Then Return SLVgD
            StrPsd = ""
            ' The For limit is evaluated once, so reusing AnzUs inside the loop for the strike
            ' count does not change how many series are scanned.
            For iu = 0 To AnzUs
                AnzUs = cbat.iOpt(iu).Str.Length - 1
                If AnzUs >= 0 Then
                    For iv = 0 To AnzUs
                        VerfTxU = cbat.iOpt(iu).PId(iv)
                        VerfTxU = Trim(Mid(VerfTxU, 1, 12))
                        If VerfTxU = PrsIdU Then
                            StrPsd = cbat.iOpt(iu).Str(iv)
                            Exit For
                        End If
                    Next iv
                    If Not StrPsd = "" Then Exit For
                End If
            Next iu
            If StrPsd = "" Then Return SLVgD
            Dim StPsdouble As Single = Vals(StrPsu)
            Dim StPsnewouble As Single = Vals(StrPsd)
            Dim Kggew As Single 'Kurs bei U-Scheinen
            Dim Vgd As Single : Vgd = 0
            If EBTyp(iz) = "U" Then
                ' The price gain is the target day's underlying price from the first series minus
                ' the stored price cKU, scaled by EBKA and EBBzvh and negated for short positions.
                Kggew = (Vals(cbat.iOpt(0).OBgl) - cKU) * EBKA(iz) * EBBzvh(iz)
                If EBbs(iz) = "s" Then Kggew = -Kggew
                '--------------- Bezugsvehältnis bei U -------------------
                Vgd = (StPsdouble - StPsnewouble) * EBKA(iz) * EBBzvh(iz)
                If EBbs(iz) = "s" Then Vgd = -Vgd
                SLVgD(0) = 1 : SLVgD(1) = Kggew : SLVgD(2) = Vgd : SLVgD(3) = Vals(cbat.iOpt(0).OBgl)
                Return SLVgD
            End If
        End If
        If EBTyp(iz) = "F" Then '-------- Future bewerten -------------------------------------------
            Dim AnzFt As Integer = cbat.KFt.Length
            If AnzFt = 0 Then Return SLVgD
            Dim lfZ As Integer = EBVT(iz) 'Lfz - Fälligkeit des Futures in Opt-Schein-Form
            Dim BlZ As Single
            For it = 0 To AnzFt - 1
                VerfTxU = cbat.KFt(it).Vrf
                VaTxU = Vali("&H" & VerfTxU)
                ' The future must have exactly the stored expiry EBVT(iz); if none matches, [0]
                ' stays 0.
                If lfZ = VaTxU Then 'Verfallmonat in Bewertungstag matcht, also Verfallprs. gefunden, VraWrt muss noch gelten
                    BlZ = Vals(cbat.KFt(it).FBgl)
                    Dim dif As Single = (BlZ - cKU) * EBKA(iz) * EBBzvh(iz)
                    If EBbs(iz) = "s" Then dif = -dif
                    Dim Zins As Single
                    Zins = Vals(cbat.KFt(it).Zins)
                    ' Futures carry no dividend part, so [2] stays 0.
                    SLVgD(0) = 1 : SLVgD(1) = dif : SLVgD(2) = 0 : SLVgD(3) = BlZ : SLVgD(4) = Zins
                    Return SLVgD
                End If
            Next it 'Passender Monat nicht gefunden, voraussichtlich neuer Fall von altem Verfallmonat bewerten
        End If
        Return SLVgD
    End Function
    ''' <summary>
    ''' Makes two passes over the 16 option slots. The first only checks that every active slot due
    ''' for the move can be found at its old day and at HTNy, returning [0] = 0 before any slot is
    ''' changed. The second repeats the lookups, sums the value change and overwrites each slot with
    ''' the new day's data.
    ''' </summary>
    Private Function OptSynchBov(HTNy As Integer) As Single() 'Put oder Call synchronisieren
        Dim VUls(2) As Single '0 Fehler 1 VerGvsm
        VUls(0) = 0 : VUls(1) = 0
        Dim OPd(2) As String
        For ip = 1 To 16
            ' Active slots already valued after HTNy are left as they are.
            If Not (ETra(ip) = "a" And EOHdt(ip) > HTNy) Then
                If ETra(ip) = "a" Then
                    OPd = OpLzSt(EOHdt(ip), EVT(ip), ESt(ip), EOPC(ip))
                    If OPd(0) = "FEHLER" Then Return VUls 'Call Limit bei alter Hdtg nicht zuordenbar
                    Dim PrIdAlt As String = OPd(2)
                    Dim WerDauf As Single() = OpNrDat(HTNy, PrIdAlt, EOPC(ip))
                    If WerDauf(0) = 0 Then Return VUls 'ArMj bei alter Hdtg nicht zu finden od. mögl. UEB
                End If
            End If
        Next ip
        Dim vgwerg As Single
        Dim VerGsm As Single : VerGsm = 0
        For ip = 1 To 16
            If Not (ETra(ip) = "a" And EOHdt(ip) > HTNy) Then
                If ETra(ip) = "a" Then
                    OPd = OpLzSt(EOHdt(ip), EVT(ip), ESt(ip), EOPC(ip))
                    If OPd(0) = "FEHLER" Then Return VUls
                    Dim PrIdAlt As String = OPd(2)
                    Dim WerDauf As Single() = OpNrDat(HTNy, PrIdAlt, EOPC(ip))
                    If WerDauf(0) = 0 Then Return VUls
                    ' For example, a new price of 1.20, a stored price of 1.00, EKA 100 and EBzvO
                    ' 1 give 20, or −20 for a short slot.
                    vgwerg = (WerDauf(1) - EPr(ip)) * EKA(ip) * EBzvO 'alle Werte sollen in Euro sein, EBzvO ist VerbugeBewertung in Euro
                    If EObs(ip) = "s" Then vgwerg = -vgwerg
                    VerGsm = VerGsm + vgwerg
                    'Speichern neue Optionsscheindaten
                    EOHdt(ip) = HTNy : EPr(ip) = WerDauf(1) : ESt(ip) = WerDauf(2) : EIV(ip) = WerDauf(3) : EKU(ip) = WerDauf(4) : EZins(ip) = WerDauf(5)
                    ELz(ip) = Dtdf(HTNy, EVT(ip))
                End If
            End If
        Next ip
        VUls(0) = 1 : VUls(1) = VerGsm
        Return VUls
    End Function
    ''' <summary>
    ''' Finds an option on day Ht by expiry and strike, and returns "1", the price and the id for
    ''' the call (PC "C") or the put; otherwise [0] stays "FEHLER".
    ''' </summary>
    Private Function OpLzSt(Ht As Integer, Vf As Integer, St As Single, PC As Char) As String() 'Alte Ctl/Put des Opscheins synchronisieren
        Dim OpIdd(3) As String 'Rückgabearray 0 erfolgreich
        OpIdd(0) = "FEHLER" : OpIdd(1) = "0" : OpIdd(2) = ""
        Dim GES As GMrkt = GesMrktLadS(EFxq, EBrse, Trim(Hex(Ht)), EISIN, RegKfA)
        If GES.Erg = "No Data" Then Return OpIdd
        Dim wDi As Single = Vals(GES.ABg.ABgl)
        ' The strike tolerance is one thousandth of the ABgl price: 25 gives 0.025, so a stored
        ' 20.00 matches 20.01 but not 20.03. The first strike within the tolerance wins.
        wDi = wDi / 1000
        Dim Vfc As String = Trim(Hex(Vf))
        Dim ANz As Integer = GES.iOpt.Length
        If ANz <= 0 Then Return OpIdd
        Dim ANBS As Integer
        For i = 0 To ANz - 1
            ' Expiry is compared as text, with Hex(Vf) checked against Vrf.
            If Vfc = GES.iOpt(i).Vrf Then
                ANBS = GES.iOpt(i).Str.Length
                If ANBS <= 0 Then Return OpIdd
                For k = 0 To ANBS - 1
                    If Math.Abs(Vals(GES.iOpt(i).Str(k)) - St) < wDi Then
                        Dim OpP, OpI As String
                        If PC = "C" Then OpP = GES.iOpt(i).CPr(k) : OpI = GES.iOpt(i).CId(k) Else OpP = GES.iOpt(i).PPr(k) : OpI = GES.iOpt(i).PId(k)
                        OpIdd(0) = "1" : OpIdd(1) = OpP : OpIdd(2) = OpI
                        Return OpIdd
                    End If
                Next k
            End If
        Next i
        Return OpIdd
    End Function
    ''' <summary>
    ''' Looks an option up by its full id on day Ht across all series. Returns [0] 1 with the price,
    ''' strike, inner value, the series' underlying price and rate; an id that is not found gives
    ''' [0] = 0.
    ''' </summary>
    Private Function OpNrDat(Ht As Integer, OpId As String, PC As Char) As Single() 'Übrige Daten neuer Opschein d.fd. Hdtg
        Dim OpBwd(5) As Single '0=1 oki 1 Preis 2 Stoc 3 Innenwert 4 Kurs
        OpBwd(0) = 0 : OpBwd(1) = 0 : OpBwd(2) = 0 : OpBwd(3) = 0 : OpBwd(4) = 0 : OpBwd(5) = 0
        Dim GE As GMrkt = GesMrktLadS(EFxq, EBrse, Trim(Hex(Ht)), EISIN, RegKfA)
        Dim AnzOp As Integer
        Dim AnzPr As Integer
        Dim PsId As Integer
        If GE.Erg = "No Data" Then Return OpBwd
        AnzOp = GE.iOpt.Length
        If AnzOp <= 0 Then Return OpBwd
        PsId = 0
        Dim vdk, vdv, vIV, vKU, vzi As String
        For k = 0 To AnzOp - 1
            AnzPr = GE.iOpt(k).Str.Length
            If Not AnzPr = 0 Then
                For i10 = 0 To AnzPr - 1
                    ' A matching id on the call side is taken only when PC is "C", and on the put
                    ' side only when PC is "P".
                    If PC = "C" AndAlso GE.iOpt(k).CId(i10) = OpId Then
                        vdv = GE.iOpt(k).CPr(i10) : vdk = GE.iOpt(k).Str(i10) : vIV = GE.iOpt(k).CIV(i10) : vKU = GE.iOpt(k).OBgl : vzi = GE.iOpt(k).Zins : PsId = 1 : Exit For
                    End If
                    If PC = "P" AndAlso GE.iOpt(k).PId(i10) = OpId Then
                        vdv = GE.iOpt(k).PPr(i10) : vdk = GE.iOpt(k).Str(i10) : vIV = GE.iOpt(k).PIV(i10) : vKU = GE.iOpt(k).OBgl : vzi = GE.iOpt(k).Zins : PsId = 1 : Exit For
                    End If
                Next i10
                If PsId = 1 Then Exit For
            End If
        Next k
        If PsId = 1 Then
            OpBwd(0) = 1 : OpBwd(1) = Vals(vdv) : OpBwd(2) = Vals(vdk) : OpBwd(3) = Vals(vIV) : OpBwd(4) = Vals(vKU) : OpBwd(5) = Vals(vzi)
        End If
        Return OpBwd
    End Function
    ''' <summary>
    ''' Computes the same underlying comparison for display without changing any position. Returns
    ''' [0] 1, [1] price gain, [2] dividend and [3] the strike shift of a reference call. All values
    ''' are zero unless the underlying exchange is B3 and the third character of BDtlbl is "A".
    ''' </summary>
    Public Function BovNsyAnzg(aktDt As Integer) As Single()
        Dim BovVgD(3) As Single '0 Fehler 1 Underl 2 Opt 3 Opt nur in Diagnosetbl.
        BovVgD(0) = 0 : BovVgD(1) = 0 : BovVgD(2) = 0 : BovVgD(3) = 0
        If Not BUlBrse = "B3" Then Return BovVgD
        If Not Mid(BDtlbl, 3, 1) = "A" Then Return BovVgD
        ' Finds the earliest expiry among active slots; if no slot is active, the sentinel stays
        ' and nothing is reported.
        Dim aDv As Integer = &H21001231
        Dim i As Integer
        For i = 1 To 16
            If ETra(i) = "a" And EVT(i) < aDv Then aDv = EVT(i)
        Next
        If aDv = &H21001231 Then Return BovVgD
        ' The comparison day is never later than that earliest expiry.
        If aDv < aktDt Then aktDt = aDv 'Ausprogrammierung
        Dim VwBult As Single() 'Underlying bewerten
        Try
            ' SDR = 0 leaves the shared underlying fields unchanged; an exception from the lookup
            ' is reported as not found.
            VwBult = UnderlSynchBov(aktDt, 0)
            If VwBult(0) = 0 Then Return BovVgD
        Catch ex As Exception
            Return BovVgD
        End Try
        aDv = &H21001231 : Dim StrId As Integer : StrId = 0
        For i = 1 To 16
            ' Strict < keeps the first slot among several with the same oldest day.
            If ETra(i) = "a" And EOHdt(i) < aDv Then
                aDv = EOHdt(i)
                StrId = i
            End If
        Next
        Dim GE As GMrkt
        If Not StrId = 0 Then 'Anpassung Optionen
            GE = GesMrktLadS(EFxq, EBrse, Trim(Hex(EOHdt(StrId))), EISIN, RegKfA) 'Aktueller aktuell gefahrener GV-Mrkt zum Verlgl.
            If GE.Erg = "No Data" Then Return BovVgD
            Dim AnzPs As Integer = GE.iOpt.Length
            If AnzPs <= 0 Then Return BovVgD
            Dim Ustrike As Single '-------diesen Underlying-Kurs für neue Opt. andienen
            Dim Uhoch As Integer
            Dim vgw As Single : vgw = 0
            Dim Ustr As String
            For i = 0 To AnzPs - 1
                Ustr = GE.iOpt(i).Vrf
                If Vali("&H" & Ustr) >= aktDt Then
                    Uhoch = GE.iOpt(i).Str.Length
                    If Uhoch <= 0 Then Return BovVgD
                    ' The middle index here is count \ 2, so 4 strikes give index 2.
                    Uhoch = Uhoch \ 2
                    Ustrike = Vals(GE.iOpt(i).Str(Uhoch))
                    Dim OId As String = GE.iOpt(i).CId(Uhoch)
                    Dim OPs As Single() = OpNrDat(aktDt, OId, "C"c)
                    If OPs(0) = 0 Then Return BovVgD
                    ' The old strike minus the strike that the same call id has on aktDt; if no
                    ' series expires on or after aktDt, vgw stays 0.
                    vgw = Ustrike - OPs(2)
                    Exit For
                End If
            Next i
            ' Results count only when the dividend or the strike shift reaches 0.01.
            If VwBult(2) < 0.01 And vgw < 0.01 Then Return BovVgD
            BovVgD(0) = 1 : BovVgD(1) = VwBult(1) : BovVgD(2) = VwBult(2) : BovVgD(3) = vgw
            Return BovVgD
        End If
        ' Without a reference option, only the dividend decides.
        If VwBult(2) < 0.01 Then Return BovVgD
        BovVgD(0) = 1 : BovVgD(1) = VwBult(1) : BovVgD(2) = VwBult(2)
        Return BovVgD
    End Function
    Public Sub DelBov() 'Bovespa sysnch Rückrechnung Daten löschen Neueingabe ermöglichen
        BovDivA(0) = 0 : EVortrBov = 0 : EDivBov = 0 : BovVgDivT = ""
    End Sub
End Module
