' Loads start-up and per-instrument data from an OTDatabaseT instance into shared arrays and Glvar
' fields. Strst runs the start-up chain. Brsf fills Boegr with segment names. Bgahdt fills Bghdt
' with trade dates for the first segment, Lezt fills the Bet arrays with markets for the first
' date, and those first entries become the current E* selection. EztaTsta loads one instrument's
' header, dividend, interest, future and option lists from GesMrktLadS, and skips the reload when
' its arguments match the last complete load. Dates move as 8-digit strings read as hexadecimal
' via "&H", and every list ends at an empty or zero entry written after its last item.
Imports OTDatabaseModuleT
Module Stinit
    ''' <summary>
    ''' Single database accessor shared by every loader in this module.
    ''' </summary>
    Private OTDb As OTDatabaseT = New OTDatabaseT
    ''' <summary>
    ''' Returns "Error" only when Brsf finds no segments. The results of Bgahdt and Lezt are not
    ''' checked, so the E* selection takes whatever index 0 of Bghdt, Bet, BetISIN and BetFV holds
    ''' after those calls.
    ''' </summary>
    Public Function Strst() As String 'Rückgabe: "o.k.","Error"
        '---------------------------------------------------------------------------------'
        '-- Verfügbare DB-Segmente bereitstellen --'
        GFDN()
        ' Brsf fills Boegr as a side effect, so it must run before Boegr(0) is read below.
        If Brsf(Glvar.EFxq) = "No Data" Then
            Glvar.Msgbtxt = Txta.T_20
            StepMsg.StepMsgT()
            Return "Error"
        End If
        '-- Handelsplatz bereitstellen --'
        Dim Msgstring As String = Glvar.Boegr(0)
        ' Msgstring holds the first segment name, so trade dates are loaded for that segment only.
        Bgahdt(Glvar.EFxq, Msgstring)
        '-- 1. Datum bereitstellen --'
        Dim datum As Integer = Glvar.Bghdt(0)
        ' Bghdt(0) is the last date the database listed, because Bgahdt stores dates in reverse
        ' order.
        Lezt(Glvar.EFxq, Msgstring, datum)
        Glvar.EBrse = Glvar.Boegr(0)
        Glvar.EHdt = Glvar.Bghdt(0)
        Glvar.EMarkt = Glvar.Bet(0)
        Glvar.EISIN = Glvar.BetISIN(0)
        Glvar.EFV = Glvar.BetFV(0)
        '------------'
        If IORtn.Strategiefilelesen(Glvar.Tp_13, 0) = "o.k." Then
            Return "o.k."
        End If
        Eingb.Eingabe("K", 1, "Reset", "0", "") '-- Aufruf aus Spalte 0 bzw. 1 --'
        '---------------------------------------------------------------------------------'
        Return "o.k."
    End Function
    ''' <summary>
    ''' Copies segment names from database slots 1..n into Boegr(0..n-1) and writes "" after the
    ''' last one. Example: {"hdr","A","B"} gives Boegr = "A","B","" and returns "Data".
    ''' </summary>
    Private Function Brsf(path As String) As String
        '----------------------------------------------------------------------------------------'
        '-- Daten-Segmentinfos lesen, laden in Boegr(0..<AnzSg>) --'
        Dim i As Integer
        ' Clears the first 26 slots so names from an earlier, longer result cannot remain after
        ' the end marker.
        For i = 0 To 25
            Boegr(i) = ""
        Next
        Dim Dtsgg() As String = OTDb.DBSegmente(path) 'Liefert "No Data" oder Segmente ab Pos.1
        Dim SgRaZhl As Integer = Dtsgg.Length         'Raum-Segmente enthalten
        ' Slot 0 is a header or "No Data", and real entries start at slot 1, so a length below 2
        ' means no segments.
        If Dtsgg(0) = "No Data" Or SgRaZhl < 2 Then
            Return "No Data"
        Else
            Dim Sgzhl As Integer = SgRaZhl - 1         'Eigtl. Anzahl-Segmente
            For i = 1 To Sgzhl
                Boegr(i - 1) = Dtsgg(i)
            Next
            ' After the loop i equals Sgzhl+1, so this writes the terminator at Boegr(Sgzhl),
            ' directly after the last name.
            Boegr(i - 1) = ""  'Markiert Ende; verbleibende Array.Elemente=""
            Return "Data"
        End If
        '----------------------------------------------------------------------------------------'
    End Function
    ''' <summary>
    ''' Reads the hex date strings of segment Bgr, optionally filters them in demo mode, and stores
    ''' them as integers in Bghdt with the newest database entry first, ending with 0.
    ''' </summary>
    Public Function Bgahdt(Gpf As String, Bgr As String) As String
        '-------------------------------------------------------------------'
        '-- liefert BörsenplatzAG-Handelsdaten in Bghdt(0..<Bghdtn>) --'
        Dim Dtgg() As String   '-- Zeitstrings als Hexcode --'
        Dim i, j, hdtn As Integer
        Dtgg = OTDb.DBEintraege(Gpf, Bgr) 'Liefert "No Data" oder Datumstrings ab Pos 1
        hdtn = Dtgg.Length                  'Raum-Handelsdaten enthalten
        ' Same header rule as Brsf: fewer than two slots means no dates.
        If Dtgg(0) = "No Data" Or hdtn < 2 Then
            Return "No Data"
        Else
            '-- ggf. künstl. Dtgg() erzeugen für Norm-/Demo-Vers --'
            If Glvar.RegKfA = "D" Then 'Kürzere/künstliche Dtgg() erzeugen
                '----------------------------------------------------'
                Dim Hdtstrings(hdtn - 1) As String
                ' PDi is the demo cutoff, derived from Glvar.RegAbDm by XOR with a fixed constant.
                ' A Glvar.DemoDt inside the range bounds replaces it.
                Dim PDi As Integer = Glvar.RegAbDm Xor &HC63E9B24 'VV.x RegAbDm<>Jahreszahl!
                If Glvar.DemoDt >= &H19500101 And Glvar.DemoDt <= &H21001231 Then
                    PDi = Glvar.DemoDt 'Bei Demo-Vollversion letztes Datum prüfen
                End If
                Hdtstrings(0) = Dtgg(0)
                j = 0
                ' Keeps only entries whose value is not above PDi and packs them from index 1
                ' upward. The header in slot 0 is kept as is.
                For i = 1 To hdtn - 1
                    If Vali("&H" & Trim(Dtgg(i))) <= PDi Then
                        j += 1
                        Hdtstrings(j) = Dtgg(i)
                    End If
                Next
                ' Returns before Bghdt is touched, so it keeps the contents of any earlier call.
                If j = 0 Then Return "No Data"
                Hdtstrings = CType(Hdtstrings, String())
                ' ReDim gives j+1 slots, the header plus j kept dates, and hdtn is set to match
                ' for the loop below.
                ReDim Dtgg(j)
                hdtn = j + 1
                For i = 0 To j
                    Dtgg(i) = Hdtstrings(i)
                Next
                '----------------------------------------------------'
                'Demn. stellvertr. Array Dtgg() erzeugen
            End If
            '-- Konversion String -> Integer mit Umkehr --'
            Bghdt(0) = 0 'Markiert Ende, falls vorzeitig abgebrochen
            j = 0
            ' Walks backwards, so with hdtn=4 the slots 3,2,1 land in Bghdt(0),(1),(2) and
            ' Bghdt(3) becomes 0.
            For i = hdtn - 1 To 1 Step -1
                ' Caps the list at 5000 dates.
                If j >= 5000 Then Exit For
                ' An unparsable date repeats Bghdt(0). When the first one fails, that value is
                ' still 0, so the check below reports "No Data".
                Try : Bghdt(j) = Vali("&H" & Dtgg(i))
                Catch ex2 As Exception : Bghdt(j) = Bghdt(0)
                End Try
                j += 1
            Next
            ' Writes the terminator right after the last stored date.
            Bghdt(j) = 0 'Markiert Ende, falls vorzeitig abgebrochen
            If Bghdt(0) = 0 Then Return "No Data"
            Return "Data"
        End If
        '-------------------------------------------------------------------'
    End Function
    ''' <summary>
    ''' Splits each market record of segment Bgr on date hdt into BetISIN, Bet, BetFV, BetUD and
    ''' BetUS, using the same index for all five, and ends the lists with "".
    ''' </summary>
    Public Function Lezt(Hpf As String, Bgr As String, hdt As Integer) As String
        '-----------------------------------------------------------------------------'
        '-- liefert Marktinfos BörsenplatzAG-Handelsdaten-Boerse in Bet() --'
        Bet(0) = ""
        ' Hex turns the integer date back into the string form that was parsed with "&H".
        Dim hdtString As String = Hex(hdt), Brsgdg() As String
        Dim i, marktn As Integer
        Dim Minfo() As String
        Brsgdg = OTDb.DBMaerkte(Hpf, Bgr, hdtString) 'Liefert hdtString-Liste
        marktn = Brsgdg.Length                      'Raum-Handelsdaten enthalten
        If Brsgdg(0) = "No Data" Or marktn < 2 Then
            Return "No Data"
        Else
            Bet(0) = "" 'Markiert Ende, falls vorzeitig abgebrochen; vermtl. überfl
            For i = 1 To marktn - 1 'Info-String für Marktliste liefern
                ' Stops at record 4998 and stores at most 4998 markets.
                If i >= 4999 Then Exit For
                ' Appending ";;;;" guarantees at least five fields. Example: "X;Y" becomes
                ' "X","Y","","","", so short records give empty columns instead of failing.
                Minfo = Split(Brsgdg(i) + ";;;;", ";")
                If Minfo.Length >= 5 Then
                    BetISIN(i - 1) = Minfo(0)
                    Bet(i - 1) = Minfo(1)
                    BetFV(i - 1) = Minfo(2)
                    BetUD(i - 1) = Minfo(3)
                    BetUS(i - 1) = Minfo(4)
                End If
            Next
            ' After a full loop i equals marktn, so index marktn-1 directly after the last market
            ' receives the terminator in all five arrays.
            Bet(i - 1) = "" 'Ende markieren, übrige Array-Elemente=""
            BetISIN(i - 1) = "" : BetFV(i - 1) = "" : BetUD(i - 1) = "" : BetUS(i - 1) = ""
            If Bet(0) = "" Then Return "No Data"
            Return "Data"
        End If
        '-----------------------------------------------------------------------------'
    End Function
    ''' <summary>
    ''' Clears the remembered arguments of EztaTsta, so its next call performs a full load even with
    ''' vg = 0.
    ''' </summary>
    Public Sub EztaTstaCL()
        Bgrold = ""
        hdtsold = ""
        ISINold = ""
        EeaOTold = Chr(0)
    End Sub
    ''' <summary>
    ''' Fills the B* fields for one instrument in this order: header, OHLC, dividends, interest
    ''' rates, futures, then options. GoTo labels skip the rest of a section on bad data. Only a
    ''' load that has options updates the cache, and only such a load returns "Data" from the full
    ''' path.
    ''' </summary>
    Public Function EztaTsta(Hpf As String, Bgr As String, hdt As Integer, ISIN As String,
                             EeaOT As Char, vg As Integer) As String
        '---------------------------------------------------------------------------------'
        '-- Init-Stammdaten der Basisvariablen
        '-- ermitteln und in Glvar bereitstellen
        '---------------------------------------------------------------------------------'
        '-- Infos laden in Glvar: Dohlc-Daten, Dividenden, --'
        '-- Zinsen, Futures und Optionsketten             --'
        Dim i, j, k, p As Integer
        Dim rm, hx, z2 As String
        Dim Bgl, minBgl, maxBgl As Single
        Dim anz As Integer
        Dim NRange As Integer
        Dim MItrl, BItrl As Char
        Dim lstStra, lstStpt As Char
        Dim oStra, oDtbl As String

        Dim hdtString As String = Trim(Hex(hdt))
        ' With vg = 0 and the same segment, date, ISIN and style as the last stored load, the data
        ' still in the arrays is reused. Any other vg forces a reload.
        If vg = 0 And Bgrold = Bgr And hdtsold = hdtString And ISINold = ISIN And
           EeaOTold = EeaOT Then
            Return "Data"
        End If
        '-- Kopfinfos und Schnittstelle bereitstellen --'
        Dim dohlcMrkt As GMrkt = GesMrktLadS(Hpf, Bgr, hdtString, ISIN, RegKfA)
        If dohlcMrkt.Erg = "No Data" Then Return "No Data"
        BMrktAg = dohlcMrkt.oInfm.UBez          'Handelsplatz
        BMrktSp = dohlcMrkt.oInfm.USrt
        BDatum = Val("&H" & dohlcMrkt.VWI.Hdt)  'Handelsdatum
        Bsgmnt = dohlcMrkt.VWI.BSeg             'Segment
        Bfrag = dohlcMrkt.VWI.Frag              'Fragment
        BVred = dohlcMrkt.VWI.Vred              'Vred()-Version
        BISIN = dohlcMrkt.ULI.ISIN              'ISIN Basiswert
        BWKN = dohlcMrkt.ULI.WKN                'WKN Basiswert
        BSymbol = dohlcMrkt.ULI.Symb            'Symbol Basiswert
        '-- BDtlbl lesen wg Bgrndlg etc. --'
        BDtlbl = dohlcMrkt.ULI.Dtlbl            'DTLBL Basiswert
        ' Characters 9–10 of BDtlbl are kept in BUlBrse.
        BUlBrse = Mid(BDtlbl, 9, 2)             'Erlaubt OpPstg
        BCurr = dohlcMrkt.ULI.Curr              'Währung Basiswert
        BAdBlg = dohlcMrkt.ULI.AdBlg            'Datum Grundlage
        Bsplf = Val(dohlcMrkt.ULI.Splf)         'Splitfaktor
        ' BBgndlg comes from FAbgx. It is the fallback for OHLC values and the centre of the
        ' futures price window.
        BBgndlg = Vals(FAbgx(dohlcMrkt))        'Wert Grundlage
        Try
            BOpen = Val(dohlcMrkt.OHI.Open)
            BHigh = Val(dohlcMrkt.OHI.High)
            BLow = Val(dohlcMrkt.OHI.Low)
            BClose = Val(dohlcMrkt.OHI.Close)
            BVol = Val(dohlcMrkt.OHI.Vol)
        Catch ex1 As Exception
            ' If reading OHLC values throws, values are built around BBgndlg. Example: 100 gives
            ' High 100.5 and Low ≈ 99.50.
            BOpen = BBgndlg : BHigh = BBgndlg * 1.005F
            BLow = BBgndlg / 1.005F : BClose = BBgndlg : BVol = 0
        End Try
        BNDTDa = Val("&H" & dohlcMrkt.NDT.NDTDa) 'Datum NDT ab
        BNDDA = Val(dohlcMrkt.NDT.NDDa)          'ND-Div ab Wert
        BDifrq = Val(dohlcMrkt.NDT.AnzDz)        'Zahlungen pro Jahr
        FTDiv = Val(dohlcMrkt.NDT.DivFb)         'Div. für Ticker -> Chart
        '-- LDV lesen --'
        anz = dohlcMrkt.LDv.Dt.Length 'Anz. Divis
        ' KDiv zeroes the dividend state. The jump to Zerr skips the dividend timing and goes on
        ' with interest rates.
        If anz <= 0 Then KDiv() : GoTo Zerr
        '-- Letzte Div an Stelle 0 lesen --'
        rm = dohlcMrkt.LDv.Dt(0)
        If Len(rm) <> 8 Then KDiv() : GoTo Zerr 'Diverse
        hdt = Val("&H" & rm)                    'Letzter Div.Datum off. Stellg
        ' The first dividend date must be 8 characters and inside the range bounds, or the whole
        ' dividend list is discarded.
        If hdt < &H19901231 Or hdt > &H20501231 Then KDiv() : GoTo Zerr
        BDt(0) = 0 : BDi(0) = 0
        '-- Restliche Divi-Info laden --'
        For i = 0 To anz - 1
            rm = dohlcMrkt.LDv.Dt(i)             'Divi-Datum
            If Len(rm) <> 8 Then Exit For        'Diverse
            hdt = Val("&H" & rm)                 'F ABr-Schleife
            If hdt < &H19901231 Or hdt > &H20501231 Then Exit For 'F ABr-Schleife
            z2 = dohlcMrkt.LDv.Dv(i)                'Divi-BTrg
            If z2 = "" Then Exit For 'F ABr-Schleife
            Bgl = Val(z2)
            If i < 59 Then '-- List-Max; Zugriff sonst nicht abgesichert
                BDt(i) = hdt
                BDi(i) = Bgl
                BDt(i + 1) = 0 : BDi(i + 1) = 0
            End If
        Next
        ' No dividend stored: ticker dividend and BTex are reset before the jump.
        If BDt(0) = 0 Then FTDiv = 0 : BTex = 0 : GoTo Zerr 'weiter mit Zinsen
        BTex = 0
        '-- dhlast, d.i. Abstand zur letzten Auszahlung, und Frequenz prüfen --'
        If BDifrq < 1 Then GoTo Zerr
        Dim dhlast As Integer = Dtdf(BDatum, BDt(0))   'Abst in Tagen zur letzten Divi
        Dim Per As Integer
        ' Other frequencies use 365/BDifrq rounded to Integer. Example: 3 gives 121.67, which
        ' becomes 122.
        If BDifrq = 1 Then Per = 365
        If BDifrq = 2 Then Per = 183
        If BDifrq = 4 Then Per = 91
        If BDifrq = 12 Then Per = 30
        If Per = 0 Then
            Per = 365 / BDifrq
        End If
