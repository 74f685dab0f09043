' Loads and caches per-day market data from an OTDatabaseT instance, reads and writes the
' block-structured strategy text that fills the program's E-prefixed globals, and supplies helpers
' for hex-encoded days, price formatting, four-point interpolation, implied-volatility skews,
' option-series lookup and data-directory synchronisation. A day is an Integer whose hexadecimal
' digits spell year, month and day, and most routines here pass days in that form. GesMrktLadS is
' the hub: OptDbEh, OptSer, OZeileAkt and IVATMalleSerien fetch a day's GMrkt through its cache,
' which is discarded when market, exchange, ISIN or register flag changes. OHLCMrktLadS keeps a
' separate OHLC cache and publishes results through the globals BOpen..BBgndlg. Strategiefilelesen
' depends on Strtgfbea to find each numbered block, and Strategiefileschreiben emits lines in
' exactly the label-colon-value layout Strtgfbea parses.
Imports System.IO
Imports System.Text
Imports OTDatabaseModuleT
Module IORtn
    '----------------------------------------------------
    'Aktieneinzelwerte:
    'Declaration to find single values
    'DatS1:      Anzahl bisher geladener Handelstage
    '----------------------------------------------------
    Dim Dbxf As New OTDatabaseModuleT.OTDatabaseT

    ' ---------------
    Public EFxqo As String
    Public EBrseo As String
    Public XHdto As String
    Public EISINo As String
    Public RegKfAo As Char
    ''' <summary>
    ''' OHLC rows returned by OHLCeinlesen for bulk pre-filling, with OHLCeinhFl holding the last
    ''' index. Only rows whose Erg is "Data" are copied into the DatSp arrays.
    ''' </summary>
    Private OHLCeinhF As APIAnb.OHLCserie()
    Private OHLCeinhFl As Integer

    ''' <summary>
    ''' Capacity of the day cache. VB array bounds are upper indices, so DatS1 and GMold have DatS1l
    ''' + 1 slots (0..1500), and DatS1e, the index of the last filled slot, is -1 while the cache is
    ''' empty.
    ''' </summary>
    Public DatS1l As Integer = 1500
    ''' <summary>
    ''' DatS1(i) holds the parsed day number whose record sits in GMold(i); both arrays are always
    ''' written together at the same index.
    ''' </summary>
    Public DatS1(DatS1l) As Integer
    Public GMold(DatS1l) As GMrkt
    Public DatS1e As Integer = -1

    '-----------------------------------------------
    'Paketwerte Neu 
    'Declaration to find single pack values
    'DatSp:     Anzahl bisher geladener Pakete
    '-----------------------------------------------
    ' --------------------
    Public DatS1lp As Integer = 5000
    ''' <summary>
    ''' Parallel arrays of the OHLC cache: DatS1p holds the day number and DatSpOp, DatSpHi, DatSpLo
    ''' and DatSpCl its open, high, low and close. Each has DatS1lp + 3 slots, more than the highest
    ''' index DatS1lp any fill step writes.
    ''' </summary>
    Public DatS1p(DatS1lp + 2) As Integer
    Public DatSpOp(DatS1lp + 2) As Single
    Public DatSpHi(DatS1lp + 2) As Single
    Public DatSpLo(DatS1lp + 2) As Single
    Public DatSpCl(DatS1lp + 2) As Single
    ''' <summary>
    ''' DatS1ep is the last filled OHLC index (-1 when empty); DatS1epf counts consecutive failed
    ''' single-day loads and is reset to 0 on each success and on every key change.
    ''' </summary>
    Public DatS1ep As Integer = -1
    Public DatS1epf As Integer = -1
    '
    Public EFxqp As String
    Public EBrsep As String
    Public XHdtp As String
    Public EISINp As String
    Public RegKfAp As Char
    ''' <summary>
    ''' Full path of the strategy last chosen in the open or save dialog. When empty, the open
    ''' dialog falls back to BPfadld; Strategiefileschreiben writes it as the load path whenever
    ''' that file still exists.
    ''' </summary>
    Public LadSpeich As String = ""
    ''' <summary>
    ''' Returns the GMrkt for one trading day, serving repeated days from GMold instead of the
    ''' database. XHdt is hex text of the day and its parsed value is the search key in DatS1. Each
    ''' freshly loaded record passes through CopySchutz before it is stored or returned, so a cached
    ''' copy carries the same Erg as the first result for that day.
    ''' </summary>
    Public Function GesMrktLadS(EFxq As String, EBrse As String, XHdt As String, EISIN As String, RegKfA As Char) As OTDatabaseModuleT.GMrkt
        Dim Ghdtx As Integer
        Dim i As Integer
        Try
            ' The "&H" prefix makes Val read XHdt as hexadecimal, so the text "1A" becomes 26;
            ' stored keys were parsed the same way, so lookups compare like with like.
            Ghdtx = Vali("&H" & XHdt)
            If EFxqo = EFxq And EBrseo = EBrse And EISINo = EISIN And RegKfAo = RegKfA Then
                '
            Else
                ' Marking the cache empty makes the next branch overwrite slot 0; older GMold
                ' entries stay in memory but lie beyond DatS1e and are never searched again.
                DatS1e = -1 'neuladen
            End If
            '
            If DatS1e = -1 Then 'erst 1 Handelstag bisher geladen
                ' Empty cache: the loaded record becomes slot 0 and the key fields take the new
                ' request's values.
                GMold(0) = Dbxf.GesMrktLad(EFxq, EBrse, XHdt, EISIN, RegKfA)
                Call CopySchutz(GMold(0))
                DatS1(0) = Ghdtx
                DatS1e = 0
                EFxqo = EFxq
                EBrseo = EBrse
                XHdto = XHdt
                EISINo = EISIN
                RegKfAo = RegKfA
                GesMrktLadS = GMold(0)
                Exit Function
            End If
            '
            If DatS1e >= DatS1l Then 'Maximalanzahl geladener Handelstage überschritten - startet neu zu laden
                Dim GMold0 As OTDatabaseModuleT.GMrkt
                GMold0 = Dbxf.GesMrktLad(EFxq, EBrse, XHdt, EISIN, RegKfA)
                Call CopySchutz(GMold0)
                EFxqo = EFxq
                EBrseo = EBrse
                XHdto = XHdt
                EISINo = EISIN
                RegKfAo = RegKfA
                GesMrktLadS = GMold0
                Exit Function
            End If
            '
            For i = 0 To DatS1e  'suche ob Handelstag bereits vorhanden ist
                If DatS1(i) = Ghdtx Then 'schon geladen 
                    EFxqo = EFxq
                    EBrseo = EBrse
                    XHdto = XHdt
                    EISINo = EISIN
                    RegKfAo = RegKfA
                    GesMrktLadS = GMold(i)
                    Exit Function
                End If
            Next
            ' Reached only when DatS1e is below DatS1l, so DatS1e + 1 is at most DatS1l, the
            ' highest valid index.
            GMold(DatS1e + 1) = Dbxf.GesMrktLad(EFxq, EBrse, XHdt, EISIN, RegKfA)
            Call CopySchutz(GMold(DatS1e + 1))
            DatS1(DatS1e + 1) = Ghdtx
            DatS1e = DatS1e + 1
            EFxqo = EFxq
            EBrseo = EBrse
            XHdto = XHdt
            EISINo = EISIN
            RegKfAo = RegKfA
            GesMrktLadS = GMold(DatS1e)
        Catch ex As Exception
            ' Any exception, from the database call or CopySchutz, yields a new GMrkt whose only
            ' set field is Erg = "No Data"; callers in this module test Erg or iOpt before using
            ' other members.
            GesMrktLadS = New GMrkt With {.Erg = "No Data"}
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Publishes one day's open, high, low and close through the globals BOpen, BHigh, BLow, BClose
    ''' and BBgndlg and returns "Data" or "No Data". On a new key it first bulk-fills the DatSp
    ''' arrays from OHLCeinlesen, then serves days from that cache; a day not found there is fetched
    ''' singly through Dbxf.OHLCMrktLad. After ten consecutive failed single fetches it answers "No
    ''' Data" at once until the key changes.
    ''' </summary>
    Public Function OHLCMrktLadS(EFxq As String, EBrse As String, XHdt As String, EISIN As String, RegKfA As Char) As String
        '----------------------------------------------------------
        'Composes OHLC trading data
        '
        'ret:   Data
        '       No Data 
        '----------------------------------------------------------
        Dim We() As String
        Dim Ghdtx As Integer
        Dim i As Integer
        Dim hlp1 As Single
        Dim hlp2 As Single
        Dim hlp3 As Single
        Dim hlp4 As Single
        Dim hlp5 As Single
        '
        Ghdtx = Vali("&H" & XHdt)
        '
        If EFxqp = EFxq And EBrsep = EBrse And EISINp = EISIN And RegKfAp = RegKfA Then
            '
        Else
            DatS1ep = -1 'neuladen
            DatS1epf = -1
            EFxqp = EFxq
            EBrsep = EBrse
            XHdtp = XHdt
            EISINp = EISIN
            RegKfAp = RegKfA
        End If
        If DatS1ep = -1 Then
            ' Start of the bulk range, 5000 calendar days before RegaDatum as computed by DtneE,
            ' which returns its marker 1000000 when RegaDatum lies below its threshold.
            Dim kapil As Integer = DtneE(RegaDatum, -5000)
            ' The bulk read takes market, detail label and day from the globals EMarkt, EBDtlbl
            ' and EHdt; only the ISIN comes from this call's arguments.
            OHLCeinhF = OHLCeinlesen(EMarkt, EISIN, EBDtlbl, "s", kapil, EHdt)
            OHLCeinhFl = OHLCeinhF.Count - 1
            ' Rows are copied only when the series has at least seven entries (last index above
            ' 5); a shorter series leaves the cache empty, so every request goes to the single-day
            ' path.
            If OHLCeinhFl > 5 Then
                For i = 0 To OHLCeinhFl
                    If OHLCeinhF(i).Erg <> Nothing Then
                        If OHLCeinhF(i).Erg = "Data" Then
                            ' Stops once DatS1ep has reached DatS1lp, so the highest index written
                            ' is DatS1lp and the arrays' extra slots are never exceeded.
                            If DatS1lp <= DatS1ep Then Exit For 'Maximalanzahl erreicht
                            DatS1ep = DatS1ep + 1
                            DatS1p(DatS1ep) = OHLCeinhF(i).Dt
                            DatSpOp(DatS1ep) = OHLCeinhF(i).Op
                            DatSpHi(DatS1ep) = OHLCeinhF(i).Hi
                            DatSpLo(DatS1ep) = OHLCeinhF(i).Lo
                            DatSpCl(DatS1ep) = OHLCeinhF(i).Cl
                        End If
                    End If
                Next
            End If
        End If
        '
        If DatS1ep >= 0 Then 'Suche nach Handelstag ob bereits geladen
            For i = 0 To DatS1ep
                If DatS1p(i) = Ghdtx Then
                    BOpen = DatSpOp(i)
                    BHigh = DatSpHi(i)
                    BLow = DatSpLo(i)
                    BClose = DatSpCl(i)
                    BBgndlg = DatSpCl(i)
                    OHLCMrktLadS = "Data"
                    Exit Function
                End If
            Next
        End If
        ' Ten failures in a row stop further database calls for this key; a successful load or a
        ' key change resets DatS1epf to allow new attempts.
        If DatS1epf >= 10 Then 'schon mehr als 10 mal vergeblich geladen
            OHLCMrktLadS = "No Data"
            Exit Function
        End If
        '
        If DatS1ep = -1 Then 'erst ein Paket geladen
            ' We(0) is the status text and We(1) to We(4) are read as open, high, low and close; a
            ' "No Data" status or a conversion failure jumps to CopyfF, which counts a failure.
            We = Dbxf.OHLCMrktLad(EFxq, EBrse, XHdt, EISIN, RegKfA)
            If We(0) = "No Data" Then GoTo CopyfF
            ' Vals catches its own conversion errors, so this handler is reached only when We has
            ' fewer than five elements.
            Try
                hlp1 = Vals(We(1))
                hlp2 = Vals(We(2))
                hlp3 = Vals(We(3))
                hlp4 = Vals(We(4))
                hlp5 = hlp1
            Catch ex As Exception
                GoTo CopyfF
            End Try
            DatS1p(0) = Ghdtx
            DatSpOp(0) = hlp1
            DatSpHi(0) = hlp2
            DatSpLo(0) = hlp3
            DatSpCl(0) = hlp4
            DatS1ep = 0
            EFxq = EFxqp
            EBrse = EBrsep
            XHdt = XHdtp
            EISIN = EISINp
            RegKfA = RegKfAp
            BOpen = hlp1
            BHigh = hlp2
            BLow = hlp3
            BClose = hlp4
            BBgndlg = hlp5
            DatS1epf = 0
            OHLCMrktLadS = "Data"
            Exit Function
        ElseIf DatS1ep >= DatS1lp Then 'Maximalanzahl von geladenen Paketen erreicht. Es wird neu geladen.
            We = Dbxf.OHLCMrktLad(EFxq, EBrse, XHdt, EISIN, RegKfA)
            If We(0) = "No Data" Then GoTo CopyfF
            Try
                hlp1 = Vals(We(1))
                hlp2 = Vals(We(2))
                hlp3 = Vals(We(3))
                hlp4 = Vals(We(4))
                hlp5 = hlp1
            Catch ex As Exception
                GoTo CopyfF
            End Try
            EFxq = EFxqp
            EBrse = EBrsep
            XHdt = XHdtp
            EISIN = EISINp
            RegKfA = RegKfAp
            BOpen = hlp1
            BHigh = hlp2
            BLow = hlp3
            BClose = hlp4
            BBgndlg = hlp5
            DatS1epf = 0
            OHLCMrktLadS = "Data"
            Exit Function
        Else 'nicht erstes Paket geladen und nicht Maximalanzahl geladener Pakete erreicht
            We = Dbxf.OHLCMrktLad(EFxq, EBrse, XHdt, EISIN, RegKfA)
            If We(0) = "No Data" Then GoTo CopyfF
            Try
                hlp1 = Vals(We(1))
                hlp2 = Vals(We(2))
                hlp3 = Vals(We(3))
                hlp4 = Vals(We(4))
                hlp5 = hlp1
            Catch ex As Exception
                GoTo CopyfF
            End Try
            ' Appending stays in range because this branch requires DatS1ep to be below DatS1lp.
            DatS1ep = DatS1ep + 1
            DatS1p(DatS1ep) = Ghdtx
            DatSpOp(DatS1ep) = hlp1
            DatSpHi(DatS1ep) = hlp2
            DatSpLo(DatS1ep) = hlp3
            DatSpCl(DatS1ep) = hlp4
            EFxq = EFxqp
            EBrse = EBrsep
            XHdt = XHdtp
            EISIN = EISINp
            RegKfA = RegKfAp
            BOpen = hlp1
            BHigh = hlp2
            BLow = hlp3
            BClose = hlp4
            BBgndlg = hlp5
            DatS1epf = 0
            OHLCMrktLadS = "Data"
            Exit Function
        End If
        '
