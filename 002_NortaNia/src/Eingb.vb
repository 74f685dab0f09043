' Takes each edit from the strategy screen and writes it into the shared module state for up to 16
' option legs (index 1..16) and two underlying or future legs (index 1..2), then recomputes what
' depends on it. Eingabe is the entry point: it dispatches on the section code to Eingabekopf
' (header and toolbar actions), Eingabeopt (option rows) or Eingabebasisw (underlying rows). It
' then always runs the same refresh sequence, ending with HdtNchst and the output. Leg flags use
' "a"/"i" for active/inactive and "b"/"s" for buy/sell, and dates are integers packed from
' hex-read digits as in DtmAw7. Numeric text passes through Eingabezahltolerant before Vals or
' Vali convert it.
Option Explicit On

Imports System.IO

Module Eingb
    ''' <summary>
    ''' Field names whose edit switches API mode off in Eingabe. Matching is InStr substring search,
    ''' so any Bschrbng contained anywhere in this text matches, not only whole entries.
    ''' </summary>
    Private APITrennen As String = "Neusynchronisation,eaOpt,Reset,CoC,Trade,Typ,Verfall,Basispreis,Se,Handelstag,Underlying"
    ''' <summary>
    ''' Inhalt values that also switch API mode off. They are checked only when Inhalt is non-empty,
    ''' because InStr finds an empty string at position 1.
    ''' </summary>
    Private APITrennen1 As String = "Syn_Click,Stepdn_Click,Stepup_Click,Stepr_Click"
    ''' <summary>
    ''' Field names that clear the minute-precise expiry. The lookup wraps the trimmed name in
    ''' commas, so only whole entries match; the leading and trailing commas let the first and last
    ''' entries match too.
    ''' </summary>
    Private MinutengenauInaktiv As String = ",Neusynchronisation,NeusynchronisationGrafik,eaOpt,Kontraktwert,Warnung,Reset,Insert,CoC,CtBw,CtBwDC,DynTagespaket,Advisor,,Aktion,Trade,Typ,Kurs,Prämie,Laufzeit,Vola,Zins,Handelstag,Verfall,Basispreis,StrikeVar,Se,,Underlying,Verfallstag,,Basispreis,"
    ''' <summary>
    ''' Matched against Bschrbng and Inhalt joined together. For example Bschrbng "Step" with Inhalt
    ''' "Stepup_Click" gives ",StepStepup_Click,", which is found.
    ''' </summary>
    Private MinutengenauInaktivK As String = ",StepStepup_Click,StepStepdn_Click,StepStepr_Click,Syn_Click,"
    ''' <summary>
    ''' Returns the handler's result, which is non-empty only for an API request passed through
    ''' Eingabekopf. Auftlng "K", "O" and "B" pick the handler, and "G" only recomputes. Zlnr is the
    ''' row, Bschrbng the field, Inhalt the entered text and Rsrv extra data.
    ''' </summary>
    Public Function Eingabe(ByVal Auftlng As Char, ByVal Zlnr As Integer, ByVal Bschrbng As String, ByVal Inhalt As String, ByVal Rsrv As String) As String
        ' With Sht = "i" the edit is dropped before any state changes or recalculation.
        If Sht = "i" Then Return ""
        Dim Eingabende As String = ""
        ' While the selection form is flagged open, the edit is not applied. The form is closed
        ' instead and an empty string returned.
        If Frm2an = "a" Then frmAuswahl.Close() : Return Eingabende
        AuswAref = 1 : AuswRefr = "a"
        ' Both lookups run before dispatch, so the minute-precise expiry is already cleared when
        ' the handler recalculates.
        If InStr(MinutengenauInaktiv, "," & Trim(Bschrbng) & ",") > 0 Then APIAnb.MinutenGenauerVerfallLoeschen()
        If InStr(MinutengenauInaktivK, "," & Trim(Bschrbng & Inhalt) & ",") > 0 Then APIAnb.MinutenGenauerVerfallLoeschen()
        If Auftlng = "K" Then Eingabende = Eingabekopf(Auftlng, Zlnr, Bschrbng, Inhalt, Rsrv)
        ' After option and underlying edits, the external API price and text state are reset so
        ' stale API values are not shown.
        If Auftlng = "O" Then Eingabende = Eingabeopt(Auftlng, Zlnr, Bschrbng, Inhalt, Rsrv) : EXAPIVd = "i" : EXAPItext = ""
        If Auftlng = "B" Then Eingabende = Eingabebasisw(Auftlng, Zlnr, Bschrbng, Inhalt, Rsrv) : EXAPIVd = "i" : EXAPItext = ""
        ' "G" has no handler of its own: it clears the minute-precise expiry, recomputes via GesGr
        ' and resets the API price state.
        If Auftlng = "G" Then APIAnb.MinutenGenauerVerfallLoeschen() : AGIT.GesGr() : EXAPIVd = "i" : EXAPItext = ""
        ' ContBackw returns an array whose elements 4 and 5 are written back into its own two
        ' inputs, so the pair carries over into the next call.
        ECoBw = AGIT.ContBackw(ECtBwAEt, ECtBwAEZi, 0) : ECtBwAEt = ECoBw(4) : ECtBwAEZi = ECoBw(5)
        AGIT.GesPoGr() : AGIT.EwritesS("")
        ' Exercise permission is recomputed after every edit because eaOpt can switch EeaOT. If
        ' the exercise leg in underlying slot 2 is active, AusuebUv then rebuilds it from its
        ' option row.
        EAuserlb = AusuebErlbns()
        If EBTra(2) = "a" Then AusuebUv()
        EDivVorteil = OPb.DivVorteil()
        ' Running helper processes get a fresh strategy file after each edit; SsfAOA swallows
        ' write errors.
        If advisorProcessId > 0 Then Call SsfAOA("Struebg")
        If ordermodulProcessId > 0 Then Call SsfAOA("StrOrd")
        ' API mode can only be left when Updvbi is False.
        If Updvbi = False Then   'Api
            If EAPIModus = "a" Then
                Dim API8 As Integer = InStr(APITrennen, Bschrbng)
                Dim API81 As Integer = If(Inhalt = "", 0, InStr(APITrennen1, Inhalt))
                ' Editing a listed field, or clicking a listed button, in API mode sets apiVT = 2,
                ' so the API process is told below.
                If API8 > 0 Or API81 > 0 Then apiVT = 2 : EAPIModus = "i" : EXADV = "n"
            End If
            ' apiVT is reset only inside this block, so without a running API process a pending
            ' value stays set for a later call.
            If apiProcessId > 0 Then
                If apiVT > 0 Then Call SsfAOA("StrAPIin")
                apiVT = 0
            End If
        End If
        BovDivA = NeusynchrBovespa.BovNsyAnzg(Bghdt(0))
        ' HdtNchst must run before Ausg so the output uses the updated trading day.
        Call HdtNchst() : Ausgabe.Ausg() : Return (Eingabende)
    End Function
    ''' <summary>
    ''' Handles header and toolbar actions through a chain of If blocks keyed on Bschrbng. Most
    ''' blocks return early, but Reset, Insert, CoC, CtBw and CtBwDC fall through to the final
    ''' Return. Every action, including Reset and Insert, is ignored when Inhalt is empty, because
    ''' of the first check.
    ''' </summary>
    Public Function Eingabekopf(ByVal Auftlng As Char, ByVal Zlnr As Integer, ByVal Bschrbng As String, ByVal Inhalt As String, ByVal Rsrv As String) As String
        Dim ABW1, Tage As Integer
        Dim Bzvb, Estwrttg As Single
        Dim Eingabe As String
        If Inhalt = "" Then Return "" 'Eingabekopf
        ' Only element 1 of the realtime array is kept as the API price.
        If Bschrbng = "MarketMiddle" Then EXAPIPrRt = APIAnb.MoRealtimeR(APIOawx, APIBawx)(1) : Return "" 'Eingabekopf
        If Bschrbng = "Vortrag" Then
            Eingabe = Eingabezahltolerant(Inhalt)
            If Eingabe = "" Then Return "" Else Bzvb = Vals(Eingabe)
            ' For the exchange code tested here, the carry-forward value is also stored separately
            ' and that exchange's dividend is zeroed.
            If BUlBrse = "B3" Then EVortrBov = Bzvb : EDivBov = 0.0# : GP9FlDiv = "i"
            EVortrag = Bzvb : GoTo WVt1
        End If
        If Bschrbng = "LaufzeitbisDividende" Then
            If Inhalt = "" Then Return ""
            Eingabe = Eingabezahltolerant(Inhalt)
            If Eingabe = "" Then Return "" Else Tage = Vali(Eingabe)
            ' Days outside 0..999 are ignored without a message, and GesGr runs only for accepted
            ' values.
            If Tage >= 0 And Tage < 1000 Then EATbeD = Tage : AGIT.GesGr()
            GoTo WVt1
        End If
        If Bschrbng = "Copy" Then
            Doku.Dokumentation() : If F9Dokm = True Then Msgbtxt = T_90 : StepMsg.StepMsgT()
            Return ""
        End If
        ' Toggles the combo form: COMBOFl = "n" opens it and highlights the order button,
        ' otherwise it closes the form and restores the normal button look.
        If Bschrbng = "COMBO" Then
            If COMBOFl = "n" Then
                fmStrategie.OrdmB.Image = HFStart.Trade_Button_F1_aktivR : fmStrategie.OrdmB.ForeColor = Bgw : FrmCMBO.Show()
            Else
                FrmCMBO.Close() : fmStrategie.OrdmB.Image = HFStart.Trade_Button_F1_normalR : fmStrategie.OrdmB.ForeColor = Vsf
            End If
            Return ""
        End If
        ' Starts the order module unless one is already running. In Updvbi mode the request goes
        ' to the external API instead. The file Tp_47 holds the executable's path, and both that
        ' file and the path it names must exist.
        If Bschrbng = "Ordermodul" And Inhalt = "Start" Then
            If Updvbi = True Then APIAnb.ExtAPIout("OrderModul") : Return ""
            Dim vermos As Integer = 1
            Dim p1 As Process = Process.GetCurrentProcess()
            If ordermodulProcessId > 0 Then
                Try
                    ' GetProcessById throws when no process has that id. The catch then clears the
                    ' stored id so a new start can go ahead.
                    If Process.GetProcessById(ordermodulProcessId).HasExited Then
                        ordermodulProcessId = 0
                    Else
                        Return ""
                    End If
                Catch ignored As Exception
                    ordermodulProcessId = 0
                End Try
            End If
            If Not File.Exists(Tp_47) Then
                vermos = 0
            Else
                If Not File.Exists(My.Computer.FileSystem.ReadAllText(Tp_47).Trim()) Then
                    vermos = 0
                End If
            End If
            If vermos = 1 Then
                Try
                    Dim OrdrmdlpfadN As String = My.Computer.FileSystem.ReadAllText(Tp_47).Trim()
                    ' The strategy file is written before the start so the new process finds
                    ' current data.
                    Call SsfAOA("StrOrd")
                    ' Passes AnzOTs and this process's id as two space-separated arguments. The
                    ' returned id is kept to detect a running instance on later calls.
                    ordermodulProcessId = Process.Start(OrdrmdlpfadN, String.Format("{0} {1}", AnzOTs, p1.Id)).Id
                Catch ex As Exception
                    vermos = 0
                    ordermodulProcessId = 0
                End Try
            End If
            ' Any failure (missing path file, missing executable or a start error) shows the
            ' information form instead.
            If vermos = 0 Then RCDldURL1 = "http://tools.example/ORD/ordermodule.html" : FormRC1.Show()
            Return ""
        End If
        If Bschrbng = "Neusynchronisation" Then AGIT.Neusynchronisation(Rsrv) : AGIT.GesGr() : Return ""
        ' Rsrv is prefixed with "&H", so it is read as a hexadecimal number.
        If Bschrbng = "NeusynchronisationGrafik" Then AGIT.NeusynGrfk(Vali("&H" & Rsrv)) : AGIT.GesGr() : Return ""
        ' Toggles between "A" and "E". EeaOTvh then takes the seventh label character of the first
        ' active leg; with no active leg it keeps its old value.
        If Bschrbng = "eaOpt" Then
            If EeaOT = "A" Then EeaOT = "E" Else EeaOT = "A"
            For ABW1 = 1 To 16
                If ETra(ABW1) = "a" Then
                    If Mid(EODtlbl(ABW1), 7, 1) = "E" Then EeaOTvh = "E" Else EeaOTvh = "A"
                    Exit For
                End If
            Next ABW1
            AGIT.AgaedefHx() : AGIT.GesGr()
            Return ""
        End If
        ' Opens the simulation form only if at least one option or underlying leg is active;
        ' otherwise nothing happens.
        If Bschrbng = "StSimulation" Then
            Dim SSFehler As String = "Fehler"
            For ABW1 = 1 To 16 : If ETra(ABW1) = "a" Then SSFehler = "o.k."
            Next ABW1
            For ABW1 = 1 To 2 : If EBTra(ABW1) = "a" Then SSFehler = "o.k."
            Next ABW1
            If SSFehler = "Fehler" Then Return ""
            GSentw.Show() : Return ""
        End If
        If Bschrbng = "Kontraktwert" Then
            Eingabe = Eingabezahltolerant(Inhalt)
            If Eingabe = "" Then Return "" Else Bzvb = Vals(Eingabe)
            ' Accepted only strictly between 0 and 100000; other values are ignored.
            If Bzvb > 0.0# And Bzvb < 100000.0# Then EBzvO = Bzvb
            Return ""
        End If
        ' Clears every leg's deviation flags and marks the strategy as matching.
        If Bschrbng = "Warnung" Then
            For ABW1 = 1 To 16
                EDVerf(ABW1) = 0
                EDStk(ABW1) = 0
            Next ABW1 : EDVstrtg = "ident" : Return ""
        End If
        ' Flips buy/sell only for legs flagged in ETraax and EBTraax, which are separate from the
        ' active flags.
        If Bschrbng = "Teilst" And Inhalt = "invert" Then                 'Teilst invert
            For ABW1 = 1 To 16 : If ETraax(ABW1) = "a" Then
                    If EObs(ABW1) = "b" Then EObs(ABW1) = "s" Else EObs(ABW1) = "b"
                End If : Next ABW1
            For ABW1 = 1 To 2 : If EBTraax(ABW1) = "a" Then
                    If EBbs(ABW1) = "b" Then EBbs(ABW1) = "s" Else EBbs(ABW1) = "b"
                End If : Next ABW1
            Return ""
        End If
        ' Indexed 1..16 like the leg arrays; elements 0 and 17 are unused.
        Dim StToggle(17) As Char
        ' "Step" moves the strikes of active legs and "Stepg" moves those flagged in ETraax. Steps
        ' are measured from the base strikes in Estepst plus the accumulated offset in
        ' Estepdifferenz.
        If Bschrbng = "Step" Or Bschrbng = "Stepg" Then
            For ABW1 = 1 To 16 : StToggle(ABW1) = ETra(ABW1) : Next ABW1
            If Bschrbng = "Stepg" Then
                For ABW1 = 1 To 16 : StToggle(ABW1) = ETraax(ABW1) : Next ABW1
            End If
            ' In ESeSe = "a" mode, hover events are ignored silently and any other step command
            ' only shows a message.
            If ESeSe = "a" Then
                If Inhalt = "Syn_Mouseh" Or Inhalt = "Syn_Mousel" Or Inhalt = "Stepdn_Mouseh" Then
                ElseIf Inhalt = "Stepdn_Mousel" Or Inhalt = "Stepup_Mouseh" Or Inhalt = "Stepup_Mousel" Then
                ElseIf Inhalt = "Stepr_Mouseh" Or Inhalt = "Stepr_Mousel" Then
                Else : Msgbtxt = TAw_10d : StepMsg.StepMsgT()
                End If : Return ""
            End If
            ' Hover state is stored as "h" or "l" per button.
            If Inhalt = "Syn_Mouseh" Then Estepsyn = "h" : Return ""
            If Inhalt = "Syn_Mousel" Then Estepsyn = "l" : Return ""
            If Inhalt = "Stepdn_Mouseh" Then Estepdn = "h" : Return ""
            If Inhalt = "Stepdn_Mousel" Then Estepdn = "l" : Return ""
            If Inhalt = "Stepup_Mouseh" Then Estepup = "h" : Return ""
            If Inhalt = "Stepup_Mousel" Then Estepup = "l" : Return ""
            If Inhalt = "Stepr_Mouseh" Then Estepr = "h" : Return ""
            If Inhalt = "Stepr_Mousel" Then Estepr = "l" : Return ""
            ' Sets the step width from Rsrv, resets the offset and takes the current strikes as
            ' base. A width above a quarter of BBgndlg is rejected: with BBgndlg 100 the maximum
            ' is 25, so entering 30 sets the width to 0 and shows a message.
            If Inhalt = "Schrittweite" Then
                Eingabe = Eingabezahltolerant(Rsrv)
                If Eingabe = "" Then Return "" Else Estepdifferenz = 0.0# : Estepschritt = Vals(Eingabe)
                If Estepschritt > BBgndlg / 4 Then Estepschritt = 0.0# : Msgbtxt = T_60 & BBgndlg / 4 : StepMsg.StepMsgT()
                For ABW1 = 1 To 16 : Estepst(ABW1) = ESt(ABW1) : Next ABW1
                Return ""
            Else
                ' Without a width, one is derived from the strike grid by Stepweite. If that also
                ' gives 0, the base is refreshed and a message shown instead of stepping.
                If Estepschritt = 0.0# Then
                    Estepschritt = Stepweite()
                    If Estepschritt <= 0.0# Then
                        For ABW1 = 1 To 16 : Estepst(ABW1) = ESt(ABW1) : Next ABW1
                        Msgbtxt = T_70 : StepMsg.StepMsgT() : Return ""
                    End If
                End If
                EXAPIVd = "i" : EXAPIVdG = "i" : APIpermanent = 0 : EXAPItext = ""
                Dim EoiwK As Char = "i"
                ' A new base is taken only while the offset is about zero (under 0.01), so
                ' repeated clicks keep stepping from the same base. With base 100 and width 5,
                ' clicks give 95, then 90.
                If Inhalt = "Stepdn_Click" Then
                    If Math.Abs(Estepdifferenz) < 0.01 Then
                        For ABW1 = 1 To 16 : If StToggle(ABW1) = "a" Then Estepst(ABW1) = ESt(ABW1)
                        Next ABW1
                    End If
                    Estepdifferenz = Estepdifferenz - Estepschritt
                    For ABW1 = 1 To 16
                        If StToggle(ABW1) = "a" Then
                            ' A target of zero or below leaves Estwrttg unchanged from before.
                            Dim Estpstx As Single = Estepst(ABW1) + Estepdifferenz
                            If Estpstx > 0.0 Then Estwrttg = Estpstx
                            ' In normal mode the target goes to AgaedefL; otherwise the strike is
                            ' set directly.
                            If ESeSe = "i" Then AGIT.AgaedefL(ABW1, Estwrttg) Else ESt(ABW1) = Estwrttg
                            Dim Pr As Single = OPbGr(ABW1, "a") : EPr(ABW1) = Pr
                            ' If the strike after that is not within 0.01 of the target, the leg
                            ' is flagged and the strategy marked "Fehler". For example, a target
                            ' of 95 that ends up as 96 is flagged.
                            If Math.Abs(Estwrttg - ESt(ABW1)) < 0.01 Then
                                EDStk(ABW1) = 0
                            Else : EDStk(ABW1) = 1 : EDVstrtg = "Fehler" : EoiwK = "a"
                            End If
                        End If
                    Next ABW1
                    ' "ident" is set only when no stepped leg deviated.
                    If EoiwK = "i" Then EDVstrtg = "ident"
                    Return ""
                End If
                ' Mirror of Stepdn_Click, adding the width instead of subtracting it.
                If Inhalt = "Stepup_Click" Then
                    If Math.Abs(Estepdifferenz) < 0.01 Then
                        For ABW1 = 1 To 16 : If StToggle(ABW1) = "a" Then Estepst(ABW1) = ESt(ABW1)
                        Next ABW1
                    End If
                    Estepdifferenz = Estepdifferenz + Estepschritt
                    For ABW1 = 1 To 16
                        If StToggle(ABW1) = "a" Then
                            Dim Estpstx As Single = Estepst(ABW1) + Estepdifferenz
                            If Estpstx > 0.0 Then Estwrttg = Estpstx
                            If ESeSe = "i" Then AGIT.AgaedefL(ABW1, Estwrttg) Else ESt(ABW1) = Estwrttg
                            Dim Pr As Single = OPbGr(ABW1, "a") : EPr(ABW1) = Pr
                            If Math.Abs(Estwrttg - ESt(ABW1)) < 0.01 Then
                                EDStk(ABW1) = 0
                            Else : EDStk(ABW1) = 1 : EDVstrtg = "Fehler" : EoiwK = "a"
                            End If
                        End If
                    Next ABW1
                    If EoiwK = "i" Then EDVstrtg = "ident"
                    Return ""
                End If
                ' Puts every stepped leg back on its base strike, clears its flag and zeroes the
                ' offset.
                If Inhalt = "Stepr_Click" Then
                    Estepdifferenz = 0.0# : Dim Pr As Single
                    For ABW1 = 1 To 16
                        If StToggle(ABW1) = "a" Then
                            Estwrttg = Estepst(ABW1)
                            If ESeSe = "i" Then AGIT.AgaedefL(ABW1, Estwrttg) Else ESt(ABW1) = Estwrttg
                            Pr = OPbGr(ABW1, "a") : EPr(ABW1) = Pr
                            EDStk(ABW1) = 0 : EDVstrtg = "ident"
                        End If
                    Next ABW1 : EstepPaz = 0 : Return ""
                End If
                ' Makes the current strikes of all 16 slots the new base, whatever their flags.
                If Inhalt = "Syn_Click" Then
                    EDVstrtg = "ident" : Estepdifferenz = 0.0#
                    For ABW1 = 1 To 16 : Estepst(ABW1) = ESt(ABW1) : Next ABW1
                    EstepPaz = 0 : Return ""
                End If
                Return ""
            End If
        End If
        ' Reset and Insert do not return here; no later test matches those names, so control
        ' reaches the final Return.
        If Bschrbng = "Reset" Then HReset()
        If Bschrbng = "Insert" Then StEinfg()
        ' Only in non-Updvbi mode does this return the request's result; "TGDIFFDELTA" toggles
        ' EXATOGGLE between "g" and "d".
        If Bschrbng = "API" Then
            If Updvbi = False Then
                Return (APIAnb.APIAnfr(Inhalt))
            Else
                If Inhalt = "TGDIFFDELTA" Then
                    If EXATOGGLE = "g" Then EXATOGGLE = "d" Else EXATOGGLE = "g"
                    Return ""
                Else
                    APIAnb.ExtAPIout(Inhalt) : Return ""
                End If
            End If
        End If
        If Bschrbng = "CoC" Then
            ' "DCL" recomputes every active leg with the current rate.
            If Inhalt = "DCL" Then
                For ABW1 = 1 To 16
                    If ETra(ABW1) = "a" Then
                        OPbIV(ABW1) : OPbGr(ABW1, "a")
                    End If : Next ABW1
            Else : Inhalt = Trim(Replace(Inhalt, "%", "")) : Inhalt = Replace(Inhalt, " ", "")
                Eingabe = Eingabezahltolerant(Inhalt)
                Dim CocWert As Single = Vals(Eingabe)
                If CocWert >= 0.0 And CocWert < 25.0 Then
                    ECoc = CocWert
                    For ABW1 = 1 To 16
                        If ETra(ABW1) = "a" Then
                            OPbIV(ABW1) : OPbGr(ABW1, "a")
                        End If
                    Next ABW1
                End If
            End If
        End If
        If Bschrbng = "CtBw" Then
            Dim Wert As Single
            ' Spaces and every "m" are removed before parsing. Values with magnitude under 10000
            ' are accepted and the second input is zeroed before ContBackw.
            Inhalt = Trim(Replace(Inhalt, " ", "")) : Inhalt = Replace(Inhalt, "m", "")
            Eingabe = Eingabezahltolerant(Inhalt)
            Wert = Vals(Eingabe)
            If Math.Abs(Wert) < 10000 Then
                ECtBwAEt = Wert : ECtBwAEZi = 0.0#
                ECoBw = AGIT.ContBackw(ECtBwAEt, ECtBwAEZi, 0) : ECtBwAEt = ECoBw(4) : ECtBwAEZi = ECoBw(5)
                If GSentwFl = "a" Then GSentw.GSentwinit("i")
            End If
        End If
        If Bschrbng = "CtBwDC" Then
            ' Runs ContBackw with its second input set to 1 and the current first value.
            ECtBwAEZi = 1.0# : ECoBw = AGIT.ContBackw(ECtBwAEt, ECtBwAEZi, 0) : ECtBwAEt = ECoBw(4) : ECtBwAEZi = ECoBw(5)
            If GSentwFl = "a" Then GSentw.GSentwinit("i")
        End If
        ' Sets up exercise of an option row into underlying slot 2. Rsrv "Pos" picks the row and
        ' "Datum" sets the date; both end in AusuebUv or clear the exercise through BwInas.
        If Bschrbng = "Ausuebung" Then
            EAuserlb = AusuebErlbns() : EAPosi = Zlnr
            If Rsrv = "Pos" Then
                ' Row 0 while exercise is active and allowed clears the exercise.
                If EAusuebg = 1 And EAuserlb = 1 And Zlnr = 0 Then BwInas() : Return ""
                EAusuebg = 0
                ' Only active, sold legs can be exercised; bought or inactive rows clear the
                ' exercise.
                If Zlnr = 0 Or EObs(Zlnr) = "b" Or ETra(Zlnr) = "i" Then EAPosi = 0 : BwInas() : Return ""
                ' The date must be on or after the leg's trade date and before its expiry.
                If EADatum < EOHdt(Zlnr) Or EADatum >= EVT(Zlnr) Then EADatum = 0 : BwInas() : Return ""
                EAusuebg = 1 : AusuebUv() : Return ""
            End If
            If Rsrv = "Datum" Then
                If EAusuebg = 1 And EAuserlb = 1 And Inhalt = "0" Then BwInas() : EADatum = 0 : Return ""
                EAusuebg = 0
                ' Accepts 6, 8 or 10 characters. "150324" becomes "15032024" and "15.03.24"
                ' becomes "15.03.2024"; dots are then removed and the parts reordered to
                ' "20240315", read as hex.
                If (Not (Len(Inhalt) = 6 Or Len(Inhalt) = 8 Or Len(Inhalt) = 10)) Then BwInas() : EADatum = 0 : Return ""
                If Len(Inhalt) = 6 Then
                    Inhalt = Mid(Inhalt, 1, 4) & "20" & Mid(Inhalt, 5, 2)
                ElseIf Len(Inhalt) = 8 Then
                    Inhalt = Mid(Inhalt, 1, 6) & "20" & Mid(Inhalt, 7, 2)
                End If
                Inhalt = Replace(Inhalt, ".", "") : Inhalt = Mid(Inhalt, 5, 4) & Mid(Inhalt, 3, 2) & Mid(Inhalt, 1, 2) : EADatum = Vali("&H" & Inhalt)
                ' With no row, the date stays set but the position is cleared.
                If Zlnr = 0 Then BwInas() : EAPosi = 0 : Return ""
                If EADatum < EOHdt(Zlnr) Or EADatum >= EVT(Zlnr) Then BwInas() : EADatum = 0 : Return ""
                If ETra(Zlnr) = "i" Or EObs(Zlnr) = "b" Then BwInas() : EAPosi = 0 : Return ""
                EAusuebg = 1 : AusuebUv() : Return ""
            End If
        End If
        If Bschrbng = "DynTagespaket" Then ZTgspkt.TgpAKuNeuRechnen() : Return ""
        ' Same start logic as the order module, using path file Tp_46 and the "Struebg" strategy
        ' file. Contents other than "Start" only return.
        If Bschrbng = "Advisor" Then
            If Inhalt = "Start" Then
                Dim vermos As Integer = 1
                Dim p1 As Process = Process.GetCurrentProcess()
                If advisorProcessId > 0 Then
                    Try
                        If Process.GetProcessById(advisorProcessId).HasExited Then
                            advisorProcessId = 0
                        Else
                            Return ""
                        End If
                    Catch ignored As Exception
                        advisorProcessId = 0
                    End Try
                End If
                If Not File.Exists(Tp_46) Then
                    vermos = 0
                Else
                    If Not File.Exists(My.Computer.FileSystem.ReadAllText(Tp_46).Trim()) Then
                        vermos = 0
                    End If
                End If
                If vermos = 1 Then
                    Try
                        Dim AdvpfadN As String = My.Computer.FileSystem.ReadAllText(Tp_46).Trim()
                        Call SsfAOA("Struebg")
                        advisorProcessId = Process.Start(AdvpfadN, String.Format("{0} {1}", AnzOTs, p1.Id)).Id
                    Catch ex As Exception
                        vermos = 0
                        advisorProcessId = 0
                    End Try
                End If
                If vermos = 0 Then
                    RCDldURL1 = "http://tools.example/ADV/advisor.html"
                    FormRC1.Show()
                End If
            End If
            Return ""
        End If

