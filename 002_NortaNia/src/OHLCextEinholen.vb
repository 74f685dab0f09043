''' <summary>
''' Fetches open/high/low/close price rows for a symbol from one of three web sources and returns
''' them as APIAnb.OHLCserie arrays. OHLCeinlesen is the entry point. The two characters at
''' positions 9–10 of UdDtlbl and the mode rs choose the source: "s" asks for a date range and "r"
''' for one current value. The sources are the OHLCV server at IntYhAdr (parsed by FrmtY), Yahoo CSV
''' downloads (parsed by YAHOODatenEinhol) and a scraped boerse.de page (BoerseDeDatenEinhol). Every
''' download goes through Intvb, which reports any failure as "FEHLER". Most failure paths return a
''' three-element array whose first entry has Erg "No Data".
''' </summary>
Module OHLCextEinholen

#Region "data"
    ''' <summary>
    ''' Base address of the OHLCV server; requests append Symb, the two-character code and the hex
    ''' forms of the start and end dates, joined by hyphens.
    ''' </summary>
    Private IntYhAdr As String = "http://ohlc-data.example/VDM/BOERSEN/OHLCV/OHLCVServer.php?T12="
    ''' <summary>
    ''' Single WebClient shared by every Intvb call in this module.
    ''' </summary>
    Private fileReader As New System.Net.WebClient()