Chkdperiod: 'Ggf. Rückwärtssuche durchführen
        ' A negative gap is raised by 365 until it is non-negative. Then the loop below reduces it
        ' by Per until it is at most Per. Example: BDifrq=4, dhlast=200 gives 109, then 18, so
        ' BTex=18.
        If dhlast < 0 Then
            dhlast = dhlast + 365
            GoTo Chkdperiod
        End If
        While dhlast > Per
            dhlast = dhlast - Per
        End While
        BTex = dhlast
Zerr:   '------------------------'
        '-- Zinssätze lesen --'
        BZins(0) = 0.3 : BZLfz(0) = 30  'Setzt Default, damit Array-Init
        BZins(1) = 0.4 : BZLfz(1) = 90  'stets über Array-Grenzen hinaus
        BZins(2) = 0.5 : BZLfz(2) = 180 'geht bzw. ungültig wird.
        BZins(3) = 0.7 : BZLfz(3) = 360 'Auch wichtig, wenn eine Währung
        BZins(4) = 1.2 : BZLfz(4) = 730 'keine Zinsdaten enthält.
        BZins(5) = 1.5 : BZLfz(5) = 1460
        BZins(6) = 1.8 : BZLfz(6) = 2000
        BZins(7) = 0.0 : BZLfz(7) = 0
        anz = dohlcMrkt.Zns.Lfzt.Length '<--- Anzahl enthaltene Datengruppen "Lfzt()"
        If anz <= 0 Then GoTo Zzerr
        rm = dohlcMrkt.Zns.Lfzt(0)    '<--- Test 1. Gdgrpp-Lfz
        hdt = Val(rm)                 '<--- Laufzeit in Tagen
        ' If the first term is out of range, the defaults stay unchanged.
        If hdt < 1 Or hdt > 5000 Then GoTo Zzerr
        ' Loaded rows overwrite from index 0, and each writes a 0 after itself. With two valid
        ' rows, BZins(2)=0 ends the list and hides the remaining defaults.
        For i = 0 To anz - 1 'Lies Zinsberechnung-Infos
            hdt = Val(dohlcMrkt.Zns.Lfzt(i))
            If hdt < 1 Or hdt > 5000 Then Exit For 'F Z-Schleife
            Bgl = Val(dohlcMrkt.Zns.Zins(i))
            If Bgl < 0 Or Bgl > 35 Then Exit For 'FZ-Schleife
            If i < 99 Then 'max Grenze bis BZins()
                BZins(i) = Bgl
                BZLfz(i) = hdt
                BZins(i + 1) = 0 : BZLfz(i + 1) = 0
            End If
        Next