' Jump target for the Vortrag and LaufzeitbisDividende branches.
WVt1:   Return ""
    End Function
    Private Sub BwInas()
        ' Deactivates underlying slot 2, which holds the exercise leg. EAPosi and EADatum are left
        ' for the caller to reset.
        EBTra(2) = "i" : EBTraa(2) = "i" : EBTraax(2) = "i" : EAusuebg = 0
    End Sub
    Private Sub BwInex(Zlnr As Integer)
        ' Called after a row is toggled: if that row is the exercise row and is now bought or
        ' inactive, the exercise is cleared.
        If Zlnr = EAPosi Then
            If EAusuebg = 1 And EAuserlb = 1 Then
                If EObs(Zlnr) = "b" Or ETra(Zlnr) = "i" Then BwInas() : EAPosi = 0
            End If
        End If
    End Sub
    Public Function AusuebErlbns() As Integer
        ' Returns 0 when EeaOT is "E". Otherwise it returns 1 only when characters 3-4 of BDtlbl
        ' are "A_" or "AF".
        If EeaOT = "E" Then Return 0
        If Mid(BDtlbl, 3, 2) = "A_" Or Mid(BDtlbl, 3, 2) = "AF" Then Return 1 Else Return 0
    End Function
    Public Sub AusuebUv()
        ' Does nothing unless a row, an active exercise and permission are all set.
        If EAPosi = 0 Or EAusuebg = 0 Or EAuserlb = 0 Then Exit Sub
        If EAPosi > 0 And EAPosi < 17 And EAusuebg = 1 And EAuserlb = 1 And ETra(EAPosi) = "i" Then BwInas() : EAPosi = 0 : Exit Sub
        EBTyp(2) = "U"
        ' Exercising a call gives a sell in the underlying slot and a put gives a buy. The leg's
        ' strike becomes the price, and the final trade date is EADatum.
        If EOPC(EAPosi) = "C" Then EBbs(2) = "s" Else EBbs(2) = "b"
        EBBzvh(2) = EBzvO : EBKA(2) = EKA(EAPosi) : EBKU(2) = ESt(EAPosi) : EBHdt(2) = EOHdt(EAPosi) : EUFDtlbl(2) = EBDtlbl
        EBHdt(2) = EADatum : EBTra(2) = "a" : EBTraa(2) = "a"
    End Sub
    Public Sub HReset()
        ' Returns the editor to its start state: the first exchange and date are loaded from
        ' Boegr(0) and Bghdt(0) and reinitialised. Legs 2-16 and both underlying slots are
        ' deactivated, but leg 1 keeps its state because the loop starts at 2.
        APIAnb.MinutenGenauerVerfallLoeschen()
        EVortrBov = 0.0# : EDivBov = 0.0#
        ESeSe = "i" : EXAPIVd = "i" : EXAPIVdG = "i"
        Dim Brse As String = Boegr(0)
        Call Stinit.Bgahdt(EFxq, Brse)
        ' Read after Bgahdt, so it is the value present once that call has run.
        Dim HdtA As Integer = Bghdt(0)
        Call Stinit.Lezt(EFxq, Brse, HdtA)

        EBrse = Boegr(0)
        EHdt = Bghdt(0)
        EMarkt = Bet(0)
        EISIN = BetISIN(0)
        EFV = BetFV(0)

        ZTgspkt.TgpNeuRechn(0.0, 0.0) : Bgrold = "x" : Call Stinit.EztaTsta(EFxq, EBrse, EHdt, EISIN, EeaOT, 0)
        Call AGIT.Agae()
        For ABW1 = 2 To 16
            ETra(ABW1) = "i" : ETraa(ABW1) = "i" : ETraax(ABW1) = "i"
        Next ABW1
        For ABW1 = 1 To 2
            EBTra(ABW1) = "i" : EBTraa(ABW1) = "i" : EBTraax(ABW1) = "i"
        Next ABW1
        GrnStr = "a" : GSserberf = "i"
        BStrtgname = T_80 : BNotiztext = TF8_10
        GP5Tb1o = 0 : GP5Tb2o = 0
        NeusynchrBovespa.DelBov()
    End Sub
    Private Function Stepweite() As Single
        ' Returns the smallest positive gap between adjacent strikes on the row for the earliest
        ' expiry among active legs. An existing width is returned unchanged. For strikes 90, 95,
        ' 100 and 110 the gaps are 5, 5 and 10, giving 5; with BBgndlg 100 that stays under the
        ' limit of 25.
        Dim Stepdiff As Single
        ' HdtMn starts at a large bound, so if no active leg lowers it the function returns 0.
        Dim HdtMn As Integer = 553652785 : Dim Stw, ABW7 As Integer
        If Estepschritt > 0.0 Then Return Estepschritt
        For ABW7 = 1 To 16
            If ETra(ABW7) = "a" And EVT(ABW7) < HdtMn Then HdtMn = EVT(ABW7)
        Next ABW7
        If HdtMn >= 553652785 Then Return 0 'Stepweite
        Stw = IOFiolsv(HdtMn)
        ' Rows outside 0..57 are rejected, and the row needs at least two non-zero strikes.
        If Stw < 0 Or Stw >= 58 Then Return 0 'Stepweite
        If Bst(Stw, 0) = 0.0# Or Bst(Stw, 1) = 0.0# Then Return 0
        ABW7 = 0 : Stepdiff = 1000000.0F
        ' The scan stops at the first zero strike or after 999 gaps.
        Do Until Bst(Stw, ABW7 + 1) = 0.0# Or ABW7 > 998
            Dim Strzwi As Single = Bst(Stw, ABW7 + 1) - Bst(Stw, ABW7)
            If Strzwi > 0.0# And Strzwi < Stepdiff Then Stepdiff = Strzwi
            ABW7 = ABW7 + 1
        Loop
        ' A result still at the start value means no positive gap was found; gaps above a quarter
        ' of BBgndlg also give 0.
        If Stepdiff >= 1000000.0F Then Stepdiff = 0.0#
        If Stepdiff > BBgndlg / 4 Then Stepdiff = 0.0#
        Return (Stepdiff)
    End Function
    Public Sub SsfAOA(DatName As String)
        ' The file name is DatName, an underscore and AnzOTs, for example "StrOrd_3". Errors are
        ' swallowed so input handling goes on.
        Try : IORtn.Strategiefileschreiben(DatName & "_" & Trim(CStr(AnzOTs)), 0)
        Catch ex As Exception : End Try
    End Sub
    '_______________________________________________Text Einfügen
    Private Sub StEinfg()
        Dim ClbSrc, Prs As String
        Try : ClbSrc = My.Computer.Clipboard.GetText()
            If InStr(ClbSrc, "Detailangaben der Strategie: ") <> 1 Then Exit Sub
        Catch ex As Exception : Exit Sub : End Try
        Dim HdtMa As Integer = 411046449
        Dim Vta As Integer = 553652785
        Dim NeuPo, n, k, L, kMx, ABW1, Dt As Integer : Dim AoSZL() As String
        Dim D, PrsNbr, LetzteZiel As String
        Dim KuW As Single : Dim LAD() As String

        ' kMx counts free option slots. HdtMa and Vta become the latest trade date and the
        ' earliest expiry of the active legs and futures.
        NeuPo = 0 : kMx = 16
        For ABW1 = 1 To 16                      'Neue Position suchen
            If ETra(ABW1) = "a" Then kMx = kMx - 1
            If ETra(ABW1) = "a" And EOHdt(ABW1) > HdtMa Then HdtMa = EOHdt(ABW1) : NeuPo = 1
            If ETra(ABW1) = "a" And EVT(ABW1) < Vta Then Vta = EVT(ABW1)
        Next ABW1
        For ABW1 = 1 To 2                       'Neue Position suchen
            If EBTra(ABW1) = "a" And EBHdt(ABW1) > HdtMa Then HdtMa = EBHdt(ABW1) : NeuPo = 1
            If EBTra(ABW1) = "a" And EBTyp(ABW1) = "F" And EBVT(ABW1) < Vta Then Vta = EBVT(ABW1)
        Next ABW1
        ' Needs at least one active leg with a trade date above the start bound; otherwise nothing
        ' is inserted.
        If NeuPo = 0 Then Exit Sub
        ' At least seven lines are required.
        AoSZL = Split(ClbSrc, vbCrLf) : L = AoSZL.Length - 1 : If L < 6 Then Exit Sub
        KuW = Val(Replace(AoSZL(4), ",", "."))

        n = 0 '  Zähler Optionsanzahl AoS
        For ABW1 = 6 To L
            Prs = AoSZL(ABW1) : If InStr(Prs, "Call") > 10 Or InStr(Prs, "Put") > 10 Then n = n + 1
        Next ABW1
        ' If the text has more legs than free slots, nothing is inserted.
        If n > kMx Then Exit Sub
        PrsNbr = AoSZL(1)
        If InStr(PrsNbr, BISIN) < 10 Then Exit Sub              'ISIN stimmt nicht: Abbruch
        ' Added before any leg is parsed, so the value stays even when the loop below stops early.
        EVortrag = EVortrag + KuW

        ' Fields: 1 trade date, 2 price, 3 count, 4 buy/sell, 5 type, 6 strike, 7 expiry, 8
        ' premium, 9 dividend, 10 rate, 11 term, 12 volatility, 13 label, 14 id. Decimal commas
        ' become dots.
        For ABW1 = L To 6 Step -1
            PrsNbr = AoSZL(ABW1)
            If InStr(PrsNbr, "Call") > 10 Or InStr(PrsNbr, "Put") > 10 Then
                LAD = Split(PrsNbr, vbTab)
                For k = 16 To 1 Step -1 : If ETra(k) = "i" Then Exit For
                Next k
                If InStr(LAD(4), "buy") > 0 Then EObs(k) = "b" Else EObs(k) = "s"
                If InStr(LAD(5), "Call") > 0 Then EOPC(k) = "C" Else EOPC(k) = "P"
                ' "15.03.24" becomes "20240315", read as hex. A trade date on or after Vta, or an
                ' expiry on or before HdtMa, stops the insert.
                LetzteZiel = "20" & Mid(LAD(1), 7, 2) & Mid(LAD(1), 4, 2) & Mid(LAD(1), 1, 2)
                Dt = Vali("&H" & LetzteZiel) : If Dt >= Vta Then Exit For
                EOHdt(k) = Dt
                D = LAD(2) : D = Replace(D, ",", ".") : EKU(k) = Vals(D)
                LetzteZiel = "20" & Mid(LAD(7), 7, 2) & Mid(LAD(7), 4, 2) & Mid(LAD(7), 1, 2)
                Dt = Vali("&H" & LetzteZiel) : If Dt <= HdtMa Then Exit For
                EVT(k) = Dt
                D = LAD(6) : D = Replace(D, ",", ".") : ESt(k) = Vals(D)
                D = LAD(8) : D = Replace(D, ",", ".") : EPr(k) = Vals(D)
                D = LAD(3) : D = Replace(D, ",", ".") : EKA(k) = Vali(D)
                D = LAD(9) : D = Replace(D, ",", ".") : EOdiv(k) = Vals(D)
                D = LAD(10) : D = Replace(D, ",", ".") : EZins(k) = Vals(D)
                D = LAD(11) : D = Replace(D, ",", ".") : ELz(k) = Vali(D)
                D = LAD(12) : D = Replace(D, ",", ".") : EIV(k) = Vals(D)
                D = LAD(13) : EODtlbl(k) = D
                D = LAD(14) : EIdCtr(k) = D
                ' A slot is marked active only after all its fields are written.
                ETra(k) = "a" : EGO(k) = 4 : Call OPbGr(k, "a")
            End If
        Next ABW1
    End Sub
    '___________________________________Eingabe Optionen________________________________________
    Public Function Eingabeopt(ByVal Auftlng As Char, ByVal Zlnr As Integer, ByVal Bschrbng As String, ByVal Inhalt As String, ByVal Rsrv As String) As String
        ' Handles edits to an option row Zlnr. Most fields are range-checked and out-of-range
        ' input is ignored without a message. After a change the row is recomputed through OPbGr,
        ' usually after AOZIVNb, and EPr takes the result where the code assigns it.
        Dim Stp, Stx As Single : Dim Zhi As Integer : Dim ABW1 As Integer : Dim ZE As Integer
        Dim Eingabe As String
        If Bschrbng = "Aktion" Then
            ' Toggling the side runs BwInex first, since a bought leg cannot stay the exercise
            ' row.
            If EObs(Zlnr) = "b" Then EObs(Zlnr) = "s" Else EObs(Zlnr) = "b"
            Call BwInex(Zlnr) : Call AOZIVNb(Zlnr) : Call OPbGr(Zlnr, "a") : Return "" 'Eingabeopt   Aktion
        End If
        If Bschrbng = "Kontrakte" Then
            ' A leading "," or "." multiplies the counts of every active leg and underlying; ",3"
            ' turns count 2 into 6. Without it the row's count is set directly.
            If Mid(Inhalt, 1, 1) = "," Or Mid(Inhalt, 1, 1) = "." Then
                Dim Lx As Integer = Len(Inhalt) : Dim Ky As Integer = Vali(Mid(Inhalt, 2, Lx - 1))
                For ABW1 = 1 To 16 : If ETra(ABW1) = "a" Then EKA(ABW1) = EKA(ABW1) * Ky
                Next ABW1
                For ABW1 = 1 To 2 : If EBTra(ABW1) = "a" Then EBKA(ABW1) = EBKA(ABW1) * Ky
                Next ABW1
                Return ""
            Else
                Zhi = Vali(Inhalt) : If Zhi = 0 Then Zhi = 0
                EKA(Zlnr) = Zhi : Return ""              'Eingabeopt Kontrakte2
            End If
        End If
        If Bschrbng = "DBPreise" Then
            If ESeSe = "a" Then Return ""
            DBPreise.DBAufruf(Zlnr) : Return ""           'Eingabeopt DBPreise
        End If
        If Bschrbng = "Trade" Then
            If ETra(Zlnr) = "a" Then ETra(Zlnr) = "i" Else ETra(Zlnr) = "a"
            ' When a newly activated leg's trade date is not before its expiry, the next expiry
            ' index is tried. If that is not after the trade date, or beyond the bound, the expiry
            ' index and trade date of another active leg are used instead.
            If ETra(Zlnr) = "a" AndAlso EOHdt(Zlnr) >= EVT(Zlnr) Then
                Dim VfIdx As Integer = IOFiolsv(EVT(Zlnr)) + 1
                If BVD(VfIdx) <= EOHdt(Zlnr) Or BVD(VfIdx) > 542118449 Then
                    For ABW1 = 1 To 16
                        If ETra(ABW1) = "a" And Not ABW1 = Zlnr Then VfIdx = IOFiolsv(EVT(ABW1)) : EOHdt(Zlnr) = EOHdt(ABW1) : Exit For
                    Next ABW1
                End If
                Msgbtxt = TAw_10j : StepMsg.StepMsgT()
                AGIT.AgaedefJ(Zlnr, VfIdx)
            End If
            Call BwInex(Zlnr) : Call AOZIVNb(Zlnr) : Call OPbGr(Zlnr, "a")
            Return ""                                  ' Eingabeopt Trade
        End If
        If Bschrbng = "Typ" Then
            If EOPC(Zlnr) = "C" Then EOPC(Zlnr) = "P" Else EOPC(Zlnr) = "C"
            Call AGIT.AgaedefI(Zlnr) : Call AOZIVNb(Zlnr) : Call OPbGr(Zlnr, "a")
            ' If this row is exercised, the exercise leg is rebuilt, because its side depends on
            ' call/put.
            If Zlnr = EAPosi Then Call AusuebUv()
            Return ""                               'Eingabeopt Typ
        End If
        If Bschrbng = "Kurs" Then
            If Inhalt = "" Then Return ""
            ' A leading "+" applies the price to every active leg, to the underlying slots and to
            ' BBgndlg.
            If Mid(Inhalt, 1, 1) = "+" Then
                Inhalt = Mid(Inhalt, 2, Len(Inhalt) - 1)
                Eingabe = Eingabezahltolerant(Inhalt)
                If Eingabe = "" Then Return ""
                Stp = Vals(Eingabe)
                If Stp > 0.0# Or Stp < 100000.0# Then
                    BBgndlg = Stp
                    For ABW1 = 1 To 16
                        If ETra(ABW1) = "a" Then
                            EKU(ABW1) = Stp : Stx = OPbGr(ABW1, "a") : EPr(ABW1) = Stx
                        End If
                    Next ABW1
                    For ABW1 = 1 To 2 : If EBTra(ABW1) = "a" Then EBKU(ABW1) = Stp
                    Next ABW1
                End If
                Return ""
            Else
                Eingabe = Eingabezahltolerant(Inhalt)
                If Eingabe = "" Then Return ""
                Stp = Vals(Eingabe)
                If Stp > 0.0# Or Stp < 100000.0# Then
                    ZE = ZTDtmBrtst()
                    ' When the row's trade date equals ZTDtmBrtst, the price change is recorded:
                    ' old 100 and new 102 give 2.
                    If ZE > 0 And EOHdt(Zlnr) = ZE Then ZtUDiffer = Stp - EKU(Zlnr)
                    EKU(Zlnr) = Stp : Stx = OPbGr(Zlnr, "a") : EPr(Zlnr) = Stx
                End If
                Return ""           ' Eingabeopt Kurs
            End If
        End If
        If Bschrbng = "Prämie" Then
            If Inhalt = "" Then Return ""
            Eingabe = Eingabezahltolerant(Inhalt)
            If Eingabe = "" Then Return ""
            Stp = Vals(Eingabe)
            ' A new premium is fed through OPbIV before OPbGr, so the row's other values follow
            ' from it.
            If Stp > 0.0# Or Stp < 100000.0# Then EPr(Zlnr) = Stp : Call OPbIV(Zlnr) : Call OPbGr(Zlnr, "a")
            Return ""                               ' Eingabeopt Prämie
        End If
        If Bschrbng = "Laufzeit" Then
            Dim MvF As String = Mid(Inhalt, 1, 1)
            ' "+" or "-" shifts the term of every active leg by the value rounded with CInt;
            ' magnitudes must be under 500 and results are clamped at 0. A term of 10 shifted by
            ' "-15" becomes 0.
            If MvF = "+" Or MvF = "-" Then
                Inhalt = Mid(Inhalt, 2, Len(Inhalt) - 1)
                Eingabe = Eingabezahltolerant(Inhalt)
                If Eingabe = "" Then Return ""
                Stp = Vals(Eingabe)
                If Stp > -500.0# And Stp < 500.0# Then
                    For ABW1 = 1 To 16
                        If ETra(ABW1) = "a" Then
                            If MvF = "+" Then ELz(ABW1) = ELz(ABW1) + CInt(Stp) Else ELz(ABW1) = ELz(ABW1) - CInt(Stp)
                            If ELz(ABW1) < 0 Then ELz(ABW1) = 0
                            Stx = OPbGr(ABW1, "a") : EPr(ABW1) = Stx
                        End If
                    Next ABW1
                End If
                Return ""                  ' Eingabeopt Laufzeit
            End If
            If Inhalt = "" Then Return ""
            Eingabe = Eingabezahltolerant(Inhalt)
            If Eingabe = "" Then Return ""
            Zhi = Vali(Eingabe)
            ' A term longer than Dtdf of the row's trade date and expiry is rejected; otherwise
            ' 0..3999 is accepted.
            If Zhi > Dtdf(EOHdt(Zlnr), EVT(Zlnr)) Then Return ""            ' Eingabeopt Laufzeit2
            If Zhi >= 0 And Zhi < 4000 Then
                ELz(Zlnr) = Zhi
                If ELz(Zlnr) < 0 Then ELz(Zlnr) = 0
                Stx = OPbGr(Zlnr, "a") : EPr(Zlnr) = Stx
            End If
            Return ""  ' Eingabeopt Laufzeit
        End If
        If Bschrbng = "Vola" Then
            If Inhalt = "" Then Return ""
            Eingabe = Eingabezahltolerant(Inhalt)
            If Eingabe = "" Then Return ""
            Stp = Vals(Eingabe)
            ' Volatility is accepted from 1 up to below 1000.
            If Stp >= 1.0# And Stp < 1000.0# Then EIV(Zlnr) = Stp : Stx = OPbGr(Zlnr, "a") : EPr(Zlnr) = Stx
            Return ""                    ' Eingabeopt Vola
        End If
        If Bschrbng = "Zins" Then
            If Inhalt = "" Then Return ""
            Eingabe = Eingabezahltolerant(Inhalt)
            If Eingabe = "" Then Return ""
            Stp = Vals(Eingabe)
            ' Rate is accepted from 0 up to below 50.
            If Stp >= 0.0# And Stp < 50.0# Then EZins(Zlnr) = Stp : Stx = OPbGr(Zlnr, "a") : EPr(Zlnr) = Stx
            Return ""                    ' Eingabeopt Zins
        End If
        Dim EOHt, EOHt2, NeuHdt As Integer
        If Bschrbng = "Handelstag" Then
            ' Inhalt is an index into Bghdt, not a date. The old date is kept so it can be
            ' restored if AgaedefI returns "e".
            EOHt = EOHdt(Zlnr) : EOHt2 = Vali(Inhalt)
            NeuHdt = Bghdt(EOHt2)
            If neuasgHdt(NeuHdt) = "e" Then
                Msgbtxt = TAw_10i : StepMsg.StepMsgT() : Return ""
            End If
            EOHdt(Zlnr) = NeuHdt
            If AGIT.AgaedefI(Zlnr) = "e" Then Msgbtxt = T_30 : StepMsg.StepMsgT() : EOHdt(Zlnr) = EOHt : Return ""
            Call AOZIVNb(Zlnr) : Call OPbGr(Zlnr, "a")
            Return ""                     ' Eingabeopt Handelstag
        End If
        If Bschrbng = "Verfall" Then
            Dim Vfallt As Integer = Vali(Inhalt)
            ' Inhalt is an index into BVD; only an "o" from neuasgVft lets the expiry change.
            If neuasgVft(BVD(Vfallt)) = "o" Then
                Call AGIT.AgaedefJ(Zlnr, Vfallt) : Call AOZIVNb(Zlnr) : Call OPbGr(Zlnr, "a") : Return ""
            Else : Msgbtxt = TAw_10j : StepMsg.StepMsgT()
            End If
            Return ""                     ' Eingabeopt Verfall
        End If
        If Bschrbng = "Basispreis" Then
            ' The strike index goes to AgaedefK, which sets the strike.
            ZE = Vali(Inhalt)
            Call AGIT.AgaedefK(Zlnr, ZE)
            Call AOZIVNb(Zlnr) : Call OPbGr(Zlnr, "a")
            Return ""                      ' Eingabeopt Basispreis
        End If
        If Bschrbng = "StrikeVar" Then
            ' Free strike: the premium is computed with Gr = "k". If OPrsnbrchn reports "e", the
            ' old strike is restored and nothing else changes.
            Dim AltStrike As Single = ESt(Zlnr) : Inhalt = Trim(Inhalt) : Inhalt = Replace(Inhalt, ",", ".") : ESt(Zlnr) = Vals(Inhalt)
            Dim Ergskonto As OptBrchngn.ODaten = OpzinStrukt(Zlnr) : Ergskonto.Gr = "k" : Ergskonto = OPb.OPrsnbrchn(Ergskonto)
            If Ergskonto.Erg = "e" Then ESt(Zlnr) = AltStrike : Return ""
            EPr(Zlnr) = Ergskonto.Pr : Call AOZIVNb(Zlnr) : Call OPbGr(Zlnr, "a")
            Return ""                          ' Eingabeopt BPstrkVar
        End If
        If Bschrbng = "Se" Then
            ' Special input opens only when ESeSe is not "i".
            If ESeSe = "i" Then Return ""
            Sondereingabe.Sondereing(Zlnr)
            Return ""
        End If

        Return ""
    End Function
    '__________________________________________Eingabe Basiswert___________________________________________
    Public Function Eingabebasisw(ByVal Auftlng As Char, ByVal Zlnr As Integer, ByVal Bschrbng As String, ByVal Inhalt As String, ByVal Rsrv As String) As String
        ' Handles edits to underlying row Zlnr (1 or 2). Trade and Aktion only toggle flags here;
        ' the refresh in Eingabe does the rest.
        Dim Stpf As Single
        If Bschrbng = "Trade" Then
            If EBTra(Zlnr) = "a" Then EBTra(Zlnr) = "i" Else EBTra(Zlnr) = "a"
            Return ""                       'Eingabebw  Trade
        End If
        If Bschrbng = "Aktion" Then
            If EBbs(Zlnr) = "b" Then EBbs(Zlnr) = "s" Else EBbs(Zlnr) = "b"
            Return ""                       'Eingabebw  Aktion
        End If
        If Bschrbng = "Underlying" And Inhalt = "Basiswert" Then
            ' The underlying is not reassigned when characters 9-10 of EBDtlbl are "2D".
            If Mid(EBDtlbl, 9, 2) = "2D" Then Return ""
            Call AGIT.Agaebw(Zlnr)             'Eingabebw  Underlying
            Return ""
        End If
        If Bschrbng = "Underlying" And Inhalt = "Future" Then
            ' BFEndzg = -1 means no futures are available, so the future choice is refused.
            If BFEndzg = -1 Then Return ""
            Call AGIT.Agaebwf(Zlnr)             'Eingabebw  Underlying
            Return ""
        End If
        Dim Eingabe As String
        If Bschrbng = "Handelstag" Then
            Dim NeuBaHdt As Integer = Vali(Inhalt)
            Dim NewHdt As Integer = Bghdt(NeuBaHdt)
            If neuasgHdt(NewHdt) = "e" Then
                Msgbtxt = TAw_10i : StepMsg.StepMsgT() : Return ""
            End If
            EBHdt(Zlnr) = NewHdt
            ' The date is re-applied by the routine matching the slot type, "U" or "F".
            If EBTyp(Zlnr) = "U" Then AGIT.Agaebw(Zlnr)
            If EBTyp(Zlnr) = "F" Then AGIT.Agaebwf(Zlnr)
            Return ""
        End If
        If Bschrbng = "Verfallstag" Then
            ' Without futures the slot is forced to type "U".
            If BFEndzg = -1 Then EBTyp(Zlnr) = "U" : Return ""
            Dim Vftag As Integer = Vali(Inhalt)
            ' Inhalt indexes BFVD; only "F" slots take the new expiry.
            If neuasgVft(BFVD(Vftag)) = "o" Then
                If EBTyp(Zlnr) = "F" Then AGIT.Agaebv(Zlnr, Vftag)
            Else : Msgbtxt = TAw_10j : StepMsg.StepMsgT()
            End If
            Return ""
        End If
        If Bschrbng = "Kurs" Then
            ' A leading "+" sets the price on all active option legs, the underlying slots and
            ' BBgndlg, and recomputes the legs.
            If Mid(Inhalt, 1, 1) = "+" Then
                Inhalt = Mid(Inhalt, 2, Len(Inhalt) - 1)
                Eingabe = Eingabezahltolerant(Inhalt)
                If Eingabe = "" Then Return ""
                Stpf = Vals(Eingabe)
                If Stpf > 0.0# Or Stpf < 100000.0# Then
                    BBgndlg = Stpf
                    For ABW1 = 1 To 16
                        If ETra(ABW1) = "a" Then
                            EKU(ABW1) = Stpf : Dim Stx As Single = OPbGr(ABW1, "a") : EPr(ABW1) = Stx
                        End If
                    Next ABW1
                    For ABW1 = 1 To 2 : If EBTra(ABW1) = "a" Then EBKU(ABW1) = Stpf
                    Next ABW1
                End If
                Return ""
            Else
                If Inhalt = "" Then Return ""
                Eingabe = Eingabezahltolerant(Inhalt)
                If Eingabe = "" Then Return ""
                Stpf = Vals(Eingabe)
                If Stpf > 0.0# Or Stpf < 100000.0# Then EBKU(Zlnr) = Stpf
                Return ""           ' Eingabebw  Kurs
            End If
        End If
        If Bschrbng = "Kontraktwert" Then
            If Inhalt = "" Then Return ""
            Eingabe = Eingabezahltolerant(Inhalt)
            If Eingabe = "" Then Return ""
            Stpf = Vals(Eingabe)
            If Stpf > 0.0# Or Stpf < 100000.0# Then EBBzvh(Zlnr) = Stpf
            Return ""                    ' Eingabebw   Kontraktwert
        End If
        Dim Stpi As Integer
        If Bschrbng = "Anzahl" Then
            ' Zero or negative counts become 0.
            Stpi = Vali(Inhalt) : If Stpi <= 0 Then Stpi = 0
            EBKA(Zlnr) = Stpi : Return ""                    ' Eingabebw   Anzahl
        End If
        If Bschrbng = "Laufzeit" Then
            If Inhalt = "" Then Return ""
            Eingabe = Eingabezahltolerant(Inhalt)
            If Eingabe = "" Then Return ""
            Stpi = Vali(Eingabe)
            ' Term is accepted from 0 to 10000 days.
            If Stpi >= 0 And Stpi <= 10000 Then EBLz(Zlnr) = Stpi
            Return ""                     ' Eingabebw   Laufzeit
        End If
        If Bschrbng = "Zins" Then
            If Inhalt = "" Then Return ""
            Eingabe = Eingabezahltolerant(Inhalt)
            If Eingabe = "" Then Return ""
            Stpf = Vals(Eingabe)
            ' Rate is accepted from 0 up to below 100.
            If Stpf >= 0.0# And Stpf < 100.0# Then EBzins(Zlnr) = Stpf
            Return ""                   'Eingabebw   Zins
        End If
        Return ""
    End Function
    '__________________________________________Eingabe umwandeln in tolerantes Zahlenformat___________________
    Public Function Eingabezahltolerant(ByVal wert As String) As String
        ' Turns typed text into a plain number string. Separate passes change O/o to 0, I/l to 1,
        ' "-" to 0 and "," to "."; after that only digits and dots are kept. When several dots
        ' remain, only the last one stays: "1.234,5" becomes "1234.5". A minus in the first or
        ' second character is put back in front: "-5" becomes "-05".
        Dim Ei, D1, E1, NegVorz As String : Dim Lwert, ABW1, j As Integer
        D1 = "" : E1 = "" : NegVorz = ""
        ' Checked on the raw text before the passes turn minus signs into zeros.
        If Mid(wert, 1, 1) = "-" Or Mid(wert, 2, 1) = "-" Then NegVorz = "-" Else NegVorz = ""
        If wert = "" Then Return ""
        Lwert = Len(wert)
        For ABW1 = 1 To Lwert
            Ei = Mid(wert, ABW1, 1)
            If Ei = "O" Or Ei = "o" Then D1 = D1 & "0" Else D1 = D1 & Ei
        Next ABW1
        For ABW1 = 1 To Lwert
            Ei = Mid(D1, ABW1, 1)
            If Ei = "I" Or Ei = "l" Then E1 = E1 & "1" Else E1 = E1 & Ei
        Next ABW1 : D1 = ""
        For ABW1 = 1 To Lwert
            Ei = Mid(E1, ABW1, 1)
            If Ei = "-" Then D1 = D1 & "0" Else D1 = D1 & Ei
        Next ABW1 : E1 = ""
        For ABW1 = 1 To Lwert
            Ei = Mid(D1, ABW1, 1)
            If Ei = "," Then E1 = E1 & "." Else E1 = E1 & Ei
        Next ABW1 : D1 = ""
        For ABW1 = 1 To Lwert
            Ei = Mid(E1, ABW1, 1)
            If Ei = "." Or Ei = "0" Or Val(Ei) >= 1 And Val(Ei) <= 9 Then D1 = D1 & Ei
        Next ABW1
        ' Text with no digit or dot gives an empty string, which callers treat as no input.
        If D1 = "" Then Return (D1)
        ' j ends as the position of the last dot.
        Lwert = Len(D1) : j = 0
        For ABW1 = 1 To Lwert
            Ei = Mid(D1, ABW1, 1) : If Ei = "." Then j = ABW1
        Next ABW1
        If j = 0 Then
            If NegVorz = "-" Then D1 = NegVorz & D1
            Return (D1)
        End If
        ' A lone "." gives an empty string.
        If j = 1 And Lwert = 1 Then Return ""
        E1 = ""
        ' Rebuilds the string from digits only, adding a single dot right after position j.
        For ABW1 = 1 To Lwert
            Ei = Mid(D1, ABW1, 1)
            If Ei = "0" Or (Val(Ei) >= 1 And Val(Ei) <= 9) Then
                E1 = E1 & Ei
            End If
            If ABW1 = j Then E1 = E1 & "."
        Next ABW1
        If NegVorz = "-" Then E1 = NegVorz & E1
        Return E1
    End Function
    '__________________________________________Datumseingabe umrechnen___________________
    Public Function DtmAw7(ByVal ESeDatum As String) As Integer
        ' Parses a typed date into a packed integer with the year in the top 16 bits, then month,
        ' then day. Spaces are removed and ",", "-" and "/" become dots; dotted input needs
        ' exactly three parts, single-digit parts are padded and two-digit years get "20".
        ' "15.3.24" becomes "15032024" and then &H20240315.
        Dim ESeDatum1 As String = Trim(ESeDatum) : Dim EsDL As Integer
        ESeDatum1 = Replace(ESeDatum1, " ", "") : ESeDatum1 = Replace(ESeDatum1, ",", ".")
        ESeDatum1 = Replace(ESeDatum1, "-", ".") : ESeDatum1 = Replace(ESeDatum1, "/", ".")
        If InStr(ESeDatum1, ".") > 0 Then
            Dim ScDtaT As String() = Split(ESeDatum1, ".") : EsDL = ScDtaT.Length
            If EsDL <> 3 Then Msgbtxt = TSe_10 : StepMsg.StepMsgT() : Return 0
            If ScDtaT(0).Length = 1 Then ScDtaT(0) = "0" & ScDtaT(0)
            If ScDtaT(1).Length = 1 Then ScDtaT(1) = "0" & ScDtaT(1)
            If ScDtaT(2).Length = 2 Then ScDtaT(2) = "20" & ScDtaT(2)
            ESeDatum1 = ScDtaT(0) & ScDtaT(1) & ScDtaT(2)
        End If
        Dim Tg, Mo, Jr As String : Tg = "" : Mo = "" : Jr = ""
        Dim D As Integer : Dim M As Integer : Dim J As Integer
        D = 0 : M = 0 : J = 0 : EsDL = Len(ESeDatum1)
        ' Lengths 8, 6 and 5 are read as ddmmyyyy, ddmmyy and dmmyy; any other length leaves D at
        ' 0, which fails the check.
        If EsDL = 8 Then Tg = Mid(ESeDatum1, 1, 2) : Mo = Mid(ESeDatum1, 3, 2) : Jr = Mid(ESeDatum1, 5, 4)
        If EsDL = 6 Then Tg = Mid(ESeDatum1, 1, 2) : Mo = Mid(ESeDatum1, 3, 2) : Jr = "20" & Mid(ESeDatum1, 5, 2)
        If EsDL = 6 Or EsDL = 8 Then D = Vali("&H" & Tg) : M = Vali("&H" & Mo) : J = Vali("&H" & Jr)
        If EsDL = 5 Then Tg = Mid(ESeDatum1, 1, 1) : Mo = Mid(ESeDatum1, 2, 2) : Jr = "20" & Mid(ESeDatum1, 4, 2) : D = Vali("&H" & Tg) : M = Vali("&H" & Mo) : J = Vali("&H" & Jr)
        ' The parts are read as hex, so the bounds are hex too: day "31" is &H31 = 49 and month
        ' "12" is &H12 = 18. The year must be &H2000..&H2055. Failures show a message and return
        ' 0.
        If D < 1 Or D > 49 Or M < 1 Or M > 18 Or J < &H2000 Or J > &H2055 Then
            Msgbtxt = TSe_10 : StepMsg.StepMsgT() : Return 0
        End If
        ' The masks keep each part in its own byte range before the parts are combined with Or.
        J = (J << 16) And &HFFFF0000 : M = (M << 8) And &HFF00 : D = D And &HFF : Return (J Or M Or D)
    End Function
    '________________________________________Nächsten Handelstag aufzeichnen___________________
    Public Sub HdtNchst()
        ' If any active leg trades on EHdt, EHdt is kept. Otherwise it moves to the earliest
        ' active trade date, and with no active leg it is unchanged. Legs dated A < B, both
        ' different from EHdt, give EHdt = A.
        Dim Zlnr, Cvz As Integer : Dim Hdt As Integer = 553652785 : Cvz = 0
        For Zlnr = 1 To 16
            If ETra(Zlnr) = "a" Then
                If EOHdt(Zlnr) = EHdt Then Exit Sub
                If EOHdt(Zlnr) <= Hdt Then Hdt = EOHdt(Zlnr)
                Cvz = Cvz + 1
            End If
        Next Zlnr
        If Cvz = 0 Then Exit Sub
        EHdt = Hdt
    End Sub
End Module