#End Region

    ''' <summary>
    ''' Entry point that chooses the data source. With rs = "s" it returns a date-range series, and
    ''' with rs = "r" it returns one latest value. Any combination not covered below falls through
    ''' to the "No Data" array.
    ''' </summary>
    Public Function OHLCeinlesen(ByVal Symb As String, ByVal ISIN As String, ByVal UdDtlbl As String, ByVal rs As Char, _
                                 ByVal StD As Integer, ByVal EdD As Integer) As APIAnb.OHLCserie()
        ' The code at characters 9–10 of UdDtlbl selects the branch below; for example, a label
        ' whose ninth and tenth characters are "0B" takes the first branch.
        Dim AB As String = Mid(UdDtlbl, 9, 2)
        Dim di As Integer = Glvar.RegaDatum
        Dim Anfr, Erg As String
        ' Failure result: elements 0 to 2, and only element 0 carries the "No Data" marker that
        ' callers can test.
        Dim nix(2) As APIAnb.OHLCserie
        nix(0).Erg = "No Data"
        ' A range request with either date outside 536871169..553652785 is refused before any
        ' network access.
        If rs = "s" And (StD < 536871169 Or StD > 553652785 Or EdD < 536871169 Or EdD > 553652785) Then
            Return nix
        End If
        ' InStr gives a position greater than zero when AB occurs anywhere in the comma list;
        ' repeated codes in the list do not change the result.
        Dim i As Integer = InStr(",0B,0C,0F,0A,0I,0J,0D,0K,0A,0G,0K,0A,0H,0A,", AB)
        If i > 0 And rs = "s" Then
            ' The server URL carries both dates as Hex text, so the server receives the same
            ' integers in hexadecimal.
            Anfr = IntYhAdr & Symb & "-" & Mid(UdDtlbl, 9, 2) & "-" & Hex(StD) & "-" & Hex(EdD)
            Erg = Intvb(Anfr)
            ' Intvb signals any download error with the string "FEHLER", so that exact value is
            ' checked before parsing.
            If Erg = "FEHLER" Then
                Return nix
            End If
            Return FrmtY(Erg)
        ElseIf i > 0 And rs = "r" Then
            ' For listed codes, a current value comes from boerse.de rather than from the server.
            Return (BoerseDeDatenEinhol("", Symb, ISIN, UdDtlbl, rs, StD, EdD))
        End If
        If AB = "B3" And rs = "s" Then
            Anfr = IntYhAdr & Symb & "-" & Mid(UdDtlbl, 9, 2) & "-" & Hex(StD) & "-" & Hex(EdD)
            Erg = Intvb(Anfr)
            If Erg = "FEHLER" Then
                Return nix
            End If
            Return FrmtY(Erg)
        ElseIf AB = "B3" And rs = "r" Then
            ' The commas around Symb make the match whole-symbol only; for example, "PETR3"
            ' matches, while "PETR" does not because ",PETR," is not in the list.
            If InStr(",PETR3,PETR4,USIM5,VALE3,BRKM5,CMIG4,GGBR4,", "," & Symb & ",") > 0 Then
                Return BoerseDeDatenEinhol("", Symb, ISIN, UdDtlbl, rs, StD, EdD)
            End If
            Anfr = YAHOOsymbol(Symb)
            ' The ".SA" suffix is appended only when YAHOOsymbol left the symbol unchanged; for
            ' example, "ITUB4" becomes "ITUB4.SA", while "IBOV11" becomes "^BVSP" and keeps no
            ' suffix.
            If Anfr = Symb Then
                Anfr = Symb & ".SA"
            End If
            ' The caret of index tickers is percent-encoded for the URL, so "^BVSP" is sent as
            ' "%5EBVSP".
            Anfr = Replace(Anfr, "^", "%5E")
            Return YAHOODatenEinhol(Anfr, Symb, ISIN, UdDtlbl, rs, StD, EdD)
        ElseIf (AB = "0Q" Or AB = "0P") Then
            ' Any rs other than "s" takes the Yahoo path in this branch.
            If rs = "s" Then
                Anfr = IntYhAdr & Symb & "-" & Mid(UdDtlbl, 9, 2) & "-" & Hex(StD) & "-" & Hex(EdD)
                Erg = Intvb(Anfr)
                If Erg = "FEHLER" Then
                    Return nix
                End If
                Return FrmtY(Erg)
            Else
                Anfr = YAHOOsymbol(Symb)
                ' YAHOOsymbol returns "-1" for symbols that have no Yahoo counterpart.
                If Anfr = "-1" Then
                    Return nix
                End If
                Anfr = Replace(Anfr, "^", "%5E")
                Return YAHOODatenEinhol(Anfr, Symb, ISIN, UdDtlbl, rs, StD, EdD)
            End If
        End If
        Return nix
    End Function


    ''' <summary>
    ''' Normalises line breaks in place so that callers can Split on vbCrLf. Text that already
    ''' contains CRLF is left untouched. Otherwise every LF, or failing that every CR, is widened to
    ''' CRLF. Only the first kind of break found is converted.
    ''' </summary>
    Private Sub LFzuCRLF(ByRef Af As String)
        If InStr(Af, vbCrLf) > 0 Then
            Exit Sub
        End If
        If InStr(Af, vbLf) > 0 Then
            Af = Replace(Af, vbLf, vbCrLf)
            Exit Sub
        End If
        If InStr(Af, vbCr) > 0 Then
            Af = Replace(Af, vbCr, vbCrLf)
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Downloads Yahoo CSV history for ticker Zi. In "s" mode it returns rows between the lines
    ''' nearest to StD and EdD. In "r" mode it returns only the date and close of the last line.
    ''' </summary>
    Private Function YAHOODatenEinhol(ByVal Zi As String, ByVal Symb As String, ByVal ISIN As String, ByVal UdDtlbl As String, ByVal rs As Char, _
                                 ByVal StD As Integer, ByVal EdD As Integer) As APIAnb.OHLCserie()
        Dim Adr As String = "https://query1.finance.yahoo.com/v7/finance/download/"
        Dim AB As String = Mid(UdDtlbl, 9, 2)
        Dim Da1, Da2, Vonda, Bisda, Antw As String
        Dim T1(), Felder() As String
        Dim Datenz() As APIAnb.OHLCserie
        Dim D As Integer
        Dim i, r, ii, rr, Vd, Bd As Integer
        Dim df1 As Single
        Dim di As Integer = Glvar.RegaDatum
        Dim nix(2) As APIAnb.OHLCserie
        nix(0).Erg = "No Data"
        ' In "r" mode the period is centred on Glvar.RegaDatum, and StD and EdD are ignored for
        ' the query.
        If rs = "r" Then
            Dim D3() As String = YAHOODatum(di, di)
            Da1 = D3(0) : Da2 = D3(1)
        End If
        If rs = "s" Then
            Dim D3() As String = YAHOODatum(StD, EdD)
            Da1 = D3(0) : Da2 = D3(1)
        End If
        ' The query periods come from YAHOODatum, which widens the window on both sides.
        Antw = Intvb(Adr & Zi & "?period1=" & Da1 & "&period2=" & Da2 & "&interval=1d&events=history&includeAdjustedClose=true")
        If Antw = "FEHLER" Then
            Return nix
        End If
        LFzuCRLF(Antw)
        ' Every hyphen is removed so that the leading date of each row becomes a contiguous run;
        ' the first eight characters are then read through Vali with an &H prefix.
        Antw = Replace(Antw, "-", "")
        T1 = Split(Antw, vbCrLf)
        i = T1.Count - 1
        If rs = "s" Then
            ' Ds starts at 10000, so a line is only a candidate when its distance to StD, as given
            ' by Dtdf, is below that value; an exact match stops the search at once.
            Dim Ds As Integer = 10000 : Dim Zs As Integer : ii = -1
            For r = 0 To i
                Vonda = Trim(T1(r)) : Vonda = Mid(Vonda, 1, 8)
                Vd = Vali("&H" + Vonda)
                ' Lines whose leading value falls outside these bounds, such as a header line, are
                ' skipped.
                If Vd > 553652785 Or Vd < 19800101 Then Continue For
                If Vd = StD Then ii = r : Exit For
                Zs = Math.Abs(Dtdf(Vd, StD))
                If Zs < Ds Then Ds = Zs : ii = r
            Next r
            If ii = -1 Then
                ii = 1
                If i < 100 Then
                    Return nix
                End If
            End If
            ' The end line is chosen the same way, using EdD, with rr remaining -1 if nothing
            ' qualifies.
            Ds = 10000 : rr = -1
            For r = 0 To i
                Bisda = Trim(T1(r)) : Bisda = Mid(Bisda, 1, 8)
                Bd = Vali("&H" + Bisda)
                If Bd > 553652785 Or Bd < 19800101 Then Continue For
                If Bd = EdD Then rr = r : Exit For
                Zs = Math.Abs(Dtdf(Bd, EdD))
                If Zs < Ds Then Ds = Zs : rr = r
            Next r
            ' Datenz gets one slot per line from ii to rr; it is not shrunk to D afterwards, so
            ' slots past the last valid row keep default values and an empty Erg.
            ReDim Datenz(Math.Abs(rr - ii))
            D = 0
            ' When rr is less than ii the loop does not run, D stays 0 and "No Data" is returned.
            For r = ii To rr
                Antw = T1(r)
                Felder = Split(Antw, ",")
                ' Rows need at least six fields. Fields 0 to 4 are taken as date, open, high, low
                ' and close.
                If Felder.Count < 6 Then Continue For

                Antw = Felder(0)
                Vd = Vali("&H" + Antw)
                ' A row rejected after Dt was written does not advance D, so the next valid row
                ' overwrites that slot.
                If Vd < 536871169 Or Vd > 553652785 Then Continue For
                Datenz(D).Dt = Vd

                Antw = Felder(1)
                df1 = Vals(Antw)
                If df1 <= 0 Then Continue For
                Datenz(D).Op = df1

                Antw = Felder(2)
                df1 = Vals(Antw)
                If df1 <= 0 Then Continue For
                Datenz(D).Hi = df1

                Antw = Felder(3)
                df1 = Vals(Antw)
                If df1 <= 0 Then Continue For
                Datenz(D).Lo = df1

                Antw = Felder(4)
                df1 = Vals(Antw)
                If df1 <= 0 Then Continue For
                Datenz(D).Cl = df1
                Datenz(D).Erg = "Data"
                D += 1
            Next r
            If D = 0 Then Return nix
            Return Datenz
        End If
        If rs = "r" Then
            ' Latest-value mode reads only the final element of the split, so a response that ends
            ' with a line break yields an empty element and "No Data".
            ReDim Datenz(1) : D = 0
            Antw = T1(i)
            Felder = Split(Antw, ",")
            If Felder.Count < 6 Then Return nix
            Antw = Felder(0)
            Vd = Vali("&H" + Antw)
            If Vd < 536871169 Or Vd > 553652785 Then Return nix
            Datenz(D).Dt = Vd
            Antw = Felder(4)
            df1 = Vals(Antw)
            If df1 <= 0 Then Return nix
            Datenz(D).Cl = df1
            ' Fields 1 to 3 are parsed here but are not stored in Datenz.
            Antw = Felder(1)
            df1 = Vals(Antw)
            Antw = Felder(2)
            df1 = Vals(Antw)
            Antw = Felder(3)
            df1 = Vals(Antw)
            Datenz(D).Erg = "Data"
            Return Datenz
        End If
        ' An rs other than "r" or "s" returns Nothing rather than the "No Data" array.
        Return Nothing
    End Function

    ''' <summary>
    ''' Builds the Yahoo period1/period2 strings. It measures StD and EdD from the fixed reference
    ''' 426770689 with Dtdf, moves the start back 2 and the end forward 2, and multiplies both by
    ''' 86400. For example, a Dtdf result of 100 for both gives "8467200" and "8812800".
    ''' </summary>
    Private Function YAHOODatum(ByVal StD As Integer, ByVal EdD As Integer) As String()
        Dim per1(1) As String
        Dim D1, D2 As String
        D1 = Trim((Dtdf(426770689, StD) - 2) * 86400)
        D2 = Trim((Dtdf(426770689, EdD) + 2) * 86400)
        per1(0) = D1 : per1(1) = D2
        Return per1
    End Function

    ''' <summary>
    ''' Maps exchange index symbols to Yahoo tickers, usually by prefixing "^". For example, "NDX"
    ''' becomes "^NDX" and "SPXW" becomes "^GSPC". Unmapped symbols are returned unchanged, which
    ''' OHLCeinlesen checks for. "MXEAX" and "MXEF" return "-1".
    ''' </summary>
    Private Function YAHOOsymbol(ByVal Symb As String) As String
        Dim Erg As String = Symb
        If Symb = "MXEAX" Then Return "-1"
        If Symb = "MXEF" Then Return "-1"
        If Symb = "IBOV11" Then Erg = "^BVSP"
        If Symb = "VIX" Then Erg = "^VIX"
        If Symb = "SPX" Then Erg = "^GSPC"
        If Symb = "SPXW" Then Erg = "^GSPC"
        If Symb = "RUT" Then Erg = "^RUT"
        If Symb = "MRUT" Then Erg = "^MRUT"
        If Symb = "BKX" Then Erg = "^" & Symb
        If Symb = "DJX" Then Erg = "^" & Symb
        If Symb = "HGX" Then Erg = "^" & Symb
        If Symb = "NDX" Then Erg = "^" & Symb
        If Symb = "NQX" Then Erg = "^" & Symb
        If Symb = "NYFANG" Then Erg = "^" & Symb
        If Symb = "OEX" Then Erg = "^" & Symb
        If Symb = "OSX" Then Erg = "^" & Symb
        If Symb = "RLG" Then Erg = "^" & Symb
        If Symb = "RLV" Then Erg = "^" & Symb
        If Symb = "RUI" Then Erg = "^" & Symb
        If Symb = "SIXB" Then Erg = "^" & Symb
        If Symb = "SIXI" Then Erg = "^" & Symb
        If Symb = "SIXM" Then Erg = "^" & Symb
        If Symb = "SIXRE" Then Erg = "^" & Symb
        If Symb = "SIXU" Then Erg = "^" & Symb
        If Symb = "SIXV" Then Erg = "^" & Symb
        If Symb = "SIXY" Then Erg = "^" & Symb
        If Symb = "SOX" Then Erg = "^" & Symb
        If Symb = "SPESG" Then Erg = "^SPESG"
        If Symb = "SPIKE" Then Erg = "^" & Symb
        If Symb = "UKXM" Then Erg = "UKXM.L"
        If Symb = "UTY" Then Erg = "^" & Symb
        If Symb = "XAU" Then Erg = "^" & Symb
        If Symb = "XDA" Then Erg = "^" & Symb
        If Symb = "XDB" Then Erg = "^" & Symb
        If Symb = "XDC" Then Erg = "^" & Symb
        If Symb = "XDE" Then Erg = "^" & Symb
        If Symb = "XDN" Then Erg = "^" & Symb
        If Symb = "XDS" Then Erg = "^" & Symb
        If Symb = "XDZ" Then Erg = "^" & Symb
        If Symb = "XEO" Then Erg = "^" & Symb
        If Symb = "XSP" Then Erg = "^" & Symb
        If Symb = "XND" Then Erg = "^" & Symb
        Return Erg
    End Function

    ''' <summary>
    ''' Looks up a Yahoo ticker by ISIN in a semicolon-separated list of ISIN and ticker pairs. The
    ''' ticker starts 13 characters after the ISIN match, which skips 12 characters and the
    ''' separator, and runs to the next semicolon. For example, "AT0000969985" yields "ATS.VI".
    ''' Returns "-1" when the ISIN is absent or the ticker slot is empty.
    ''' </summary>
    Private Function YAHOOxetraSymbol(ByVal ISIN As String) As String
        Dim Reihe As String = "AT00000AMAG3;AMAG.VI;;AT0000969985;ATS.VI;;AT0000730007;ANDR.VI;;AT0000BAWAG2;BG.VI;;AT0000641352;CAI.VI;AT0000A18XM4;AMS.SW;AT0000652011;EBS.VI;AT0000741053;EVN.VI;AT00000FACC2;FACC.VI;AT00000VIE62;FLU.VI;AT0000A21KS2;IIA.VI;AT0000644505;LNZ.VI;AT0000938204;MMK.VI;AT0000APOST4;POST.VI;AT0000746409;VER.VI;AT0000743059;OMV.VI;AT0000606306;RBI.VI;AT0000946652;SBO.VI;AT0000837307;ZAG.VI;AT0000720008;TKA.VI;AT0000821103;UQA.VI;AT0000937503;VOE.VI;AT0000831706;WIE.VI;AT0000908504;VIG.VI;AT000000STR1;STR.VI;BE0974268972;BPOST.BR;BE0974293251;ABI.BR;BE0003717312;SOF.BR;BE0003764785;ACKB.BR;BE0974258874;BEKB.BR;BE0003810273;PROX.BR;BE0003593044;COFB.BR;BE0003797140;GBLB.BR;BE0974256852;COLR.BR;BE0003822393;ELI.BR;BE0974264930;AGS.BR;BE0003818359;GLPG.AS;BE0003565737;KBC.BR;BE0003735496;OBEL.BR;BE0974320526;UMI.BR;BE0003470755;SOLB.BR;BE0003826436;TNET.BR;BE0003739530;UCB.BR;CH0239229302;SFSN.SW;CH0244767585;UBSG.SW;CH0012221716;ABBN.SW;CH0012138605;ADEN.SW;CH0432492467;ALC.SW;CH0008837566;ALLN.SW;CH0127480363;AUTN.SW;CH0038389992;BION.SW;CH0009002962;BARN.SW;CH0001503199;BEAN.SW;CH0315966322;BELL.SW;CH0012410517;BALN.SW;CH0238627142;BOSN.SW;CH0002432174;BUCN.SW;CH0126639464;CALN.SW;CH0012142631;CLN.SW;CH0225173167;CMBN.SW;CH0360826991;COTN.SW;CH0012138530;CSGN.SW;CH0023405456;DUFN.SW;CH0030486770;DAE.SW;CH0126673539;DKSH.SW;CH0022268228;EFGN.SW;CH0016440353;EMSN.SW;CH0012829898;EMMN.SW;CH0003541510;FORN.SW;CH0102659627;GAM.SW;CH0360674466;GALE.SW;CH0030170408;GEBN.SW;CH0010645932;GIVN.SW;CH0466642201;HELN.SW;CH0012214059;HOLN.SW;CH0363463438;IDIA.SW;CH0011029946;IFCN.SW;CH0102484968;BAER.SW;CH0011795959;DOKA.SW;CH0100837282;KARN.SW;CH0025238863;KNIN.SW;CH0010702154;KOMN.SW;CH0012268360;KUD.SW;CH0190891181;LEON.SW;CH0371153492;LAND.SW;CH0013841017;LONN.SW;CH0010570759;LISN.SW;CH0010570767;LISP.SW;CH0025751329;LOGN.SW;CH0108503795;MBTN.SW;CH0468525222;MOVE.SW;CH0038863350;NESN.SW;CH0012005267;NOVN.SW;CH0000816824;OERL.SW;CH0024608827;PGHN.SW;CH0018294154;PSPN.SW;CH0012549785;SOON.SW;CH0011432447;BSLN.SW;CH0012280076;STMN.SW;CH0012032048;ROG.SW;CH0210483332;CFR.SW;CH0024638212;SCHN.SW;CH0014284498;SFZN.SW;CH0024638196;SCHP.SW;CH0418792922;SIKA.SW;CH0014852781;SLHN.SW;CH0126881561;SREN.SW;CH0002178181;SRAIL.SW;CH0008038389;SPSN.SW;CH0038388911;SUN.SW;CH0002497458;SGSN.SW;CH0008742519;SCMN.SW;CH0496451508;SWON.SW;CH0012453913;TEMN.SW;CH0012100191;TECN.SW;CH0033361673;UBXN.SW;CH0012255151;UHR.SW;CH0012255144;UHRN.SW;CH0319416936;FHZN.SW;CH0311864901;VACN.SW;CH0014786500;VATN.SW;CH0002088976;VALN.SW;CH0012335540;VONN.SW;CH0019396990;YPSN.SW;CH0043238366;ARYN.SW;CH0011075394;ZURN.SW;DE0008469008;^GDAXI;DE0006062144;1COV.DE;DE000A1EWWW0;ADS.DE;DE0005103006;ADV.DE;DE0005313704;AFX.DE;DE000A0WMPJ6;AIXA.DE;DE0008404005;ALV.DE;DE000A111338;AM3D.DE;DE000A1ML7J1;VNA.DE;DE000A0LD2U1;AOX.DE;DE000A0JK2A8;AR4.DE;DE000BFB0019;B4B.DE;DE000BASF111;BAS.DE;DE000BAY0017;BAYN.DE;DE0005158703;BC8.DE;DE0005232805;BDT.DE;DE0005200000;BEI.DE;DE0005190003;BMW.DE;DE000A1DAHH0;BNR.DE;DE000A1PHFF7;BOSS.DE;DE0005493092;BVB.DE;DE0005194062;BYW6.DE;DE000CBK1001;CBK.DE;DE0005419105;COK.DE;DE0005439004;CON.DE;DE0005437305;COP.DE;DE0007100000;MBG.DE;DE0005810055;DB1.DE;DE0005140008;DBK.DE;DE0007480204;DEQ.DE;DE0006305006;DEZ.DE;DE000A2E4K43;DHER.DE;DE0005552004;DPW.DE;DE0005545503;1U1.DE;DE0005550636;DRW3.DE;DE0005557508;DTE.DE;DE000DTR0CK8;DTG.DE;DE0005565204;DUE.DE;DE000A0HN5C6;DWNI.DE;DE000DWS1007;DWS.DE;DE000ENER6Y0;ENR.DE;DE000ENAG999;EOAN.DE;DE0005470306;EVD.DE;DE000EVNK013;EVK.DE;DE0005664809;EVT.DE;DE0005772206;FIE.DE;DE0005785802;FME.DE;DE000A0Z2ZZ5;FNTN.DE;DE0005790430;FPE3.DE;DE0005773303;FRA.DE;DE0005785604;FRE.DE;DE0006602006;G1A.DE;DE000A12DM80;G24.DE;DE0005909006;GBF.DE;DE0005800601;GFT.DE;DE0005878003;GIL.DE;DE000A161N30;GLJ.DE;DE000A0LD6E6;GXI.DE;DE0007314007;HDD.DE;DE0006047004;HEI.DE;DE0006048408;HEN.DE;DE0006048432;HEN3.DE;DE000A161408;HFG.DE;DE000A0S8488;HHFA.DE;DE000HLAG475;HLAG.DE;DE000A13SX22;HLE.DE;DE0008402215;HNR1.DE;DE0006070006;HOT.DE;DE0006231004;IFX.DE;DE000A2NB601;JEN.DE;DE0006219934;JUN3.DE;DE000KBX1006;KBX.DE;DE000KC01000;KCO.DE;DE000KGX8881;KGX.DE;DE0006335003;KRN.DE;DE000LEG1110;LEG.DE;DE0008232125;LHA.DE;DE0006450000;LPK.DE;DE0005470405;LXS.DE;DE0007257503;CEC.DE;DE0006569908;MLP.DE;DE0006632003;MOR.DE;DE0006599905;MRK.DE;DE000A0D9PT0;MTX.DE;DE0008430026;MUV2.DE;DE0006766504;NDA.DE;DE000A0D6554;NDX1.DE;DE0006452907;NEM.DE;DE000A1H8BV3;NOEJ.DE;DE000NWRK013;NWO.DE;DE000A1J5RX9;O2D.DE;DE000PAG9113;P911.DE;DE000PAH0038;PAH3.F;DE0006916604;PFV.DE;DE000PSM7770;PSM.DE;DE0006969603;PUM.DE;DE0005137004;QBY.DE;DE0007010803;RAA.DE;DE0007042301;RHK.DE;DE0007030009;RHM.DE;DE000A12UKK6;RKET.HM;DE0007037129;RWE.DE;DE000A0DJ6J9;S92.DE;DE0007164600;SAP.DE;DE0007493991;SAX.DE;DE000STRA555;SBS.DE;DE000KSAG888;SDF.DE;DE0007235301;SGL.DE;DE000SHA0159;SHA.DE;DE000SHL1006;SHL.DE;DE0007236101;SIE.DE;DE0007231326;SIX2.DE;DE0007193500;SKB.DE;DE000A1K0235;SMHN.DE;DE000A2GS401;SOW.DE;DE0007165631;SRT3.DE;DE000SYM9999;SY1.DE;DE0006202005;SZG.DE;DE0007297004;SZU.DE;DE0008303504;TEG.DE;DE0007500001;TKA.DE;DE000TLX1005;TLX.DE;DE000A2YN900;TMV.DE;DE000TRAT0N7;8TRA.DE;DE000TUAG000;TUI1.DE;DE000UNSE018;UN01.DE;DE0005089031;UTDI.DE;DE000A0TGJ55;VAR1.DE;DE0007667107;VOS.DE;DE0007664005;VOW.DE;DE0007664039;VOW3.DE;DE000WAF3001;WAF.DE;DE000WCH8881;WCH.DE;DE0007472060;WDI.HM;DE000ZAL1111;ZAL.DE;DE0007856023;ZIL2.DE;ES0132105018;ACX.MC;ES0109067019;AMS.MC;ES0113211835;BBVA.MC;ES0113900J37;SAN.MC;ES0140609019;CABK.MC;ES0130670112;ELE.MC;ES0116870314;NTGY.MC;ES0105223004;GEST.MC;ES0105251005;HOME.MC;ES0144580Y14;IBE.MC;ES0148396007;ITX.MC;ES0167050915;ACS.MC;ES0173516115;REP.MC;ES0178430E18;TEF.MC;FI0009007884;ELISA.HE;FI0009005961;STERV.HE;FI0009007132;FORTUM.HE;FI4000297767;NDA-SE.ST;FI0009013296;NESTE.HE;FI0009000681;NOKIA.HE;FI4000266804;ROVIO.HE;FI0009005987;UPM.HE;FI0009003305;SAMPO.HE;FI0009000277;TIETO.HE;FR0000035081;ICAD.PA;FR0006174348;BVI.PA;FR0000120404;AC.PA;FR0000031122;AF.PA;FR0000120073;AI.PA;FR0010220475;ALO.PA;FR0000120628;CS.PA;FR0000051732;ATO.PA;FR0000120966;BB.PA;FR0013280286;BIM.PA;FR0000131104;BNP.PA;FR0000120644;BN.PA;FR0000120503;EN.PA;FR0000125585;CO.PA;FR0000120172;CA.PA;FR0000125338;CAP.PA;FR0000121329;HO.PA;FR0000077919;DEC.PA;FR0013154002;DIM.PA;FR0000130650;DSY.PA;FR0010242511;EDF.PA;FR0010221234;ETL.PA;FR0000130452;FGR.PA;FR0011950732;ELIOR.PA;FR0000131757;ERA.PA;FR0000038259;ERF.PA;FR0000121667;EL.PA;FR0000121121;RF.PA;FR0000064578;COV.PA;FR0000121147;EO.PA;FR0013451333;FDJ.PA;FR0000054900;TFI.PA;FR0000133308;ORA.PA;FR0013181864;CGG.PA;FR0010040865;GFC.PA;FR0000125007;SGO.PA;FR0000121709;SK.PA;FR0010208488;ENGI.PA;FR0000052292;RMS.PA;FR0000120859;NK.PA;FR0000121964;LI.PA;FR0000130213;MMB.PA;FR0000120321;OR.PA;FR0010307819;LR.PA;FR0000121261;ML.PA;FR0000053225;MMT.PA;FR0000121014;MC.PA;FR0000120560;QDT.PA;FR0000044448;NEX.PA;FR0000120693;RI.PA;FR0000124570;POM.PA;FR0000121485;KER.PA;FR0000130577;PUB.PA;FR0010908533;EDEN.PA;FR0000051807;TEP.PA;FR0000130395;RCO.PA;FR0000131906;RNO.PA;FR0010411983;SCR.PA;FR0000073272;SAF.PA;FR0000130809;GLE.PA;FR0000121220;SW.PA;FR0000121972;SU.PA;FR0000120578;SAN.PA;FR0000125486;DG.PA;FR0010533075;GET.PA;FR0000120271;TTE.PA;FR0013326246;URW.AS;FR0000054470;UBI.PA;FR0010313833;AKE.PA;FR0000120354;VK.PA;FR0013176526;FR.PA;FR0000124141;VIE.PA;FR0000127771;VIV.PA;FR0010340141;ADP.PA;FR0000121204;MF.PA;FR0000045072;ACA.PA;GB00BDSFG982;FTI;GB00B24CGK77;RKT.L;GB0031743007;BRBY.L;GB0031348658;BARC.L;GB0007980591;BP.L;GB0002634946;BA.L;GB0030913577;BT-A.L;GB00B033F229;CNA.L;GB00BD6K4575;CPG.L;GB00B2B0DG97;REL.L;GB0002162385;AV.L;GB0002374006;DGE.L;GB0005405286;HSBA.L;GB00B1CRLC47;MNDI.L;GB0005603997;LGEN.L;DE0005408884;LEO.DE;CH0130293662;BKW.SW;CH0015251710;BCVN.SW;DE0005408116;ARL.DE;GB0008706128;LLOY.L;GB0031274896;MKS.L;GB00B1XZS820;AAL.L;GB00BDR05C01;NG.L;GB00B3MBS747;OCDO.L;GB0007188757;RIO.L;GB00B7T77214;NWG.L;GB0004082847;STAN.L;GB00B019KW72;SBRY.L;GB00B10RZP78;ULVR.L;GB00BH4HKS39;VOD.L;GB0009895292;AZN.L;IE00BD1RP616;BIRG.IR;IE0001827041;CRH.L;IE0004927939;KRX.IR;IE0004906560;KRZ.IR;IE00BZ12WP82;LIN;IE00BWT6H894;FLTR.L;IE00B1RR8406;SK3.IR;IE00BYTBXV33;RYA.IR;IT0000066123;BPE.MI;IT0000784196;BPSO.MI;IT0003796171;PST.MI;IT0004176001;PRY.MI;IT0004998065;ANIM.MI;IT0000062072;G.MI;IT0003506190;AU9.F;IT0001137345;AGL.MI;IT0005218380;BAMI.MI;IT0005239360;UCG.MI;IT0005252207;CPR.MI;IT0001233417;A2A.MI;IT0003132476;ENI.MI;IT0003128367;ENEL.MI;IT0003856405;LDO.MI;IT0003261697;AZM.MI;IT0000072618;ISP.MI;IT0004776628;BMED.MI;IT0000062957;MB.MI;IT0004965148;MONC.MI;IT0005366767;NEXI.MI;IT0003153415;SRG.MI;IT0004827447;US.MI;IT0005252140;SPM.MI;IT0003497168;TIT.MI;IT0003497176;TITR.MI;IT0001347308;BZU.MI;IT0003242622;TRN.MI;JE00B4T3BW64;GLEN.L;LU1673108939;AT1.DE;LU0569974404;APAM.AS;LU1250154413;ADJ.DE;LU1598757687;MT.AS;LU0775917882;GYC.DE;LU0061462528;RRTL.DE;LU1066226637;STM.DE;NL0011585146;RACE;NL0010773842;NN.AS;NL0010545661;CNHI;NL0000852564;AALB.AS;NL0011540547;ABN.AS;NL0012969182;ADYEN.AS;NL0000303709;AGN.AS;NL0011794037;AD.AS;NL0013267909;AKZA.AS;NL0000888691;AMG.AS;NL0000334118;ASM.AS;NL0010273215;ASML.AS;NL0000337319;BAMNB.AS;NL0012866412;BESI.AS;NL0011832936;COPN.SW;NL0010583399;CRBN.AS;NL0000009827;DSM.AS;NL0000235190;AIR.PA;NL0012059018;EXO.AS;NL0000352565;FUR.AS;NL0000009165;HEIA.AS;NL0000360618;SBMO.AS;NL0011821202;INGA.AS;NL0000009082;KPN.AS;NL0011821392;LIGHT.AS;NL0000387058;TOM2.AS;NL0000009538;PHIA.AS;NL0013654783;PRX.AS;NL0012169213;QGEN;NL0000379121;RAND.AS;NL0000226223;STM.PA;NL0011375019;SNH.JO;NL0009739416;PNL.AS;NL0000388619;UNA.AS;NL0009432491;VPK.AS;NL0000289213;WHA.AS;NL0000395903;WKL.AS;SE0000108656;ERIC-B.ST;SE0000667925;TELIA.ST"
        Dim i As Integer = InStr(Reihe, ISIN)
        If i <= 0 Then Return "-1"
        ' At most 25 characters are examined, so a ticker must be shorter than that to be found
        ' before the semicolon.
        Dim S0 As String = Mid(Reihe, i + 13, 25)
        i = InStr(S0, ";")
        If i <= 1 Then Return "-1"
        S0 = Mid(S0, 1, i - 1)
        Return S0
    End Function

    ''' <summary>
    ''' Scrapes a single current price from boerse.de and returns it as one row, with open, high,
    ''' low and close all equal, dated StD and converted from EUR. Range requests ("s") always get
    ''' "No Data".
    ''' </summary>
    Private Function BoerseDeDatenEinhol(ByVal Zi As String, ByVal Symb As String, ByVal ISIN As String, ByVal UdDtlbl As String, ByVal rs As Char, _
                                 ByVal StD As Integer, ByVal EdD As Integer) As APIAnb.OHLCserie()
        Dim Adr As String = "https://www.boerse.de/"
        Dim AA, T1, S0 As String
        Dim Z1 As Single
        Dim j As Integer
        Dim bik(2), Bike() As APIAnb.OHLCserie
        bik(0).Erg = "No Data"
        ' The exchange rate is fetched before the mode check, so even an "s" call downloads a rate
        ' unless Glvar.BCurr is "EUR".
        Dim devise As Single = YAHOODevisen("EUR", Glvar.BCurr)
        If rs = "s" Then
            Return bik
        End If
        AA = ""
        ' Character 3 of UdDtlbl chooses the page type: "C" or "E" for an index page and "A" for a
        ' share page; any other value gives "No Data".
        If Mid(UdDtlbl, 3, 1) = "C" Or Mid(UdDtlbl, 3, 1) = "E" Then
            AA = Adr & "indizes/" & Symb & "/" & ISIN
        End If
        If Mid(UdDtlbl, 3, 1) = "A" Then
            AA = Adr & "aktien/" & Symb & "-Aktie/" & ISIN
        End If
        If AA = "" Then Return bik
        T1 = Intvb(AA)
        If T1 = "FEHLER" Then Return bik
        j = InStr(T1, "<!-- KURSE -->")
        If j <= 0 Then Return bik
        S0 = Mid(T1, j)
        j = InStr(S0, "content=")
        If j <= 0 Then Return bik
        ' Skipping 9 characters passes content= and its opening quote. Ending at j − 2 drops the
        ' closing quote before ">". For example, content="12.34"> yields "12.34".
        S0 = Mid(S0, j + 9, 50)
        j = InStr(S0, ">")
        If j <= 2 Then Return bik
        S0 = Trim(Mid(S0, 1, j - 2))
        Z1 = Vals(S0)
        If Z1 <= 0 Then Return bik
        ' Bike has two slots and only element 0 is filled.
        ReDim Bike(1)
        Bike(0).Dt = StD
        Bike(0).Op = Z1 * devise
        Bike(0).Hi = Z1 * devise
        Bike(0).Lo = Z1 * devise
        Bike(0).Cl = Z1 * devise
        Bike(0).Erg = "Data"
        Return Bike
    End Function

    ''' <summary>
    ''' Returns the latest SWrng-to-YWrng rate from Yahoo, for example ticker "EURUSD=X" for EUR and
    ''' USD. Any failure returns 1.0, so prices then pass through unconverted.
    ''' </summary>
    Private Function YAHOODevisen(ByVal SWrng As String, ByVal YWrng As String) As Single
        If SWrng = YWrng Then Return 1.0#
        Dim D3() As String, Z1, Datenz() As String
        Dim i As Integer
        Dim di As Integer = Glvar.RegaDatum
        D3 = YAHOODatum(di, di)
        Z1 = Intvb("https://query1.finance.yahoo.com/v7/finance/download/" & SWrng & YWrng & "=X?period1=" & D3(0) & "&period2=" _
                   & D3(1) & "&interval=1d&events=history&includeAdjustedClose=true")
        If Z1 = "FEHLER" Then Return 1.0#
        LFzuCRLF(Z1)
        Z1 = Replace(Z1, "-", "") : Datenz = Split(Z1, vbCrLf)
        i = Datenz.Count - 1
        If i < 0 Then Return 1.0#
        ' A last line shorter than 30 characters, such as the empty element after a trailing line
        ' break, makes the code step back one line.
        If Datenz(i).Length < 30 Then i -= 1
        Z1 = Datenz(i)
        If Z1 = "" Then Return 1.0#
        If Z1.Length < 30 Then Return 1.0#
        Dim Z2() As String = Split(Z1, ",")
        Dim Z3 As Single
        i = Z2.Count - 1
        ' Field 5 is preferred when the line has at least six fields; otherwise field 4 is used,
        ' and a rate that is not positive falls back to 1.0.
        If i >= 5 Then
            Z3 = Vals(Z2(5))
        ElseIf i >= 4 Then
            Z3 = Vals(Z2(4))
        Else
            Return 1.0#
        End If
        If Z3 <= 0 Then Return 1.0#
        Return Z3

    End Function

    ''' <summary>
    ''' Parses the OHLCV server reply: CRLF lines of semicolon-separated date, open, high, low and
    ''' close, with the date read as hex. For example, three lines of which one has a zero price
    ''' yield a two-element array.
    ''' </summary>
    Private Function FrmtY(ByVal G As String) As APIAnb.OHLCserie()
        Dim Datenz() As APIAnb.OHLCserie
        Dim Zeilen(), S0 As String
        Dim k, i As Integer, df1 As Single
        Dim T1() As String, dt As Integer
        Dim nix(2) As APIAnb.OHLCserie
        nix(0).Erg = "No Data" : i = 0
        ' Datenz is sized for every line first. The valid rows are packed at index i and the array
        ' is trimmed at the end.
        Zeilen = Split(G, vbCrLf) : Dim rr As Integer = Zeilen.Count - 1 : ReDim Datenz(rr)
        For k = 0 To rr
            S0 = Zeilen(k)
            ' Empty lines, lines with fewer than five fields, out-of-range dates and prices that
            ' are not positive are all skipped without advancing i.
            If S0 = "" Then Continue For
            T1 = Split(S0, ";")
            If T1.Count < 5 Then Continue For
            S0 = T1(0)
            dt = Vali("&H" + S0)
            If dt < 536871169 Or dt > 553652785 Then Continue For
            Datenz(i).Dt = dt
            S0 = T1(1)
            df1 = Vals(S0)
            If df1 <= 0 Then Continue For
            Datenz(i).Op = df1
            S0 = T1(2)
            df1 = Vals(S0)
            If df1 <= 0 Then Continue For
            Datenz(i).Hi = df1
            S0 = T1(3)
            df1 = Vals(S0)
            If df1 <= 0 Then Continue For
            Datenz(i).Lo = df1
            S0 = T1(4)
            df1 = Vals(S0)
            If df1 <= 0 Then Continue For
            Datenz(i).Cl = df1
            Datenz(i).Erg = "Data"
            i += 1
        Next k
        If i = 0 Then Return nix
        i -= 1
        ' ReDim Preserve cuts the array to exactly the i valid rows.
        ReDim Preserve Datenz(i)
        Return Datenz
    End Function
    ' LESEN VIA INTERNET
    Public Function Intvb(ByVal Quelle As String) As String
        Dim Puffer As String = ""
        Try
            System.Net.ServicePointManager.Expect100Continue = True
            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            Puffer = fileReader.DownloadString(Quelle)
        Catch ex1 As System.Net.WebException
            Puffer = "FEHLER"
        Catch ex As Exception
            Puffer = "FEHLER"
        End Try
        ' The shared WebClient is disposed after every call, whether the download succeeded or
        ' failed.
        fileReader.Dispose()
        Return Puffer
    End Function

End Module