Zzerr:  '---------------'
        ' BFEndzg = -1 signals that no future passed the checks. BzvF keeps 5 unless the first
        ' accepted future provides a value.
        BFEndzg = -1 'Preset
        BzvF = 5 'Preset
        '-- Lies Fut Info --''
        BF(0) = 0 : BFVD(0) = 0 : BFVU(0) = 0 : BFZ(0) = 0 : BFLt(0) = 0
        anz = dohlcMrkt.KFt.Length
        ' Futures are read only when the first entry has an ISIN.
        If anz > 0 AndAlso dohlcMrkt.KFt(0).ISIN <> "" Then
            ' Accepted prices lie within a factor of 1.4 of BBgndlg. Example: 100 allows about
            ' 71.43 to 140.
            minBgl = BBgndlg / 1.4F : maxBgl = BBgndlg * 1.4F 'Bedingung minmaxsetzg
            j = 0
            For i = 0 To anz - 1 '<--- Lies Futs-Daten
                hdt = Val("&H" & dohlcMrkt.KFt(i).Vrf) 'Verfall
                ' A future is skipped for a date outside the bounds, an expiry before BDatum, or a
                ' price outside the window.
                If hdt < &H19901231 Or hdt > &H20501231 Then GoTo Ndfnvf
                If hdt < BDatum Then GoTo Ndfnvf
                Bgl = Val(dohlcMrkt.KFt(i).FPr) 'vgl BBgndlg, minmax-Prüfg...
                If Bgl < minBgl Or Bgl > maxBgl Then GoTo Ndfnvf
                BFDtlbl(j) = dohlcMrkt.KFt(i).Dtbl
                BFLD(j) = Val("&H" & dohlcMrkt.KFt(i).LDat)
                BFVD(j) = hdt
                BFVU(j) = Val("&H" & dohlcMrkt.KFt(i).VrfU)
                BFSymb(j) = dohlcMrkt.KFt(i).Symb
                BFISIN(j) = dohlcMrkt.KFt(i).ISIN
                BFZ(j) = Val(dohlcMrkt.KFt(i).Zins)
                BFBgl(j) = Val(dohlcMrkt.KFt(i).FBgl)
                BF(j) = Bgl
                BFMinPrv(j) = Val(dohlcMrkt.KFt(i).MinPrv)
                BFLt(j) = Dtdf(BDatum, hdt) '++ LZg in days
                If j = 0 Then BzvF = Val(dohlcMrkt.KFt(i).Bzv)
                BFEndzg = j 'if o.k. for Kf-Instrument
                ' j stops rising at 59, so any further accepted futures write into slot 59 again.
                If j < 59 Then j += 1 'else Zugriffe außerhalb Array unterbunden
