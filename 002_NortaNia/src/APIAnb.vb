' Connects the strategy data to an external API helper program through text files. APIAnfr starts
' the helper or detects one already running. ExtAPIout writes the active option and underlying
' legs as semicolon lines to a request file and starts a file-watch timer. ExtApiDatLes parses the
' returned bid/ask file into Glvar.APIOawx and APIBawx, then hands it to the data-entry path
' (extDatAufbA) or the graphic path (extDatAufbGrafik). ApiDatenLesen instead reads a position
' file into the module arrays APIUndrl, APIOPr and APIBPr and applies them through ApiSteO,
' ApiSteH or ApiGrafikSim. Glvar.EXDtngb ("d" or "g") picks the path, legs 1 to 16 and 1 to 2
' count only when ETra or EBTra is "a", and SimulationAPI can write a synthetic response file
' instead of the helper.
Option Explicit On

Imports OTDatabaseModuleT
Imports Microsoft.VisualBasic
Imports OptBrchngn
Module APIAnb
    ''' <summary>
    ''' Underlying price taken from element 3 of the "11*" section in ApiDatenLesen; TstApiDataValid
    ''' rejects any value of 0 or below.
    ''' </summary>
    Private APIUndrl As Single
    ''' <summary>
    ''' Option price per leg, used at indices 1 to 16 to match Glvar.ETra; a zero left here for an
    ''' active leg makes TstApiDataValid fail.
    ''' </summary>
    Private APIOPr(17) As Single
    ''' <summary>
    ''' Underlying-leg prices, used at indices 1 and 2 to match Glvar.EBTra.
    ''' </summary>
    Private APIBPr(3) As Single
    ''' <summary>
    ''' Re-entry guard for APIAnfr: set to 1 after the early checks and reset to 0 before each later
    ''' Return, so a nested call returns "o.k." at once.
    ''' </summary>
    Private APIaktiv As Integer = 0
    ''' <summary>
    ''' Set to 1 while ApiDatenLesen runs; a second ApiDatenLesen then returns "busy", and APIAnfr
    ''' returns without clearing the price arrays that the read is filling.
    ''' </summary>
    Private ApiLesen As Integer = 0
    ''' <summary>
    ''' Market data for the leg being formatted. OApiE, BfOApiE and BApiE read ULI, iOpt and KFt
    ''' from it, so callers load it with IORtn.GesMrktLadS for that leg first, as ExtAPIout,
    ''' OrderOutOpt and OrderOutUnd do.
    ''' </summary>
    Private Acbat As OTDatabaseModuleT.GMrkt = Nothing

    ''' <summary>
    ''' One OHLC record as returned by OHLCextEinholen.OHLCeinlesen; SimulationAPI tests Erg of
    ''' element 0 for "No Data" and uses its Cl as the reference close.
    ''' </summary>
    Public Structure OHLCserie
        Public Erg As String
        Public Dt As Integer
        Public Op As Single
        Public Hi As Single
        Public Lo As Single
        Public Cl As Single
    End Structure
    ''' <summary>
    ''' Handles a command string: "TGDIFFDELTA" flips EXATOGGLE between "g" and "d", and "TRENNEN"
    ''' sets API mode "i" and apiVT 2. Any other command starts the helper whose path is stored in
    ''' the file Glvar.Tp_48, unless a helper started earlier is still running. Every shown path
    ''' returns "o.k.".
    ''' </summary>
    Public Function APIAnfr(ByVal APIhlp As String) As String

        ' apiVT ends as 0 by default, 2 after "TRENNEN", and 1 when a live helper is found.
        Glvar.apiVT = 0
        If ApiLesen = 1 Then Return "o.k."
        If APIaktiv = 1 Then Return "o.k."
        APIaktiv = 1
        Glvar.EXADV = "n"
        APIUndrl = 0
        ' Zeroing the prices here means that any leg price the next ApiDatenLesen does not find
        ' stays 0, which TstApiDataValid then reports as not valid.
        For i = 1 To 16
            APIOPr(i) = 0
        Next
        For i = 1 To 2
            APIBPr(i) = 0
        Next
        ' Example: with EXATOGGLE "g" the call leaves "d", and with any other value it leaves "g";
        ' nothing else is touched except the reset of the guard.
        If APIhlp = "TGDIFFDELTA" Then
            If Glvar.EXATOGGLE = "g" Then
                Glvar.EXATOGGLE = "d"
            Else
                Glvar.EXATOGGLE = "g"
            End If
            APIaktiv = 0
            Return "o.k."
        End If
        ' Any command other than "GRAFIKEINGABE" leaves data-entry mode "d"; this decides which
        ' apply function ApiDatenLesen uses later.
        Glvar.EXDtngb = "d"
        If APIhlp = "DATENEINGABE" Then Glvar.EXDtngb = "d"
        If APIhlp = "GRAFIKEINGABE" Then Glvar.EXDtngb = "g"

        If APIhlp = "TRENNEN" Then
            Glvar.EAPIModus = "i"
            Glvar.apiVT = 2
            APIaktiv = 0
            Return "o.k."
        End If
        Dim Apistart As Integer = 1
        Dim ThisProcesss As Process = System.Diagnostics.Process.GetCurrentProcess
        ' A stored helper id is checked first. GetProcessById throws when no process has that id,
        ' and the Catch treats that like an exited helper by clearing the id, so a new one is
        ' started below.
        If Glvar.apiProcessId > 0 Then
            Try
                If Process.GetProcessById(Glvar.apiProcessId).HasExited Then
                    Glvar.apiProcessId = 0
                Else
                    Glvar.apiVT = 1
                    APIaktiv = 0
                    Return "o.k."
                End If
            Catch ex As Exception
                Glvar.apiProcessId = 0
            End Try

        End If
        ' Tp_48 names a text file whose trimmed contents are the helper's executable path;
        ' Apistart falls to 0 when either that file or the path inside it does not exist.
        If Not (System.IO.File.Exists(Glvar.Tp_48)) Then
            Apistart = 0
        Else
            If Not (System.IO.File.Exists(My.Computer.FileSystem.ReadAllText(Glvar.Tp_48).Trim())) Then Apistart = 0
        End If

        If Apistart = 1 Then
            Try
                Dim apip As String = My.Computer.FileSystem.ReadAllText(Glvar.Tp_48).Trim()
                ' apiVT is 1 only for the duration of the Eingb.SsfAOA call and back to 0 before
                ' the helper is launched.
                Glvar.apiVT = 1
                Eingb.SsfAOA("StrAPIin")
                Glvar.apiVT = 0
                ' The helper gets two arguments, AnzOTs and this process's id, separated by a
                ' space; its id is stored so the next call can detect that it is still alive.
                Glvar.apiProcessId = Process.Start(apip, String.Format("{0} {1}", Glvar.AnzOTs, ThisProcesss.Id)).Id
            Catch ex As Exception
                Glvar.apiVT = 0
                Apistart = 0
                Glvar.apiProcessId = 0
            End Try
        End If

        ' When no helper could be started, API mode goes to "i", a download address is stored in
        ' Glvar.RCDldURL1 and FormRC1 is shown; the function still returns "o.k.".
        If Apistart = 0 Then
            Glvar.EAPIModus = "i"
            Glvar.RCDldURL1 = "http://downloads.example/API/API_Setup.exe"
            FormRC1.Show()
            APIaktiv = 0
            Return "o.k."
        End If

        APIaktiv = 0
        Return "o.k."
    End Function
    ''' <summary>
    ''' Reads the position file StrN and applies its prices. Returns "invalid" when Straktiv is "n",
    ''' "busy" during a read, else "o.k." or an error code: Fehler01 file missing, Fehler02 read
    ''' failure, fewer than 401 lines or no "17*" section, Fehler03 status -1, Fehler04 price check
    ''' failed, Fehler05 no apply function matched. Each GoTo leads to ApiEnde, which refreshes
    ''' output and releases ApiLesen.
    ''' </summary>
    Public Function ApiDatenLesen(ByVal StrN As String) As String
        ' GrRTvorh is cleared for every read; only ApiGrafikSim sets it to "v" again.
        Glvar.GrRTvorh = "n"
        If Glvar.Straktiv = "n" Then Return "invalid"
        If ApiLesen = 1 Then Return "busy"
        ApiLesen = 1
        ApiDatenLesen = "o.k."
        Dim PaPf As Integer
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        Dim xxx As String
        Dim SDat() As String
        Dim ES1() As String
        Dim ES2 As String

        ReDim SDat(1000)
        If Not (System.IO.File.Exists(StrN)) Then
            Glvar.EAPIModus = "i"
            ApiDatenLesen = "Fehler01"
            GoTo ApiEnde
        End If
        Try
            SDat = Split(My.Computer.FileSystem.ReadAllText(StrN), vbCrLf)
            ' PaPf is the last index of the split lines; that element holds the text after the
            ' final CRLF and is blanked.
            PaPf = SDat.Length - 1
            SDat(PaPf) = ""
        Catch ex As Exception
            Glvar.EAPIModus = "i"
            ApiDatenLesen = "Fehler02"
            GoTo ApiEnde
        End Try

        If PaPf < 400 Then
            Glvar.EAPIModus = "i"
            ApiDatenLesen = "Fehler02"
            GoTo ApiEnde
        End If

        ' IORtn.Strtgfbea returns the fields of the "17*" section, with "Fehler" in element 0 on
        ' failure; element 3 is the status, kept in apiVtStE for other code.
        ES1 = IORtn.Strtgfbea(SDat, "17*")
        If ES1(0) = "Fehler" Then
            Glvar.EAPIModus = "i"
            ApiDatenLesen = "Fehler02"
            GoTo ApiEnde
        End If
        ES2 = ES1(3)
        Glvar.apiVtStE = ES2
        If ES2 = "-1" Then
            Glvar.EAPIModus = "i"
            ApiDatenLesen = "Fehler03"
            GoTo ApiEnde
        End If
        ' Only status "0" or "-2" loads prices; any other status other than "-1" skips loading and
        ' goes straight to validation with whatever the arrays hold.
        If (ES2 = "0" Or ES2 = "-2") Then

            Glvar.EAPIModus = "a"
            k = SDat.Length
            ' For each active leg i, the first line holding the leg number text and "Trade aktiv:"
            ' is located, and the price is read from the line seven below it, characters 23 to 47.
            ' Example: for leg 3, Str(3) gives " 3" and Trim makes it "3".
            For i = 1 To 16
                If Glvar.ETra(i) = "a" Then
                    xxx = Trim(Str(i))
                    APIOPr(i) = 0
                    For j = 1 To k - 1
                        If InStr(SDat(j), xxx) > 0 And InStr(SDat(j), "Trade aktiv:") > 0 Then
                            Dim hlp As String = Trim(Mid(SDat(j + 7), 23, 25))
                            APIOPr(i) = IORtn.Vals(hlp)
                            Exit For
                        End If
                    Next
                End If
            Next
            j = 1
            ES1 = IORtn.Strtgfbea(SDat, "4*")
            ' The "4*" fields come in blocks of ten, and field 5 of a block is the price. Blocks 0
            ' and 10 give underlying legs 1 and 2; the Exit once j passes 2 stops the loop there.
            ' A price text of "0" leaves the array value unchanged.
            For i = 0 To 250 Step 10


                If Glvar.EBTra(j) = "a" And Trim(ES1(i + 5)) <> "0" Then
                    APIBPr(j) = IORtn.Vals(ES1(i + 5))
                End If
                j = j + 1


                If j > 2 Then Exit For
            Next
            ES1 = IORtn.Strtgfbea(SDat, "11*")
            APIUndrl = IORtn.Vals(ES1(3))

        End If
        If TstApiDataValid() <> "o.k." Then
            ApiDatenLesen = "Fehler04"
            GoTo ApiEnde
        End If
        ' EXADV is "y" only when ApiSteO applies the data; it goes back to "n" before the
        ' fallbacks are tried.
        Glvar.EXADV = "y"


        ' Each apply function returns "continue" when its mode does not fit. ApiSteO needs EAPIOZl
        ' "a" with mode "d", ApiSteH needs EAPIOZl "i" with mode "d", and ApiGrafikSim needs mode
        ' "g". Mode "d" with any other EAPIOZl therefore ends in Fehler05.
        If ApiSteO() <> "o.k." Then

            Glvar.EXADV = "n"
            If ApiSteH() <> "o.k." Then
                If ApiGrafikSim() <> "o.k." Then
                    ApiDatenLesen = "Fehler05"
                    GoTo ApiEnde

                End If

            End If
        End If
ApiEnde:
        Ausgabe.Ausg()
        ApiLesen = 0
    End Function
    ''' <summary>
    ''' Builds one message line per missing price: underlying not above 0, or an active option or
    ''' underlying leg still at 0. Any message is shown through StepMsg and the function returns
    ''' "Fehler". In graphic mode with GSentwFl "a", GP9FlAPI is set to "i" and GSentw.GSeagb runs,
    ''' with its errors swallowed.
    ''' </summary>
    Private Function TstApiDataValid() As String
        Dim Txtb As String = ""

        TstApiDataValid = "o.k."

        If APIUndrl <= 0 Then Txtb = Txtb & "Underlying Data not valid" & vbCrLf
        For i = 1 To 16
            If Glvar.ETra(i) = "a" And APIOPr(i) = 0 Then Txtb = Txtb & "Option Data Nr." & Str(i) & " not valid" & vbCrLf
        Next
        For i = 1 To 2
            If Glvar.EBTra(i) = "a" And APIBPr(i) = 0 Then Txtb = Txtb & "Underl.Data Nr." & Str(i) & " not valid" & vbCrLf
        Next
        If Txtb <> "" Then
            Glvar.Msgbtxt = Txtb
            StepMsg.StepMsgT()
            If Glvar.EXDtngb = "g" And Glvar.GSentwFl = "a" Then
                Try
                    Glvar.GP9FlAPI = "i"
                    GSentw.GSeagb()

                Catch
                End Try
            End If
            Return "Fehler"
        End If

    End Function
    ''' <summary>
    ''' Copies the API prices into the entry arrays, recomputes IV and greeks per active leg, then
    ''' the portfolio total. EXAAPIE keeps EG3SH from before AGIT.GesPoGr, so EXAAPID is the old
    ''' total minus the new one. Example: 1200 before and 1150 after gives EXAAPID 50, and EXAAPIG =
    ''' 1150 − EVortrag.
    ''' </summary>
    Private Function ApiSteO() As String
        Glvar.EXAAPIE = 0
        Glvar.EXAAPID = 0
        If Glvar.EAPIOZl = "a" And Glvar.EXDtngb = "d" Then
            Dim VA As Integer
            VA = IORtn.HtDat()
            Dim spra As Single
            spra = APIUndrl
            Dim j As Integer
            ' The ZTgspkt recalculation runs only for an underlying above 0.1 while ZtAPIFlag is
            ' "a" and a positive ZtAbglg exists; ZtUDiffer is the move relative to ZtAbglg.
            If APIUndrl > 0.1 Then

                If (Glvar.ZtAPIFlag = "a") And (Glvar.ZtAbglg > 0) Then
                    Glvar.ZtUDiffer = APIUndrl - Glvar.ZtAbglg

                    ZTgspkt.TgpNeuRechn(APIUndrl, Glvar.ZtUDiffer)
                End If
            End If

            For j = 1 To 16
                If Glvar.ETra(j) = "a" Then
                    Glvar.EKU(j) = APIUndrl
                    Glvar.EPr(j) = APIOPr(j)
                    Dim Tzhl As Integer
                    ' ELz gets the day count from IORtn.Dtdf between the IORtn.HtDat result and
                    ' the leg's expiry.
                    Tzhl = IORtn.Dtdf(VA, Glvar.EVT(j))
                    Glvar.ELz(j) = Tzhl
                End If
            Next
            For j = 1 To 2
                If Glvar.EBTra(j) = "a" Then
                    ' Type "U" underlying legs take the underlying price and keep their day count;
                    ' other types take their own price and a fresh day count to EBVT.
                    If Glvar.EBTyp(j) = "U" Then
                        Glvar.EBKU(j) = APIUndrl
                    Else
                        Glvar.EBKU(j) = APIBPr(j)
                        Dim Tzhl As Integer
                        Tzhl = IORtn.Dtdf(VA, Glvar.EBVT(j))
                        Glvar.EBLz(j) = Tzhl
                    End If
                End If
            Next
            For j = 1 To 16
                If Glvar.ETra(j) = "a" Then
                    ' OPbIV runs before OPbGr for each leg so that the greeks use the new IV, and
                    ' both finish before GesPoGr sums the legs.
                    GSstrukt.OPbIV(j)
                    GSstrukt.OPbGr(j, "a")
                End If
            Next
            Glvar.EXAAPIE = Glvar.EG3SH
            AGIT.GesPoGr()
            Glvar.EXAAPID = Glvar.EXAAPIE - Glvar.EG3SH
            Glvar.EXAAPIG = Glvar.EG3SH - Glvar.EVortrag
            AGIT.EwritesS("")
            Return "o.k."
        End If
        ApiSteO = "continue"

    End Function
    ''' <summary>
    ''' Values the position at API prices without changing the entry arrays. Each active option adds
    ''' price × EKA × EBzvO, negated for bought legs, and type "U" underlying legs add APIUndrl ×
    ''' EBKA × EBBzvh; other underlying types add nothing. Example: a bought leg at 2.5 with EKA 10
    ''' and EBzvO 100 adds −2500.
    ''' </summary>
    Private Function ApiSteH() As String
        Glvar.EXAAPIE = 0
        Glvar.EXAAPID = 0
        If Glvar.EAPIOZl = "i" And Glvar.EXDtngb = "d" Then
            Dim spra As Single = 0
            Dim k As Single = 0
            Dim j As Integer
            Dim SKU As Single = 0
            Dim summ As Single = 0
            Dim GKU As Single
            GKU = APIUndrl
            For j = 1 To 16
                If Glvar.ETra(j) = "a" Then
                    k = Glvar.EKA(j) * Glvar.EBzvO
                    If Glvar.EObs(j) = "b" Then k = -k
                    spra = APIOPr(j)
                    summ = summ + spra * k
                End If
            Next

            For j = 1 To 2
                If Glvar.EBTra(j) = "a" Then
                    k = Glvar.EBKA(j) * Glvar.EBBzvh(j)
                    If Glvar.EBbs(j) = "b" Then k = -k
                    If Glvar.EBTyp(j) = "U" Then
                        summ = summ + GKU * k
                    End If
                End If
            Next
            ' With EVortrag 0 in that example EXAAPIE is −2500, EXAAPID is EG3SH minus that, and
            ' EXAAPIG keeps the raw sum.
            Glvar.EXAAPIE = summ - Glvar.EVortrag
            Glvar.EXAAPID = Glvar.EG3SH - Glvar.EXAAPIE
            Glvar.EXAAPIG = summ
            Return "o.k."
        End If
        ApiSteH = "continue"
    End Function
    ''' <summary>
    ''' Graphic-mode apply: copies each active option leg's structure into GSstrukt.GrAPIO with
    ''' valuation date, remaining days, underlying and API price. OPb.OpIVneub then derives IV,
    ''' falling back to the leg's EIV when Erg is "e". Underlying legs go into GrAPIB, and
    ''' GSentwS.RTGruArb redraws with GrRTvorh "v".
    ''' </summary>
    Private Function ApiGrafikSim() As String
        Glvar.EXAAPIE = 0
        Glvar.EXAAPID = 0
        If Glvar.EXDtngb = "g" Then


            Dim VA As Integer
            Dim Gpr As Single
            Dim GKU As Single = APIUndrl
            Dim [SUb] As Single = 0
            Dim j, k As Integer
            Dim sph As Single = 0
            Dim Tzhl As Integer
            Gpr = 0
            VA = IORtn.HtDat()
            GKU = APIUndrl
            Glvar.EAPIBGl = APIUndrl
            If APIUndrl > 0 Then
                If (Glvar.ZtAPIFlag = "a") And (Glvar.ZtAbglg > 0) Then
                    Glvar.ZtUDiffer = APIUndrl - Glvar.ZtAbglg

                    ZTgspkt.TgpNeuRechn(APIUndrl, Glvar.ZtUDiffer)
                End If
            End If

            For j = 1 To 16
                If Glvar.ETra(j) = "a" Then
                    Dim Ztneu As Integer
                    ' On or after the leg's expiry the valuation date becomes IORtn.DtneE(VA, -1)
                    ' instead of VA, and the day count is measured from that date.
                    If VA >= Glvar.EVT(j) Then
                        Ztneu = IORtn.DtneE(VA, -1)
                    Else
                        Ztneu = VA
                    End If
                    Tzhl = IORtn.Dtdf(Ztneu, Glvar.EVT(j))
                    GSstrukt.GrAPIO(j) = GSstrukt.OpzinStrukt(j)
                    GSstrukt.GrAPIO(j).Prjd = Ztneu
                    GSstrukt.GrAPIO(j).Lzt = Tzhl
                    GSstrukt.GrAPIO(j).KUl = APIUndrl
                    GSstrukt.GrAPIO(j).Pr = APIOPr(j)
                    GSstrukt.GrAPIO(j) = OPb.OpIVneub(GSstrukt.GrAPIO(j))
                    If GSstrukt.GrAPIO(j).Erg = "e" Then
                        GSstrukt.GrAPIO(j).IV = Glvar.EIV(j)
                    End If
                End If
            Next
            For j = 1 To 2
                If Glvar.EBTra(j) = "a" Then

                    Gpr = APIBPr(j)

                    ' Type "U" takes the underlying price, and type "F" takes its own API price
                    ' with a day count to EBVT; KUl and UBgl both get the chosen value.
                    If Glvar.EBTyp(j) = "U" Then sph = GKU
                    If Glvar.EBTyp(j) = "F" Then
                        sph = Gpr
                        Tzhl = IORtn.Dtdf(VA, Glvar.EBVT(j))

                    End If
                    GSstrukt.GrAPIB(j) = GSstrukt.BwzinStrukt(j)
                    GSstrukt.GrAPIB(j).Prjd = VA
                    GSstrukt.GrAPIB(j).KUl = sph
                    GSstrukt.GrAPIB(j).UBgl = sph
                    GSstrukt.GrAPIB(j).Lzt = Tzhl
                End If
            Next
            Glvar.GrRTvorh = "v"
            GSentwS.RTGruArb()
            Return "o.k."
        End If
        ApiGrafikSim = "continue"


    End Function
    ''' <summary>
    ''' Builds the request text of active legs. Mode "OrderModul" writes it to Tp_53 &amp; AnzOTs
    ''' &amp; ".txt" and returns. Otherwise it checks the status file Tp_50, writes to Tp_51 &amp;
    ''' AnzOTs &amp; ".txt" (or runs SimulationAPI when ZtAPIFlag is not "i"), and starts
    ''' fmStrategie.TFileW. Returns "o.k.", "BUSY", "FEHLER" or "" when RegKfA "D" blocks a command
    ''' other than "TRENNEN".
    ''' </summary>
    Public Function ExtAPIout(ByVal APIhlp As String) As String
        Dim j As Integer
        Dim k As Integer
        Dim optext As String
        Dim buzn As String
        Dim butx As String
        Dim xxx As String
        Dim DatAuf As String
        Dim auH As Integer
        Dim DkP As Integer
        Dim DkPX As String

        ' Both validity flags are cleared up front; only ExtApiDatLes ("d") and extDatAufbGrafik
        ' ("g") set them back to "a" once a response has been applied.
        Glvar.EXAPIVd = "i"
        Glvar.EXAPIVdG = "i"
        If Glvar.RegKfA = "D" And APIhlp <> "TRENNEN" Then
            Glvar.Msgbtxt = TAPI_90
            StepMsg.StepMsgT()
            Return ""
        End If
        Glvar.EXDtngb = "d"
        If APIhlp = "DATENEINGABE" Then Glvar.EXDtngb = "d"
        If APIhlp = "GRAFIKEINGABE" Then Glvar.EXDtngb = "g"

        ' "TRENNEN" clears the API text and counters and stops the watch timer. It writes
        ' "TRENNEN" into Tp_50 only when HFStart.AnzlOTs is at most 1. A failed write is retried
        ' once after 250 ms, and a second failure is not caught.
        If APIhlp = "TRENNEN" Then
            Glvar.EXAPItext = ""
            Glvar.EXAPIVd = "i"
            Glvar.EXAPIVdG = "i"
            Glvar.EXAPIcountTc = 0
            fmStrategie.TFileW.Stop()
            If HFStart.AnzlOTs() > 1 Then
                ExtAPIout = "o.k."
                Exit Function
            End If
            Try
                My.Computer.FileSystem.WriteAllText(Glvar.Tp_50, "TRENNEN", False)
            Catch
                Threading.Thread.Sleep(250)
                My.Computer.FileSystem.WriteAllText(Glvar.Tp_50, "TRENNEN", False)
            End Try
            Return "o.k."
        End If
        Dim Txta As String
        ' Stops before any file work when an active leg's expiry lies before RegaDatum.
        Txta = APIabglfnInstr()
        If Txta = "FEHLER" Then
            Glvar.Msgbtxt = TAPI_45
            StepMsg.StepMsgT()
            Return "FEHLER"
        End If

        If APIhlp <> "OrderModul" Then
            If Not (System.IO.File.Exists(Glvar.Tp_50)) Then
                Glvar.Msgbtxt = TAPI_40
                StepMsg.StepMsgT()
                Return "FEHLER"
            End If
            ' Tp_50 is read as a status file: "TRENNEN" blocks only while ZtAPIFlag is "i", and
            ' "BUSY" makes the caller try later. A failed read is retried once after 250 ms.
            If (System.IO.File.Exists(Glvar.Tp_50)) Then
                Dim Txtb As String = ""
                Try
                    Txtb = My.Computer.FileSystem.ReadAllText(Glvar.Tp_50)
                Catch
                    Threading.Thread.Sleep(250)
                    Txtb = My.Computer.FileSystem.ReadAllText(Glvar.Tp_50)
                End Try
                If InStr(Txtb, "TRENNEN") > 0 And Glvar.ZtAPIFlag = "i" Then
                    Glvar.Msgbtxt = TAPI_40
                    StepMsg.StepMsgT()
                    Return "FEHLER"

                End If
                If InStr(Txtb, "BUSY") > 0 Then
                    Return "BUSY"
                End If

            End If

            ' optext gets its "options:" header only here; in "OrderModul" mode it starts as
            ' Nothing, which VB concatenation treats as an empty string, so the order file has no
            ' header.
            optext = "options:" & vbCrLf
        End If
        Dim Akt As Integer = 1
        ' Per active leg, market data is loaded for that leg, then an "a" line from OApiE and a
        ' "b" line from BfOApiE are added. Akt numbers the active legs from 1. Example: with legs
        ' 2 and 5 active the lines begin "1a;2;", "1b;2;", "2a;5;", "2b;5;".
        For j = 1 To 16
            If Glvar.ETra(j) = "a" Then
                Acbat = IORtn.GesMrktLadS(Glvar.EFxq, Glvar.EBrse, Trim(Hex(Glvar.EOHdt(j))), Glvar.EISIN, Glvar.RegKfA)
                If Acbat.Erg = "No Data" Then
                    Return "FEHLER"
                End If

                xxx = Trim(Akt) + "a;"
                buzn = OApiE(j, xxx)

                If buzn = "" Then
                    Return "FEHLER"
                End If
                optext = optext & buzn & vbCrLf
                xxx = Trim(Akt) + "b;"
                ' BfOApiE must run straight after OApiE because it copies the fields OApiE just
                ' stored in Glvar.APIOSx.
                butx = BfOApiE(j, xxx)
                If buzn = "" Then
                    Return "FEHLER"
                End If
                optext = optext & butx & vbCrLf
                Akt = Akt + 1
            End If
        Next
        ' "**" closes a section; ExtApiDatLes uses the same marker to stop parsing each section of
        ' the response.
        optext = optext & "**" & vbCrLf & vbCrLf
        optext = optext & "Underlying:" & vbCrLf
        Akt = 1
        For j = 1 To 2
            If Glvar.EBTra(j) = "a" Then
                Acbat = IORtn.GesMrktLadS(Glvar.EFxq, Glvar.EBrse, Trim(Hex(Glvar.EBHdt(j))), Glvar.EISIN, Glvar.RegKfA)
                If Acbat.Erg = "No Data" Then
                    Return "FEHLER"
                End If
                xxx = Trim(Akt) + ";"
                DatAuf = BApiE(j, xxx)

                If DatAuf = "" Then
                    Return "FEHLER"
                End If


                optext = optext & DatAuf & vbCrLf
                Akt = Akt + 1
            End If
        Next
        optext = optext & "**" & vbCrLf
        Dim MinVal As Integer = 0
        ' MinVal becomes the earliest expiry among active option legs, with 0 as the first-found
        ' marker; it stays 0 when no leg is active and is kept in EXAPIkL.
        For j = 1 To 16
            If Glvar.ETra(j) = "a" Then
                If MinVal = 0 Then

                    MinVal = Glvar.EVT(j)

                Else
                    If Glvar.EVT(j) < MinVal Then MinVal = Glvar.EVT(j)
                End If

            End If
        Next
        Glvar.EXAPIkL = MinVal
        If APIhlp = "OrderModul" Then
            Dim txts As String = Glvar.Tp_53 & Trim(Glvar.AnzOTs) & ".txt"
            My.Computer.FileSystem.WriteAllText(txts, optext, False)
            Return "o.k."
        End If
        auH = 0
        Dim stnam As String = Glvar.Tp_51 & Trim(Glvar.AnzOTs) & ".txt"

        ' auH is set to 0 after a successful write, which ends the loop. Each failure waits 250 ms and
        ' retries, so there are at most four attempts.
        Do
            Try
                ' With ZtAPIFlag "i" the request file goes to the helper (EXAPISim 0). Otherwise
                ' EXAPISim is 1 and SimulationAPI writes a response file itself; if that fails,
                ' "o.k." is returned without starting the timer.
                If Glvar.ZtAPIFlag = "i" Then
                    Glvar.EXAPISim = 0

                    My.Computer.FileSystem.WriteAllText(stnam, optext, False)


                Else
                    Glvar.EXAPISim = 1
                    If SimulationAPI() = "FEHLER" Then
                        Return "o.k."
                    End If
                End If
                auH = 0
            Catch
                Threading.Thread.Sleep(250)
                auH = auH + 1
            End Try
        Loop Until auH < 1 Or auH > 3
        ' After the write, the response file is polled by fmStrategie.TFileW every EXAPIint; both
        ' modes show TAPI_50 meanwhile.
        Glvar.EXAPIcountTc = 0
        fmStrategie.TFileW.Interval = Glvar.EXAPIint
        fmStrategie.TFileW.Start()
        Glvar.EXAPItext = ""
        If Glvar.EXDtngb = "d" Then Glvar.EXAPItext = TAPI_50
        If Glvar.EXDtngb = "g" Then Glvar.EXAPItext = TAPI_50
        Return "o.k."

    End Function
    ''' <summary>
    ''' Returns "FEHLER" when any active option expiry, or the expiry of an active underlying leg
    ''' marked "F" at character 4 of EUFDtlbl, is earlier than RegaDatum; "o.k." otherwise.
    ''' </summary>
    Private Function APIabglfnInstr() As String
        For i = 1 To 16
            If Glvar.ETra(i) = "a" Then
                If Glvar.EVT(i) < Glvar.RegaDatum Then
                    Return "FEHLER"
                End If
            End If
        Next
        For i = 1 To 2
            If Glvar.EBTra(i) = "a" Then
                If Mid(Glvar.EUFDtlbl(i), 4, 1) = "F" Then
                    If Glvar.EBVT(i) < Glvar.RegaDatum Then
                        Return "FEHLER"
                    End If
                End If
            End If
        Next
        Return "o.k."
    End Function
    ''' <summary>
    ''' Builds one semicolon line for option leg zln and mirrors each field into Glvar.APIOSx. The
    ''' fields are prefix Nr, leg number, type, exchange, underlying symbol, option symbol, ISIN,
    ''' two name parts, an empty field, put/call, exercise letter, expiry, last date, strike,
    ''' currency, multiplier, buy/sell, contracts and minimum price step. Returns "" for an unknown
    ''' exchange code. Acbat must hold this leg's market data.
    ''' </summary>
    Public Function OApiE(ByVal zln As Integer, ByVal Nr As String) As String
        Dim kaz As Integer
        Dim Zh As String
        Dim StR As String
        Dim obe As String
        Dim XFx1 As String
        Dim XFx2 As String
        Dim XFx3 As String
        Dim XFxP As String
        Dim mtyp As String
        Dim Uoae As String
        Dim dts As String
        Dim EvDat As String
        Dim ba As String
        Dim ka As String
        Dim sta As String
        Dim EXT As String
        Dim SVR As String
        Dim Btz As String

        Dim btrz As String
        Dim buzn As String = Nr
        XFxP = Glvar.EOPC(zln)

        Uoae = Glvar.EODtlbl(zln)
        ' The exercise letter is character 7 of the leg's EODtlbl.
        EXT = Mid(Uoae, 7, 1)
        ' From the OptDbEh result, elements 16 to 20 are passed on for BfOApiE, 9 is the option
        ' symbol, 5 and 6 the call and put names, 10 the last date, and 21 the minimum price step.
        Dim APIX() As String = IORtn.OptDbEh(Glvar.EOHdt(zln), Glvar.EVT(zln), Glvar.ESt(zln), EXT, Glvar.EOPC(zln), zln)

        Glvar.APIOSx.FtSyb = APIX(16)
        Glvar.APIOSx.FtVrf = APIX(17)
        Glvar.APIOSx.FtLDat = APIX(18)
        Glvar.APIOSx.FtISIN = APIX(19)
        Glvar.APIOSx.FtBzv = APIX(20)
        XFx3 = Trim(zln)
        buzn = buzn & XFx3 & ";"
        Glvar.APIOSx.VTOZlNr = XFx3
        ' Character 3 of EODtlbl gives the type: "A" → "OA", "E" → "OP", "C" → "OK", and anything
        ' else "OF".
        XFx1 = Mid(Uoae, 3, 1)
        If XFx1 = "A" Then
            XFx1 = "OA"
        ElseIf XFx1 = "E" Then
            XFx1 = "OP"
        ElseIf XFx1 = "C" Then
            XFx1 = "OK"
        Else
            XFx1 = "OF"
        End If

        buzn = buzn & XFx1 & ";"
        Glvar.APIOSx.OTyp = XFx1
        XFx2 = Acbat.ULI.Dtlbl
        ' Only the second assignment counts: characters 9 and 10 of the first option's Dtbl in
        ' Acbat select the exchange name, and an unlisted code returns "", which ExtAPIout turns
        ' into "FEHLER".
        XFx2 = Acbat.iOpt(0).Dtbl
        XFx2 = Mid(XFx2, 9, 2)
        If XFx2 = "1A" Then
            XFx2 = "EUREX"
        ElseIf XFx2 = "3A" Then
            XFx2 = "CBOE"
        ElseIf XFx2 = "0Q" Then
            XFx2 = "CBOE"
        ElseIf XFx2 = "0P" Then
            XFx2 = "CBOE"
        ElseIf XFx2 = "2D" Then
            XFx2 = "CME"
        ElseIf XFx2 = "B3" Then
            XFx2 = "BOVESPA"
        Else
            Return ""


        End If
        buzn = buzn & XFx2 & ";"
        Glvar.APIOSx.OBpltz = XFx2
        XFx2 = Acbat.ULI.Symb
        buzn = buzn & XFx2 & ";"
        Glvar.APIOSx.USymb = XFx2
        XFxP = APIX(9)
        XFxP = Trim(XFxP)
        buzn = buzn & XFxP & ";"
        Glvar.APIOSx.OSymb = XFxP
        buzn = buzn & Trim(Glvar.EISIN) & ";"
        Glvar.APIOSx.UISIN = Trim(Glvar.EISIN)
        If Glvar.EOPC(zln) = "C" Then
            XFx1 = APIX(5)
        Else
            XFx1 = APIX(6)
        End If
        XFx2 = ""
        XFx3 = ""
        ' The name from APIX is split at the first hyphen: "ABC-DEF" gives "ABC" and "DEF", and a
        ' name without a hyphen goes whole into the first part.
        If XFx1 <> "" Then
            Dim po As Integer
            po = InStr(XFx1, "-")
            If po > 0 Then
                XFx2 = Mid(XFx1, 1, po - 1)
                XFx3 = Mid(XFx1, po + 1, XFx1.Length - po)
            Else
                XFx2 = XFx1
            End If

        End If
        buzn = buzn & Trim(XFx2) & ";" & Trim(XFx3) & ";"
        Glvar.APIOSx.Intn1 = XFx2
        Glvar.APIOSx.IntN2 = XFx3
        buzn = buzn & ";"
        Glvar.APIOSx.IntN3 = ""

        buzn = buzn & Glvar.EOPC(zln) & ";"
        Glvar.APIOSx.PC = Glvar.EOPC(zln)
        buzn = buzn & EXT & ";"
        Glvar.APIOSx.EA = EXT

        ' The expiry integer is written as hex text and then reordered by DUst into dotted form.
        XFx1 = Hex(Glvar.EVT(zln))
        XFx1 = Trim(XFx1)
        XFx1 = DUst(XFx1)
        buzn = buzn & XFx1 & ";"
        Glvar.APIOSx.OVrf = XFx1
        XFx2 = APIX(10)
        XFx2 = Trim(XFx2)
        XFx2 = DUst(XFx2)
        buzn = buzn & Trim(XFx2) & ";"
        Glvar.APIOSx.OLDat = XFx2
        XFx1 = Glvar.ESt(zln)
        ' Decimal commas become dots so the receiver sees one number format regardless of locale.
        XFx1 = Trim(Replace(XFx1, ",", "."))
        buzn = buzn & XFx1 & ";"
        Glvar.APIOSx.Strike = XFx1
        Dim Zt As String = Trim(Acbat.ULI.Curr)
        buzn = buzn & Zt & ";"
        Glvar.APIOSx.Wrng = Zt
        XFx2 = Trim(Acbat.iOpt(0).Bzv)
        buzn = buzn & XFx2 & ";"
        Glvar.APIOSx.BzvO = XFx2
        Dim BSell As String = "buy"
        ' Only "s" gives "sell"; every other EObs value is sent as "buy".
        If Glvar.EObs(zln) = "s" Then BSell = "sell"
        buzn = buzn & BSell & ";"
        Glvar.APIOSx.buysell = BSell
        Dim Kontr As String = Trim(Glvar.EKA(zln))
        buzn = buzn & Kontr & ";"
        Glvar.APIOSx.KtrktAnz = Kontr
        Dim mprv As String = APIX(21)
        buzn = buzn & mprv
        Glvar.APIOSx.MinPrv = mprv
        Return buzn
    End Function
    ''' <summary>
    ''' Builds the "b" line for the underlying of the option just formatted, from the values OApiE
    ''' left in Glvar.APIOSx. UTyp is the second character of OTyp, so "OA" gives "A", and one
    ''' exchange name is swapped for another. Unlike BApiE, it ends with the multiplier and omits
    ''' side, count and minimum step.
    ''' </summary>
    Private Function BfOApiE(ByVal zln As Integer, ByVal Nr As String) As String
        Dim buzn As String = Nr
        Glvar.APIBSx.VTBZlNr = Glvar.APIOSx.VTOZlNr
        Glvar.APIBSx.UTyp = Mid(Glvar.APIOSx.OTyp, 2, 1)
        Dim XFx2 As String = Glvar.APIOSx.OBpltz
        If XFx2 = "EUREX" Then XFx2 = "XETRA"
        Glvar.APIBSx.UBpltz = XFx2
        Glvar.APIBSx.USymb = Acbat.ULI.Symb
        Glvar.APIBSx.FSymb = Glvar.APIOSx.FtSyb
        Glvar.APIBSx.UISIN = Glvar.APIOSx.UISIN
        Glvar.APIBSx.Intn1 = Glvar.APIOSx.FtISIN
        Glvar.APIBSx.IntN2 = ""
        Glvar.APIBSx.IntN3 = ""
        Glvar.APIBSx.FVrf = Glvar.APIOSx.FtVrf
        Glvar.APIBSx.FLDat = Glvar.APIOSx.FtLDat
        Glvar.APIBSx.Wrng = Glvar.APIOSx.Wrng
        Glvar.APIBSx.FtBzv = Glvar.APIOSx.FtBzv
        buzn = buzn & Glvar.APIBSx.VTBZlNr & ";" & Glvar.APIBSx.UTyp & ";" & Glvar.APIBSx.UBpltz & ";" & Glvar.APIBSx.USymb & ";" _
               & Glvar.APIBSx.FSymb & ";" & Glvar.APIBSx.UISIN & ";"
        buzn = buzn & Glvar.APIBSx.Intn1 & ";" & Glvar.APIBSx.IntN2 & ";" & Glvar.APIBSx.IntN3 & ";" & DUst(Glvar.APIBSx.FVrf) & ";" _
               & DUst(Glvar.APIBSx.FLDat) & ";" & Glvar.APIBSx.Wrng & ";"
        buzn = buzn & Glvar.APIBSx.FtBzv
        Return buzn
    End Function
    ''' <summary>
    ''' Builds the request line for underlying leg Zln. Character 4 "F" of EUFDtlbl marks a future;
    ''' otherwise character 3 maps "A" → "A", "E" → "P", "C" → "K" and anything else → "F". Futures
    ''' take symbol, ISIN, dates, multiplier and step from the Acbat.KFt entry with a matching
    ''' expiry. Returns "" when the exchange code is unknown or no entry matches.
    ''' </summary>
    Private Function BApiE(ByVal Zln As Integer, ByVal Nr As String) As String
        Dim po As Integer
        Dim XFx1 As String
        Dim XFx2 As String
        Dim XFx3 As String
        Dim uDtl As String
        Dim utyp As String
        Dim kont As String
        Dim zu As Integer
        Dim bdat As String
        Dim bVrf As String
        Dim buzn As String = Nr
        Glvar.APIBSx.VTBZlNr = Trim(Zln)
        uDtl = Glvar.EUFDtlbl(Zln)
        utyp = Mid(uDtl, 4, 1)
        If utyp <> "F" Then
            utyp = Mid(uDtl, 3, 1)
            If utyp = "A" Then
                utyp = "A"
            ElseIf utyp = "E" Then
                utyp = "P"
            ElseIf utyp = "C" Then
                utyp = "K"
            Else
                utyp = "F"
            End If
        End If
        Glvar.APIBSx.UTyp = utyp



        XFx1 = Mid(uDtl, 9, 2)
        Dim Xh1 As String = ",0A,0B,0C,0D,0E,0F,0G,0H,0I,0J,0K,0L,0M,"
        Dim mprv As String


        Dim buP1 As String = "," & XFx1 & ","

        ' Wrapping the code in commas limits the match to whole list entries: "0C" becomes ",0C,"
        ' and is found, so it is treated like "0A"; every code from "0A" to "0M" maps to one
        ' exchange name.
        If InStr(Xh1, buP1) > 0 Then XFx1 = "0A"
        If XFx1 = "0A" Then
            XFx1 = "XETRA"
        ElseIf XFx1 = "1A" Then
            XFx1 = "EUREX"
        ElseIf XFx1 = "0Q" Then
            XFx1 = "CBOE"
        ElseIf XFx1 = "0P" Then
            XFx1 = "CBOE"
        ElseIf XFx1 = "2D" Then
            XFx1 = "CME"
        ElseIf XFx1 = "B3" Then
            XFx1 = "BOVESPA"
        Else
            Return ""


        End If
        Glvar.APIBSx.UBpltz = XFx1
        Glvar.APIBSx.USymb = Acbat.ULI.Symb

        Glvar.APIBSx.UISIN = Trim(Glvar.EISIN)
        Glvar.APIBSx.FSymb = ""
        Glvar.APIBSx.Intn1 = ""
        Glvar.APIBSx.IntN2 = ""
        Glvar.APIBSx.IntN3 = ""

        Glvar.APIBSx.FVrf = ""
        Glvar.APIBSx.FLDat = ""
        Glvar.APIBSx.FtBzv = "1"
        Glvar.APIBSx.MinPrv = "0.01"




        ' Fields filled so far are defaults for non-futures: empty future symbol and dates,
        ' multiplier "1" and step "0.01".
        If Mid(uDtl, 4, 1) = "F" Then

            Dim alle As Integer
            alle = Acbat.KFt.Length - 1
            If alle < 0 Then
                Return ""


            End If

            zu = -1
            For i = 0 To alle
                bVrf = Acbat.KFt(i).Vrf
                ' KFt expiries are hex text, so "&H" plus the text is parsed to compare with the
                ' integer EBVT; the first match wins.
                If IORtn.Vali("&H" & bVrf) = Glvar.EBVT(Zln) Then
                    zu = i

                    Exit For
                End If
            Next
            If zu < 0 Then
                Return ""


            End If
            Glvar.APIBSx.FSymb = Acbat.KFt(zu).Symb
            Glvar.APIBSx.Intn1 = Acbat.KFt(zu).ISIN
            bdat = Acbat.KFt(zu).Vrf
            Glvar.APIBSx.FVrf = DUst(bdat)
            bdat = Acbat.KFt(zu).LDat
            Glvar.APIBSx.FLDat = DUst(bdat)
            Glvar.APIBSx.FtBzv = Acbat.KFt(zu).Bzv
            Glvar.APIBSx.MinPrv = Acbat.KFt(zu).MinPrv

        End If
        Glvar.APIBSx.Wrng = Trim(Acbat.ULI.Curr)
        Dim BSell As String = "buy"
        If Glvar.EBbs(Zln) = "s" Then BSell = "sell"
        Glvar.APIBSx.buysell = BSell
        kont = Trim(Glvar.EBKA(Zln))
        Glvar.APIBSx.KtrktAnz = kont


        ' For types A, K and P the count sent is contracts times EBBzvh with multiplier "1".
        ' Example: EBKA 3 and EBBzvh 100 give "300".
        If utyp = "A" Or utyp = "K" Or utyp = "P" Then
            Glvar.APIBSx.FtBzv = "1"
            Dim kst As Integer
            kst = Glvar.EBKA(Zln) * CInt(Glvar.EBBzvh(Zln))
            Glvar.APIBSx.KtrktAnz = Trim(kst)
        End If
        buzn = Nr
        buzn = buzn & Glvar.APIBSx.VTBZlNr & ";" & Glvar.APIBSx.UTyp & ";" & Glvar.APIBSx.UBpltz & ";" & Glvar.APIBSx.USymb & ";" _
               & Glvar.APIBSx.FSymb & ";" & Glvar.APIBSx.UISIN & ";"
        buzn = buzn & Glvar.APIBSx.Intn1 & ";" & Glvar.APIBSx.IntN2 & ";" & Glvar.APIBSx.IntN3 & ";" & Glvar.APIBSx.FVrf & ";" _
               & Glvar.APIBSx.FLDat & ";" & Glvar.APIBSx.Wrng & ";"
        buzn = buzn & Glvar.APIBSx.FtBzv & ";" & Glvar.APIBSx.buysell & ";" & Glvar.APIBSx.KtrktAnz & ";" & Glvar.APIBSx.MinPrv
        Return buzn
    End Function
    ''' <summary>
    ''' Reorders an eight-character text as characters 7–8, 5–6 and 1–4 joined by dots; "12345678"
    ''' becomes "78.56.1234", and shorter input gives shorter parts.
    ''' </summary>
    Private Function DUst(ByVal Dt As String) As String
        Dt = Trim(Dt)
        Dt = Mid(Dt, 7, 2) & "." & Mid(Dt, 5, 2) & "." & Mid(Dt, 1, 4)
        DUst = Trim(Dt)
    End Function
    ''' <summary>
    ''' Order-module entry: loads market data for option leg Zi and returns its OApiE line, or
    ''' "FEHLER" when no data is found.
    ''' </summary>
    Public Function OrderOutOpt(ByVal Zi As Integer, ByVal Nr As String) As String
        Acbat = IORtn.GesMrktLadS(Glvar.EFxq, Glvar.EBrse, Trim(Hex(Glvar.EOHdt(Zi))), Glvar.EISIN, Glvar.RegKfA)
        If Acbat.Erg = "No Data" Then
            Return "FEHLER"
        End If
        Return OApiE(Zi, Nr)
    End Function
    ''' <summary>
    ''' Same for underlying leg Zi through BApiE.
    ''' </summary>
    Public Function OrderOutUnd(ByVal Zi As Integer, ByVal Nr As String) As String
        Acbat = IORtn.GesMrktLadS(Glvar.EFxq, Glvar.EBrse, Trim(Hex(Glvar.EBHdt(Zi))), Glvar.EISIN, Glvar.RegKfA)
        If Acbat.Erg = "No Data" Then
            Return "FEHLER"
        End If
        Return BApiE(Zi, Nr)
    End Function
    ''' <summary>
    ''' Parses the response file LAdr and applies it. The Valid, Error and Data blocks go through
    ''' FlAbfr. The "options:" section fills APIOawx (key "A": option bid/ask, key "B": its
    ''' underlying bid/ask), and the "Underlying(s):" section fills APIBawx. Each error label sets
    ''' EXAPItext (TAPI_70 format, TAPI_80 options, TAPI_85 underlyings), then output is refreshed
    ''' and "" returned.
    ''' </summary>
    Public Function ExtApiDatLes(ByVal Eingb As Char, ByVal LAdr As String) As String
        Dim Txta As String
        Dim Txtb As String
        Dim Txtc As String
        Dim Txtd As String
        Dim Txtk As String
        Dim m As Integer
        Dim TxtL() As String
        Dim Txte1 As String
        Dim TxteL As Integer
        Dim Txte() As String
        Dim j As Integer

        Txtb = My.Computer.FileSystem.ReadAllText(LAdr)
        ' Files with only CR or only LF are converted to CRLF so the later Split works; text with
        ' no line break at all counts as a format error.
        If InStr(Txtb, vbCrLf) <= 0 Then
            If InStr(Txtb, vbCr) > 0 Then
                Txtb = Replace(Txtb, vbCr, vbCrLf)
            ElseIf InStr(Txtb, vbLf) > 0 Then
                Txtb = Replace(Txtb, vbLf, vbCrLf)
            Else
                GoTo Mfhlr1
            End If
        End If
        ' A missing or false "Valid:" shows TAPI_55, and any error text after "Error:" is shown as
        ' given; neither applies data.
        Txtc = FlAbfr("Valid", Txtb)
        If Txtc = "FEHLER" Then GoTo Mfhlr1
        If Txtc = "not valid" Then
            Glvar.EXAPItext = TAPI_55
            GoTo Mfhlr3

        End If
        Txtd = FlAbfr("Error", Txtb)
        If Txtd = "FEHLER" Then GoTo Mfhlr1
        If Txtd <> "o.k." Then
            Glvar.EXAPItext = Txtd
            GoTo Mfhlr3

        End If
        Txte1 = FlAbfr("Data", Txtb)
        If Txte1 = "FEHLER" Then GoTo Mfhlr1
        ' Data is "realtime", "delayed" or the "unknown" text from FlAbfr; anything but "realtime"
        ' shows TAPI_65.
        If InStr(Txte1, "realtime") > 0 Then
            Glvar.EXAPItext = TAPI_60
        Else
            Glvar.EXAPItext = TAPI_65
        End If

        TxtL = Split(Txtb, vbCrLf)


        TxteL = TxtL.Length - 1
        ' All 16 option slots are zeroed first, so a leg missing from the file reads as 0 rather
        ' than an older price.
        For j = 1 To 16
            Glvar.APIOawx(j).OBid = 0
            Glvar.APIOawx(j).OAsk = 0
            Glvar.APIOawx(j).OUBid = 0
            Glvar.APIOawx(j).OUAsk = 0


        Next
        m = 0
        Dim ik As Integer

        ' m is a small state machine: 0 is searching the header case-insensitively, 1 is reading
        ' rows, and 2 means "**" was reached. Example: row "1a;3;2,45;2,55" becomes
        ' "1a;3;2.45;2.55", key "1A" contains "A", and leg 3 gets bid 2.45 and ask 2.55.
        For j = 0 To TxteL
            Txta = TxtL(j)
            If m = 0 Then
                Txta = Trim(UCase(Txta))
                If InStr(Txta, "OPTIONS:") > 0 Then m = 1
            Else
                Txta = Replace(Txta, ",", ".")
                If InStr(Txta, "**") > 0 Then
                    m = 2
                    Exit For
                End If
                Txte = Split(Txta, ";")
                Txtk = Trim(UCase(Txte(0)))
                If InStr(Txtk, "A") > 0 Then
                    If Txte.Length = 0 Then GoTo Mfhlr4
                    If Txte.Length < 4 Then GoTo Mfhlr4
                    ik = IORtn.Vali(Txte(1))
                    ' Field 1 is the leg index; rows with fewer than four fields or an index
                    ' outside the array bounds abort with TAPI_80.
                    If ik < LBound(Glvar.APIOawx) Or ik > UBound(Glvar.APIOawx) Then GoTo Mfhlr4
                    Glvar.APIOawx(ik).OBid = IORtn.Vals(Txte(2))
                    Glvar.APIOawx(ik).OAsk = IORtn.Vals(Txte(3))


                End If
                If InStr(Txtk, "B") > 0 Then
                    If Txte.Length = 0 Then GoTo Mfhlr4
                    If Txte.Length < 4 Then GoTo Mfhlr4
                    ik = IORtn.Vali(Txte(1))
                    If ik < LBound(Glvar.APIOawx) Or ik > UBound(Glvar.APIOawx) Then GoTo Mfhlr4
                    Glvar.APIOawx(ik).OUBid = IORtn.Vals(Txte(2))
                    Glvar.APIOawx(ik).OUAsk = IORtn.Vals(Txte(3))

                End If


            End If
        Next
        ' No closing "**" after the options means the section was missing or cut off.
        If m <> 2 Then GoTo Mfhlr4

        For j = 1 To 2
            Glvar.APIBawx(j).Ubid = 0
            Glvar.APIBawx(j).Uask = 0

        Next
        m = 0
        ' A second pass scans from the top for the underlying header; both "UNDERLYING:" (request
        ' format) and "UNDERLYINGS:" (SimulationAPI output) are accepted.
        For j = 0 To TxteL
            Txta = TxtL(j)
            If m = 0 Then
                Txta = Trim(UCase(Txta))
                If InStr(Txta, "UNDERLYINGS:") > 0 Or InStr(Txta, "UNDERLYING:") > 0 Then m = 1
            Else
                Txta = Replace(Txta, ",", ".")
                If InStr(Txta, "**") > 0 Then
                    m = 2
                    Exit For
                End If
                Txte = Split(Txta, ";")
                Txtk = Trim(UCase(Txte(0)))
                If Txte.Length < 4 Then GoTo Mfhlr5
                ik = IORtn.Vali(Txte(1))
                If ik < LBound(Glvar.APIBawx) Or ik > UBound(Glvar.APIBawx) Then GoTo Mfhlr5
                Glvar.APIBawx(ik).Ubid = IORtn.Vals(Txte(2))
                Glvar.APIBawx(ik).Uask = IORtn.Vals(Txte(3))

            End If


        Next
        If m <> 2 Then GoTo Mfhlr5
        ' Mode "d" applies through extDatAufbA and marks data valid via EXAPIVd; mode "g" goes to
        ' extDatAufbGrafik, which sets EXAPIVdG itself; any other mode returns without refreshing
        ' output.
        If Glvar.EXDtngb = "d" Then
            If extDatAufbA(Glvar.APIOawx, Glvar.APIBawx) = "FEHLER" Then GoTo Mfhlr2
            Glvar.GP6Heai = "i"
            Glvar.EXAPIVd = "a"
        ElseIf Glvar.EXDtngb = "g" Then
            If extDatAufbGrafik(Glvar.APIOawx, Glvar.APIBawx) = "FEHLER" Then GoTo Mfhlr2
        Else
            Return ""
        End If
        ' On success EXAPItext keeps the TAPI_60 or TAPI_65 set from the Data block.
        GoTo Mfhlr3
Mfhlr2:
        Glvar.EXAPItext = TAPI_70
        GoTo Mfhlr3
Mfhlr1:
        Glvar.EXAPItext = TAPI_70
        GoTo Mfhlr3
Mfhlr4:
        Glvar.EXAPItext = TAPI_80
        GoTo Mfhlr3
Mfhlr5:
        Glvar.EXAPItext = TAPI_85
Mfhlr3:
        Ausgabe.Ausg()
        Return ""
    End Function
    ''' <summary>
    ''' Looks up one block of the response text, with the key matched case-insensitively; an unknown
    ''' key gives "FEHLER".
    ''' </summary>
    Private Function FlAbfr(ByVal CdWrt As String, ByVal gTxt As String) As String

        Dim i As Integer
        Dim Txta As String
        Dim Txtb As String

        If UCase(CdWrt) = "VALID" Then GoTo Mflh1
        If UCase(CdWrt) = "ERROR" Then GoTo Mflh2
        If UCase(CdWrt) = "DATA" Then GoTo Mflh3
        Return "FEHLER"
Mflh1:
        ' Example: "Valid:true" leaves "TRUE" in the first five trimmed upper-case characters
        ' after the colon, giving "valid"; a missing key also counts as "not valid".
        i = InStr(UCase(gTxt), "VALID:")
        If i <= 0 Then
            Return "not valid"
        End If
        Txta = Trim(UCase(Mid(gTxt, i + 6, 30)))
        Txta = Mid(Txta, 1, 5)
        If InStr(UCase(Txta), "TRUE") > 0 Then
            Return "valid"
        End If
        Return "not valid"
Mflh2:
        i = InStr(UCase(gTxt), "ERROR:")
        If i <= 0 Then
            Return "FEHLER"
        End If
        ' The text between "Error:" and "**" is taken, less the last two characters before the
        ' marker. Example: "Error:abc" & CRLF & "**" gives "abc". SimulationAPI's empty block
        ' leaves "", and anything under three characters also counts as no error ("o.k.").
        Txta = Trim(Mid(gTxt, i + 6, gTxt.Length - i))
        i = InStr(Txta, "**")

        Txta = Mid(Txta, 1, i - 3)
        If Txta = "" Then
            Return "o.k."
        End If
        If Txta.Length < 3 Then
            Return "o.k."
        End If

        Return Txta
Mflh3:
        ' Without "DATA:" the German "unknown error" text is returned; otherwise only "realtime"
        ' or "delayed".
        i = InStr(UCase(gTxt), "DATA:")
        If i <= 0 Then
            Return "unbekannte Fehlermeldung"
        End If
        Txta = Trim(Mid(gTxt, i + 5, gTxt.Length - i))
        i = InStr(Txta, "**")

        Txta = Mid(Txta, 1, i - 3)
        If InStr(UCase(Txta), "REALTIME") > 0 Then
            Return "realtime"
        Else
            Return "delayed"
        End If

    End Function
    ''' <summary>
    ''' Resets for a market change: clears validity flags and API text, deletes this instance's
    ''' response file Tp_52 &amp; AnzOTs &amp; ".txt" ignoring failures, and clears the minute-exact
    ''' expiries.
    ''' </summary>
    Public Sub StrMrktchange()
        Glvar.EXAPIVd = "i"
        Glvar.EXAPIVdG = "i"
        Glvar.EXAPItext = ""
        Dim stnam As String = Glvar.Tp_52 & Trim(Glvar.AnzOTs) & ".txt"
        Try
            If (System.IO.File.Exists(stnam)) Then My.Computer.FileSystem.DeleteFile(stnam)
        Catch

        End Try
        MinutenGenauerVerfallLoeschen()

    End Sub
    ''' <summary>
    ''' Sets the minute-exact expiry of all 16 legs to −1, whether active or not.
    ''' </summary>
    Public Sub MinutenGenauerVerfallLoeschen()
        For i = 1 To 16

            Glvar.EVTM(i) = -1

        Next
    End Sub
    ''' <summary>
    ''' Data-entry apply. Eingb.Eingabe runs with "Neusynchronisation", then MoRealtimeR writes the
    ''' quotes and its sum goes into EXAPIPrRt, with EXAPIPrMo holding EG3SH from before. In
    ''' simulation (EXAPISim 1) EVTM is saved in sTZ before Eingabe and copied back after; live (0)
    ''' each leg's EVTM is reloaded through OPb.ZeitzonenLaden. Always returns "o.k.".
    ''' </summary>
    Private Function extDatAufbA(ByRef Opy() As Glvar.APIOaw, ByRef Uly() As Glvar.APIBaw) As String
        Dim VA As Integer = Glvar.Bghdt(0)
        Dim TLz As Integer
        VA = Glvar.EG3SH
        Dim EKo As Single
        EKo = Glvar.EVortrag
        Dim SPra As Single
        SPra = Glvar.EVortrag
        Dim SPRa2 As Single
        Dim sTZ() As Integer
        ReDim sTZ(17)
        Dim TZo As Single = Glvar.EVortrag

        Glvar.EXAPIPrMo = Glvar.EG3SH

        If Glvar.EXAPISim = 1 Then

            For i = 1 To 16
                sTZ(i) = Glvar.EVTM(i)
            Next


            Eingb.Eingabe("K", 1, "Neusynchronisation", " ", "D")

            ' Bits 32 and 2 are added to GrSmARef without clearing any others.
            Glvar.GrSmARef = Glvar.GrSmARef Or 32 Or 2
            If Glvar.EXAPIVtr = 1 Then
                SPra = AGIT.GewVerlInvest()
            End If
            For i = 1 To 16
                Glvar.EVTM(i) = sTZ(i)
            Next
            Glvar.EXAPIPrRt = MoRealtimeR(Opy, Uly)(1)
            ' With EXAPIVtr 1, EVortrag absorbs the change of GewVerlInvest across the price
            ' update. Example: 500 before, 650 after and EVortrag 100 give 100 − 650 + 500 = −50.
            ' Otherwise EVortrag returns to its value at entry (TZo).
            If Glvar.EXAPIVtr = 1 Then
                SPRa2 = AGIT.GewVerlInvest()
                Glvar.EVortrag = Glvar.EVortrag - SPRa2 + SPra
            Else
                Glvar.EVortrag = TZo
            End If
        End If
        If Glvar.EXAPISim = 0 Then
            Eingb.Eingabe("K", 1, "Neusynchronisation", " ", "D")

            Glvar.GrSmARef = Glvar.GrSmARef Or 32 Or 2
            If Glvar.EXAPIVtr = 1 Then
                SPra = AGIT.GewVerlInvest()
            End If
            OPb.ZeitzonenTxt = ""

            ' Here all 16 slots are reloaded, active or not, starting from VrfM 0 before
            ' ZeitzonenLaden.
            For i = 1 To 16
                Dim zopt As OptBrchngn.ODaten = GSstrukt.OpzinStrukt(i)

                zopt.VrfM = 0
                OPb.ZeitzonenLaden(zopt)
                Glvar.EVTM(i) = zopt.VrfM
            Next
            Glvar.EXAPIPrRt = MoRealtimeR(Opy, Uly)(1)
            If Glvar.EXAPIVtr = 1 Then
                SPRa2 = AGIT.GewVerlInvest()
                Glvar.EVortrag = Glvar.EVortrag - SPRa2 + SPra
            Else
                Glvar.EVortrag = TZo
            End If
        End If
        Return "o.k."

    End Function
    ''' <summary>
    ''' Writes quotes into the entry arrays and returns {1, signed market value, 0}. EXAPIMIF "mid"
    ''' takes (bid+ask)/2, "mkb" takes ask for bought and bid for sold legs, and any other value the
    ''' reverse. EKU always takes the mid of the option's underlying quotes. Example: bought, bid
    ''' 2.4 and ask 2.6 under "mkb" gives 2.6, and with EKA 10 and EBzvO 100 it adds −2600.
    ''' </summary>
    Public Function MoRealtimeR(ByRef Opy() As Glvar.APIOaw, ByRef Uly() As Glvar.APIBaw) As Single()
        Dim Ergb(2) As Single
        Dim pre As Single
        Ergb(0) = -1
        Ergb(1) = 0
        Dim SUms As Single
        Dim ep As Single = 0
        Dim j As Integer

        For j = 1 To 16
            If Glvar.ETra(j) = "a" Then
                If Glvar.EXAPIMIF = "mid" Then
                    pre = (Opy(j).OBid + Opy(j).OAsk) / 2
                ElseIf Glvar.EXAPIMIF = "mkb" Then
                    If Glvar.EObs(j) = "b" Then
                        pre = Opy(j).OAsk
                    Else
                        pre = Opy(j).OBid
                    End If
                Else
                    If Glvar.EObs(j) = "b" Then
                        pre = Opy(j).OBid
                    Else
                        pre = Opy(j).OAsk
                    End If
                End If
                Glvar.EPr(j) = pre
                Glvar.EKU(j) = (Opy(j).OUBid + Opy(j).OUAsk) / 2
            End If
        Next
        For j = 1 To 2
            If Glvar.EBTra(j) = "a" Then
                If Glvar.EXAPIMIF = "mid" Then
                    Glvar.EBKU(j) = (Uly(j).Ubid + Uly(j).Uask) / 2
                ElseIf Glvar.EXAPIMIF = "mkb" Then
                    If Glvar.EBbs(j) = "b" Then
                        Glvar.EBKU(j) = Uly(j).Uask
                    Else
                        Glvar.EBKU(j) = Uly(j).Ubid
                    End If
                Else
                    If Glvar.EBbs(j) = "b" Then
                        Glvar.EBKU(j) = Uly(j).Ubid
                    Else
                        Glvar.EBKU(j) = Uly(j).Uask
                    End If
                End If

            End If
        Next
        SUms = 0
        For j = 1 To 16
            If Glvar.ETra(j) = "a" Then
                ep = Glvar.EPr(j) * Glvar.EKA(j) * Glvar.EBzvO
                If Glvar.EObs(j) = "b" Then ep = -ep
                SUms = SUms + ep

            End If
        Next
        For j = 1 To 2
            ' Future underlying legs (character 4 "F") get a price but are left out of the cash
            ' sum.
            If Glvar.EBTra(j) = "a" And Mid(Glvar.EUFDtlbl(j), 4, 1) <> "F" Then
                ep = Glvar.EBKU(j) * Glvar.EBKA(j) * Glvar.EBBzvh(j)
                If Glvar.EBbs(j) = "b" Then ep = -ep
                SUms = SUms + ep

            End If
        Next
        ' IV and greeks are refreshed only after all prices are written, since OPbIV and GesPoGr
        ' read the arrays set above.
        RealtIVundSummen()
        Ergb(0) = 1
        Ergb(1) = SUms
        Return Ergb
    End Function
    Private Sub RealtIVundSummen()
        For i = 1 To 16
            If Glvar.ETra(i) = "a" Then
                GSstrukt.OPbIV(i)
                GSstrukt.OPbGr(i, "a")
            End If
        Next
        AGIT.GesPoGr()
    End Sub
    ''' <summary>
    ''' Graphic-mode apply. Live mode reloads minute-exact expiries of active legs after clearing
    ''' all of them. Each active leg gets valuation date RegaDatum, the underlying mid, a price
    ''' chosen by EXAPIMIF, remaining days floored at 0, IDiv from IORtn.OZeileAkt, and an IV
    ''' recomputed by OPb.OpIVneub. The result goes into GrAPIO and EIVM, and underlying legs into
    ''' GrAPIB.
    ''' </summary>
    Public Function extDatAufbGrafik(ByRef Opy() As Glvar.APIOaw, ByRef Uly() As Glvar.APIBaw) As String
        Dim zopt As OptBrchngn.ODaten = Nothing

        Dim spr As Single
        Dim spr2 As Single

        If Glvar.EXAPISim = 0 Then
            MinutenGenauerVerfallLoeschen()
            OPb.ZeitzonenTxt = ""
            For i = 1 To 16
                If Glvar.ETra(i) = "a" Then
                    Dim Optx As OptBrchngn.ODaten = GSstrukt.OpzinStrukt(i)
                    Optx.VrfM = 0
                    OPb.ZeitzonenLaden(Optx)
                    Glvar.EVTM(i) = Optx.VrfM
                End If
            Next


        End If
        zopt = Nothing
        For i = 1 To 16
            If Glvar.ETra(i) = "a" Then
                zopt = GSstrukt.OpzinStrukt(i)
                ' For legs with "C" at character 3 only the pricing date moves to RegaDatum; other
                ' legs also get hdt set to it.
                If Mid(zopt.ODtlbl, 3, 1) = "C" Then
                    zopt.Prjd = Glvar.RegaDatum
                Else

                    zopt.hdt = Glvar.RegaDatum
                    zopt.Prjd = Glvar.RegaDatum
                End If
                zopt.KUl = (Opy(i).OUBid + Opy(i).OUAsk) / 2
                If Glvar.EXAPIMIF = "mid" Then
                    spr = (Opy(i).OBid + Opy(i).OAsk) / 2
                ElseIf Glvar.EXAPIMIF = "mkb" Then
                    If Glvar.EObs(i) = "b" Then
                        spr = Opy(i).OAsk
                    Else
                        spr = Opy(i).OBid
                    End If
                Else
                    If Glvar.EObs(i) = "b" Then
                        spr = Opy(i).OBid
                    Else
                        spr = Opy(i).OAsk
                    End If
                End If
                zopt.Pr = spr
                Dim Iwa1 As Integer
                Iwa1 = IORtn.Dtdf(Glvar.RegaDatum, Glvar.EVT(i))
                If Iwa1 <= 0 Then Iwa1 = 0
                zopt.Lzt = Iwa1
                Try
                    Dim zopt2 As New OptBrchngn.ODaten
                    IORtn.OZeileAkt(i, zopt.Prjd, zopt2)
                    zopt.IDiv = zopt2.IDiv


                    ' A price of 0.001 or less, zero days left, or any exception keeps the stored
                    ' EIV instead of recomputing IV.
                    If zopt.Pr <= 0.001 Or Iwa1 = 0 Then
                        zopt.IV = Glvar.EIV(i)
                    Else

                        zopt.VrfM = Glvar.EVTM(i)
                        zopt = OPb.OpIVneub(zopt)
                    End If
                Catch ex As Exception
                    zopt.IV = Glvar.EIV(i)
                End Try
                GSstrukt.GrAPIO(i) = zopt
                Glvar.EIVM(i) = zopt.IV
                GSstrukt.GrAPIO(i).IV = zopt.IV
                GSstrukt.GrAPIO(i).Pr = zopt.Pr
            End If
        Next
        For i = 1 To 2
            If Glvar.EBTra(i) = "a" Then

                Dim Tzhl As Integer = 0
                If Mid(Glvar.EUFDtlbl(i), 4, 1) = "F" Then
                    Tzhl = IORtn.Dtdf(Glvar.RegaDatum, Glvar.EBVT(i))
                    If Tzhl <= 0 Then Tzhl = 0
                End If
                If Glvar.EXAPIMIF = "mid" Then
                    spr = (Uly(i).Ubid + Uly(i).Uask) / 2
                ElseIf Glvar.EXAPIMIF = "mkb" Then
                    If Glvar.EBbs(i) = "b" Then
                        spr = Uly(i).Uask
                    Else
                        spr = Uly(i).Ubid
                    End If
                Else
                    If Glvar.EBbs(i) = "b" Then
                        spr = Uly(i).Ubid
                    Else
                        spr = Uly(i).Uask
                    End If
                End If
                GSstrukt.GrAPIB(i) = GSstrukt.BwzinStrukt(i)
                GSstrukt.GrAPIB(i).Prjd = Glvar.RegaDatum
                GSstrukt.GrAPIB(i).KUl = spr
                GSstrukt.GrAPIB(i).UBgl = spr
                GSstrukt.GrAPIB(i).Lzt = Tzhl
            End If
        Next
        ' Both totals run over legs flagged in ETraa and EBTraa, which are separate arrays from
        ' the ETra and EBTra checked above; EXAPIRTG is the signed market value, plus EVortrag
        ' when GP9FlVtg is "a".
        Dim Gsum As Single = 0
        Dim ugsr As Single = 0
        For i = 1 To 16
            If Glvar.ETraa(i) = "a" Then
                If Glvar.EXAPIMIF = "mid" Then
                    spr = (Opy(i).OBid + Opy(i).OAsk) / 2
                ElseIf Glvar.EXAPIMIF = "mkb" Then
                    If Glvar.EObs(i) = "b" Then
                        spr = Opy(i).OAsk
                    Else
                        spr = Opy(i).OBid
                    End If
                Else
                    If Glvar.EObs(i) = "b" Then
                        spr = Opy(i).OBid
                    Else
                        spr = Opy(i).OAsk
                    End If
                End If

                spr = spr * Glvar.EKA(i) * Glvar.EBzvO
                If Glvar.EObs(i) = "b" Then spr = -spr
                Gsum = Gsum + spr
            End If
        Next
        For i = 1 To 2
            If Glvar.EBTraa(i) = "a" Then


                If Glvar.EXAPIMIF = "mid" Then
                    spr = (Uly(i).Ubid + Uly(i).Uask) / 2
                ElseIf Glvar.EXAPIMIF = "mkb" Then
                    If Glvar.EBbs(i) = "b" Then
                        spr = Uly(i).Uask
                    Else
                        spr = Uly(i).Ubid
                    End If
                Else
                    If Glvar.EBbs(i) = "b" Then
                        spr = Uly(i).Ubid
                    Else
                        spr = Uly(i).Uask
                    End If
                End If
                spr = spr * Glvar.EBKA(i) * Glvar.EBBzvh(i)
                If Glvar.EBbs(i) = "b" Then spr = -spr
                ugsr = ugsr + spr
            End If
        Next
        Dim Gsr As Single
        Gsr = Gsum + ugsr
        If Glvar.GP9FlVtg = "a" Then
            Gsr = Gsr + Glvar.EVortrag
        End If
        Glvar.EXAPIRTG = Gsr
        Dim zopt1 As OptBrchngn.ODaten = Nothing
        Gsum = 0
        ' EXAPIMoRTG repeats the total with model values from OPb.OPrsnbrchn at today's underlying
        ' mid; a leg with Erg "e" counts 0, and the underlying part ugsr is reused.
        For i = 1 To 16
            If Glvar.ETraa(i) = "a" Then
                zopt1 = GSstrukt.OpzinStrukt(i)
                zopt1.Gr = "k"
                zopt1.KUl = (Opy(i).OUBid + Opy(i).OUAsk) / 2


                If Mid(zopt1.ODtlbl, 3, 1) = "C" Then

                    zopt1.Prjd = Glvar.RegaDatum
                Else


                    zopt1.hdt = Glvar.RegaDatum
                    zopt1.Prjd = Glvar.RegaDatum

                End If
                zopt1.Lzt = IORtn.Dtdf(Glvar.RegaDatum, zopt1.Vrf)
                If zopt1.Lzt < 0 Then zopt1.Lzt = 0
                zopt1.VrfM = Glvar.EVTM(i)
                zopt1 = OPb.OPrsnbrchn(zopt1)


                If zopt1.Erg = "e" Then zopt1.ges = 0

                Gsum = Gsum + zopt1.ges


            End If
        Next
        Gsr = Gsum + ugsr
        If Glvar.GP9FlVtg = "a" Then
            Gsr = Gsr + Glvar.EVortrag
        End If

        Glvar.EXAPIMoRTG = Gsr
        ' EXAPIEKo is GewVerlInvest, with the same EVortrag rule, and BwCtRt gives the one or two
        ' underlying levels; after EXAPIVdG is set the graphics are rebuilt in this order.
        Gsr = AGIT.GewVerlInvest()
        If Glvar.GP9FlVtg = "a" Then
            Gsr = Gsr + Glvar.EVortrag
        End If
        Glvar.EXAPIEKo = Gsr
        Dim Ws() As Single = BwCtRt(Opy, Uly)
        Glvar.EXAPIGU1 = Ws(0)
        Glvar.EXAPIGU2 = Ws(1)
        GSentwS.RTGruArb()
        Glvar.EXAPIVdG = "a"
        GSentwS.GrSerber("a")
        GSentwG.GeGraus()

        GSentw.GSeagb()
        Return "o.k."


    End Function
    ''' <summary>
    ''' Picks underlying reference levels from quote mids. When EBDtlbl character 3 is not "A", "E"
    ''' or "C" and no underlying leg is active, option expiries decide: exactly two distinct
    ''' expiries return both mids with the later expiry in EXAPI2Lz, otherwise element 0 is the
    ''' earliest expiry's mid. With an active underlying leg, the earliest EBVT leg is used, and
    ''' with no leg at all the result is 0.
    ''' </summary>
    Private Function BwCtRt(ByRef Opy() As Glvar.APIOaw, ByRef Uly() As Glvar.APIBaw) As Single()
        Dim Ergb(2) As Single
        Dim Uld, Uld2 As Single
        Glvar.EXAPI2Lz = 0
        Dim B1u, B2u, B3u As Integer
        Dim i As Integer
        Dim c1u As String

        c1u = Mid(Glvar.EBDtlbl, 3, 1)
        If Not (c1u = "A" Or c1u = "E" Or c1u = "C") Then
            B1u = -1
            For i = 1 To 2
                If Glvar.EBTra(i) = "a" Then
                    B1u = 1
                    Exit For
                End If
            Next
            If B1u <= 0 Then
                Dim VG As Integer = 553652785
                B1u = -1
                ' Starting from the constant bound, each strictly smaller expiry replaces VG, so
                ' ties keep the first leg; the second pass skips VG to find the next-earliest
                ' expiry VG2.
                For i = 1 To 16
                    If Glvar.ETra(i) = "a" Then
                        If Glvar.EVT(i) < VG Then
                            VG = Glvar.EVT(i)
                            B1u = 1


                            Uld = (Opy(i).OUBid + Opy(i).OUAsk) / 2

                        End If
                    End If
                Next
                If B1u >= 0 Then
                    Dim VG2 As Integer = 553652785
                    B1u = -1
                    For i = 1 To 16
                        If Glvar.ETra(i) = "a" Then
                            If Glvar.EVT(i) <> VG Then
                                If Glvar.EVT(i) < VG2 Then
                                    VG2 = Glvar.EVT(i)
                                    B1u = 1


                                    Uld2 = (Opy(i).OUBid + Opy(i).OUAsk) / 2

                                End If
                            End If
                        End If
                    Next
                    If B1u < 0 Then
                        Ergb(0) = Uld
                        Ergb(1) = 0
                        Return Ergb
                    End If
                    Dim vg3 As Integer = 553652785
                    B1u = -1
                    For i = 1 To 16
                        If Glvar.ETra(i) = "a" Then
                            If Glvar.EVT(i) <> VG Then
                                If Glvar.EVT(i) <> VG2 Then
                                    If Glvar.EVT(i) < vg3 Then
                                        vg3 = Glvar.EVT(i)
                                        B1u = 1


                                        Dim Uld3 As Single = (Opy(i).OUBid + Opy(i).OUAsk) / 2

                                    End If
                                End If
                            End If
                        End If
                    Next
                    ' No third distinct expiry was found, so exactly two exist and both mids are
                    ' returned; with a third, the code falls through to the underlying-leg search
                    ' below with element 1 at 0.
                    If B1u < 0 Then
                        Ergb(0) = Uld
                        Ergb(1) = Uld2
                        Glvar.EXAPI2Lz = VG2
                        Return Ergb
                    End If
                    Ergb(0) = Uld
                    Ergb(1) = 0
                End If
            End If
            Dim Bp1 As Integer
            Bp1 = 553652785
            B1u = -1
            For i = 1 To 2
                If Glvar.EBTra(i) = "a" Then
                    If Glvar.EBVT(i) < Bp1 Then
                        Bp1 = Glvar.EBVT(i)
                        ' The mid of the leg's bid/ask replaces the EBKU value just assigned; a
                        ' leg only wins with an expiry strictly below the current bound.
                        Uld = Glvar.EBKU(i)
                        B1u = 1


                        Uld = (Uly(i).Ubid + Uly(i).Uask) / 2

                    End If
                End If
            Next
            Ergb(0) = Uld
            Ergb(1) = 0
            Return Ergb
        Else
            ' For "A", "E" or "C" the earliest-expiry option's underlying mid wins; then the first
            ' active underlying leg with "_" at character 4; then the earliest-expiring future
            ' leg; with none of these, 0.
            Dim VG As Integer = 553652785
            B1u = -1
            For i = 1 To 16
                If Glvar.ETra(i) = "a" Then
                    If Glvar.EVT(i) < VG Then
                        VG = Glvar.EVT(i)
                        B1u = 1


                        Uld = (Opy(i).OUBid + Opy(i).OUAsk) / 2

                    End If
                End If
            Next
            If B1u > 0 Then
                Ergb(0) = Uld
                Ergb(1) = 0
                Return Ergb
            End If
            B1u = -1
            For i = 1 To 2
                If Glvar.EBTra(i) = "a" Then
                    If Mid(Glvar.EUFDtlbl(i), 4, 1) = "_" Then
                        Uld = (Uly(i).Ubid + Uly(i).Uask) / 2

                        B1u = 1


                        Exit For
                    End If
                End If
            Next
            If B1u > 0 Then
                Ergb(0) = Uld
                Ergb(1) = 0
                Return Ergb
            End If
            Dim Bp1 As Integer
            Bp1 = 553652785
            B1u = -1
            For i = 1 To 2
                If Glvar.EBTra(i) = "a" Then
                    If Mid(Glvar.EUFDtlbl(i), 4, 1) = "F" Then
                        If Glvar.EBVT(i) < Bp1 Then
                            Bp1 = Glvar.EBVT(i)
                            B1u = 1


                            Uld = (Uly(i).Ubid + Uly(i).Uask) / 2

                        End If
                    End If
                End If
            Next
            Ergb(0) = Uld
            Ergb(1) = 0
            Return Ergb
        End If


    End Function
    ''' <summary>
    ''' Writes a synthetic response file so the read path can run without the helper; returns
    ''' "FEHLER" if any active underlying leg is not type "U" or data is missing. The Valid, Error
    ''' and Data blocks are built so that FlAbfr reads them as valid, without error, and realtime.
    ''' Quotes surround a model price and the last close Koos(0).Cl, and the file is the Tp_52 name
    ''' that StrMrktchange deletes.
    ''' </summary>
    Public Function SimulationAPI() As String
        Dim ES As Integer = Glvar.Bghdt(0)
        For j = 1 To 2
            If Glvar.EBTra(j) = "a" Then
                If Glvar.EBTyp(j) <> "U" Then
                    Return "FEHLER"
                End If
            End If
        Next
        Dim Koos() As OHLCserie
        Dim papf As Integer
        Dim ET2 As Integer = 539166488
        Dim ET1 As Integer = 539100952
        Dim Spr0 As Single

        Dim spru As Single
        Dim spgu As Single
        Dim T0, t1, t2 As String

        Koos = OHLCextEinholen.OHLCeinlesen(Glvar.EMarkt, Glvar.EISIN, Glvar.EBDtlbl, "r", ET1, ET2)


        If Koos(0).Erg = "No Data" Then
            Return "FEHLER"
        End If
        Spr0 = Koos(0).Cl
        Dim zx As String = " "
        Dim ez() As String
        Dim opt As OptBrchngn.ODaten = Nothing
        Dim Ini As String = "*" & vbCrLf
        Ini = Ini & "Valid:true" & vbCrLf & "**" & vbCrLf & vbCrLf
        Ini = Ini & "*" & vbCrLf
        Ini = Ini & "Error:" & vbCrLf & "**" & vbCrLf & vbCrLf
        Ini = Ini & "*" & vbCrLf
        Ini = Ini & "Data:Realtimedaten" & vbCrLf & "**" & vbCrLf & vbCrLf
        Ini = Ini & "*" & vbCrLf
        Ini = Ini & "options:" & vbCrLf
        Dim Akt As Integer = 1
        OPb.ZeitzonenTxt = ""
        For j = 1 To 16
            If Glvar.ETra(j) = "a" Then
                ' The IV for the model price comes from element 22 of the OptDbEh row, and each
                ' leg's minute-exact expiry is reloaded on the way.
                ez = IORtn.OptDbEh(ES, Glvar.EVT(j), Glvar.ESt(j), Mid(Glvar.EODtlbl(j), 7, 1), Glvar.EOPC(j), j)

                If ez(0) = "No Data" Then
                    Return "FEHLER"

                End If
                Dim pr As Single = IORtn.Vals(ez(22))
                opt = GSstrukt.OpzinStrukt(j)
                opt.IV = pr
                opt.KUl = Koos(0).Cl
                opt.hdt = ES
                opt.Prjd = ES
                opt.VrfM = 0
                OPb.ZeitzonenLaden(opt)
                Glvar.EVTM(j) = opt.VrfM
                opt = OPb.OPrsnbrchn(opt)
                If opt.Erg = "e" Then
                    Return "FEHLER"
                End If

                Dim gP As Single = Koos(0).Cl
                ' The half-spread is one thousandth of the close. Example: close 200 gives PG 0.2,
                ' so a model price of 3.1 is quoted 2.90/3.30, with the bid floored at 0.01, and
                ' the "b" row gives 200.00 as both bid and ask.
                Dim PG As Single = gP / 1000
                Dim pru As Single = gP - PG
                Dim pgu As Single = gP + PG
                Dim PB1 As Single = opt.Pr - PG
                If PB1 < 0.01 Then PB1 = 0.01
                Dim Pg1 As Single = opt.Pr + PG
                Dim gP1 As String
                ' "0.00##" keeps at least two and at most four decimals, and the comma swap gives
                ' dot decimals for any locale.
                gP1 = Format(gP, "0.00##")
                gP1 = Replace(gP1, ",", ".")
                t1 = Format(pru, "0.00##")
                t1 = Replace(t1, ",", ".")
                t2 = Format(pgu, "0.00##")
                t2 = Replace(t2, ",", ".")
                T0 = Format(PB1, "0.00##")
                T0 = Replace(T0, ",", ".")
                zx = Format(Pg1, "0.00##")
                zx = Replace(zx, ",", ".")
                ' The rows match what ExtApiDatLes expects: key "Na" or "Nb", leg number, bid,
                ' ask.
                Ini = Ini & Trim(Akt) & "a;" & Trim(j) & ";" & T0 & ";" & zx & vbCrLf
                Ini = Ini & Trim(Akt) & "b;" & Trim(j) & ";" & gP1 & ";" & gP1 & vbCrLf
                Akt = Akt + 1

            End If
        Next
        Ini = Ini & "**" & vbCrLf & vbCrLf
        Akt = 1
        ' t1 and t2 depend only on the close, so the values set here fit every
        ' underlying line.
        spru = Spr0 - Spr0 / 1000
        spgu = Spr0 + Spr0 / 1000
        t1 = Replace(Format(spru, "0.00##"), ",", ".")
        t2 = Replace(Format(spgu, "0.00##"), ",", ".")
        Ini = Ini & "*" & vbCrLf & "Underlyings:" & vbCrLf
        For j = 1 To 2
            If Glvar.EBTra(j) = "a" Then
                If Glvar.EBTyp(j) = "U" Then
                    ' Only type "U" legs get a row; with close 200 each row reads
                    ' "N;j;199.80;200.20".
                    Ini = Ini & Trim(Akt) & ";" & Trim(j) & ";" & t1 & ";" & t2 & vbCrLf
                    Akt = Akt + 1
                End If
            End If
        Next
        Ini = Ini & "**"
        ' A write error returns "FEHLER".
        Try
            Dim stnam As String = Glvar.Tp_52 & Trim(Glvar.AnzOTs) & ".txt"
            My.Computer.FileSystem.WriteAllText(stnam, Ini, False)

        Catch
            Return "FEHLER"
        End Try
        Return "o.k."

    End Function
End Module