CopyfF: 'übertragen
        EFxq = EFxqp
        EBrse = EBrsep
        XHdt = XHdtp
        EISIN = EISINp
        RegKfA = RegKfAp
        DatS1epf = DatS1epf + 1
        OHLCMrktLadS = "No Data"
        Exit Function
    End Function
    '
    Public Sub CopySchutz(ByRef G As OTDatabaseModuleT.GMrkt)
        '------------------------------------------------
        'Temporary copy protection of SRs
        '
        'Sub:    copyinfo       :    CopyChk
        '        RegKfA         :    Regkkonst
        '        RegKNr         :    Personenschlüssel
        '------------------------------------------------
        If RegKfA <> "D" AndAlso RegaDatum >= CopyBegDat Then
            ' RegKNr is parsed as hex here; the same number also serves as the second XOR operand
            ' below.
            Dim Pnr As Integer = Vali("&H" & RegKNr)
            If KundenspezEinstlngn.AusnKopiersch(Pnr) = 0 Then 'Ausnahme
            Else
                Dim HdtS As String
                Dim Hdt As Integer
                HdtS = G.VWI.Hdt
                Hdt = Vali("&H" & HdtS)
                Dim BSeg As Integer = Vali(G.VWI.BSeg)
                Dim PCS As String = ZtPaketH(BSeg)
                If PCS <> "" Then
                    ' Takes characters 1 to 8 of the last 18, the same slice UpdBdt uses to read
                    ' the leading eight characters of an 18-character data file name, and parses
                    ' them as hex.
                    Dim PCSA As String = Mid(Right(PCS, 18), 1, 8)
                    Dim PCSI As Integer = Vali("&H" & PCSA)
                    If (Hdt <> PCSI) Then
                        Dim Hdt1 As Integer = Vali("&H" & G.VWI.Hdt)
                        If Hdt1 >= CopyBegDat Then
                            Dim PCSK As String = Mid(G.CopyInfo.Copierstring, 1, 128)
                            Dim Kopierkonstante As Integer = Vali("&H" & FPlvgt)
                            Dim ReggKtmp As Integer = Pnr
                            ' Both 32-bit values mix the record's day with a second number by XOR:
                            ' HtA with the value parsed from FPlvgt, Ht2 with the registration
                            ' number Pnr.
                            Dim HtA = Hdt1 Xor Kopierkonstante ' Kopierkonstante
                            Dim Ht2 = Hdt1 Xor ReggKtmp 'Regrkonstante
                            Dim VglS As String = ""
                            Dim B As Integer = 1
                            Dim K As Integer
                            ' Encodes each bit from lowest to highest as two characters, a blank
                            ' then a tab for 0 and a tab then a blank for 1; 32 bits give 64
                            ' characters per value, so the two loops produce exactly 128.
                            For K = 1 To 32
                                If (HtA And B) = 0 Then
                                    VglS = VglS & " " & vbTab
                                Else
                                    VglS = VglS & vbTab & " "
                                End If
                                B = B << 1
                            Next K
                            ' B restarts at the lowest bit so the second value is encoded in the
                            ' same order as the first.
                            B = 1
                            For K = 1 To 32
                                If (Ht2 And B) = 0 Then
                                    VglS = VglS & " " & vbTab
                                Else
                                    VglS = VglS & vbTab & " "
                                End If
                                B = B << 1
                            Next K
                            VglS = Mid(VglS, 1, 128)
                            ' Only a mismatch changes anything; when the pattern matches, G is
                            ' left exactly as loaded.
                            If PCSK <> VglS Then G.Erg = "No Data"
                            '
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Steps: pick the file (argument for mds 0, open dialog for mds 1), read at most 999 lines
    ''' into Bzeil, then pull blocks "1*" to "24*" through Strtgfbea into the E-prefixed and other
    ''' globals. Blocks 1 to 6 are mandatory and a missing one returns "Fehler"; later blocks set
    ''' defaults where shown and, when absent, jump via the F labels to the next block. Finally the
    ''' strategy is recalculated through the AGIT and related routines and displayed with Ausg.
    ''' </summary>
    Public Function Strategiefilelesen(ByVal [flnm] As String,
                                       ByVal [mds] As Integer) As String
        '------------------------------------------------------------------------
        'Load Strategyfile
        '
        'arg:       flnm                name and path of Strategyfile
        '           mds=0               module call
        '           mds=1               dialog selected file
        '
        'ret:       "o.k."
        '           "Fehler"
        'subs:      Strtgfbea          è Strategyfileblockbearbeitung (editing)
        '           Stinit.EztaTstaCL  initialization
        '           Stinit.Bgahdt     
        '           ZTgspkt.TgpNeuRechn
        '           AGIT.Agaedef      è loads first timerecord
        '           AGIT.KorrDivTerm   è correcting Dividendentermin
        '           AGIT.KorrVerf      
        '           AGIT.ContBackw     
        '           AGIT.GesGr         è sum actpos
        '           AGIT.GesPoGr        
        '           Eingb.HdtNchst     è skips dates without data
        '------------------------------------------------------------------------
        Dim Ez As String
        ' 1001 slots; reading stops at 999 lines, so the "" sentinel written after the last line
        ' always fits, and Strtgfbea relies on that empty line to end the final block.
        Dim Bzeil(1000) As String
        Dim fs As FileStream
        Dim sr As StreamReader
        Dim iez As Integer
        Dim istc As Integer
        Dim hlpmrkt As String
        Try
            Call StrMrktchange()
            Ez = Tp_13
            GP9FlDiv = "i"
            EstepPaz = 0
            ' Any other mds value keeps Ez at Tp_13, so the default path is read.
            If mds = 0 Then Ez = flnm
            If mds = 1 Then
                Dim ofdlg As New OpenFileDialog
                ofdlg.Filter = "Textdateien (*.txt)|*.txt|Alle Dateien (*.*)|*.*"
                Dim hlpds() As String
                ' The dialog starts in the folder of the last strategy chosen in this session,
                ' else of BPfadld; TrPfDtn returns the file name at index 0 and the folder at
                ' index 1.
                If LadSpeich = "" Then
                    hlpds = TrPfDtn(BPfadld)
                Else
                    hlpds = TrPfDtn(LadSpeich)
                End If
                ofdlg.InitialDirectory = hlpds(1)
                ofdlg.FileName = hlpds(0)
                Dim result = ofdlg.ShowDialog()
                If result <> DialogResult.OK Then 'Nichts ausgewählt
                    Strategiefilelesen = "Fehler"
                    Exit Function
                End If
                Ez = ofdlg.FileName
                If Ez = "" Then
                    Strategiefilelesen = "Fehler"
                    Exit Function
                End If
                BPfadld = ofdlg.FileName
                LadSpeich = ofdlg.FileName
                ' For dialog loads the strategy name comes from the chosen file name without
                ' folder and extension; for other loads it is taken from block 7 instead.
                BStrtgname = IODextr(BPfadld)
            End If
            'Datei lesen
            'Read file
            ReDim Bzeil(1000)
            ' A missing file returns "Fehler" before any global has been changed by the parser,
            ' although the resets above have already run.
            If Not File.Exists(Ez) Then
                Strategiefilelesen = "Fehler"
                Exit Function
            End If
            fs = New FileStream(Ez, FileMode.Open)
            sr = New StreamReader(fs)
            iez = 0
            Bzeil(0) = ""
            ' Stops at the end of the stream or after 999 lines, whichever comes first; lines
            ' beyond 999 are never read.
            While Not (sr.Peek() = -1 Or iez = 999)
                Bzeil(iez) = sr.ReadLine()
                iez = iez + 1
            End While
            Bzeil(iez) = ""
            sr.Close() 'Datei schliessen
            ' Fewer than 20 lines cannot hold the mandatory blocks, so such input is rejected
            ' before parsing.
            If iez < 20 Then
                Strategiefilelesen = "Fehler"
                Exit Function
            End If
            '
            ' Meldungsbereich
            ' ----------------
            hlpmrkt = EMarkt
            ' bed1(0) is the status and bed1(1) onward are the values in the order of the block's
            ' lines, so these indices must follow the layout Strategiefileschreiben writes for
            ' block 1.
            Dim bed1() As String = Strtgfbea(Bzeil, "1*")
            If bed1(0) = "Fehler" Then
                Strategiefilelesen = "Fehler"
                Exit Function
            End If
            EBrse = bed1(1)
            EHdt = Vali("&H" & bed1(2))
            EMarkt = bed1(3) ' Markt
            ' The writer pads EMarkt with underscores to eight characters; removing every
            ' underscore restores the stored name.
            EMarkt = Replace(EMarkt, "_", "")
            Ehve = bed1(4)
            ' The value read from the text is replaced, so the historical volatility mode is
            ' always "S" after loading.
            Ehve = "S"
            EHV = Vals(bed1(5))
            EHVT = Vals(bed1(6))
            ' A zero volatility, including a missing or unparsable value, selects the defaults 17
            ' and 90 for both the value and its period.
            If EHV = 0.0F Then
                EHV = 17
                EHVT = 90
            End If
            EHVnF = Vals(bed1(7))
            EHVnFT = Vals(bed1(8))
            If EHVnF = 0.0F Then
                EHVnF = 17
                EHVnFT = 90
            End If
            EVortrag = Vals(bed1(9))
            EIDF = Vals(bed1(10))
            EBzvO = Vals(bed1(11))
            EBzvF = Vals(bed1(12))
            EBUr1 = bed1(14) 'Underlyingtyp
            EBUr2 = bed1(15)
            ' Detail label of the underlying built from the underlying type letter; block 11 may
            ' later replace it with an explicit label.
            EBDtlbl = "DE" & EBUr1 & "_____0A"
            EATbeD = Vali(bed1(16))
            EDfrq = Vali(bed1(17))
            EGai = bed1(18)
            ESeSe = bed1(19)

            'Ex-Dividendendaten
            bed1 = Strtgfbea(Bzeil, "2*")
            If bed1(0) = "Fehler" Then
                Strategiefilelesen = "Fehler"
                Exit Function
            End If
            ' Clears the dividend dates for indices 0 to 60 so entries of a previous strategy do
            ' not survive a shorter list.
            For istc = 0 To 60
                EExDD(istc) = 0
                EExDD(istc) = 0
            Next
            istc = 0
            Dim ic = 1
            ' Reads date/value pairs from field 1 until the next field slot is Nothing; Strtgfbea
            ' leaves every unused slot Nothing, so the loop ends after the last pair. The body
            ' runs at least once, so an empty block still writes one zero pair.
            Do
                EExDD(istc) = Vali("&H" & bed1(ic))
                EExD(istc) = Vals(bed1(ic + 1))
                ic = ic + 2
                istc = istc + 1
            Loop Until bed1(ic) = Nothing

            ' Optionsdatensätze (Option data sets)
            bed1 = Strtgfbea(Bzeil, "3*") 'Optionsdatensätze
            If bed1(0) = "Fehler" Then
                Strategiefilelesen = "Fehler"
                Exit Function
            End If
            ' Rows 2 to 16 are first set inactive, so rows not present in the text do not keep
            ' trades of the previously loaded strategy.
            Call OBZeilenloeschen() 'Initialize records
            istc = 1
            ic = 1
            ' Each option row has 13 fields in fixed order: trade flag, buy/sell, put/call,
            ' trading day (hex), underlying price, expiry (hex), strike, premium, contract count,
            ' days to run, implied volatility, interest and implied dividend; the writer emits 16
            ' such rows.
            Do
                ETra(istc) = bed1(ic)
                EObs(istc) = bed1(ic + 1)
                EOPC(istc) = bed1(ic + 2)
                EOHdt(istc) = Vali("&H" & bed1(ic + 3))
                EKU(istc) = Vals(bed1(ic + 4))
                EVT(istc) = Vali("&H" & bed1(ic + 5))
                ESt(istc) = Vals(bed1(ic + 6))
                EPr(istc) = Vals(bed1(ic + 7))
                EKA(istc) = Vali(bed1(ic + 8))
                ELz(istc) = Vali(bed1(ic + 9))
                EIV(istc) = Vals(bed1(ic + 10))
                EZins(istc) = Vals(bed1(ic + 11))
                EOdiv(istc) = Vals(bed1(ic + 12))
                ic = ic + 13
                istc = istc + 1
            Loop Until bed1(ic) = Nothing

            'Detailblocklabel setzen (Set detail block label)
            Dim hlpx As String = "DEEO35E_1A"
            If EBUr1 = "E" Then hlpx = "DEEO35E_1A"
            If EBUr1 = "C" Then hlpx = "DECO35E_1A"
            If EBUr1 = "A" Then hlpx = "DEAO35A_1A"
            If EBUr1 = "F" Then hlpx = "DEFO35E_1A"
            For istc = 1 To 16
                EODtlbl(istc) = hlpx
            Next

            bed1 = Strtgfbea(Bzeil, "4*") 'Basiswertdatensätze (Underlying record)
            If bed1(0) = "Fehler" Then
                Strategiefilelesen = "Fehler"
                Exit Function
            End If
            istc = 1
            ic = 1
            ' Underlying rows carry 10 fields each; type "U" gets the plain underlying label and
            ' any other type the future label.
            Do
                EBTra(istc) = bed1(ic)
                EBbs(istc) = bed1(ic + 1)
                EBTyp(istc) = bed1(ic + 2)
                If EBTyp(istc) = "U" Then
                    EUFDtlbl(istc) = "DE" & EBUr1 & "_____0A"
                Else
                    EUFDtlbl(istc) = "DE" & EBUr1 & "F____1A"
                End If
                EBHdt(istc) = Vali("&H" & bed1(ic + 3))
                EBKU(istc) = Vals(bed1(ic + 4))
                EBVT(istc) = Vali("&H" & bed1(ic + 5))
                EBKA(istc) = Vali(bed1(ic + 6))
                EBLz(istc) = Vali(bed1(ic + 7))
                EBzins(istc) = Vals(bed1(ic + 8))
                EBBzvh(istc) = Vals(bed1(ic + 9))
                ic = ic + 10
                istc = istc + 1
            Loop Until bed1(ic) = Nothing

            bed1 = Strtgfbea(Bzeil, "5*") 'Gruppierungsoptionsdatensätze
            If bed1(0) = "Fehler" Then
                Strategiefilelesen = "Fehler"
                Exit Function
            End If
            istc = 1
            ic = 1
            Do
                EGO(istc) = Vali(bed1(ic))
                ' Grouping numbers are limited to 1 to 4; anything else, including a missing or
                ' zero value, becomes 1.
                If EGO(istc) <= 0 Or EGO(istc) >= 5 Then EGO(istc) = 1
                ic = ic + 1
                istc = istc + 1
            Loop Until bed1(ic) = Nothing

            bed1 = Strtgfbea(Bzeil, "6*") 'Gruppierungsbasiswertdatensätze
            If bed1(0) = "Fehler" Then
                Strategiefilelesen = "Fehler"
                Exit Function
            End If
            istc = 1
            ic = 1
            Do
                EGB(istc) = Vali(bed1(ic))
                If EGB(istc) <= 0 Or EGB(istc) >= 5 Then EGB(istc) = 1
                ic = ic + 1
                istc = istc + 1
            Loop Until bed1(ic) = Nothing

            bed1 = Strtgfbea(Bzeil, "7*") 'Angaben Befehlsdatei
            ' Block 7 and all blocks after it are optional; a missing block jumps to the next
            ' label and keeps the defaults already set.
            If bed1(0) = "Fehler" Then GoTo F7a
            If mds <> 1 Then BStrtgname = bed1(1)
            If BStrtgname = " " Then BStrtgname = "Kein Strategiename definiert"
            BNotiztext = bed1(4)
            Try
                ' Only for a path containing "$last.txt" after its first character and only while
                ' no dialog path is known: the stored load path is adopted if that file still
                ' exists.
                If LadSpeich = "" And InStr(flnm, "$last.txt") > 1 Then 'Ladedaten file
                    LadSpeich = bed1(3)
                    If Not File.Exists(LadSpeich) Then LadSpeich = ""
                End If
            Catch ex As Exception
                '
            End Try

F7a:        bed1 = Strtgfbea(Bzeil, "8*") 'Sperrzeilen
            If bed1(0) = "Fehler" Then GoTo F8a
            iez = 1
            istc = 1
            ' Up to 16 records of four fields each: record n starts at field (n-1)*4+1, so record
            ' 2 reads fields 5 to 8.
            Do Until bed1(iez) = Nothing Or iez = 17
                istc = (iez - 1) * 4 + 1 ' 4 Felder pro Datensatz lesen
                EseHSt(iez) = Vals(bed1(istc))
                EseHPr(iez) = Vals(bed1(istc + 1))
                EseLSt(iez) = Vals(bed1(istc + 2))
                EseLPr(iez) = Vals(bed1(istc + 3))
                iez = iez + 1
            Loop

F8a:        bed1 = Strtgfbea(Bzeil, "9*") 'Stempeneinstellungen
            If bed1(0) = "Fehler" Then GoTo F9a
            ESmpkr = Vals(bed1(1))
            ESmplr = Vals(bed1(2))
            ESmpkIV = Vals(bed1(3))
            ESmplIV = Vals(bed1(4))
            ESmW = Vals(bed1(5))
            ESmBt = Vali(bed1(6))

F9a:        bed1 = Strtgfbea(Bzeil, "10*") 'Tageshandelszeit und Auslenkung
            If bed1(0) = "Fehler" Then GoTo F10a
            VahmT = Vali(bed1(1))
            VauslT = Vali(bed1(2))
            Vausl = Vals(bed1(3))

' BUBRSE stays empty when block 11 is missing, which enables the market-list ISIN lookup after
' parsing.
F10a:       Dim BUBRSE = ""
            bed1 = Strtgfbea(Bzeil, "11*") 'Detailblockbezeichnung Underlyingdaten  (Detail block designation)
            If bed1(0) = "Fehler" Then GoTo F11a
            EBDtlbl = Trim(bed1(1))
            BUBRSE = Trim(bed1(2))
            ' An ISIN from block 11 wins over the market-list lookup that runs after parsing.
            EISIN = BUBRSE

F11a:       bed1 = Strtgfbea(Bzeil, "12*") 'Detailblockbezeichnung Optionsdaten
            If bed1(0) = "Fehler" Then GoTo F12a
            For istc = 1 To 16
                Try
                    EODtlbl(istc) = bed1(istc)
                Catch ex As Exception
                    Exit For
                End Try
            Next

F12a:       bed1 = Strtgfbea(Bzeil, "13*") 'Detailblockbezeichnung Underlyingoptionsdaten
            If bed1(0) = "Fehler" Then GoTo F13a
            For istc = 1 To 2
                Try
                    EUFDtlbl(istc) = bed1(istc)
                Catch ex As Exception
                    Exit For
                End Try
            Next

' European/American type defaults to "A" when block 14 is absent.
F13a:       EeaOT = "A"
            bed1 = Strtgfbea(Bzeil, "14*") 'Option European/American Art
            If bed1(0) = "Fehler" Then GoTo F14a
            EeaOT = bed1(1)

' Cost-of-carry defaults used when block 15 is absent; ECtBwAEZi starts at 1 while the other two
' start at 0.
F14a:       ECoc = 0.0#
            ECtBwAEt = 0.0#
            ECtBwAEZi = 1.0#
            bed1 = Strtgfbea(Bzeil, "15*") 'Cost of carry Backwardation
            If bed1(0) = "Fehler" Then GoTo F15a
            ECoc = Vals(Trim(bed1(1)))
            ECtBwAEt = Vals(Trim(bed1(2)))
            ECtBwAEZi = Vals(Trim(bed1(3)))

' Gut stays 1 only if block 16 exists and all four exercise values pass their range checks;
' otherwise they are zeroed and, after the recalculation, EAuserlb is recomputed by AusuebErlbns.
F15a:       Dim Gut As Integer = 1
            EAPosi = 0
            EADatum = 0
            EAusuebg = 0
            EAuserlb = 0
            bed1 = Strtgfbea(Bzeil, "16*") 'Optionsposition ausgeübt
            If bed1(0) = "Fehler" Then GoTo F16a
            EAPosi = Vali(Trim(bed1(1)))
            EADatum = Vali(Trim("&H" & bed1(2)))
            EAusuebg = Vali(Trim(bed1(3)))
            EAuserlb = Vali(Trim(bed1(4)))
            If EAPosi < 0 Or EAPosi > 16 Then Gut = 0 'Check
            ' The same fixed bounds are used elsewhere in this module to accept parsed day values;
            ' a day outside them voids the whole exercise record.
            If EADatum < 427819265 Or EADatum > 542118449 Then Gut = 0
            If EAusuebg < 0 Or EAusuebg > 1 Then Gut = 0
            If EAuserlb < 0 Or EAuserlb > 1 Then Gut = 0
            If Gut = 0 Then
                EAPosi = 0
                EADatum = 0
                EAusuebg = 0
                EAuserlb = 0
            End If
            GoTo F16b
F16a:       Gut = 0
F16b:
            ' Block 17 is read without a status check; field 2 is the language number written
            ' there, and a missing block or value parses to 0 and is clamped to 1 below.
            bed1 = Strtgfbea(Bzeil, "17*") 'Deprkonstante
            F9ESprI = Vali("&H" & Trim(bed1(2))) 'Spracheinstellungsnummer
            If F9ESprI < 1 Or F9ESprI > 6 Then F9ESprI = 1
            GP5Tb1o = 0.0#
            GP5Tb2o = 0.0#
            bed1 = Strtgfbea(Bzeil, "18*") 'DVAU-Orientierungsmarken
            If bed1(0) = "Fehler" Then GoTo F17a
            GP5Tb1o = Vals(bed1(1))
            GP5Tb2o = Vals(bed1(2))
            '
F17a:       For istc = 1 To 16
                EIdCtr(istc) = ""
            Next
            bed1 = Strtgfbea(Bzeil, "19*") 'ID- Kontraktnummer
            If bed1(0) = "Fehler" Then GoTo F18a
            Try
                For istc = 1 To 16
                    EIdCtr(istc) = bed1(istc)
                Next
            Catch ex As Exception
                '
            End Try
F18a:       EDivBov = 0.0#
            bed1 = Strtgfbea(Bzeil, "20*") 'Dividendengutschrift Bovespa
            If bed1(0) = "Fehler" Then GoTo F19a
            Try
                EDivBov = Vals(bed1(1))
                EVortrBov = Vals(bed1(2))
            Catch ex As Exception
                EDivBov = 0.0#
                EVortrBov = 0.0#
            End Try
' For the exchange "FBRSE_10" or an underlying exchange "B3" the carried-forward amount comes from
' block 20, with the dividend credit added when GP9FlDiv is "a".
F19a:       If EBrse = "FBRSE_10" Or BUlBrse = "B3" Then 'Bovespa
                EVortrag = EVortrBov
                If GP9FlDiv = "a" Then EVortrag = EVortrBov + EDivBov
            End If
            '
            CBaltStO = ""
            CBaltStB = ""
            ' Both counts have all blanks removed so the stored text can be compared or parsed
            ' without padding.
            bed1 = Strtgfbea(Bzeil, "21*") 'Anzahl Pos. Opt und Bwrt
            If bed1(0) = "Fehler" Then GoTo F20a
            Try
                CBaltStO = bed1(1)
                CBaltStB = bed1(2)
                CBaltStO = Replace(CBaltStO, " ", "")
                CBaltStB = Replace(CBaltStB, " ", "")
            Catch ex As Exception
                CBaltStO = ""
                CBaltStB = ""
            End Try
F20a:       bed1 = Strtgfbea(Bzeil, "22*") 'Orderart (GTC/DayTrading)
            If bed1(0) = "Fehler" Then GoTo F21a
            Try
                CBSps = Vals(bed1(1))
                RBGTCDAY = Vali(Trim(bed1(2)))
                ' Order type is limited to 0 or 1; other values fall back to 0.
                If RBGTCDAY < 0 Or RBGTCDAY > 1 Then RBGTCDAY = 0
            Catch ex As Exception
            End Try
F21a:       bed1 = Strtgfbea(Bzeil, "23*")
            If bed1(0) = "Fehler" Then GoTo F22a
            Try
                EXAPIVtr = Vali(bed1(1))
                ' Only 0 and 1 are kept; any other value or a read error becomes 0.
                If EXAPIVtr < 0 Or EXAPIVtr > 1 Then EXAPIVtr = 0
            Catch ex As Exception
                EXAPIVtr = 0
            End Try
F22a:       bed1 = Strtgfbea(Bzeil, "24*")
            If bed1(0) = "Fehler" Then GoTo F23a
            Try
                VhistMa = Vali(bed1(1))
                ' History length outside 3 to 1500 falls back to 30.
                If VhistMa < 3 Or VhistMa > 1500 Then VhistMa = 30
            Catch ex As Exception
                VhistMa = 30
            End Try
F23a:       Call EztaTstaCL()
            'Wenn keine ISIN im Strategiefile steht, ISIN des Underlyings aus der Marktliste verwenden
            If BUBRSE = "" And EBrse <> "" And EHdt < 542118449 And EHdt > 427819265 Then
                Dim Xfreq As New OTDatabaseT
                If Lezt(EFxq, EBrse, EHdt) = "Data" Then
                    For istc = 0 To 4999
                        If Bet(istc) = "" Then Exit For
                        If Bet(istc) = EMarkt Then
                            BUBRSE = BetISIN(istc)
                            Exit For
                        End If
                    Next
                End If
            End If
            If BUBRSE <> "" Then EISIN = BUBRSE
            ' With special input enabled the strategy is recalculated; a missing base date,
            ' exchange, day or ISIN aborts with "Fehler".
            If ESeSe = "i" Then 'Strategie eingestellt
                Call ZTgspkt.TgpNeuRechn(0, 0)
                If Bgahdt(EFxq, EBrse) = "No Data" Or EBrse = "" Or EBrse = " " Or EHdt = 0 Or EISIN = "" Then
                    Strategiefilelesen = "Fehler"
                    Exit Function
                End If
                Call EztaTsta(EFxq, EBrse, EHdt, EISIN, EeaOT, 0)
            End If
            If mds = 1 And ESeSe = "i" Then
                ' Strategies whose name starts with "ST_" are moved to the first date in Bghdt
                ' before recalculation, and Agaedef then loads that date's first record.
                If Mid(BStrtgname, 1, 3) = "ST_" Then
                    EHdt = Bghdt(0)
                    Call EztaTsta(EFxq, EBrse, EHdt, EISIN, EeaOT, 0)
                    Call AGIT.Agaedef()
                End If
            End If
            ' Step width is kept when the same market is reloaded automatically; a market change
            ' or any dialog load resets it.
            If hlpmrkt <> EMarkt Then
                Estepschritt = 0.0#
            End If
            If mds = 1 Then
                Estepschritt = 0.0#
            End If
            Estepdifferenz = 0.0#
            ' Every active option row has its EDStk cleared and sets EDVstrtg to "ident".
            For istc = 1 To 16
                If ETra(istc) = "a" Then
                    EDStk(istc) = 0
                    EDVstrtg = "ident"
                End If
            Next
            ' Post-processing order: dividend dates and expiries are corrected before the
            ' contango/backwardation figures are recomputed; AGIT.ContBackw returns the updated
            ' values at indices 4 and 5. Position totals follow, then output and the move to the
            ' next day with data.
            Call AGIT.KorrDivTerm(EExDD, EExD, EHdt)
            Call AGIT.KorrVerf()
            ECoBw = AGIT.ContBackw(ECtBwAEt, ECtBwAEZi, 0)
            ECtBwAEt = ECoBw(4)
            ECtBwAEZi = ECoBw(5)
            Call AGIT.GesGr()
            Call AGIT.GesPoGr()
            Call AGIT.EwritesS("")
            EDivVorteil = DivVorteil()
            If Gut = 0 Then EAuserlb = AusuebErlbns()
            Call HdtNchst()
            '
            BovDivA = BovNsyAnzg(Bghdt(0))
            GrnStr = "a" 'Wert des Strategyanzeigeknopf gesetzt
            GSserberf = "i"
            Call Ausg()
            Strategiefilelesen = "o.k."
            Exit Function
        Catch ex As Exception
            ' Any exception during loading resets the input screen through Eingb.Eingabe.
            Call Eingb.Eingabe("K", 1, "Reset", "0", "") 'reinitialize screen
            Strategiefilelesen = "o.k."
        End Try
    End Function
    ''' <summary>
    ''' Builds the whole strategy in memory and writes it in one call. Every value line is longer
    ''' than 20 characters with its label before a colon, the form Strtgfbea parses; an empty line
    ''' ends each block and "**" ends the text. std 0 writes to Tp_12 under the given name, std 1
    ''' asks for a target in a save dialog and updates stored paths and strategy name, std 2 writes
    ''' a time-stamped copy into Tp_12.
    ''' </summary>
    Public Function Strategiefileschreiben(ByVal [flnm] As String,
                                           ByVal [std] As Integer) As String
        '-----------------------------------------------------------------------------
        'Writes Strategyfile
        '
        'arg                : flnm              Name of Strategyfile
        '                    [std]              0 automatic save
        '                                       1 dialog save
        '                                       2 export only
        '
        'ret                : o.k.  
        '                     Dialog-Abbruch
        '-----------------------------------------------------------------------------
        Dim SfileS, efeld, Au As String
        Dim An As String
        Dim Direkt() As String
        Dim Dverz As Char = "n"
        'Kopfzeilen erstellen
        'Create header
        SfileS = ""
        ' Header lines precede every block label, so Strtgfbea's label search simply passes over
        ' them.
        SfileS = SfileS & "Strategiefile:" & vbCrLf
        SfileS = SfileS & "-------------" & vbCrLf & vbCrLf
        'Meldungsbereich
        'Message block
        SfileS = SfileS & "1*" & vbCrLf
        SfileS = SfileS & "Börse:                     " & EBrse & vbCrLf
        ' Str puts a leading blank before non-negative values; the parser skips blanks after the
        ' colon, so the value starts at its first digit.
        SfileS = SfileS & "Handelstag:               " & Str(Hex(EHdt)) & vbCrLf
        ' Padding to exactly eight characters keeps the line layout fixed; the reader strips the
        ' underscores again.
        efeld = EMarkt & "________" 'Markt
        efeld = Mid(efeld, 1, 8)
        SfileS = SfileS & "Markt:                     " & efeld & vbCrLf
        SfileS = SfileS & "Hst.Vola Fend od. Stdabw:  " & Ehve & vbCrLf
        SfileS = SfileS & "Hst. Volatilität:         " & Str(EHV) & vbCrLf
        SfileS = SfileS & "Hst.Vol.Zeitraum:         " & Str(EHVT) & vbCrLf
        SfileS = SfileS & "Hst.Vol. n. Fend:         " & Str(EHVnF) & vbCrLf
        SfileS = SfileS & "Hst.Vol.n.Fend Ztr:       " & Str(EHVnFT) & vbCrLf
        SfileS = SfileS & "Vortrag:                  " & Str(EVortrag) & vbCrLf
        SfileS = SfileS & "Dividende Future:         " & Str(EIDF) & vbCrLf
        SfileS = SfileS & "Bzgsvrhltns.Optionen:     " & Str(EBzvO) & vbCrLf
        SfileS = SfileS & "Bzgsvrhltns.Future:       " & Str(EBzvF) & vbCrLf
        SfileS = SfileS & "Bzgsvrhltns.V-Future:     0" & vbCrLf
        ' The type letter is the third character of EBDtlbl, matching how the reader builds that
        ' label as "DE" plus the letter.
        SfileS = SfileS & "Underl.-Typ (EBUR1):       " & Mid(EBDtlbl, 3, 1) & vbCrLf
        SfileS = SfileS & "Underl.-Typ (EBUR2):       _" & vbCrLf 'Nur Bovespa
        SfileS = SfileS & "Anz.Tage bis ex Dividende:" & Str(EATbeD) & vbCrLf
        SfileS = SfileS & "Dividenden-Frequenz:      " & Str(EDfrq) & vbCrLf
        SfileS = SfileS & "Gruppierung aktiv/inaktiv: " & EGai & vbCrLf
        SfileS = SfileS & "Sondereingabe aktv/inakv.: " & ESeSe & vbCrLf
        SfileS = SfileS & vbCrLf
        'Ex.Dividendendatum und Wert
        'Ex.Dividende Date and Value
        SfileS = SfileS & "2*" & vbCrLf
        Dim z = 0
        ' Writes dividend pairs until the first zero date or 60 entries; at least one pair is
        ' always written, which the reader's loop expects.
        Do
            ' A leading blank for single-digit row numbers keeps the colons aligned in the text.
            If z < 10 Then An = " " Else An = ""
            SfileS = SfileS & An & Str(z + 1) & "  Ex.Dividende Datum:  " & Str(Hex(EExDD(z))) & vbCrLf
            SfileS = SfileS & An & Str(z + 1) & "  Ex.Dividende Wert :  " & Str(EExD(z)) & vbCrLf
            z = z + 1
        Loop Until EExDD(z) = 0 Or z = 60
        SfileS = SfileS & vbCrLf
        'Optionsdatensätze
        'Option data records
        SfileS = SfileS & "3*" & vbCrLf
        For z = 1 To 16
            If z < 10 Then An = " " Else An = ""
            SfileS = SfileS & An & Str(z) & "  Trade aktiv:          " & ETra(z) & vbCrLf
            SfileS = SfileS & An & Str(z) & "  buy / sell:           " & EObs(z) & vbCrLf
            SfileS = SfileS & An & Str(z) & "  Put / Call:           " & EOPC(z) & vbCrLf
            SfileS = SfileS & An & Str(z) & "  Handelstag:          " & Str(Hex(EOHdt(z))) & vbCrLf
            SfileS = SfileS & An & Str(z) & "  Kurs Underlying:     " & Str(EKU(z)) & vbCrLf
            SfileS = SfileS & An & Str(z) & "  Verfallstag:         " & Str(Hex(EVT(z))) & vbCrLf
            SfileS = SfileS & An & Str(z) & "  Strike:              " & Str(ESt(z)) & vbCrLf
            SfileS = SfileS & An & Str(z) & "  Optionsprämie:       " & Str(EPr(z)) & vbCrLf
            SfileS = SfileS & An & Str(z) & "  Kontraktanzahl:      " & Str(EKA(z)) & vbCrLf
            SfileS = SfileS & An & Str(z) & "  Laufzeit in Tagen:   " & Str(ELz(z)) & vbCrLf
            SfileS = SfileS & An & Str(z) & "  Implizite Vola:      " & Str(EIV(z)) & vbCrLf
            SfileS = SfileS & An & Str(z) & "  Zins:                " & Str(EZins(z)) & vbCrLf
            SfileS = SfileS & An & Str(z) & "  Implzt. Dividende:   " & Str(EOdiv(z)) & vbCrLf
            ' This separator has only one character: it does not end the block, because Strtgfbea
            ' stops only at empty lines, and it adds no value, because lines of 20 characters or
            ' fewer are skipped.
            SfileS = SfileS & " " & vbCrLf
        Next z
        ' The empty line here ends block 3 for the parser; every block below is closed the same
        ' way.
        SfileS = SfileS & vbCrLf
        'Basiswertdatensatz
        'Basis value record
        SfileS = SfileS & "4*" & vbCrLf
        For z = 1 To 2
            If z < 10 Then An = " " Else An = ""
            SfileS = SfileS & An & Str(z) & "  Trade aktiv:          " & EBTra(z) & vbCrLf
            SfileS = SfileS & An & Str(z) & "  buy / sell:           " & EBbs(z) & vbCrLf
            SfileS = SfileS & An & Str(z) & "  Underl.Future Volaft.:" & EBTyp(z) & vbCrLf
            SfileS = SfileS & An & Str(z) & "  Handelstag:          " & Str(Hex(EBHdt(z))) & vbCrLf
            SfileS = SfileS & An & Str(z) & "  Kurs Underlying:     " & Str(EBKU(z)) & vbCrLf
            SfileS = SfileS & An & Str(z) & "  Verfallstag:         " & Str(Hex(EBVT(z))) & vbCrLf
            SfileS = SfileS & An & Str(z) & "  Kontraktanzahl:      " & Str(EBKA(z)) & vbCrLf
            SfileS = SfileS & An & Str(z) & "  Laufzeit in Tagen:   " & Str(EBLz(z)) & vbCrLf
            SfileS = SfileS & An & Str(z) & "  Zins:                " & Str(EBzins(z)) & vbCrLf
            SfileS = SfileS & An & Str(z) & "  Bezugsverhältnis:    " & Str(EBBzvh(z)) & vbCrLf
            SfileS = SfileS & " " & vbCrLf
        Next z
        SfileS = SfileS & vbCrLf
        'Gruppierungsoptionsdatensätze (Grouping options)
        SfileS = SfileS & "5*" & vbCrLf
        For z = 1 To 16
            If z < 10 Then An = " " Else An = ""
            SfileS = SfileS & An & Str(z) & "  Grupprng.Optionen:   " & Str(EGO(z)) & vbCrLf
        Next z
        SfileS = SfileS & vbCrLf
        SfileS = SfileS & "6*" & vbCrLf
        For z = 1 To 2
            If z < 10 Then An = " " Else An = ""
            SfileS = SfileS & An & Str(z) & "  Grupprng.Basiswert:  " & Str(EGB(z)) & vbCrLf
        Next z
        SfileS = SfileS & vbCrLf
        If Len(BNotiztext) = 0 Then BNotiztext = TF8_10 'Strategie ist Neudatei (new file)
        SfileS = SfileS & "7*" & vbCrLf
        SfileS = SfileS & "Name des Strategiefiles:   " & BStrtgname & vbCrLf
        SfileS = SfileS & "Pfad Strategie speichern:  " & BPfadsp & vbCrLf
        ' BPfldhlp already ends with a line break, so the next line is appended directly.
        Dim BPfldhlp = BPfadld & vbCrLf
        If File.Exists(LadSpeich) Then BPfldhlp = LadSpeich & vbCrLf
        SfileS = SfileS & "Pfad Strategie laden:      " & BPfldhlp
        SfileS = SfileS & "Notizen - Text:            " & BNotiztext & vbCrLf
        SfileS = SfileS & vbCrLf
        'Sperrzeilensatz
        'Disabled lines record
        SfileS = SfileS & "8*" & vbCrLf
        For z = 1 To 16
            If z < 10 Then An = " " Else An = ""
            SfileS = SfileS & An & Str(z) & "  Oberer Strike:       " & Str(EseHSt(z)) & vbCrLf
            ' Continuation lines without a row number still exceed 20 characters and contain a
            ' colon, so they count as fields 2 to 4 of each record.
            SfileS = SfileS & "     Obere Prämie:        " & Str(EseHPr(z)) & vbCrLf
            SfileS = SfileS & "     Unterer Strike:      " & Str(EseLSt(z)) & vbCrLf
            SfileS = SfileS & "     Untere Prämie:       " & Str(EseLPr(z)) & vbCrLf
        Next z
        SfileS = SfileS & vbCrLf
        'Stempeneingabe
        SfileS = SfileS & "9*" & vbCrLf
        SfileS = SfileS & "prognstrtr.krzlfndr.Zins: " & Str(ESmpkr) & vbCrLf
        SfileS = SfileS & "prognstrtr.lnglfndr.Zins: " & Str(ESmplr) & vbCrLf
        SfileS = SfileS & "prognstrte.krzlfnde. IV:  " & Str(ESmpkIV) & vbCrLf
        SfileS = SfileS & "prognstrte.lnglfnde. IV:  " & Str(ESmplIV) & vbCrLf
        SfileS = SfileS & "Wingfaktor:               " & Str(ESmW) & vbCrLf
        SfileS = SfileS & "Anzahl Tage von TA => TB: " & Str(ESmBt) & vbCrLf
        SfileS = SfileS & vbCrLf
        'Minuten pro Tag - Auslenkung
        SfileS = SfileS & "10*" & vbCrLf
        SfileS = SfileS & "Tageshandelszeit in Min.: " & Str(VahmT) & vbCrLf
        SfileS = SfileS & "Auslenkung in Tagen:      " & Str(VauslT) & vbCrLf
        SfileS = SfileS & "Auslenkung in % d.Undrl.: " & Str(Vausl) & vbCrLf
        SfileS = SfileS & vbCrLf
        SfileS = SfileS & "11*" & vbCrLf
        SfileS = SfileS & "Underlying Detailblock:    " & EBDtlbl & vbCrLf
        SfileS = SfileS & "Underlying ISIN:           " & EISIN & vbCrLf
        SfileS = SfileS & "Undlng.Brchnungsgrndlg.:   " & Trim(Str(BBgndlg)) & vbCrLf
        SfileS = SfileS & vbCrLf
        SfileS = SfileS & "12*" & vbCrLf
        Dim hlpD As String
        For z = 1 To 16
            If z < 10 Then An = " " Else An = ""
            hlpD = EODtlbl(z)
            hlpD = Trim(hlpD)
            ' Labels not exactly 10 characters long, including empty ones, are written as the
            ' default option label.
            If Len(hlpD) <> 10 Then hlpD = "DEEO35E_1A"
            SfileS = SfileS & An & z & "  Option Detailblock:    " & hlpD & vbCrLf
        Next z
        SfileS = SfileS & vbCrLf
        SfileS = SfileS & "13*" & vbCrLf
        For z = 1 To 2
            If z < 10 Then An = " " Else An = ""
            hlpD = EUFDtlbl(z)
            hlpD = Trim(hlpD)
            If Len(hlpD) <> 10 Then hlpD = "DEEF35E_1A"
            SfileS = SfileS & An & z & "  Basiswert Detailblock: " & hlpD & vbCrLf
        Next z
        SfileS = SfileS & vbCrLf
        SfileS = SfileS & "14*" & vbCrLf
        SfileS = SfileS & "Europ.od.amerik.Opt.-Typ:  " & EeaOT & vbCrLf
        SfileS = SfileS & vbCrLf
        SfileS = SfileS & "15*" & vbCrLf
        SfileS = SfileS & "Cost of Carry:             " & Trim(Str(ECoc)) & vbCrLf
        SfileS = SfileS & "Contng.od.Bckwdtn.zu Vrf.: " & Trim(Str(ECtBwAEt)) & vbCrLf
        SfileS = SfileS & "Ctg.od.Bckwd. man.od.auto: " & Trim(Str(ECtBwAEZi)) & vbCrLf
        SfileS = SfileS & vbCrLf
        SfileS = SfileS & "16*" & vbCrLf
        SfileS = SfileS & "Ausgeübte Optionsposition: " & Str(EAPosi) & vbCrLf
        SfileS = SfileS & "Ausübungsdatum:            " & Str(Hex(EADatum)) & vbCrLf
        SfileS = SfileS & "Ausübungsbdngngn.gültig:   " & Str(EAusuebg) & vbCrLf
        SfileS = SfileS & "Ausübung generell möglich: " & Str(EAuserlb) & vbCrLf
        SfileS = SfileS & vbCrLf
        'DoNotChange!!
        SfileS = SfileS & "17*" & vbCrLf
        ' Derived from RegKNr by fixed arithmetic; the reader does not use this first field of
        ' block 17, only the language number that follows.
        Dim Ri As Integer = Vali(RegKNr)
        Ri = (29580864 - Ri) * 27
        SfileS = SfileS & "Deprkonstante:             " & Trim(CStr(Ri)) & vbCrLf
        SfileS = SfileS & "Spracheinstellungsnummer:  " & Trim(CStr(F9ESprI)) & vbCrLf
        Dim Toub As Char = "0"
        If apiVT = 1 Then Toub = "1"
        SfileS = SfileS & "API (in)aktiv:             " & Toub & vbCrLf
        SfileS = SfileS & vbCrLf
        SfileS = SfileS & "18*" & vbCrLf
        SfileS = SfileS & "Obere Orientierungsmarke:  " & Trim(Str(GP5Tb1o)) & vbCrLf
        SfileS = SfileS & "Untere Orientierungsmarke: " & Trim(Str(GP5Tb2o)) & vbCrLf
        SfileS = SfileS & vbCrLf
        SfileS = SfileS & "19*" & vbCrLf
        Dim BlkB As String = ""
        For z = 1 To 16
            If z < 10 Then BlkB = " " Else BlkB = ""
            SfileS = SfileS & "ID-Kontrakt-Nr. " & BlkB & z & ":         " & EIdCtr(z) & vbCrLf
        Next
        SfileS = SfileS & vbCrLf
        SfileS = SfileS & "20*" & vbCrLf
        SfileS = SfileS & "Bisher angefallene Divid.:  " & Trim(Str(EDivBov)) & vbCrLf
        SfileS = SfileS & "Vortrag d.Neusyn.d.BOVESPA: " & Trim(Str(EVortrBov)) & vbCrLf
        SfileS = SfileS & vbCrLf
        SfileS = SfileS & "21*" & vbCrLf
        SfileS = SfileS & "Anz. offene Pos. d. Opt.:   " & Trim(CBaltStO) & vbCrLf 'Offene Positionen beim Neueinstieg in Bovespa
        SfileS = SfileS & "Anz. offene Pos. d. Bwrt.:  " & Trim(CBaltStB) & vbCrLf
        SfileS = SfileS & vbCrLf
        SfileS = SfileS & "22*" & vbCrLf
        SfileS = SfileS & "Orderspesen:                " & Trim(Str(CBSps)) & vbCrLf
        SfileS = SfileS & "Orderart:                   " & Trim(RBGTCDAY) & vbCrLf
        ' No empty line precedes "23*", so for Strtgfbea block 22 runs on into the value line of
        ' block 23; the reader uses only the first two fields of block 22.
        SfileS = SfileS & "23*" & vbCrLf
        SfileS = SfileS & "Vortrag miteinbeziehen:     " & EXAPIVtr & vbCrLf
        SfileS = SfileS & vbCrLf
        SfileS = SfileS & "24*" & vbCrLf
        SfileS = SfileS & "Marktauswahl hist. Vola:    " & VhistMa & vbCrLf
        SfileS = SfileS & vbCrLf
        SfileS = SfileS & vbCrLf
        ' Strtgfbea treats a line starting with "**" as the end of all blocks, so every block must
        ' be written before it.
        SfileS = SfileS & "**" & vbCrLf
        SfileS = SfileS & vbCrLf
        '
        If [std] = 0 Then
            Direkt = Directory.GetFileSystemEntries(Tp_11)
            For z = 0 To Direkt.Length - 1
                If Direkt(z) & "\" = Tp_12 Then Dverz = "j"
            Next z
            If Dverz = "n" Then Directory.CreateDirectory(Tp_12)
            My.Computer.FileSystem.WriteAllText(Tp_12 & [flnm] & ".txt", SfileS, False)
        End If
        If [std] = 1 Then
            ' DateString has the form MM-dd-yyyy and TimeString HH:mm:ss, so the proposed name
            ' becomes "$_yyMMdd_HHmmss.txt".
            Dim dat1 = DateString
            dat1 = Mid(dat1, 9, 2) & Mid(dat1, 1, 2) & Mid(dat1, 4, 2)
            Dim zeit1 = TimeString
            zeit1 = Mid(zeit1, 1, 2) & Mid(zeit1, 4, 2) & Mid(zeit1, 7, 2)
            Dim gefilename = "$_" & dat1 & "_" & zeit1 & ".txt"
            ChDir(Tp_11)
            Dim fpf As String
            Dim fdn As String
            Dim fdnlgth As Integer
            Dim lw As Integer
            Dim sdnm As String
            Dim Dialog1 As SaveFileDialog = New SaveFileDialog()
            ' Without a strategy name the suggested file lies in BPfadsp under the time-stamped
            ' name; otherwise the last used path is split into name and folder.
            If BStrtgname = "" Then
                Dialog1.FileName = BPfadsp & gefilename
            Else
                Dialog1.FileName = LadSpeich
                Dim hlpds() As String
                hlpds = TrPfDtn(LadSpeich)
                Dialog1.FileName = hlpds(0)
                Dialog1.InitialDirectory = hlpds(1)
            End If
            Dialog1.Filter = "Textdateien (*.txt)|*.txt|Alle Dateien (*.*)|*.*"
            Dim result = Dialog1.ShowDialog()
            If result <> DialogResult.OK Then  'kein File ausgewählt
                Strategiefileschreiben = "Dialog-Abbruch"
                Exit Function
            End If
            sdnm = Dialog1.FileName
            If sdnm <> "" Then
                LadSpeich = Dialog1.FileName
                fdnlgth = Len(sdnm)
                ' lw ends as the position of the last slash or backslash, splitting folder (with
                ' its separator) from the file name.
                For z = 1 To fdnlgth
                    If Mid(sdnm, z, 1) = "\" Or Mid(sdnm, z, 1) = "/" Then
                        lw = z
                    End If
                Next z
                fpf = Mid(sdnm, 1, lw)
                fdn = Mid(sdnm, lw + 1, fdnlgth - lw)
                fdnlgth = Len(fdn)
                lw = 0
                ' The name is cut at its last dot and ".txt" is appended, so any chosen extension
                ' is replaced; a name without a dot only gets ".txt" added.
                For z = 1 To fdnlgth
                    If Mid(fdn, z, 1) = "." Then lw = z
                Next z
                If lw > 0 Then fdn = Mid(fdn, 1, lw - 1)
                BStrtgname = fdn
                fdn = fdn & ".txt"
                Au = fpf & fdn
                My.Computer.FileSystem.WriteAllText(Au, SfileS, False)
                BPfadsp = fpf
                Call Ausg()
            End If
        End If
        'Export auf Textdatei
        If [std] = 2 Then
            Dim Dat = DateString
            Dat = Mid(Dat, 9, 2) & Mid(Dat, 1, 2) & Mid(Dat, 4, 2)
            Dim Zeit = TimeString
            Zeit = Mid(Zeit, 1, 2) & Mid(Zeit, 4, 2) & Mid(Zeit, 7, 2)
            Dim Stgna = "$_" & Dat & "_" & Zeit & ".txt"
            Dim A1 = Tp_12 & Stgna
            My.Computer.FileSystem.WriteAllText(A1, SfileS, False)
        End If
        Strategiefileschreiben = "o.k ."
    End Function
    Public Function TrPfDtn(ByVal PfadG As String) As String()
        '-------------------------------------------------------------------------
        'Separate path and name
        '
        'arg:       PfadG       String path with name
        '
        'ret:       PfadK(0)    Name of Strategiefile
        '           PfadK(1)    Path of Strategiefile
        '-------------------------------------------------------------------------
        Dim PfadK(2) As String
        ' The array has three slots but only indices 0 and 1 are filled; for a bare file name
        ' Path.GetDirectoryName returns an empty folder.
        Dim Name As String
        Dim Pfad As String
        Try
            Name = Path.GetFileName(PfadG)
            Pfad = Path.GetDirectoryName(PfadG)
            PfadK(0) = Name
            PfadK(1) = Pfad
        Catch ex As Exception
            ' A path that Path rejects yields "$last.txt" and BPfadsp instead.
            PfadK(0) = "$last.txt"
            PfadK(1) = BPfadsp
        End Try
        TrPfDtn = PfadK
        Exit Function
    End Function
    ''' <summary>
    ''' Uploads one file as a multipart/form-data POST whose body is the part header, the raw file
    ''' bytes and the closing boundary. ContentLength is computed beforehand from these three sizes,
    ''' so it must equal exactly what is written. The boundary is a random name from
    ''' Path.GetRandomFileName, and exceptions reach the caller.
    ''' </summary>
    Public Sub VDMIC(ByVal Quelle As String, ByVal Ziel As String, ByVal nme As String)
        'File upload to Server
        Dim request As Net.HttpWebRequest = Net.HttpWebRequest.Create(Ziel)
        Dim bndry As String = System.IO.Path.GetRandomFileName()
        Dim strBuilder As New StringBuilder
        Dim formdata As Byte()
        Dim footr As Byte() =
            System.Text.Encoding.ASCII.GetBytes("" & vbNewLine & "--" & bndry & "--" & vbNewLine)
        strBuilder.AppendLine("--" & bndry)
        strBuilder.Append("Content-Disposition: form-data; name=""" & nme & """;")
        strBuilder.AppendFormat("filename=""{0}""", System.IO.Path.GetFileName(Quelle))
        strBuilder.AppendLine()
        strBuilder.AppendLine("Content-Type: application/octet-stream")
        strBuilder.AppendLine()
        formdata = System.Text.Encoding.UTF8.GetBytes(strBuilder.ToString)
        request.ContentType = "multipart/form-data; boundary=" & bndry
        request.ContentLength = (formdata.Length + (New FileInfo(Quelle)).Length + footr.Length)
        request.Method = "POST"
        ' Lets pending window messages run before the blocking connection is opened.
        Application.DoEvents()
        Dim rqstStrm As System.IO.Stream = request.GetRequestStream() 'Verbindungsherstellung
        rqstStrm.Write(formdata, 0, formdata.Length)
        Dim Rundd() As Byte = My.Computer.FileSystem.ReadAllBytes(Quelle)
        rqstStrm.Write(Rundd, 0, Rundd.Length)  'Datei an Server senden
        rqstStrm.Write(footr, 0, footr.Length)
        rqstStrm.Close() 'Upload und Verbindung schliessen
        ' The response is requested only to complete the exchange and is closed unread.
        request.GetResponse().Close()
        rqstStrm.Dispose()
    End Sub
    ''' <summary>
    ''' Downloads the address as text with WebClient; any failure returns an empty string.
    ''' </summary>
    Public Function PIaufruf(ByVal adra As String) As String
        'Post Html-Site Invokation
        '-------------------------
        Dim wc As New Net.WebClient
        Dim resultw As String = ""
        Try
            Application.DoEvents()
            resultw = wc.DownloadString(adra)
        Catch ex As Exception
            resultw = ""
        End Try
        wc.Dispose()
        PIaufruf = resultw
        Exit Function
    End Function
    ''' <summary>
    ''' Row 1 of the option positions keeps its flags; rows 2 to 16 and both underlying rows become
    ''' inactive in all three flag arrays.
    ''' </summary>
    Public Sub OBZeilenloeschen()
        For I = 2 To 16
            ETra(I) = "i"
            ETraa(I) = "i"
            ETraax(I) = "i"
        Next I
        For I = 1 To 2
            EBTra(I) = "i"
            EBTraa(I) = "i"
            EBTraax(I) = "i"
        Next I
    End Sub
    'Individuelle Hilfe Menu-, Windows-, Anzeigeheader
    'Individual help menu, windows, display header
    'called by Fkt F9 
    Public Sub DHlpMw()
        If F9hlpm And F9HlpUst = "i" Then 'Hilfemenu aktiv, aber unsichtbar
            F9HlpUst = "a"
            Call DHlpMwFa()
            Exit Sub
        End If
        If F9hlpm And F9HlpUst = "a" Then 'Hilfemenu aktiv und sichtbar
            F9HlpUst = "i"
            F9hlpm = False
            Call DHlpMwFa()
            Exit Sub
        End If
        If Not F9hlpm Then 'Hilfemenu inaktiv
            F9hlpm = True
            F9HlpUst = "i"
            Call DHlpMwFa()
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Colour per state: Bgw for active-hidden, Vfbr for active-visible, Vbsf for inactive; only
    ''' windows whose open flags are "a" are recoloured.
    ''' </summary>
    Public Sub DHlpMwFa()
        Dim farbe As Color
        If F9hlpm And F9HlpUst = "i" Then 'Hilfemenu aktiv, aber unsichtbar
            farbe = Bgw
        End If
        If F9hlpm And F9HlpUst = "a" Then 'Hilfmenu aktiv und sichtbar
            farbe = Vfbr
        End If
        If Not F9hlpm Then farbe = Vbsf
        If Smmdlng = "a" Then Smdst.LHlpUst.BackColor = farbe
        If Straktiv = "a" Then fmStrategie.LHlpUst.BackColor = farbe
        If GSentwFl = "a" Then GSentw.LHlpUst.BackColor = farbe
        If COMBOFl = "a" Then FrmCMBO.LHlpUst.BackColor = farbe
        If StrAusw = "a" Then BtVerlf.AwHlpUst.BackColor = farbe
    End Sub
    'Strtgfbea          Strategyfileblockbearbeitung = editing
    '------------------------------------------
    'ret.              "o.k." 
    '                  "Fehler" 
    'egbf          Eingabestrategyfilefield  
    'vg            Vergleichsgrösse = comparative variable->"1*"-"24*"     
    Public Function Strtgfbea(ByVal egbf() As String, ByVal [vg] As String) As String()
        '-----------------------------------------------------------------------------
        'edit strategyfileblocks
        '
        'arg.               
        '                   egbf()          field of lines in Strategyfiles
        '                   vg              block label ("1*" - "24*")
        'ret.               (0) o.k. / Fehler, (1..) values of the block
        '-----------------------------------------------------------------------------
        Dim hlArrowGrr As Integer = egbf.Length
        Dim Erg(hlArrowGrr) As String
        Dim Teil As String
        Dim xa As Integer = -1
        Erg(0) = "o.k."
        Do
            xa = xa + 1
        Loop Until xa = hlArrowGrr - 1 Or Mid(Trim(egbf(xa)), 1, 3) = [vg] Or Mid(egbf(xa), 1, 2) = "**"
        ' Reaching the last line or "**" before the label means the block is absent; a block
        ' placed after "**" is never found.
        If xa = hlArrowGrr - 1 Or Mid(egbf(xa), 1, 2) = "**" Then
            Erg(0) = "Fehler"
            Return Erg
        End If ' Section not found
        Dim b As Integer = 1
        xa = xa + 1
        Do
            Dim lx = Len(egbf(xa))
            If lx > 20 Then 'Feldbezeichnung bis ":" überspringen
                Dim ch As Integer = 1
                ' A line over 20 characters without a colon leaves ch at lx + 1 after the next
                ' step, so its value becomes the empty string.
                Do While Not (Mid(egbf(xa), ch, 1) = ":" Or ch = lx) 'search for ":"
                    ch = ch + 1
                Loop
                ch = ch + 1
                Do While Not (Mid(egbf(xa), ch, 1) <> " " Or ch = lx) ' search not " "
                    ch = ch + 1
                Loop
                ' Example: "Börse:" followed by blanks and "FBRSE_1" yields "FBRSE_1"; trailing
                ' blanks on the line are kept in the value.
                Teil = Mid(egbf(xa), ch, lx - ch + 1)
                Erg(b) = Teil
                b = b + 1
            End If
            xa = xa + 1
        Loop Until egbf(xa) = "" Or xa = hlArrowGrr - 1 Or Mid(egbf(xa), 1, 2) = "**"
        ' Reaching the last array slot or "**" also reports "Fehler", although values collected so
        ' far remain in Erg; a well-formed block ends at an empty line first.
        If xa = hlArrowGrr - 1 Or Mid(egbf(xa), 1, 2) = "**" Then
            Erg(0) = "Fehler"
        End If
        Return Erg
    End Function
    '
    Public Function Dtdf(ByVal St As Integer, ByVal Nd As Integer) As Integer
        '-----------------------------------------------------------------------------
        ' Difference between dates in hex date format (yyyymmdd)
        '
        'arg    :   St-Integer----------> starting date
        '           Nd-Integer----------> ending date
        'ret.   :   Diff-Integer--------> amount of days
        '-----------------------------------------------------------------------------
        If St = 0 Or Nd = 0 Then Dtdf = 1000000 : Exit Function
        Dim sts, nts As String
        Dim t1, y1, tm1, y2, t2, tm2 As Integer
        ' Str puts a leading blank before non-negative values, which the next two lines remove
        ' before the digits are split.
        sts = Str(Hex(St))
        nts = Str(Hex(Nd))
        If Mid(sts, 1, 1) = " " Then sts = Mid(sts, 2, 8)
        If Mid(nts, 1, 1) = " " Then nts = Mid(nts, 2, 8)
        y1 = Vali(Mid(sts, 1, 4))
        tm1 = Vali(Mid(sts, 5, 2))
        t1 = Vali(Mid(sts, 7, 2))
        y2 = Vali(Mid(nts, 1, 4))
        tm2 = Vali(Mid(nts, 5, 2))
        t2 = Vali(Mid(nts, 7, 2))
        Dim objectOne As New DateTime(y1, tm1, t1, 0, 0, 0)
        Dim objectTwo As New DateTime(y2, tm2, t2, 0, 0, 0)
        ' DateDiff counts Nd minus St in whole days, so the result is negative when the end lies
        ' before the start.
        Dtdf = Vali(DateDiff(DateInterval.Day, objectOne.Date, objectTwo.Date, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1).ToString)
        Exit Function
    End Function
    '
    Public Function DtneE(ByVal St As Integer, ByVal nT As Integer) As Integer
        '---------------------------------------------------------------
        'new Dateend
        'arg    :   St-Integer-----------> starting date
        '           nT-Integer-----------> difference in days
        'ret.   :   e-Integer------------> new date
        '---------------------------------------------------------------
        If St < 428867584 Then DtneE = 1000000 : Exit Function
        Dim sts, nts As String
        Dim jahr, monat, tag As Integer
        sts = Str(Hex(St))
        If Mid(sts, 1, 1) = " " Then sts = Mid(sts, 2, 8)
        jahr = Vali(Mid(sts, 1, 4))
        monat = Vali(Mid(sts, 5, 2))
        tag = Vali(Mid(sts, 7, 2))
        Dim datum As New DateTime(jahr, monat, tag, 0, 0, 0)
        ' The invariant culture fixes the positions the Mid calls read: day at 1, month at 4, year
        ' at 7.
        nts = DateAdd("d", nT, datum).ToString("dd.MM.yyyy", System.Globalization.CultureInfo.InvariantCulture)
        Dim tags As String
        tags = Mid(nts, 7, 4) & Mid(nts, 4, 2) & Mid(nts, 1, 2)
        DtneE = Vali("&H" & tags)
        Exit Function
    End Function
    '
    Public Function HtDat() As Integer
        '------------------------------
        'date of systemtime
        'Sub: Today
        '------------------------------
        Dim HTge As String = Today.ToString("dd.MM.yyyy", System.Globalization.CultureInfo.InvariantCulture)
        Dim Jahr, Ats, jahres As String
        Jahr = Mid(HTge, 7, 4)
        Ats = Mid(HTge, 4, 2)
        jahres = Mid(HTge, 1, 2)
        HtDat = Vali("&H" & Jahr & Ats & jahres)
        Exit Function
    End Function
    '
    Public Function DItS(ByVal [hdt] As Integer, ByVal [md] As Integer) As String
        'Convert integer to string
        '-------------------------
        'Datum aus internem Integerformat in Datumstring umwandeln
        Dim ahdtx As String = ""
        Dim Jahr, Ats, Jahres As String
        Try
            ' Takes the year from the upper 16 bits and month and day from the next two bytes,
            ' each as hex text, which for hex-encoded days reproduces their decimal digits; Mid
            ' from position 2 drops the blank Str adds.
            Jahr = Mid(Str(Hex(([hdt] >> 16) And 65535)), 2, 4)
            Ats = Mid(Str(Hex(([hdt] >> 8) And 255)), 2, 4)  'Monat
            Jahres = Mid(Str(Hex([hdt] And 255)), 2, 4)  'Tag
            If Len(Jahres) = 1 Then Jahres = "0" & Jahres
            If Len(Ats) = 1 Then Ats = "0" & Ats
            ' md 1 to 7 choose the layout, with md 5 giving day.month.two-digit-year; any other md
            ' returns an empty string.
            If [md] = 1 Then ahdtx = Jahr & Ats & Jahres
            If [md] = 2 Then ahdtx = Jahr & "_" & Ats & "_" & Jahres
            If [md] = 3 Then ahdtx = Jahr & " " & Ats & " " & Jahres
            If [md] = 4 Then ahdtx = Jahres & " " & Ats & " " & Jahr
            If [md] = 5 Then ahdtx = Jahres & "." & Ats & "." & Mid(Jahr, 3, 2)
            If [md] = 6 Then ahdtx = "_" & Jahr & "_" & Ats & "_" & Jahres & ".dat"
            If [md] = 7 Then ahdtx = Jahres & "." & Ats & "." & Jahr
        Catch ex As Exception
            DItS = "00.00.00"
            Exit Function
        End Try
        DItS = ahdtx
        Exit Function
    End Function
    'Wert(Price) in String gewandelt: 3356,25678 => "3356,256" kurzvariante
    '                                 0,00001 => "0,01^-3"
    '                                 3356000,25678 => "3,36^6"
    Public Function NKTb(ByVal Wrt As Single,
                         ByVal [anzk] As Integer,
                         ByVal [tp] As Integer) As String
        '-----------------------------------------------------------------------------------------
        'convert price value to string
        '
        'arg:       wrt     price value
        '           anzk    Anz Kommastellen in Rückgabewert
        '           tp      =1:  "100000,00"
        '                   =2:  "100000.00"
        '                   =3:  "100.000,05"; Tausendertrennzeichen; Kommastellen auf 4 gekürzt
        '                   =4:  wie 3, aber bei ganzen Zahlen ohne Nachkommastellen
        '                   =5:  wie 3, Kürzung erst ab 10 Mio.
        '
        'Expo:  exponent suffix (^3, ^6, ^9, ^-3, ^-6, ^-9)
        '
        'ret:       NKTb  converted price-value
        '------------------------------------------------------------------------------------------
        Dim s1 As String
        Dim Expo As String = ""
        Dim x As Single
        Dim Kommap As Integer
        Dim z As Integer
        Dim kleiner10k, kleiner10M, kleiner10g As Single
        kleiner10k = 0.0001
        kleiner10M = 0.0000001
        kleiner10g = 0.0000000001
        ' Works on the absolute value and prefixes "-" at the end; digits after the comma are cut,
        ' not rounded, to anzk places.
        If Wrt >= 0 Then x = Wrt Else x = -Wrt
        ' Format follows the current culture; replacing "." with "," makes the comma the decimal
        ' mark for the later position search in either culture.
        s1 = Format(x, "0.0000")
        s1 = s1.Replace(".", ",")
        ' Non-zero values below 0.0001 are multiplied by a thousand, a million or a billion with
        ' suffix ^-3, ^-6 or ^-9 for every tp; later lines overwrite earlier ones, so the largest
        ' applicable scale wins. Example: 0.00005 with anzk 2 gives "0,05^-3".
        If x <> 0 And x < kleiner10k Then
            If x < kleiner10k Then s1 = Format(x * 1000, "0.0000") : Expo = "^-3"
            If x < kleiner10M Then s1 = Format(x * 1000000, "0.0000") : Expo = "^-6"
            If x < kleiner10g Then s1 = Format(x * 1000000000, "0.0000") : Expo = "^-9"
            s1 = s1.Replace(".", ",")
            Kommap = 0
            For z = 1 To Len(s1)
                If Mid(s1, z, 1) = "," Then Kommap = z
            Next z
            ' With anzk 0 the text ends before the comma, leaving only the integer part.
            If [anzk] >= 1 Then s1 = Mid(s1, 1, Kommap + [anzk]) Else s1 = Mid(s1, 1, Kommap - 1)
            If Wrt < 0 Then s1 = "-" & s1
            NKTb = s1 & Expo
            Exit Function
        End If
        'Bedingtes Runden ab 10 K
        If [tp] >= 1 And [tp] <= 4 Then
            ' For tp 1 to 4 values from 10000 upward are divided by a thousand, a million or a
            ' billion with suffix ^3, ^6 or ^9 and shown without decimals because anzk becomes 0;
            ' 25000 becomes "25^3".
            If x <> 0 And x >= 10000 Then
                If x >= 10000 Then s1 = Format(x / 1000, "0.00") : Expo = "^3"
                If x >= 10000000 Then s1 = Format(x / 1000000, "0.00") : Expo = "^6"
                If x >= 10000000000 Then s1 = Format(x / 1000000000, "0.00") : Expo = "^9"
                s1 = s1.Replace(".", ",")
                [anzk] = 0
            End If
            Kommap = 0
            For z = 1 To Len(s1)
                If Mid(s1, z, 1) = "," Then Kommap = z
            Next z
            If [anzk] >= 1 Then s1 = Mid(s1, 1, Kommap + [anzk]) Else s1 = Mid(s1, 1, Kommap - 1)
            If [tp] = 1 Then
                s1 = s1 & Expo
                If Wrt < 0 Then s1 = "-" & s1
                NKTb = s1
                Exit Function
            End If
            If [tp] = 2 Then
                s1 = Replace(s1, ",", ".")
                s1 = s1 & Expo
                If Wrt < 0 Then s1 = "-" & s1
                NKTb = s1
                Exit Function
            End If
            If [tp] = 3 Or [tp] = 4 Then
                If [tp] = 4 And x - Int(x) = 0 Then s1 = Mid(s1, 1, Kommap - 1)
                Dim s11, s12, s13 As String
                s11 = ""
                Dim kz As Integer = 0
                ' Walks the integer digits right to left, inserting F9Trnzi after every third
                ' digit except in front of the first; the reversed text is turned back round
                ' below.
                For z = Kommap - 1 To 1 Step -1
                    s11 = s11 & Mid(s1, z, 1)
                    kz = kz + 1
                    If kz = 3 And z > 1 Then s11 = s11 & F9Trnzi : kz = 0
                Next
                '
                Dim Lgt As Integer
                Lgt = Len(s11)
                s12 = ""
                For z = Lgt To 1 Step -1
                    s12 = s12 & Mid(s11, z, 1)
                Next
                ' Example with F9Trnzi "." and tp 3: 1234.5 with anzk 2 gives "1234,50", regrouped
                ' as "1.234" plus ",50", so "1.234,50".
                s13 = s12 & Mid(s1, Kommap, 5) & Expo
                If Wrt < 0 Then s13 = "-" & s13
                ' Results of eight or more characters without suffix are cut to two decimals, and
                ' to one if still nine or longer: "-9.999,99" becomes "-9.999,9".
                If Len(s13) >= 8 And Expo = "" Then
                    Kommap = 0
                    For z = 1 To Len(s13)
                        If Mid(s13, z, 1) = "," Then Kommap = z
                    Next z
                    If Kommap > 0 Then s13 = Mid(s13, 1, Kommap + 2)
                    If Kommap > 0 And Len(s13) >= 9 Then s13 = Mid(s13, 1, Kommap + 1)
                    s13 = If(s13, "")
                End If
                NKTb = s13
                Exit Function
            End If
        End If
        ' tp 5 scales only from 10 million upward, by a thousand (^3), a million (^6) or a billion
        ' (^9), and trims results of twelve or more characters without suffix.
        If [tp] = 5 Then
            If x <> 0 And x >= 10000000 Then
                If x >= 10000000 Then s1 = Format(x / 1000, "0.00") : Expo = "^3"
                If x >= 10000000000 Then s1 = Format(x / 1000000, "0.00") : Expo = "^6"
                If x >= 10000000000000 Then s1 = Format(x / 1000000000, "0.00") : Expo = "^9"
                s1 = s1.Replace(".", ",")
                [anzk] = 0
            End If
            Kommap = 0
            For z = 1 To Len(s1)
                If Mid(s1, z, 1) = "," Then Kommap = z
            Next z
            If [anzk] >= 1 Then s1 = Mid(s1, 1, Kommap + [anzk]) Else s1 = Mid(s1, 1, Kommap - 1)
            Dim s11, s12, s13 As String
            s11 = ""
            Dim kz As Integer = 0
            For z = Kommap - 1 To 1 Step -1
                s11 = s11 & Mid(s1, z, 1)
                kz = kz + 1
                If kz = 3 And z > 1 Then s11 = s11 & F9Trnzi : kz = 0
            Next
            '
            Dim Lgt As Integer
            Lgt = Len(s11)
            s12 = ""
            For z = Lgt To 1 Step -1
                s12 = s12 & Mid(s11, z, 1)
            Next
            s13 = s12 & Mid(s1, Kommap, 5) & Expo
            If Wrt < 0 Then s13 = "-" & s13
            If Len(s13) >= 12 And Expo = "" Then
                Kommap = 0
                For z = 1 To Len(s13)
                    If Mid(s13, z, 1) = "," Then Kommap = z
                Next z
                If Kommap > 0 Then s13 = Mid(s13, 1, Kommap + 2)
                If Kommap > 0 And Len(s13) >= 13 Then s13 = Mid(s13, 1, Kommap + 1)
                s13 = If(s13, "")
            End If
            NKTb = s13
            Exit Function
        Else
            ' Any tp outside 1 to 5 yields an empty string unless the small-value branch already
            ' returned.
            NKTb = ""
        End If
        Exit Function
    End Function
    Public Function KzTx(ByVal s As Single) As String
        Dim a As String = ""
        ' Decimals by magnitude: none from 1000, exactly two from 10, two to four from 1, two to
        ' six below 1; Format keeps the sign.
        If Math.Abs(s) >= 1000 Then
            a = Format(s, "0")
        ElseIf Math.Abs(s) >= 10 Then
            a = Format(s, "0.00")
        ElseIf Math.Abs(s) >= 1 Then
            a = Format(s, "0.00##")
        Else
            a = Format(s, "0.00####")
        End If
        Return a
    End Function
    'Unterstriche durch Leerzeichen ersetzen
    'Replace underscores with blanks
    Public Function STSk(ByVal [entgn] As String, ByVal [md] As Integer) As String
        Dim z As Integer
        Dim Lnge As Integer = Len([entgn])
        Dim s As String = ""
        Dim a As Char
        ' Only md 1 is handled; every other md returns an empty string.
        If [md] = 1 Then
            For z = 1 To Lnge
                a = Mid([entgn], z, 1)
                If a = "_" Then s = s & " " Else s = s & a
            Next
        End If
        STSk = s
        Exit Function
    End Function
    'Initialize variables in general 
    Public Sub GFDN()
        ' Resets the B-prefixed market tables, the dividend tables and the E-prefixed grouping,
        ' step and blocking values; grouping numbers become 1, the same fallback the reader uses.
        Call EztaTstaCL() ' put to zero
        BStzg = 0
        BEnzg = 0
        Dim hlpx As Integer
        For hlpx = 0 To 99
            BZins(hlpx) = 0.0#
            BZLfz(hlpx) = 0
        Next hlpx
        BSymbol = ""
        BISIN = ""
        BDatum = 0
        BOpen = 0.0
        BHigh = 0.0
        BLow = 0.0
        BClose = 0.0
        BBgndlg = 0.0
        BUr1 = Nothing
        BUr2 = Nothing
        BzvO = 0.0
        BzvF = 0.0
        BTex = 0
        FTDiv = 0.0
        For hlpx = 0 To 59
            BVD(hlpx) = 0
            BVU(hlpx) = 0
            Bz(hlpx) = 0.0
            BSA(hlpx) = 0.0
            Bhz(hlpx) = 0
            BLt(hlpx) = 0
            BODtlbl(hlpx) = ""
        Next hlpx
        For hlpx = 0 To 59
            ' Clears all 60 times 1000 entries of the strike, price and IV tables, indices 0 to 59
            ' by 0 to 999.
            For hlpy = 0 To 999
                Bst(hlpx, hlpy) = 0.0
                BCP(hlpx, hlpy) = 0.0
                BPP(hlpx, hlpy) = 0.0
                BIVC(hlpx, hlpy) = 0.0
                BIVP(hlpx, hlpy) = 0.0
                BID(hlpx, hlpy) = 0.0
                Boz(hlpx, hlpy) = 0
            Next hlpy
        Next hlpx
        For hlpx = 0 To 59
            BF(hlpx) = 0.0
            BFVD(hlpx) = 0
            BFVU(hlpx) = 0
            BFZ(hlpx) = 0.0
            Baz(hlpx) = 0
            BFLt(hlpx) = 0
            BFDtlbl(hlpx) = ""
        Next hlpx
        For hlpx = 0 To 59
            BDi(hlpx) = 0.0
            BDt(hlpx) = 0
            Bdz(hlpx) = 0
        Next hlpx
        BDifrq = 0
        For hlpx = 0 To 16
            EDVerf(hlpx) = 0
            EDStk(hlpx) = 0
        Next hlpx
        For hlpx = 0 To 16
            EGO(hlpx) = 1
        Next hlpx
        EGB(1) = 1
        EGB(2) = 1
        For hlpx = 0 To 16
            Estepst(hlpx) = 0.0
        Next hlpx
        For hlpx = 0 To 16
            EseHSt(hlpx) = 0.0
            EseHPr(hlpx) = 0.0
            EseLSt(hlpx) = 0.0
            EseLPr(hlpx) = 0.0
        Next hlpx
    End Sub
    'Position des nächstgelegenen Verfallstags
    Public Function IOFiolsv(ByVal Verfall As Integer) As Integer
        Dim diff As Integer
        ' Returns the index in BVD with the smallest absolute difference to Verfall. Differences
        ' are taken on the hex-encoded integers rather than in days, which preserves their order
        ' but not the distances across month or year ends. The scan stops at a zero entry, index
        ' 59 or an exact match; element 0 is always examined and any exception returns 0.
        Dim posmin As Integer = 536871169
        Dim pos As Integer = -1
        Dim i As Integer = 0
        Try
            Do
                diff = Math.Abs(Verfall - BVD(i))
                If diff < posmin Then
                    posmin = diff
                    pos = i
                    If posmin = 0 Then IOFiolsv = pos : Exit Function
                End If
                i = i + 1
            Loop Until BVD(i) = 0 Or i = 59 Or diff = 0
            If pos < 0 Then IOFiolsv = 0 : Exit Function Else IOFiolsv = pos
        Catch ex As Exception
            IOFiolsv = 0 : Exit Function
        End Try
        Exit Function
    End Function
    Public Function IOFiols(ByVal st As Integer, ByVal ges As Integer) As Integer
        'Position der Optionsserie mit der gewünschten Laufzeit
        Dim diff, diffalt As Integer
        Dim posmin As Integer = 10000
        Dim pos As Integer = 0
        ' Among expiries on or after st (non-negative Dtdf), picks the one whose remaining days
        ' lie closest to ges; the list ends at the first zero and 0 is returned when none
        ' qualifies. Example: expiries 10, 40 and 75 days away with ges 45 select the 40-day
        ' entry.
        For i As Integer = 0 To 59
            If BVD(i) = 0 Then IOFiols = pos : Exit Function
            diff = Dtdf(st, BVD(i))
            If diff >= 0 Then
                diffalt = diff - ges
                If diffalt < 0 Then diffalt = 0 - diffalt
                If diffalt < posmin Then
                    posmin = diffalt
                    pos = i
                End If
            End If
        Next
        IOFiols = pos
        Exit Function
    End Function
    Public Function IOFiolsf(ByVal st As Integer, ByVal ges As Integer) As Integer
        'Output position future contracts
        Dim diff, diffalt As Integer
        Dim posmin As Integer
        Dim pos As Integer
        Try
            posmin = 10000
            pos = 0
            ' Same selection over BFVD, except that an expiry on st itself is excluded because the
            ' difference must be at least 1.
            For i As Integer = 0 To 59
                If BFVD(i) = 0 Then IOFiolsf = pos : Exit Function
                diff = Dtdf(st, BFVD(i))
                If diff >= 1 Then
                    diffalt = diff - ges
                    If diffalt < 0 Then diffalt = 0 - diffalt
                    If diffalt < posmin Then
                        posmin = diffalt
                        pos = i
                    End If
                End If
            Next
        Catch ex As Exception
            pos = 0
        End Try
        IOFiolsf = pos
        Exit Function
    End Function
    Public Function IOFioss(ByVal Undl As Single, ByVal [li] As Integer, ByVal pabw As Single) As Integer
        'Output position option strike
        'pabw = % Abweichung bei Aufrufposition der Strike 
        '------------------------------------------------
        Dim undlm As Single = Undl + Undl / 100.0F * pabw
        Dim strdiff As Single
        Dim strdifmin As Single = 1000000
        Dim pos As Integer
        Dim i As Integer = 0
        ' The scan ends at the first zero strike or index 999; pos stays 0 if the row is empty.
        Do Until i = 999 Or Bst([li], i) = 0.0
            strdiff = Bst([li], i) - undlm
            ' Turns negative differences positive; values from 0 up to 0.001 are left unchanged.
            If strdiff < 0.001 Then strdiff = -strdiff
            If strdiff < strdifmin Then
                strdifmin = strdiff
                pos = i
            End If
            i = i + 1
        Loop
        Return pos
    End Function
    Public Function IOFiolsst(ByVal Strike As Single, ByVal [li] As Integer) As Integer
        'Output position option strike 
        Dim strdiff As Single
        Dim strdifmin As Single = 100000
        Dim pos As Integer = 0
        Dim i As Integer = 0
        ' Nearest strike in row li, ending at a zero strike, index 999 or an exact match; element
        ' 0 is always compared.
        Do
            strdiff = Math.Abs(Strike - Bst([li], i))
            If strdiff < strdifmin Then
                strdifmin = strdiff
                pos = i
            End If
            i = i + 1
        Loop Until Bst([li], i) = 0.0 Or i = 999 Or strdiff = 0.0
        Return pos
    End Function
    Private Function IODextr(ByVal gpfd As String) As String
        'get file name without path and extension
        If gpfd = "" Then Return ""
        ' Removes the folder up to the last slash or backslash and always drops the last four
        ' characters, which assumes a three-letter extension with its dot.
        Dim gpfn As Integer = 0
        Dim z, ly As Integer
        ly = Len(gpfd)
        For z = 1 To ly
            If Mid(gpfd, z, 1) = "\" Or Mid(gpfd, z, 1) = "/" Then gpfn = z
        Next z
        Return Mid(gpfd, gpfn + 1, ly - gpfn - 4)
        Exit Function
    End Function
    'calculates No for CodeBtn
    Public Function FPNrlesb() As String
        Dim FPer2 As String
        Dim Laufw, GPart, FS As Object
        Laufw = "C:\"
        ' Uses the Scripting.FileSystemObject COM object on drive C:; for DriveType 2, a fixed
        ' drive, its serial number is converted to hex and padded or cut to eight characters,
        ' otherwise "00000000" is returned.
        FS = CreateObject("Scripting.FileSystemObject")
        GPart = FS.GetDrive(Laufw)
        If GPart.DriveType = 2 Then
            FPer2 = Mid(Hex(CInt(GPart.Serialnumber)) & "00000000", 1, 8)
        Else
            FPer2 = "00000000"
        End If
        Return FPer2
        Exit Function
    End Function
    'Lagrange-Interpolation durch vier Stützstellen (Index 1 bis 4)
    Public Function SmKintp(ByVal XWert() As Single, ByVal YWert() As Single, ByVal XPS As Single) As Single
        Dim i, j As Integer
        Dim p1, p1d As Single
        Dim Yinterp As Single = 0.0F
        Dim xr As Integer = 1
        Dim xa As Integer = 4
        ' Cubic Lagrange polynomial through the points at indices 1 to 4; index 0 is ignored.
        ' Neighbouring x pairs (1-2, 2-3, 3-4) closer than 0.00001 are separated by scaling with
        ' 1.0001 so no denominator becomes zero; arrays pass by reference, so the caller sees this
        ' change. Example: x 1, 2, 3, 4 with y 1, 4, 9, 16 gives 6.25 at 2.5.
        If Math.Abs(XWert(1) - XWert(2)) < 0.00001 Then XWert(2) = CSng(XWert(2) * 1.0001)
        If Math.Abs(XWert(2) - XWert(3)) < 0.00001 Then XWert(3) = CSng(XWert(3) * 1.0001)
        If Math.Abs(XWert(3) - XWert(4)) < 0.00001 Then XWert(4) = CSng(XWert(4) * 1.0001)
        For i = xr To xa
            p1 = 1
            For j = xr To xa
                If j <> i Then p1 = p1 * (XPS - XWert(j))
            Next
            p1d = 1
            For j = xr To xa
                If j <> i Then p1d = p1d * (XWert(i) - XWert(j))
            Next
            Yinterp = Yinterp + (p1 / p1d * YWert(i))
        Next
        Return Yinterp
        Exit Function
    End Function
    'Lagrange-Interpolation durch vier Stützstellen, Rechnung in Double
    Public Function SmKintpG(ByVal XWerts() As Single, ByVal YWerts() As Single, ByVal XPSs As Single) As Single
        ' Same interpolation in Double; the inputs need at least five elements because index 0 is
        ' copied too, and separated x values pass through CSng, so they carry Single precision.
        Dim XWert(4), YWert(4) As Double
        XWert(0) = XWerts(0)
        XWert(1) = XWerts(1)
        XWert(2) = XWerts(2)
        XWert(3) = XWerts(3)
        XWert(4) = XWerts(4)
        YWert(0) = YWerts(0)
        YWert(1) = YWerts(1)
        YWert(2) = YWerts(2)
        YWert(3) = YWerts(3)
        YWert(4) = YWerts(4)
        Dim XPS As Double = XPSs
        Dim i, j As Integer
        Dim p1, p1d As Double
        Dim Yinterp As Double = 0.0
        Dim xr As Integer = 1
        Dim xa As Integer = 4
        If Math.Abs(XWert(1) - XWert(2)) < 0.00001 Then XWert(2) = CSng(XWert(2) * 1.0001)
        If Math.Abs(XWert(2) - XWert(3)) < 0.00001 Then XWert(3) = CSng(XWert(3) * 1.0001)
        If Math.Abs(XWert(3) - XWert(4)) < 0.00001 Then XWert(4) = CSng(XWert(4) * 1.0001)
        For i = xr To xa
            p1 = 1
            For j = xr To xa
                If j <> i Then p1 = p1 * (XPS - XWert(j))
            Next
            p1d = 1
            For j = xr To xa
                If j <> i Then p1d = p1d * (XWert(i) - XWert(j))
            Next
            Yinterp = Yinterp + (p1 / p1d * YWert(i))
        Next
        Return CSng(Yinterp)
        Exit Function
    End Function
    'Glättung einer Wertereihe durch Vierpunkt-Interpolation
    Public Function SerIntp(ByVal [XWert]() As Single, ByVal [YWert]() As Single, ByRef [Vf] As Char, ByVal [Anz] As Integer) As Single()
        'arg    Vf-Char-Verfahrensvar.: bei zu wenigen Werten wird abgebrochen und Vf=e zurückgegeben
        '                               falls "r" wird mind. YWert=1,5 gesetzt
        Dim reWert(1) As Single 'Ergebnisgrösse = result size
        reWert(0) = -1
        reWert(1) = 0
        Dim reW() As Single
        Dim xPkt(6), yPkt(6) As Single
        Dim iak, xa As Integer
        Dim Xs As Single
        Dim i As Integer
        xa = XWert.Count - 1 'entspricht upper
        If xa < 5 Then Vf = "e" : Return reWert
        reW = YWert
        Dim anfaWahl As Integer
        ' When the first x is below a fifth of the second, the first point is left out of the
        ' smoothing and later copied from the second.
        If XWert(0) < XWert(1) / 5.0F Then
            anfaWahl = 1 'spline beginnt mit 2.Wert
        Else
            anfaWahl = 0 'spline beginnt mit 1.Wert
        End If
        For iak = 0 To [Anz]
            Xs = XWert(0 + anfaWahl) 'xxxx1
            xPkt(1) = XWert(1 + anfaWahl)
            xPkt(2) = XWert(2 + anfaWahl)
            xPkt(3) = XWert(3 + anfaWahl)
            xPkt(4) = XWert(4 + anfaWahl)
            yPkt(1) = YWert(1 + anfaWahl)
            yPkt(2) = YWert(2 + anfaWahl)
            yPkt(3) = YWert(3 + anfaWahl)
            yPkt(4) = YWert(4 + anfaWahl)
            reW(0 + anfaWahl) = SmKintp(xPkt, yPkt, Xs)
            Xs = XWert(1 + anfaWahl) 'xxxx2
            xPkt(1) = XWert(0 + anfaWahl)
            xPkt(2) = XWert(2 + anfaWahl)
            xPkt(3) = XWert(3 + anfaWahl)
            xPkt(4) = XWert(4 + anfaWahl)
            yPkt(1) = YWert(0 + anfaWahl)
            yPkt(2) = YWert(2 + anfaWahl)
            yPkt(3) = YWert(3 + anfaWahl)
            yPkt(4) = YWert(4 + anfaWahl)
            reW(1 + anfaWahl) = SmKintp(xPkt, yPkt, Xs)
            'mittlere Werte
            For i = 2 + anfaWahl To xa - 2
                Xs = XWert(i) 'xxxx3
                xPkt(1) = XWert(i - 2)
                xPkt(2) = XWert(i - 1)
                xPkt(3) = XWert(i + 1)
                xPkt(4) = XWert(i + 2)
                yPkt(1) = YWert(i - 2)
                yPkt(2) = YWert(i - 1)
                yPkt(3) = YWert(i + 1)
                yPkt(4) = YWert(i + 2)
                reW(i) = SmKintp(xPkt, yPkt, Xs)
            Next i
            'die letzten beiden Werte
            Xs = XWert(xa - 1) 'xxxx4
            xPkt(1) = XWert(xa - 4)
            xPkt(2) = XWert(xa - 3)
            xPkt(3) = XWert(xa - 2)
            xPkt(4) = XWert(xa)
            yPkt(1) = YWert(xa - 4)
            yPkt(2) = YWert(xa - 3)
            yPkt(3) = YWert(xa - 2)
            yPkt(4) = YWert(xa)
            reW(xa - 1) = SmKintp(xPkt, yPkt, Xs)
            Xs = XWert(xa) 'xxxx5
            xPkt(1) = XWert(xa - 4)
            xPkt(2) = XWert(xa - 3)
            xPkt(3) = XWert(xa - 2)
            xPkt(4) = XWert(xa - 1)
            yPkt(1) = YWert(xa - 4)
            yPkt(2) = YWert(xa - 3)
            yPkt(3) = YWert(xa - 2)
            yPkt(4) = YWert(xa - 1)
            reW(xa) = SmKintp(xPkt, yPkt, Xs)
            Xs = XWert(xa) 'xxxx5
            xPkt(1) = XWert(xa - 4)
            xPkt(2) = XWert(xa - 3)
            xPkt(3) = XWert(xa - 2)
            xPkt(4) = XWert(xa - 1)
            yPkt(1) = YWert(xa - 4)
            yPkt(2) = YWert(xa - 3)
            yPkt(3) = YWert(xa - 2)
            yPkt(4) = YWert(xa - 1)
            reW(xa) = SmKintp(xPkt, yPkt, Xs)
            Xs = XWert(xa - 1) 'xxxx4
            xPkt(1) = XWert(xa - 4)
            xPkt(2) = XWert(xa - 3)
            xPkt(3) = XWert(xa - 2)
            xPkt(4) = XWert(xa)
            yPkt(1) = YWert(xa - 4)
            yPkt(2) = YWert(xa - 3)
            yPkt(3) = YWert(xa - 2)
            yPkt(4) = YWert(xa)
            reW(xa - 1) = SmKintp(xPkt, yPkt, Xs)
            'mittlere Werte in absteigender Richtung
            For i = xa - 2 To 2 + anfaWahl Step -1
                Xs = XWert(i)
                xPkt(1) = XWert(i - 2)
                xPkt(2) = XWert(i - 1)
                xPkt(3) = XWert(i + 1)
                xPkt(4) = XWert(i + 2)
                yPkt(1) = YWert(i - 2)
                yPkt(2) = YWert(i - 1)
                yPkt(3) = YWert(i + 1)
                yPkt(4) = YWert(i + 2)
                reW(i) = SmKintp(xPkt, yPkt, Xs)
            Next i
            Xs = XWert(1 + anfaWahl)  'xxxx2
            xPkt(1) = XWert(0 + anfaWahl)
            xPkt(2) = XWert(2 + anfaWahl)
            xPkt(3) = XWert(3 + anfaWahl)
            xPkt(4) = XWert(4 + anfaWahl)
            yPkt(1) = YWert(0 + anfaWahl)
            yPkt(2) = YWert(2 + anfaWahl)
            yPkt(3) = YWert(3 + anfaWahl)
            yPkt(4) = YWert(4 + anfaWahl)
            reW(1 + anfaWahl) = SmKintp(xPkt, yPkt, Xs)
            Xs = XWert(0 + anfaWahl)  'xxxx1
            xPkt(1) = XWert(1 + anfaWahl)
            xPkt(2) = XWert(2 + anfaWahl)
            xPkt(3) = XWert(3 + anfaWahl)
            xPkt(4) = XWert(4 + anfaWahl)
            yPkt(1) = YWert(1 + anfaWahl)
            yPkt(2) = YWert(2 + anfaWahl)
            yPkt(3) = YWert(3 + anfaWahl)
            yPkt(4) = YWert(4 + anfaWahl)
            reW(0 + anfaWahl) = SmKintp(xPkt, yPkt, Xs)
        Next iak
        ' With Vf "r" every value is raised to at least 1.5; afterwards the first value is never
        ' below the second, and Vf is set to "o" as success flag.
        If anfaWahl > 0 Then reW(0) = reW(1)
        If [Vf] = "r" Then 'Vola größer gleich 1,5
            For i = 0 To xa
                If reW(i) <= 1.5 Then reW(i) = 1.5F
            Next i
        End If
        If reW(0) < reW(1) Then reW(0) = reW(1)
        [Vf] = "o"
        Return reW
    End Function
    'Ablesen IV-Konstanz-und Skew-Modus
    Public Function IVSkewModus(ByVal [XW]() As Single, ByVal [CIV]() As Single, ByVal [PIV]() As Single, ByVal [KUL] As Single) As String
        ' Finds the strike index nearest KUL: the first strike above KUL, or its predecessor when
        ' that lies closer. Returns "e" when this index is within the first three, no strike
        ' exceeds KUL, or it is one of the last two. Otherwise compares call and put IV at half
        ' that index, at the index and halfway to the last; any gap above 0.1 gives "Modus 1",
        ' else "Modus 2".
        Dim uU As Integer = XW.Count - 1
        Dim i, i1, i2 As Integer
        For i = 0 To uU
            If XW(i) > [KUL] Then
                If i <= 2 Then
                    Return "e" 'Fehler
                End If
                If Not (Math.Abs(XW(i) - [KUL]) > Math.Abs([KUL] - XW(i - 1))) Then Exit For
                i = i - 1
                Exit For
            End If
        Next i
        If i >= uU - 1 Then
            Return "e" 'Fehler
        End If
        ' CInt rounds halves to even: index 5 gives 2 and index 7 gives 4.
        i1 = CInt(i / 2)
        i2 = CInt((i + uU) / 2)
        If Math.Abs(CIV(i1) - PIV(i1)) > 0.1 Or Math.Abs(CIV(i) - PIV(i)) > 0.1 Or Math.Abs(CIV(i2) - PIV(i2)) > 0.1 Then
            Return "Modus 1"
        End If
        Return "Modus 2"
    End Function
    'Skew erzeugen, die durch den ATM-Punkt geht
    Public Function IVSkewPerfectM1(ByVal [XW]() As Single, ByVal [CIV]() As Single, ByVal [PIV]() As Single, ByVal [KUL] As Single, ByRef [PC] As Char) As Single()
        'XW(), CIV(), PIV() = Zielarrays
        'KUL = Kassakurs (ATM-Punkt)
        'PC = Put oder Call-Position
        Dim r() As Single = {-1.0F, 0.0F}
        ' Closes the call/put IV gap at the strike nearest KUL, found as in IVSkewModus. For "P",
        ' PIV from that index upward becomes CIV minus a gap shrinking linearly to 0 at the last
        ' strike; for "C", CIV from that index down becomes PIV plus a gap shrinking to 0 at index
        ' 0. Example: gap 2, index 6, last index 10 give PIV(6) = CIV(6) - 2, PIV(7) = CIV(7) -
        ' 1.5, up to PIV(10) = CIV(10). Arrays change in place; other PC values return {-1, 0}.
        Dim uU As Integer = XW.Count - 1
        Dim IVddur, IVdazu As Single
        Dim i, poss As Integer
        For i = 0 To uU
            If XW(i) > [KUL] Then
                If i <= 2 Then
                    PC = "e"
                    Return r 'Fehler
                End If
                If Not (Math.Abs(XW(i) - [KUL]) > Math.Abs([KUL] - XW(i - 1))) Then Exit For
                i = i - 1
                Exit For
            End If
        Next i
        ' If no strike exceeds KUL the loop leaves i at uU + 1, and Math.Min brings it back to the
        ' last index.
        poss = Math.Min(i, uU)
        IVddur = CIV(poss) - PIV(poss)
        If PC = "P" Then
            If poss < uU Then
                IVdazu = IVddur / (uU - poss)
            Else
                IVdazu = 0.0F
            End If
            For i = poss To uU
                PIV(i) = CIV(i) - IVddur
                IVddur = IVddur - IVdazu
            Next i
            Return PIV
        ElseIf PC = "C" Then
            If poss > 0 Then
                IVdazu = IVddur / (poss)
            Else
                IVdazu = 0.0F
            End If
            For i = poss To 0 Step -1
                CIV(i) = PIV(i) + IVddur
                IVddur = IVddur - IVdazu
            Next i
            Return CIV
        Else
        End If
        Return r
    End Function
    'Skew erzeugen, die durch den ATM-Punkt geht
    Public Function IVSkewPerfectM2(ByVal [XW]() As Single, ByVal [CIV]() As Single, ByVal [PIV]() As Single, ByVal [KUL] As Single, ByRef [PC] As Char) As Single()
        'XW(), CIV(), PIV() = Zielarrays
        'KUL = Kassakurs (ATM-Punkt)
        'PC = Put oder Call-Position
        Dim r() As Single = {-1.0F, 0.0F}
        ' Same steps and results as IVSkewPerfectM1, including the in-place change of the chosen
        ' array and "e" in PC when the nearest strike lies within the first three.
        Dim uU As Integer = XW.Count - 1
        Dim IVddur, IVdazu As Single
        Dim i, poss As Integer
        For i = 0 To uU
            If XW(i) > [KUL] Then
                If i <= 2 Then
                    PC = "e"
                    Return r 'Fehler
                End If
                If Not (Math.Abs(XW(i) - [KUL]) > Math.Abs([KUL] - XW(i - 1))) Then Exit For
                i = i - 1
                Exit For
            End If
        Next i
        poss = Math.Min(i, uU)
        IVddur = CIV(poss) - PIV(poss)
        If PC = "P" Then
            If poss < uU Then
                IVdazu = IVddur / (uU - poss)
            Else
                IVdazu = 0.0F
            End If
            For i = poss To uU
                PIV(i) = CIV(i) - IVddur
                IVddur = IVddur - IVdazu
            Next i
            Return PIV
        ElseIf PC = "C" Then
            If poss > 0 Then
                IVdazu = IVddur / (poss)
            Else
                IVdazu = 0.0F
            End If
            For i = poss To 0 Step -1
                CIV(i) = PIV(i) + IVddur
                IVddur = IVddur - IVdazu
            Next i
            Return CIV
        Else
        End If
        Return r
    End Function
    'Implizite Volatilität in ATM-Punkt interpolieren
    Public Function IVATMSer(ByVal [st]() As Single, ByVal [IV]() As Single, ByVal [KUL] As Single) As Single
        Dim uU As Integer = st.Count - 1
        Dim i As Integer
        Dim sX(7), IVY(7) As Single
        ' Fewer than five strikes return the fixed 1.5. Otherwise the strikes from two below to
        ' one above the first strike over KUL, with the index clamped so all four exist, feed
        ' SmKintp at KUL; with strikes 0 to 9 and the first above KUL at 5, points 3 to 6 are
        ' used.
        If uU < 4 Then
            Return 1.5
        End If
        For i = 0 To uU
            If st(i) > [KUL] Then
                Exit For
            End If
        Next i
        If i < 2 Then i = 2
        If i > uU - 1 Then i = uU - 1
        sX(1) = st(i - 2)
        sX(2) = st(i - 1)
        sX(3) = st(i)
        sX(4) = st(i + 1)
        IVY(1) = IV(i - 2)
        IVY(2) = IV(i - 1)
        IVY(3) = IV(i)
        IVY(4) = IV(i + 1)
        Return SmKintp(sX, IVY, KUL)
    End Function
    'Alle Serien durcharbeiten 
    Public Function IVATMalleSerien(ByVal [Hpf] As String, ByVal [Bgr] As String, ByVal [Hdts] As String, ByVal ISIN As String) As GSstrukt.IVATMaS()
        'Errechnen und Ausgeben impliz. Vola von ATM
        Dim r(0) As GSstrukt.IVATMaS
        r(0).Erg = "No Data"
        Dim xo As New OTDatabaseModuleT.OTDatabaseT
        ' For every series of the day, averages call and put IV per strike and interpolates it at
        ' the series' OBgl through IVATMSer; an estimate below 1.5, including IVATMSer's fallback,
        ' is marked "No Data". The global RegKfA is passed, not a parameter. A text table goes
        ' into sc(0).GTxt: series of type "E" after the others, separated by a line break when the
        ' type changes, each row with type, an "r" flag for expiries on day 15 to 21, IV, days to
        ' expiry and expiry date.
        Dim OB As GMrkt = GesMrktLadS(Hpf, Bgr, Hdts, ISIN, RegKfA)
        If OB.Erg = "No Data" Then Return r
        Dim ob60 = OB.iOpt.Count - 1
        If ob60 < 0 Then Return r
        Dim sc(ob60) As GSstrukt.IVATMaS
        Dim strp, IVa As Single
        Dim EA As Char
        Dim Vrf, zahlungstag, zei As Integer
        Dim z1 As Integer = Vali("&H" & Hdts)
        For zei = 0 To ob60
            Vrf = Vali("&H" & OB.iOpt(zei).Vrf)
            zahlungstag = Dtdf(z1, Vrf)
            ' hier alle Strikes durchsuchen
            Dim ioz = OB.iOpt(zei).Str.Count - 1
            Dim ba(ioz) As Single
            Dim ia(ioz) As Single
            EA = Mid(OB.iOpt(zei).Dtbl, 7, 1)
            Dim bz As Integer
            For bz = 0 To ioz
                ba(bz) = Vals(OB.iOpt(zei).Str(bz))
                ia(bz) = Vals(OB.iOpt(zei).CIV(bz)) + Vals(OB.iOpt(zei).PIV(bz))
                ia(bz) = ia(bz) / 2.0F
            Next bz
            strp = Vals(OB.iOpt(zei).OBgl)
            IVa = IVATMSer(ba, ia, strp)
            If IVa < 1.5 Then
                sc(zei).Erg = "No Data"
            Else
                sc(zei).Erg = "Data"
            End If
            sc(zei).EATyp = EA
            sc(zei).IV = IVa
            sc(zei).LziT = zahlungstag
            sc(zei).Vrf = Vrf
        Next
        Dim schrift As String = "EA  IV    days   exp." '   Überschrift 
        Dim EA1 As String = "" ' Europäisch/Amerikanisch = E/A (Typ)
        Dim eaL As String = ""
        Dim eaP As String = ""
        Dim zwi As String = ""
        For zei = 0 To ob60
            If EA1 <> "" AndAlso EA1 <> sc(zei).EATyp Then zwi = vbCrLf
            EA1 = sc(zei).EATyp
            ' t3 lays the expiry's hex digits out as dd.mm.yyyy, and t178 is its day number.
            Dim t2 As String = Hex(sc(zei).Vrf)
            Dim t3 As String = Mid(t2, 7, 2) & "." & Mid(t2, 5, 2) & "." & Mid(t2, 1, 4)
            Dim t178 As Integer = Vali(Mid(t3, 1, 2))
            Dim stabr As String
            If t178 >= 15 And t178 <= 21 Then stabr = "r" Else stabr = " "
            If sc(zei).Erg = "No Data" Then
                If EA1 = "E" Then
                    eaP = eaP & vbCrLf & "no data       " & t3
                Else
                    eaL = eaL & vbCrLf & "no data       " & t3
                End If
            Else
                Dim t4 = "     " & sc(zei).LziT
                t4 = Right(t4, 4)
                Dim t5 = "    " & Format(sc(zei).IV, "0.00")
                t5 = Right(t5, 6)
                If EA1 = "E" Then
                    eaP = eaP & vbCrLf
                    eaP = eaP & EA1 & stabr & t5 & " " & t4 & "-" & t3
                Else
                    eaL = eaL & vbCrLf
                    eaL = eaL & EA1 & stabr & t5 & " " & t4 & "-" & t3
                End If
            End If
        Next
        eaL = schrift & eaL & zwi & eaP
        sc(0).GTxt = eaL
        Return sc
        Exit Function
    End Function
    'welche Positionen sind aktiv (Optionen, Underlying, beide, keine)
    Public Function OUBK() As Char
        Dim i As Integer
        ' Bit 1 marks any active option row and bit 2 any active underlying row, giving "O", "U",
        ' "B" for both and "K" for none.
        Dim hlhh As Integer = 0
        For i = 1 To 16
            If ETra(i) = "a" Then hlhh = 1 : Exit For
        Next i
        For i = 1 To 2
            If EBTra(i) = "a" Then hlhh = hlhh Or 2 : Exit For
        Next i
        If hlhh = 1 Then Return "O"
        If hlhh = 2 Then Return "U"
        If hlhh = 3 Then Return "B"
        Return "K"
    End Function
    'neuer Handelstag nach einem Verfallstag einer aktiven Position?
    Public Function neuasgHdt(ByVal naHdt As Integer) As Char
        Dim i As Integer
        ' Returns "e" when naHdt is on or after the expiry of any active option or active future
        ' underlying row ("F"), else "o"; hex-encoded days compare correctly as integers because
        ' their order follows the calendar.
        For i = 1 To 16
            If ETra(i) = "a" And naHdt >= EVT(i) Then Return "e"
        Next i
        For i = 1 To 2
            If EBTra(i) = "a" And EBTyp(i) = "F" And naHdt >= EBVT(i) Then Return "e"
        Next i
        Return "o"
    End Function
    'neuer Verfallstag vor einem Handelstag einer aktiven Position?
    Public Function neuasgVft(ByVal naVft As Integer) As Char
        Dim i As Integer
        ' Returns "e" when naVft is on or before the trading day of an active option or active
        ' future underlying row, else "o".
        For i = 1 To 16
            If ETra(i) = "a" And naVft <= EOHdt(i) Then Return "e"
        Next i
        For i = 1 To 2
            If EBTra(i) = "a" And EBTyp(i) = "F" And naVft <= EBHdt(i) Then Return "e"
        Next i
        Return "o"
    End Function
    'Maus auf vorhandenem Tag
    Public Function MawShdt() As Char
        ' Returns "o" if EHdt equals the trading day of any active row, else "e".
        Dim r As Char = "o"
        Dim i As Integer
        For i = 1 To 16
            If ETra(i) = "a" And EOHdt(i) = EHdt Then Return r
        Next i
        For i = 1 To 2
            If EBTra(i) = "a" And EBHdt(i) = EHdt Then Return r
        Next i
        Return "e"
    End Function
    '
    'Updateworkroutines
    'Vergleicht die Datenverzeichnisse und kopiert fehlende Dateien
    'Directory ist PSe (Source), PLo (Load)
    Public Function UpdBdt(ByVal PSe As String, ByVal PLo As String) As String()
        Dim k As Integer
        ' For each of ten subdirectories Fh, UpdI(Fh*2) and UpdI(Fh*2+1) hold the first and last
        ' date text of the source, or "No Data"; slots 0 and 1 stay empty and 22 is unused. When
        ' source and target differ, every source file whose first eight tail characters do not
        ' occur in the target listing is copied there under its 18-character tail.
        Dim UpdI(22), Ffpa, Filena, np, DpCds, Bdts, Dt1, Dt2 As String
        Dim cdpa(), DpCd() As String
        Dim Fh As Integer
        UpdI(0) = ""
        UpdI(1) = ""
        k = Len(PSe)
        If Right(PSe, 1) <> "\" Then
            PSe = PSe & "\"
        End If
        k = Len(PLo)
        If Right(PLo, 1) <> "\" Then
            PLo = PLo & "\"
        End If
        For Fh = 1 To 10
            Ffpa = Tp_60a
            Select Case Fh
                Case 1
                    Ffpa = Tp_60a
                Case 2
                    Ffpa = Tp_60b
                Case 3
                    Ffpa = Tp_60c
                Case 4
                    Ffpa = Tp_60d
                Case 5
                    Ffpa = Tp_60e
                Case 6
                    Ffpa = Tp_60f
                Case 7
                    Ffpa = Tp_60g
                Case 8
                    Ffpa = Tp_60h
                Case 9
                    Ffpa = Tp_60i
                Case 10
                    Ffpa = Tp_60j
            End Select
            cdpa = DpCont(PSe & Ffpa, "A", 3)
            Dim P1, P2 As Integer
            Dim pcd = cdpa.Length
            If cdpa(0) = "NODATA" Or cdpa(0) = "FEHLER04" Then
                UpdI(Fh * 2) = "No Data"
                UpdI((Fh * 2) + 1) = "No Data"
            Else
                Filena = cdpa(0)
                Bdts = Right(Filena, 18) 'kopieren von rechts
                Dt1 = Mid(Bdts, 1, 8)
                UpdI(Fh * 2) = Dt1
                Filena = cdpa(pcd - 1)
                Bdts = Right(Filena, 18)
                Dt1 = Mid(Bdts, 1, 8)
                UpdI((Fh * 2) + 1) = Dt1
                ' When the target listing is "NODATA" or "FEHLER04" none of its entries matches a
                ' date, so every source file is copied.
                If PSe <> PLo Then
                    DpCds = PLo & Ffpa
                    DpCd = DpCont(DpCds, "A", 3)
                    Dim pcs = DpCd.Length
                    For P1 = 0 To pcd - 1
                        Filena = cdpa(P1)
                        Bdts = Right(Filena, 18) 'kopieren von rechts
                        Dt1 = Mid(Bdts, 1, 8)
                        Dim ab As Integer = 0
                        For P2 = 0 To pcs - 1
                            Dt2 = DpCd(P2)
                            Dt2 = Right(Dt2, 18)
                            Dt2 = Mid(Dt2, 1, 8)
                            If Dt1 = Dt2 Then
                                ab = 1
                                Exit For
                            End If
                        Next P2
                        ' Matching uses only the date part, so a target file of the same date but
                        ' other type letters counts as present and nothing is copied.
                        If ab = 0 Then
                            np = DpCds & "\" & Bdts
                            FileCopy(Filena, np)
                        End If
                    Next P1
                End If
            End If
        Next Fh
        Return UpdI
        Exit Function
    End Function
    Public Function DpCont(ByVal [BpfSeg] As String, ByVal Sb As String, md As Integer) As String()
        '-----------------------------------------------------------------------------
        'Directory Content
        'Reads the data files of a directory and returns them sorted by date
        '
        'md = 1 returns first file
        'md = 2 returns last file
        'md = 3 returns all files
        '
        'Sb = "A" means all files are read, otherwise only files whose type
        '         letters contain Sb
        'NODATA   no matching file in the directory
        'FEHLER04 directory missing, empty or unknown exchange
        '-----------------------------------------------------------------------------
        Dim direktlgth As Integer
        Dim direkt(), direkts As String
        Dim Brse As String
        Dim hdtneu, ichx, ity, ichi As Integer
        Dim hdt(1) As Integer
        Dim Fehlca(1), htmp As String
        Dim sfn As String
        Dim dtats As String
        Dim Fehl(1), Fld(0), Fla() As String
        'Verzeichnis Lesen
        ' Selection Handelsplatz
        direktlgth = Len([BpfSeg])
        If System.IO.Directory.Exists([BpfSeg]) Then 'Pruefe ob Directory existiert
            direkt = System.IO.Directory.GetFiles([BpfSeg])
            Dim numfl As Integer
            numfl = direkt.Length
            If numfl < 1 Then GoTo Fehler04
            ReDim hdt(numfl + 1)
            ReDim Fehlca(numfl + 1)
            ' Exchange suffix from the folder: an ending "FBRSE_10" maps to "_10", the listed
            ' seven-character endings to "_01" to "_09"; any other folder gives FEHLER04.
            dtats = Right([BpfSeg], 8)
            If dtats = "FBRSE_10" Then
                Brse = "_10"
            Else
                dtats = Right([BpfSeg], 7)
                Select Case dtats
                    Case "EUREX_1"
                        Brse = "_01"
                    Case "FBRSE_2"
                        Brse = "_02"
                    Case "FBRSE_3"
                        Brse = "_03"
                    Case "FBRSE_4"
                        Brse = "_04"
                    Case "FBRSE_5"
                        Brse = "_05"
                    Case "FBRSE_6"
                        Brse = "_06"
                    Case "FBRSE_7"
                        Brse = "_07"
                    Case "FBRSE_8"
                        Brse = "_08"
                    Case "FBRSE_9"
                        Brse = "_09"
                    Case Else
                        GoTo Fehler04
                End Select
            End If
            ichi = 0
            hdt(0) = 0
            ity = -1
            Fehlca(0) = ""
            ' Accepted names are 18 characters: eight hex day digits, "_", two exchange digits
            ' matched with Brse, three type letters each either its own letter (M, F, V) or "o",
            ' then ".dat". Sb filters on those three letters unless it is "A", and the day must
            ' lie within the fixed bounds used throughout this module.
            For ichx = 0 To numfl - 1
                sfn = direkt(ichx)
                dtats = Right(sfn, 19)
                If Mid(dtats, 1, 1) = "\" Or Mid(dtats, 1, 1) = "/" Then   ' Mono lists files with "/"
                    dtats = Mid(dtats, 2, 18)
                    'Selection Handelsplatz
                    If Len(dtats) = 18 AndAlso Mid(Right(sfn, 10), 1, 3) = Brse Then
                        Try
                            direkts = Mid(dtats, 1, 8)
                            hdtneu = CInt(Val("&H" & direkts))
                        Catch ex As Exception
                            Continue For
                        End Try
                        If Not (hdtneu < 427819265 Or hdtneu > 542118449) AndAlso Mid(dtats, 9, 1) = "_" Then
                            direkts = Mid(dtats, 12, 1)
                            If direkts = "M" Or direkts = "o" Then
                                direkts = Mid(dtats, 13, 1)
                                If direkts = "F" Or direkts = "o" Then
                                    direkts = Mid(dtats, 14, 1)
                                    If direkts = "V" Or direkts = "o" Then
                                        direkts = Mid(dtats, 15, 4)
                                        If direkts = ".dat" Then
                                            direkts = Mid(dtats, 12, 3)
                                            ' hdt and Fehlca have numfl + 2 slots, so writing the
                                            ' zero terminator at ichi + 1 stays within bounds.
                                            If (InStr(direkts, [Sb]) > 0 Or [Sb] = "A") And ichi < 9998 Then
                                                hdt(ichi) = hdtneu
                                                Fehlca(ichi) = sfn
                                                ity = ichi
                                                ichi = ichi + 1
                                                hdt(ichi) = 0
                                                Fehlca(ichi) = ""
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Next ichx
            If ity < 0 Then
                Fehl(0) = "NODATA"
                DpCont = Fehl
                Exit Function
            End If
            ' Array nach Datum ordnen
            If ity >= 1 Then
                ' Bubble sort by day in ascending order; because only strictly greater days are
                ' swapped, files of the same day keep their listing order.
                For ichx = 0 To ity - 1
                    For ichi = 0 To ity - 1
                        If hdt(ichi) > hdt(ichi + 1) Then
                            hdtneu = hdt(ichi)
                            hdt(ichi) = hdt(ichi + 1)
                            hdt(ichi + 1) = hdtneu
                            htmp = Fehlca(ichi)
                            Fehlca(ichi) = Fehlca(ichi + 1)
                            Fehlca(ichi + 1) = htmp
                        End If
                    Next ichi
                Next ichx
            End If
            ' A single match is returned for every md; for several matches md 1 gives the
            ' earliest, md 2 the latest, md 3 all, and any other md falls through to FEHLER04.
            If ity = 0 Then
                Fld(0) = Fehlca(0) : DpCont = Fld
                Exit Function
            End If
            '
            If md = 1 Then
                Fld(0) = Fehlca(0) : DpCont = Fld
                Exit Function
            End If
            If md = 2 Then
                Fld(0) = Fehlca(ity) : DpCont = Fld
                Exit Function
            End If
            If md = 3 Then
                ReDim Fla(0 To ity)
                For ichx = 0 To ity
                    Fla(ichx) = Fehlca(ichx)
                Next ichx
                DpCont = Fla
                Exit Function
            End If
        End If
Fehler04:
        Fehl(0) = "FEHLER04" : DpCont = Fehl : Exit Function
    End Function
    'alle Dirs abgleichen:
    'Dateien im Zielverzeichnis löschen, deren Stand vom Quellverzeichnis abweicht
    Public Function UpdSCdel(ByVal PSe As String, ByVal PLo As String) As String
        ' Returns "E" when source and target are the same after trailing backslashes are added.
        ' For each of the ten subdirectories, files are paired by the first 11 characters of their
        ' 18-character tail (day, "_" and exchange digits); when their last-write times, compared
        ' as the first 16 characters of culture-dependent text, differ, the target file is
        ' deleted, leaving that day missing in the target for UpdBdt.
        Dim k, z As Integer
        Dim Ffpa, dits1, dits As String
        Dim Fh As Integer
        Dim np1(), np2(), Bdts1(), Bdts2() As String
        k = Len(PSe)
        If Right(PSe, 1) <> "\" Then
            PSe = PSe & "\"
        End If
        k = Len(PLo)
        If Right(PLo, 1) <> "\" Then
            PLo = PLo & "\"
        End If
        If PSe = PLo Then
            UpdSCdel = "E" : Exit Function
        End If
        For Fh = 1 To 10
            Ffpa = Tp_60a
            Select Case Fh
                Case 1
                    Ffpa = Tp_60a
                Case 2
                    Ffpa = Tp_60b
                Case 3
                    Ffpa = Tp_60c
                Case 4
                    Ffpa = Tp_60d
                Case 5
                    Ffpa = Tp_60e
                Case 6
                    Ffpa = Tp_60f
                Case 7
                    Ffpa = Tp_60g
                Case 8
                    Ffpa = Tp_60h
                Case 9
                    Ffpa = Tp_60i
                Case 10
                    Ffpa = Tp_60j
            End Select
            Dim CdP = DpCont(PSe & Ffpa, "A", 3)
            Dim Pcd = CdP.Length
            If Not (CdP(0) = "NODATA" Or CdP(0) = "FEHLER04") Then ' sonst kein File im Quellverzeichnis vorhanden
                ReDim np1(Pcd) : ReDim Bdts1(Pcd)
                For z = 0 To Pcd - 1
                    dits1 = Right(CdP(z), 18)
                    Bdts1(z) = Mid(dits1, 1, 11)
                    ' Directory.GetLastWriteTime also accepts file paths; the returned Date
                    ' converts implicitly to text.
                    dits1 = System.IO.Directory.GetLastWriteTime(CdP(z))
                    np1(z) = Mid(dits1, 1, 16)
                Next z
                Dim CoD1 = DpCont(PLo & Ffpa, "A", 3)
                Dim Pcd1 = CoD1.Length
                If Not (CoD1(0) = "NODATA" Or CoD1(0) = "FEHLER04") Then ' sonst kein File im Zielverzeichnis vorhanden
                    ReDim np2(Pcd1) : ReDim Bdts2(Pcd1)
                    For z = 0 To Pcd1 - 1
                        dits = Right(CoD1(z), 18)
                        Bdts2(z) = Mid(dits, 1, 11)
                        dits = System.IO.Directory.GetLastWriteTime(CoD1(z))
                        np2(z) = Mid(dits, 1, 16)
                    Next z
                    Dim Pd, Pd1 As Integer
                    For Pd = 0 To Pcd - 1
                        Dim D1 = Bdts1(Pd)
                        For Pd1 = 0 To Pcd1 - 1
                            If D1 = Bdts2(Pd1) Then
                                If np1(Pd) <> np2(Pd1) Then My.Computer.FileSystem.DeleteFile(CoD1(Pd1)) 'Datum verschieden, Datei löschen
                            End If
                        Next
                    Next Pd
                End If
            End If
        Next Fh
        UpdSCdel = "o.k."
        Exit Function
    End Function
    ' Umwandlung von String in Zahl
    Public Function Vali(ByVal x As String) As Integer
        ' Trims, then Val reads the leading number, so "&H1A" gives 26 and "12abc" gives 12; CInt
        ' rounds halves to even, and any overflow gives 0.
        x = Trim(x)
        If x = "" Then Vali = 0 : Exit Function
        Dim z As Integer
        Try
            z = CInt(Val(x))
        Catch ex As Exception
            z = 0
        End Try
        Vali = z
        Exit Function
    End Function
    ' Umwandlung von String in Single-Zahl
    Public Function Vals(ByVal x As String) As Single
        ' Val's Double is narrowed to Single; blank input returns 0.
        x = Trim(x)
        If x = "" Then Vals = 0 : Exit Function
        Dim s As Single
        Try
            s = Val(x)
        Catch ex As Exception
            s = 0.0
        End Try
        Vals = s
        Exit Function
    End Function
    ' Gruppenoptionsdaten übertragen (Option values transfer)
    Public Function OptDbEh(ByVal Hdt As Integer, ByVal Vrf As Integer, ByVal Str As Single, ByVal EA As String, ByVal PC As Char, ByVal Znr As Integer) As String()
        ' Returns 23 strings for one option: we(0) is "Data" or "No Data", 1 to 10 come from the
        ' matched series and strike, 16 to 20 from a matching future for underlyings not of type
        ' E, C or A, 21 from MinPrv and 22 the IV of the requested side. The series is found by
        ' expiry text and exercise type (seventh character of Dtbl), falling back to one of the
        ' same expiry and another type.
        Dim th As Integer
        ' daza is characters 9 and 10 of the row's option detail label; "B3" switches strike
        ' matching to contract IDs.
        Dim daza As String = Mid(EODtlbl(Znr), 9, 2)
        Dim we(), ged As String
        Dim G As OTDatabaseModuleT.GMrkt
        ReDim we(22)
        Dim i, j As Integer
        For i = 0 To 22
            we(i) = ""
        Next
        we(0) = "No Data"
        G = GesMrktLadS(EFxq, EBrse, Trim(Hex(Hdt)), EISIN, RegKfA)
        If G.Erg = "No Data" Then
            OptDbEh = we
            Exit Function
        End If
        Dim oa As Integer = -1
        ged = Trim(Hex(Vrf))
        Dim srt As Integer = G.iOpt.Length
        If srt <= 0 Then
            OptDbEh = we
            Exit Function
        End If
        ' The loop exits at the first series with the expiry and the wanted type; oa keeps the
        ' last same-expiry series of another type seen before, used when no wanted-type series
        ' exists.
        For j = 0 To srt - 1
            If ged = G.iOpt(j).Vrf Then
                Dim ea1 As String = Mid(G.iOpt(j).Dtbl, 7, 1)
                If ea1 = EA Then Exit For ' für AEO vorhanden
                oa = j 'für, falls AEO nicht vorhanden
            End If
        Next j
        If j >= srt Then
            If oa >= 0 Then
                j = oa ' Stelle der Serie mit abweichendem Optionstyp
            Else
                OptDbEh = we
                Exit Function
            End If
        End If
        we(21) = G.iOpt(j).MinPrv
        Dim wais As String = "0"
        Dim strta = G.iOpt(j).Str.Length
        If strta <= 0 Then
            OptDbEh = we
            Exit Function
        End If
        ' Strikes match when they differ by less than 0.0001; th keeps the matched index and is
        ' also used for we(1) to we(6).
        If daza <> "B3" Then
            For th = 0 To strta - 1
                Dim ged1 As Single = Vals(G.iOpt(j).Str(th))
                If Math.Abs(Str - ged1) < 0.0001 Then
                    If PC = "C" Then wais = G.iOpt(j).CIV(th) Else wais = G.iOpt(j).PIV(th)
                    Exit For
                End If
            Next th
            If th >= strta Then
                OptDbEh = we
                Exit Function
            End If
        End If
        ' The row's contract ID EIdCtr(Znr) is compared with the call or put ID list depending on
        ' PC.
        If daza = "B3" Then
            Dim gIdC As String = EIdCtr(Znr)
            For th = 0 To strta - 1
                If PC = "C" AndAlso gIdC = G.iOpt(j).CId(th) Then wais = G.iOpt(j).CIV(th) : Exit For
                If PC = "P" AndAlso gIdC = G.iOpt(j).PId(th) Then wais = G.iOpt(j).PIV(th) : Exit For
            Next th
            If th >= strta Then
                OptDbEh = we
                Exit Function
            End If
        End If
        Dim dlg = G.ULI.Dtlbl
        dlg = Mid(dlg, 3, 1)
        we(20) = "1"
        ' When the third character of the underlying label is not E, C or A, the future with
        ' expiry not before the option's and price closest to OBgl is picked, stopping early at a
        ' difference below 0.0001; we(20) then takes Bzv of the first future, otherwise it stays
        ' "1".
        If Not (dlg = "E" Or dlg = "C" Or dlg = "A") Then
            Dim kul = Vals(G.iOpt(j).OBgl)
            Dim Vrfd As Integer = Vrf
            Dim fse = G.KFt.Length - 1
            If fse < 0 Then
                OptDbEh = we
                Exit Function
            End If
            Dim psic As Integer
            Dim fpr As Single
            Dim diff1 As Single
            Dim difmin As Single = 100000000
            Dim index As Integer = -1
            For psic = 0 To fse
                If Vali("&H" & G.KFt(psic).Vrf) >= Vrfd Then
                    fpr = Vals(G.KFt(psic).FPr)
                    diff1 = Math.Abs(kul - fpr)
                    If diff1 < difmin Then
                        difmin = diff1
                        index = psic
                    End If
                    If diff1 < 0.0001 Then Exit For
                End If
            Next psic
            If index < 0 Then
                OptDbEh = we
                Exit Function
            End If
            we(16) = Trim(G.KFt(index).Symb)
            we(17) = Trim(G.KFt(index).Vrf)
            we(18) = Trim(G.KFt(index).LDat)
            we(19) = Trim(G.KFt(index).ISIN)
            we(20) = Trim(G.KFt(0).Bzv)
        End If
        we(0) = "Data"
        we(1) = G.iOpt(j).CPr(th)
        we(2) = G.iOpt(j).PPr(th)
        we(3) = G.iOpt(j).CIV(th)
        we(4) = G.iOpt(j).PIV(th)
        we(5) = G.iOpt(j).CId(th)
        we(6) = G.iOpt(j).PId(th)
        we(7) = G.iOpt(j).OBgl
        we(8) = G.ABg.ABgl ' Ablaufbasiswert Glattstellung
        we(9) = G.iOpt(j).Symb
        we(10) = G.iOpt(j).LDat
        we(22) = wais
        OptDbEh = we
        Exit Function
    End Function
    'Gruppenoptionsdatenwerte übertragen
    Public Function OptSer(ByVal Hdt As Integer, ByVal Vrf As Integer, ByVal Str As Single, ByVal EA As String, ByVal Dv As String) As Single()
        Dim we() As Single
        Dim ged As String
        Dim G As OTDatabaseModuleT.GMrkt
        ' Returns one column of the series as Singles with negatives raised to 0; Dv picks Stk,
        ' CIV, PIV, CPr, PPr or IDv, and other values give zeros. The series is chosen as in
        ' OptDbEh. No iOpt, no series, or a series with fewer than two strikes returns {-1, 0}.
        ReDim we(1)
        we(0) = -1
        Dim i, j As Integer
        G = GesMrktLadS(EFxq, EBrse, Trim(Hex(Hdt)), EISIN, RegKfA)
        If G.iOpt Is Nothing Then
            OptSer = we
            Exit Function
        End If
        Dim oa As Integer = -1
        ged = Trim(Hex(Vrf))
        Dim srt As Integer = G.iOpt.Length
        If srt <= 0 Then
            OptSer = we
            Exit Function
        End If
        For j = 0 To srt - 1
            If ged = G.iOpt(j).Vrf Then
                Dim ea1 As String = Mid(G.iOpt(j).Dtbl, 7, 1)
                If ea1 = EA Then Exit For ' für AEO vorhanden
                oa = j 'für, falls AEO nicht vorhanden
            End If
        Next j
        If j >= srt Then
            If oa >= 0 Then
                j = oa ' Stelle der Serie mit abweichendem Optionstyp
            Else
                OptSer = we
                Exit Function
            End If
        End If
        Dim sra As Integer = G.iOpt(j).Str.Length - 1
        If sra <= 0 Then
            OptSer = we
            Exit Function
        End If
        ReDim we(sra)
        If Dv = "Stk" Then 'Strikes
            For i = 0 To sra
                we(i) = Vals(G.iOpt(j).Str(i))
                If we(i) < 0 Then we(i) = 0
            Next
        ElseIf Dv = "CIV" Then 'Implizite Volatility
            For i = 0 To sra
                we(i) = Vals(G.iOpt(j).CIV(i))
                If we(i) < 0 Then we(i) = 0
            Next
        ElseIf Dv = "PIV" Then 'Implizite Volatility
            For i = 0 To sra
                we(i) = Vals(G.iOpt(j).PIV(i))
                If we(i) < 0 Then we(i) = 0
            Next
        ElseIf Dv = "CPr" Then 'Option Preis
            For i = 0 To sra
                we(i) = Vals(G.iOpt(j).CPr(i))
                If we(i) < 0 Then we(i) = 0
            Next
        ElseIf Dv = "PPr" Then  'Option Preis
            For i = 0 To sra
                we(i) = Vals(G.iOpt(j).PPr(i))
                If we(i) < 0 Then we(i) = 0
            Next
        ElseIf Dv = "IDv" Then  'Implizierte Dividende
            For i = 0 To sra
                we(i) = Vals(G.iOpt(j).iDiv(i))
                If we(i) < 0 Then we(i) = 0
            Next
        End If
        OptSer = we
        Exit Function
    End Function
    '----------------------
    Public Sub OZeileAkt(ByVal zln As Integer, ByVal HTNy As Integer, ByRef ODta As OptBrchngn.ODaten)
        '         0.Erg
        '         1.bs
        '         2.Vrf
        '         3.Ka
        '         4.Pr
        '         5.IV
        '         6.ges
        '         7.PC
        '         8.KUl
        '         9.ODtlbl
        '        10.IdCtr
        '        11.Stk
        '        12.IDiv
        '        13.BzvO od. F
        '        14 Lzt
        If Not ETra(zln) = "a" Then ODta.Erg = "e" : Exit Sub
        ODta = OpzinStrukt(zln)
        Dim G As OTDatabaseModuleT.GMrkt
        Dim zei, str1 As Integer
        Dim Index, EA, dlg, PoC As String
        Dim Opgem As Single
        G = GesMrktLadS(EFxq, EBrse, Trim(Hex(HTNy)), EISIN, RegKfA)
        If G.Erg = "No Data" Then ODta.Erg = "e" : Exit Sub
        Index = Trim(Hex(ODta.Vrf))
        str1 = G.iOpt.Length - 1
        If str1 < 0 Then ODta.Erg = "e" : Exit Sub
        ODta.Lzt = Dtdf(HTNy, ODta.Vrf)
        ' Dtdf returns 1000000 for a zero expiry, so only an expiry before HTNy ends here.
        If ODta.Lzt < 0 Then ODta.Erg = "e" : Exit Sub
        EA = Mid(ODta.ODtlbl, 7, 1)
        PoC = ODta.PC
        Dim zeiindex As Integer = -1
        For zei = 0 To str1
            ' The series must match both expiry and exercise type (seventh character of ODtlbl);
            ' unlike OptDbEh there is no fallback to another type.
            If G.iOpt(zei).Vrf = Index AndAlso Mid(G.iOpt(zei).Dtbl, 7, 1) = EA Then
                zeiindex = zei : Exit For
            End If
        Next zei
        If zeiindex < 0 Then ODta.Erg = "e" : Exit Sub
        ODta.KUl = Vals(G.iOpt(zei).OBgl)
        Dim strta = G.iOpt(zeiindex).Str.Length - 1
        dlg = G.ULI.Dtlbl
        ' Characters 9 and 10 of the underlying label "B3" select matching by contract ID;
        ' otherwise strikes must be exactly equal as Singles and IdCtr is taken from the data.
        dlg = Mid(dlg, 9, 2)
        If Not dlg = "B3" Then
            For zei = 0 To strta
                If Vals(G.iOpt(zeiindex).Str(zei)) = ODta.Stk Then
                    If PoC = "C" Then
                        ODta.Pr = Vals(G.iOpt(zeiindex).CPr(zei))
                        ODta.IV = Vals(G.iOpt(zeiindex).CIV(zei))
                        ODta.IdCtr = G.iOpt(zeiindex).CId(zei)
                    Else
                        ODta.Pr = Vals(G.iOpt(zeiindex).PPr(zei))
                        ODta.IV = Vals(G.iOpt(zeiindex).PIV(zei))
                        ODta.IdCtr = G.iOpt(zeiindex).PId(zei)
                    End If
                    ODta.IDiv = Vals(G.iOpt(zeiindex).iDiv(zei))
                    GoTo outz
                End If
            Next zei
            ODta.Erg = "e" : Exit Sub
        End If
        If dlg = "B3" Then
            For zei = 0 To strta
                If PoC = "C" Then
                    If ODta.IdCtr = G.iOpt(zeiindex).CId(zei) Then
                        ODta.Pr = Vals(G.iOpt(zeiindex).CPr(zei))
                        ODta.IV = Vals(G.iOpt(zeiindex).CIV(zei))
                        ODta.IDiv = Vals(G.iOpt(zeiindex).iDiv(zei))
                        GoTo outz
                    End If
                Else
                    If ODta.IdCtr = G.iOpt(zeiindex).PId(zei) Then
                        ODta.Pr = Vals(G.iOpt(zeiindex).PPr(zei))
                        ODta.IV = Vals(G.iOpt(zeiindex).PIV(zei))
                        ODta.IDiv = Vals(G.iOpt(zeiindex).iDiv(zei))
                        GoTo outz
                    End If
                End If
            Next zei
            ODta.Erg = "e" : Exit Sub
        End If
        '
outz:   Opgem = ODta.Pr * ODta.Ka * ODta.BzvhO
        If ODta.bs = "b" Then Opgem = -Opgem
        ODta.ges = Opgem
        ODta.Erg = "o"
        Exit Sub
    End Sub
End Module