Ndfnvf:     Next
            BF(j) = 0 : BFVD(j) = 0 : BFVU(j) = 0 : BFZ(j) = 0 : BFLt(j) = 0 'Preset Listende
        End If
        ' Without a valid future, entries 1 and 2 of EBTyp are marked "U".
        If BFEndzg = -1 Then EBTyp(1) = "U" : EBTyp(2) = "U"  'Keine gültigen Futures
        '=========================================================='
        '-- Lies/sondiere Option Info --''
        anz = dohlcMrkt.iOpt.Length   'Letzteinträge
        If anz > 0 Then
            ' The third character of BDtlbl is the trade type. Only type "A" triggers style
            ' filtering.
            Dim Trdtyp As Char = Mid(BDtlbl, 3, 1) 'Trd-Info:Equ,Ind,Fut,Opt
            MItrl = "n" : BItrl = "n" : lstStra = Chr(0) : lstStpt = Chr(0) : oStra = ""
            BzvO = 5
            lstStra = "B"
            ' Checks whether the chain has options with "E" or "A" as the 7th Dtbl character.
            ' lstStra becomes the style asked for in EeaOT if it is present, and otherwise stays
            ' "B", which means no filter.
            If Trdtyp = "A" Then
                For i = 0 To anz - 1 'Itm-Typisierung
                    lstStra = Mid(dohlcMrkt.iOpt(i).Dtbl, 7, 1)
                    If lstStra = "E" Then MItrl = "y"
                    If lstStra = "A" Then BItrl = "y"
                    If MItrl = "y" And BItrl = "y" Then Exit For 'F Op (Auswahlprfg)-Schl. aus
                Next
                lstStra = "B"
                If EeaOT = "A" And BItrl = "y" Then
                    lstStra = "A"
                ElseIf EeaOT = "E" And MItrl = "y" Then
                    lstStra = "E"
                End If
            End If
            j = 0
            For i = 0 To anz - 1
                '-- Wahlkriterien setzen --'
                oDtbl = dohlcMrkt.iOpt(i).Dtbl 'Dtlbl dieser Option
                ' With a filter, options whose 7th Dtbl character differs are skipped without
                ' using a slot.
                If lstStra <> "B" Then
                    lstStpt = Mid(oDtbl, 7, 1)
                    If lstStra <> lstStpt Then GoTo Ndprtyp
                End If
                BODtlbl(j) = oDtbl
                BOLD(j) = Val("&H" & dohlcMrkt.iOpt(i).LDat)
                BVD(j) = Val("&H" & dohlcMrkt.iOpt(i).Vrf)
                BVU(j) = Vali(dohlcMrkt.iOpt(i).VrfU)
                BOSymb(j) = dohlcMrkt.iOpt(i).Symb
                BOISIN(j) = dohlcMrkt.iOpt(i).ISIN
                Bz(j) = Val(dohlcMrkt.iOpt(i).Zins)
                BSA(j) = Val(dohlcMrkt.iOpt(i).OBgl)
                ' BzvO is taken from the first accepted option only.
                If oStra = "" Then 'infos von 1. Option im Liststr übernehmen
                    oStra = dohlcMrkt.iOpt(i).Bzv
                    BzvO = Val(oStra)
                End If
                BOMinPrv(j) = Val(dohlcMrkt.iOpt(i).MinPrv)
                BLt(j) = Dtdf(BDatum, BVD(j))               '++ LZg in days
                ' Pre-writes the terminator at j+1 so the list is closed even if the loop ends
                ' here.
                BODtlbl(j + 1) = "" : BOLD(j + 1) = 0 : BVD(j + 1) = 0
                BVU(j + 1) = 0 : BOSymb(j + 1) = ""
                BOISIN(j + 1) = "" : Bz(j + 1) = 0 : BSA(j + 1) = 0
                BOMinPrv(j + 1) = 0 : BLt(j + 1) = 0
                NRange = dohlcMrkt.iOpt(i).Str.Length   'Raum-Kurse enthalten
                ' Strike lists of 1001 rows or more are cut to 999 rows.
                If NRange - 1 >= 1000 Then NRange = 999
                '---------------------------------'
                hx = "" : p = 0
                For k = 0 To NRange - 1     'Übertrag der Kurse
                    rm = dohlcMrkt.iOpt(i).Str(k)
                    ' Only repeats of the previous kept strike string are dropped. Example:
                    ' "100","100","105" gives two rows.
                    If rm <> hx Then
                        Bst(j, p) = Val(rm)  'Strike
                        BCP(j, p) = Val(dohlcMrkt.iOpt(i).CPr(k))
                        BPP(j, p) = Val(dohlcMrkt.iOpt(i).PPr(k))
                        BIVC(j, p) = Val(dohlcMrkt.iOpt(i).CIV(k))
                        BIVP(j, p) = Val(dohlcMrkt.iOpt(i).PIV(k))
                        BID(j, p) = Val(dohlcMrkt.iOpt(i).iDiv(k))
                        BCId(j, p) = dohlcMrkt.iOpt(i).CId(k)
                        BPId(j, p) = dohlcMrkt.iOpt(i).PId(k)
                        hx = rm : p += 1
                    End If
                Next
                ' Ends the strike rows of this option with zeros at p.
                Bst(j, p) = 0 : BCP(j, p) = 0 : BPP(j, p) = 0  'Listende;
                BIVC(j, p) = 0 : BIVP(j, p) = 0 : BID(j, p) = 0  'weitere OPs = ""
                '---------------------------------'
                If j < 59 Then j += 1 'auß.Array-Zugr vermeiden
Ndprtyp:    Next
            '=========================================================='
            If Mid(BDtlbl, 3, 1) = "F" AndAlso (BISIN = "DE0009652644" Or
                BISIN = "DE0009652651" Or BISIN = "DE0009652669") Then
                BzvO = 1000 : BzvF = 1000
            End If
            If BFEndzg = -1 Then EBTyp(1) = "U" : EBTyp(0) = "U"  'Keine gültigen Futures
            ' The cache keys are stored only here. Every "No Data" path therefore forces a full
            ' reload next time, although the arrays were already overwritten.
            Bgrold = Bgr : hdtsold = hdtString : ISINold = ISIN : EeaOTold = EeaOT
            Return "Data"
        Else
            Return "No Data"
        End If
        '---------------------------------------------------------------------------------'
    End Function
    ''' <summary>
    ''' Resets dividend amount, date, frequency, ticker dividend and BTex together, so later code
    ''' sees a consistent "no dividend" state.
    ''' </summary>
    Private Sub KDiv()
        BDi(0) = 0 : BDt(0) = 0 : BDifrq = 0 : FTDiv = 0 : BTex = 0
    End Sub
    ''' <summary>
    ''' Chooses the base value. If the trade date equals the earliest EVT among slots 1–16 whose
    ''' ETra is "a", the OBgl of the first option with that expiry is used. Otherwise the base
    ''' depends on the third character of ULI.Dtlbl.
    ''' </summary>
    Public Function FAbgx(ByRef cbat As GMrkt) As String
        '-------------------------------------------'
        Dim i, lst As Integer
        Dim ddx As Integer = &H21001231
        ' tg keeps the start value, so a changed ddx shows that at least one slot matched.
        Dim tg As Integer = ddx
        For i = 1 To 16
            If ETra(i) = "a" And EVT(i) < ddx Then ddx = EVT(i)
        Next
        If ddx <> tg Then   'Frühestes Verfallsdatum gefunden
            If Vali("&H" & cbat.VWI.Hdt) = ddx Then  'Handelsdatum = Verfallsdatum
                lst = cbat.iOpt.Length - 1
                If lst >= 0 Then
                    For i = 0 To lst
                        If Vali("&H" & cbat.iOpt(i).Vrf) = ddx Then
                            Return cbat.iOpt(i).OBgl
                        End If
                    Next
                End If
            End If
        End If
        '-- Letztgenerierte Optionsbasis
        Dim iDtlbl As String  'Basisdaten isolieren
        Dim z As String = "0"
        Try
            iDtlbl = cbat.ULI.Dtlbl
            iDtlbl = Mid(iDtlbl, 3, 1)
            ' For types A, E and C the OBgl of the second option is used. With fewer than two
            ' options the index error is caught and ABg.ABgl is used instead.
            If iDtlbl = "A" Or iDtlbl = "E" Or iDtlbl = "C" Then       'Basisdaten Index, Optionstyp
                z = cbat.iOpt(1).OBgl
            Else
                z = cbat.ABg.ABgl
            End If
        Catch ex As Exception
            z = cbat.ABg.ABgl               '-- Kassagrndlg -- '
        End Try
        Return z
    End Function
    ''' <summary>
    ''' Reloads only the OHLC values of one instrument from the database at Glvar.EFxq, without
    ''' touching the other B* lists.
    ''' </summary>
    Public Function EztaTstam(Hpf As String, Bgr As String, hdt As Integer,
                              ISIN As String) As String
        '---------------------------------------------------------------------------------'
        '-- Infos laden in oDohlcVols --'
        Dim hdtString As String = Trim(Hex(hdt))
        Dim OHLCvol() As String = OTDb.OHLCMrktLad(Glvar.EFxq, Bgr, hdtString, ISIN, RegKfA)
        If OHLCvol(0) = "No Data" Then Return "No Data"
        '-- Zuteilung von Kurs-Werten
        Dim O, H, L, C, Bgl As Single
        Try
            ' Fields 1–4 hold open, high, low and close. A shorter array throws and returns "No
            ' Data" before any B* field changes.
            O = Val(OHLCvol(1)) : H = Val(OHLCvol(2)) : L = Val(OHLCvol(3))
            C = Val(OHLCvol(4)) : Bgl = O
        Catch ex As Exception
            Return "No Data"
        End Try
        ' BBgndlg is set to the opening price.
        BOpen = O : BHigh = H : BLow = L : BClose = C : BBgndlg = Bgl
        '---------------------------------------------------------------------------------'
        Return "Data"
    End Function
End Module
