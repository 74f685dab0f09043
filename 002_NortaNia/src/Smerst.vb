Imports System.Math
Imports OptBrchngn
Imports OTDatabaseModuleT

Module Smerst
    Private wwa As Single
    ''' <summary>
    ''' Days from each slot's quote date to its expiry, indexed 1..16; Smsystlfzterst writes it and
    ''' SmZinsTBC and SmpIVabTB read it, so it is only valid after Smsystlfzterst has run in the
    ''' current pass.
    ''' </summary>
    Private LLz(17) As Integer

#Region "Tabe Smile-Kurve"
    ''' <summary>
    ''' Returns "o" when the whole chain succeeded and "e" otherwise; a call made while EsmHlpeai =
    ''' "a" returns "o" at once without doing any work.
    ''' </summary>
    Public Function Smersthlp() As Char
        Smersthlp = "e"

        ' The refresh timer stays stopped while the chain runs and is restarted on both the
        ' success exit and the failure exit below.
        Smdst.SmAutorefresh.Stop()

        If EsmHlpeai = "a" Then
            Smersthlp = "o" : Exit Function ' Still Aktive, ....
        End If

        ' EsmHlpeai acts as a busy flag for the length of the run and is set back to "i" before
        ' either normal exit.
        EsmHlpeai = "a"
        ESmAmOTM = "i"


        ' Each pass runs the full chain, and any "e" leaves the loop for the failure tail. A pass
        ' repeats only through an "m" branch, which first sets ESmotm to "O"; if ESmotm is already
        ' "O", an "m" ends the loop with failure, so there are at most two passes.
        Do
            Smersthlp = "o"

            ' ESmKsA and EsmWWa are reset on each pass; SmpIVabTB sets EsmWWa to "a" when any
            ' reshaped wing IV falls below a quarter of its slot's ATM IV.
            ESmKsA = 0
            EsmWWa = "i"

            Smersthlp = Smsystlfzterst()
            If Smersthlp = "e" Then Exit Do
            Smersthlp = SmAerst()
            If Smersthlp = "e" Then Exit Do
            Smersthlp = SmAtBtCt()
            If Smersthlp = "e" Then Exit Do

            Smersthlp = SmZinsaufb()
            If Smersthlp = "e" Then Exit Do

            Smersthlp = SmZinsTBC()
            If Smersthlp = "e" Then Exit Do

            ' The current ATM IVs of the nearest and farthest expiry slots, which SmAerst has just
            ' stored in ESmatmTA. SmpIVabTB uses them as fallbacks and as the bases of its percent
            ' changes, so these lines must stay between SmAerst and SmpIVabTB.
            ESmskIV = ESmatmTA(ESmZikO)
            ESmslIV = ESmatmTA(ESmZilO)

            Smersthlp = SmpIVabTB()
            If Smersthlp = "e" Then Exit Do
            Smersthlp = SmTRr("TB")  ' Exit Sub if Forecast is done
            If Smersthlp = "e" Then Exit Do

            If Smersthlp = "m" Then
                If ESmotm = "O" Then Exit Do
                ESmotm = "O"
                ESmAmOTM = "a"
            Else
                ' When EsmMMF = "a", table B IVs are replaced from ESmIVAg before pricing; the
                ' result of SmMMfg is overwritten by the OpprTBC call that follows.
                If EsmMMF = "a" Then Smersthlp = SmMMfg()

                Smersthlp = OpprTBC("TB")
                If Smersthlp = "e" Then Exit Do

                ' Table C is built only after table B has been priced.
                Smersthlp = SmTRr("TC")  ' Exit Sub if Forecast is done
                If Smersthlp = "e" Then Exit Do

                If Smersthlp = "m" Then
                    If ESmotm = "O" Then Exit Do
                    ESmotm = "O"
                    ESmAmOTM = "a"
                Else
                    ' Lösungsansätze: 

                    ArbbTAZBTC()

                    Smersthlp = OpprTBC("TC")
                    If Smersthlp = "e" Then Exit Do

                    Smersthlp = VdWrtb()
                    If Smersthlp = "e" Then Exit Do

                    ' Only reached when every step returned something other than "e"; the busy
                    ' flag is cleared before the timer restarts, so the next timer tick can start
                    ' a new run.
                    Smdst.SmSerErst()
                    EsmHlpeai = "i"
                    Smdst.SmAutorefresh.Start()

                    Exit Function
                End If
            End If
        Loop

        ' Failure tail, reached from every Exit Do: it releases the busy flag and restarts the
        ' timer exactly as the success path does.
        EsmHlpeai = "i"
        Smdst.SmAutorefresh.Start()

        Smersthlp = "e"
    End Function
    ''' <summary>
    ''' Returns "e" and shows message F4 for the first active slot whose quote date EOHdt differs
    ''' from EHdt; returns "o" when every active slot matches.
    ''' </summary>
    Public Function AktDivTerm() As Char

        For p = 1 To 16
            If ETra(p) = "a" And EOHdt(p) <> EHdt Then
                Msgbtxt = Txta.TSm_F4 ' Aktienkursdatum <> Datum (F4)
                StepMsg.StepMsgT()
                AktDivTerm = "e"
                Exit Function  ' //////////////////////////////////////////////////////////////////////////////
            End If
        Next
        AktDivTerm = "o"
    End Function
    ''' <summary>
    ''' Fills LLz, then finds the nearest expiry (ESmZikO, ESmSkOV, ESmSkOT) and the farthest expiry
    ''' (ESmZilO, ESmSlOV, ESmSlOT). Returns "e" with a message when an active expiry lies before
    ''' EHdt or the nearest one is under 3 days away, and returns "e" without a message when no slot
    ''' is active.
    ''' </summary>
    Public Function Smsystlfzterst() As Char
        Dim P As Integer

        For P = 1 To 16               ' Lfz Optionen von 3 Monate bis xxx wird LLZ(P) berechnet.
            If ETra(P) = "a" Then
                ' A slot quoted after its expiry gets 0 days instead of a negative count.
                If EOHdt(P) <= EVT(P) Then
                    LLz(P) = Dtdf(EOHdt(P), EVT(P))
                Else
                    LLz(P) = 0
                End If
            Else
                LLz(P) = 0
            End If
        Next P

        ' Kleinster Abstand

        ESmZikO = 0
        ' Date A of the scenario is EHdt; SmAtBtCt and SmZtpktB both measure from ESmSlAst.
        ESmSlAst = EHdt
        ' Start value for the minimum search, large enough that any real expiry date is smaller.
        ESmSlAnd = 805306368

        For P = 1 To 16       ' nächsten VT Kleinziktor
            If ETra(P) = "a" And EVT(P) < EHdt Then
                Msgbtxt = Txta.TSm_F3 ' Verfalltag liegt in der Vergangenheit (F3).?
                StepMsg.StepMsgT()
                Smsystlfzterst = "e"
                Exit Function
            End If

            ' The strict comparison keeps the first slot when several share the earliest expiry.
            If ETra(P) = "a" And EVT(P) < ESmSlAnd Then
                ESmSlAnd = EVT(P)
                ESmSkOV = EVT(P)
                ESmZikO = P
            End If
        Next

        ' Still 0 only when no slot is active.
        If ESmZikO = 0 Then Smsystlfzterst = "e" : Exit Function ' Keine weitere Option ?

        ESmSkOT = LLz(ESmZikO)
        ' ESmSlAT, the days to the nearest expiry, is the horizon that dates B and C must stay
        ' inside.
        ESmSlAT = ESmSkOT

        ' Example: a nearest expiry 2 days after the quote date is rejected, while 3 days passes.
        If ESmSkOT < 3 Then 'Mindestlfz!  (2 bis 3 Tage sind gut!) = ESmSkOT < 3
            Msgbtxt = Txta.TSm_F2 ' Der Abstand der Fälligkeitstage ist zu klein (F2)
            StepMsg.StepMsgT()
            Smsystlfzterst = "e"
            Exit Function
        End If

        ' Grösster Abstand
        ESmSlOV = 0
        ' Defaults to slot 1; because at least one slot is active by this point, the loop below
        ' replaces it, and the strict comparison keeps the first of equal latest expiries.
        ESmZilO = 1

        For P = 1 To 16      ' nächsten VT Grosszikmet.Lx1(P)
            If ETra(P) = "a" And EVT(P) > ESmSlOV Then
                ESmSlOV = EVT(P)
                ESmZilO = P
            End If
        Next

        ESmSlOT = LLz(ESmZilO)

        Smsystlfzterst = "o" : Exit Function
    End Function
    ''' <summary>
    ''' For each active slot, loads strike, call IV, put IV, call price, put price and the "IDv"
    ''' series from IORtn.OptSer, picks the IV side by the skew mode, and copies identical data into
    ''' tables A, B and C plus ESmIVAg and ESmIVBg. Returns "e" if the strike series reports an
    ''' error or the skew mode is "e".
    ''' </summary>
    Public Function SmAerst() As Char
        Dim Pr As Integer, HST As Integer, Hvrf As Integer, oi As Integer, IVkorr As Integer
        Dim lT As Char, Vk As Char, St() As Single, CIV() As Single, PIV() As Single, IVSkewMod As String
        Dim Kup As Single, IVatm As Single, IVvx() As Single, Ivoi As Single, CPr() As Single, PPr() As Single
        Dim Hlpr() As Single, HlpIV() As Single

        SmGrTStr = 0
        SmGrTStr = 0

        For Pr = 1 To 16
            If ETra(Pr) = "a" Then

                HST = EOHdt(Pr)
                Hvrf = EVT(Pr)
                lT = Mid(EODtlbl(Pr), 7, 1)
                Vk = EOPC(Pr)
                Kup = EKU(Pr)

                ' Berechnung der Optionen 'OptSer (T1 As Integer, Tv As Integer, BasKO As Single, Mpp As String, Abl As String) As Single()
                St = IORtn.OptSer(HST, Hvrf, 0, lT, "Stk") : If St(0) < 0 Then Return "e"
                ' Index of the last node; node IVkorr + 1 is later zeroed as the terminator.
                IVkorr = St.Count - 1
                CIV = IORtn.OptSer(HST, Hvrf, 0, lT, "CIV")
                PIV = IORtn.OptSer(HST, Hvrf, 0, lT, "PIV")
                CPr = IORtn.OptSer(HST, Hvrf, 0, lT, "CPr")
                PPr = IORtn.OptSer(HST, Hvrf, 0, lT, "PPr")
                HlpIV = IORtn.OptSer(HST, Hvrf, 0, lT, "IDv")

                IVSkewMod = IORtn.IVSkewModus(St, CIV, PIV, Kup)

                If IVSkewMod = "e" Then SmAerst = "e" : Exit Function

                CIV = IORtn.SerIntp(St, CIV, "r", 20) ' = OK !!!! =
                PIV = IORtn.SerIntp(St, PIV, "r", 20)
                ' A first put IV below a fifth of the second is replaced by the second, for
                ' example 2 next to 15 becomes 15; series with 3 or fewer points are left
                ' unchanged.
                If PIV.Count > 3 Then
                    If PIV(0) < PIV(1) / 5 Then PIV(0) = PIV(1)
                End If

                If IVSkewMod = "Modus 1" Then
                    IVvx = IVSkewPerfectM1(St, CIV, PIV, Kup, Vk)
                End If

                If IVSkewMod = "Modus 2" Then
                    If Vk = "C" Then
                        IVvx = CIV
                    Else
                        IVvx = PIV
                    End If
                End If

                ' ------------------
                If Vk = "C" Then Ivoi = IORtn.IVATMSer(St, CIV, Kup) Else Ivoi = IORtn.IVATMSer(St, PIV, Kup)

                ' All three tables start from the same ATM IV; SmpIVabTB later moves only
                ' ESmatmTB.
                ESmatmTA(Pr) = Ivoi
                ESmatmTB(Pr) = Ivoi
                ESmatmTC(Pr) = Ivoi

                ' Prices follow the slot's put/call kind, matching the ATM side chosen above.
                If Vk = "C" Then Hlpr = CPr Else Hlpr = PPr

                For P = 0 To IVkorr
                    ESmDiv(Pr, P) = HlpIV(P)
                    ESmStA(Pr, P) = St(P)
                    ESmIVA(Pr, P) = IVvx(P)
                    ESmPrA(Pr, P) = Hlpr(P)
                    ESmStB(Pr, P) = St(P)
                    ESmIVB(Pr, P) = IVvx(P)
                    ESmPrB(Pr, P) = Hlpr(P)
                    ESmStC(Pr, P) = St(P)
                    ESmIVC(Pr, P) = IVvx(P)
                    ESmPrC(Pr, P) = Hlpr(P)
                    ESmIVAg(Pr, P) = IVvx(P)
                    ESmIVBg(Pr, P) = IVvx(P)

                    ' SmGrTStr is seeded with the first strike seen and then lowered to any
                    ' smaller strike above 0.5, while SmGrHStr is raised to any larger strike
                    ' above 0.5; ArbbTAZBTC clamps its bounds to this range.
                    If SmGrTStr = 0 Then SmGrTStr = St(P)
                    If St(P) > 0.5 And St(P) < SmGrTStr Then SmGrTStr = St(P)
                    If St(P) > 0.5 And St(P) > SmGrHStr Then SmGrHStr = St(P)

                Next
                ' Writes the zero terminator after the last node in every table, because every
                ' later node loop stops at the first zero strike.
                ESmDiv(Pr, IVkorr + 1) = 0 : ESmStA(Pr, IVkorr + 1) = 0 : ESmIVA(Pr, IVkorr + 1) = 0 : ESmPrA(Pr, IVkorr + 1) = 0
                ESmStB(Pr, IVkorr + 1) = 0 : ESmIVB(Pr, IVkorr + 1) = 0 : ESmPrB(Pr, IVkorr + 1) = 0
                ESmStC(Pr, IVkorr + 1) = 0 : ESmIVC(Pr, IVkorr + 1) = 0 : ESmPrC(Pr, IVkorr + 1) = 0
                ESmIVAg(Pr, IVkorr + 1) = 0 : ESmIVBg(Pr, IVkorr + 1) = 0

            End If
        Next

        SmAerst = "o" : Exit Function
    End Function
    ''' <summary>
    ''' Turns the text in Smdst.SmBt into the day offset ESmBt of date B and returns "o", or returns
    ''' "e" for empty or out-of-range input. Texts shorter than 6 characters are day counts, and
    ''' texts of length 6 or 8 are dates.
    ''' </summary>
    Public Function SmZtpktB() As Char ' Testposition... Datum ZZZZTT oder Reihenfolge
        Dim got As String, Ltg As Integer, Agotb As Integer, Dta1 As String, Dta2 As String, Dta3 As String
        Dim DT As Integer, DM As Integer, DY As Integer, JdBtE As Integer

        got = Smdst.SmBt.Text : Ltg = Len(got)

        If got = "" Then SmZtpktB = "e" : Exit Function ' Datum ist vom TT bis zum Auslauf.

        ' Example with ESmSlAT = 60: "20" gives 20 days, "R20" counts back from the nearest expiry
        ' and gives 60 - 20 = 40. Either result must lie between 1 and ESmSlAT - 11, here 1 to 49.
        If Ltg < 6 Then
            If Mid(got, 1, 1) = "R" Or Mid(got, 1, 1) = "r" Then
                got = Mid(got, 2, 4)
                Agotb = ESmSlAT - Val(got)
            Else
                Agotb = Val(got)
            End If
            If Agotb < 1 Or Agotb >= ESmSlAT - 10 Then SmZtpktB = "e" : Exit Function
            ESmBt = Agotb : SmZtpktB = "o" : Exit Function
        End If

        ' Testposition... Datum ZZZZTT ...

        Dta1 = "" : Dta2 = "" : Dta3 = "" : Agotb = 0
        Ltg = Len(got)

        ' Length 8 expects a separator after the day and the month; length 6 is packed day, month,
        ' year. Both get the century prefix "20".
        If Ltg = 8 Then Dta1 = Mid(got, 1, 2) : Dta2 = Mid(got, 4, 2) : Dta3 = "20" & Mid(got, 7, 2)
        If Ltg = 6 Then Dta1 = Mid(got, 1, 2) : Dta2 = Mid(got, 3, 2) : Dta3 = "20" & Mid(got, 5, 2)

        If Ltg = 6 Or Ltg = 8 Then
            ' Each part is read as a hexadecimal number and checked against the fixed bounds
            ' below. Any length other than 6 or 8 leaves all three at 0, which fails the check and
            ' returns "e".
            DT = Val("&H" & Dta1)
            DM = Val("&H" & Dta2)
            DY = Val("&H" & Dta3)
        End If

        If Not (DT >= 1 And DT <= 49 And DM >= 1 And DM <= 18 And DY >= 8192 And DY <= 8345) Then
            SmZtpktB = "e"
        Else
            ' Year, month and day are joined and read as one hexadecimal number that Dtdf takes as
            ' a date; the day count from date A then has the same range rule as the short form.
            Agotb = Val("&H" & Dta3 & Dta2 & Dta1)
            JdBtE = IORtn.Dtdf(ESmSlAst, Agotb)
            If JdBtE < 1 Or JdBtE >= ESmSlAT - 10 Then SmZtpktB = "e" : Exit Function
            ESmBt = JdBtE : SmZtpktB = "o" : Exit Function
        End If

    End Function
    ''' <summary>
    ''' Fixes the three scenario dates: A is ESmSlAst, B lies ESmBt days after A, and C lies a
    ''' margin of days before the nearest expiry.
    ''' </summary>
    Public Function SmAtBtCt() As Char
        Dim mli As Integer

        ' Keeps ESmBt below ESmSlAT, which SmpIVabTB and IVAbgriff rely on when they divide by
        ' ESmSlAT - ESmBt. Example: with ESmSlAT = 60, an offset of 75 or of 0 becomes 30.
        If ESmBt >= ESmSlAT Then ESmBt = ESmSlAT / 2
        If ESmBt < 1 Then ESmBt = ESmSlAT / 2 : If ESmBt < 1 Then ESmBt = 1

        mli = 10
        ' The margin before expiry is 10 days, but half of ESmBt, at least 1, when ESmBt is 10 or
        ' less. Example: ESmBt = 6 puts date C 3 days before the nearest expiry.
        If ESmBt <= 10 Then mli = ESmBt / 2 : If mli < 1 Then mli = 1

        ESmBtA = ESmSlAst
        ESmBtB = DtneE(ESmBtA, ESmBt)
        ESmBtC = DtneE(ESmSlAnd, -mli)
        SmAtBtCt = "o" : Exit Function
    End Function
    ''' <summary>
    ''' Copies each active slot's current rate into EsmZiTA (0 for inactive slots), sets the floor
    ''' rate ESm3Mr, and reads the current rates of the nearest and farthest expiry.
    ''' </summary>
    Public Function SmZinsaufb() As Char
        Dim Prk As Integer

        For Prk = 1 To 16
            If ETra(Prk) = "a" Then
                EsmZiTA(Prk) = EZins(Prk)
            Else
                EsmZiTA(Prk) = 0
            End If
        Next

        ' new
        ESm3Mr = BZins(0)

        ESmskr = EZins(ESmZikO)
        ESmslr = EZins(ESmZilO)

        ' A target rate outside (0, 20] falls back to the current rate of that expiry, which makes
        ' SmZinsTBC see no change on that end.
        If ESmpkr > 20 Or ESmpkr <= 0 Then ESmpkr = ESmskr
        If ESmplr > 20 Or ESmplr <= 0 Then ESmplr = ESmslr
        SmZinsaufb = "o" : Exit Function
    End Function
    ''' <summary>
    ''' Fills the target rates ESmZiTBC: unchanged copies when both targets equal the current rates,
    ''' otherwise a straight line in days between the nearest and the farthest target.
    ''' </summary>
    Public Function SmZinsTBC() As Char
        Dim Hfvk As Single
        Dim Prk As Integer, WaKr As Char, SkrwAd As Single, SlrwAd As Single, HlpafZile As Single, Kormtwa As Single, WRr As Single

        SmZinsTBC = "o"

        SkrwAd = Abs(ESmpkr - ESmskr)
        SlrwAd = Abs(ESmplr - ESmslr)
        ' ESmZiTBC gets a copy of EsmZiTA, so that a later run writing target rates into it leaves
        ' the current rates alone.
        If SkrwAd < 0.001 And SlrwAd < 0.001 Then ESmZiTBC = EsmZiTA.Clone : Exit Function

        WRr = ESmSlOT - ESmSkOT

        HlpafZile = ESmplr - ESmpkr
        ' Example: targets 2 and 3 with ESmSkOT = 10 and ESmSlOT = 110 give 0.01 per day, so a
        ' slot with LLz = 60 gets 2 + 0.01 * 50 = 2.5. A single expiry gives WRr = 0 and a flat
        ' line.
        If WRr <= 0 Then Kormtwa = 0 Else Kormtwa = HlpafZile / WRr

        For Prk = 1 To 16
            If ETra(Prk) = "a" Then
                WaKr = "a"
                ' When one slot is both the nearest and the farthest, the farthest test runs
                ' second, so ESmplr wins.
                If EVT(Prk) = ESmSkOV Then ESmZiTBC(Prk) = ESmpkr : WaKr = "i"
                If EVT(Prk) = ESmSlOV Then ESmZiTBC(Prk) = ESmplr : WaKr = "i"
                If WaKr = "a" Then
                    Hfvk = LLz(Prk) - ESmSkOT
                    ESmZiTBC(Prk) = ESmpkr + Kormtwa * Hfvk
                End If
            End If
        Next

        Return "o"
    End Function
    ''' <summary>
    ''' Rate for slot Znr at date Prjd. Mode "C" moves linearly from EZins to ESmZiTBC over ESmSlAT
    ''' days from date A; mode "B" moves over ESmBt days and holds the target after date B. The
    ''' result is never below 0.1, and any other mode returns 0.1.
    ''' </summary>
    Public Function Zinsabgr(ByVal Znr As Integer, ByVal Prjd As Integer) As Single
        Dim TA As Integer = ESmBtA
        Dim TB As Integer = ESmBtB
        Dim TC As Integer = ESmBtC
        Dim TX As Integer = ESmBt

        Dim TOV As Integer = ESmSlAT
        Dim LzBr As Char = ESmBr
        Dim Zint As Single = EZins(Znr)
        Dim Zinu As Single = ESmZiTBC(Znr)
        Dim I As Integer = Dtdf(TA, Prjd)
        Dim MgS As Single, Znak As Single

        If LzBr = "C" Then
            ' Example: current 2, target 3, TOV = 60 and Prjd 30 days after A give 2 + (1 / 60) *
            ' 30 = 2.5.
            MgS = (Zinu - Zint) / TOV
            Znak = Zint + MgS * I
            If Znak < 0.1 Then Znak = 0.1
            Return Znak : Exit Function
        End If

        If LzBr = "B" And Prjd > TB Then
            Znak = Zinu : If Znak < 0.1 Then Znak = 0.1
            Return Znak : Exit Function
        End If

        If LzBr = "B" And Prjd <= TB Then
            MgS = (Zinu - Zint) / TX
            Znak = Zint + MgS * I
            If Znak < 0.1 Then Znak = 0.1
            Return Znak : Exit Function
        End If

        Return 0.1

    End Function
    ''' <summary>
    ''' IV for slot Znr at date Prjd and strike PrK, or -1 when the tables are unusable or the
    ''' result leaves 1..500. It adds an ATM term read at a shifted underlying, the smile offset at
    ''' PrK, and a growing share of EIV(Znr).
    ''' </summary>
    Public Function IVAbgriff(ByVal Znr As Integer, ByVal Prjd As Integer, ByVal PrK As Single) As Single 'Kopy IV..

        ' When Smdst.DreiDZugriff returns "e", a flat IV of 20 is returned without reading the
        ' tables.
        If Smdst.DreiDZugriff() = "e" Then Return 20 : Exit Function
        ' 1D Zuggriff..

        Dim SchwGrenze As Single = 350
        Dim uGrenze As Single = 1
        Dim TA As Integer = ESmBtA
        Dim TB As Integer = ESmBtB
        Dim TC As Integer = ESmBtC
        Dim TOV As Integer = ESmSlAT
        Dim TX As Integer = ESmBt
        Dim TXossl As Integer = ESmSlAT - ESmBt

        Dim PrKdU As Single = PrK / 100
        Dim UKU As Single = EKU(Znr) / 100
        Dim KUAtm As Single

        Dim Mglo As Single, HlpIv As Single, bm As Integer, Iv As Single
        Dim KurvenIvA(6) As Single, LAIV(6) As Single

        Dim KurveB(6) As Single, LBIV(6) As Single
        Dim HlpGF As Single, IvF As Single, IvUm As Single

        Dim Pyki As Single, MgIV As Single, Iytohh8 As Single, Hbnltws As Single
        Dim UeKurAtfiV As Single, UeKurBtfiV As Single
        Dim AtIv As Single

        ' IV A und B ermitteln
        KUAtm = EKU(Znr) - ((PrK - ESt(Znr)) / PrKdU) * UKU

        ' Up to date B the value moves from the A curve (ESmIVAg) to the B curve over ESmBt days;
        ' after B it moves from the B curve to the C curve over ESmSlAT - ESmBt days counted from
        ' B.
        If Prjd >= TA And Prjd <= TB Then

            ' Four nonzero leading strikes are needed because SmKintp always takes a window of
            ' four nodes.
            If ESmStA(Znr, 0) = 0 Or ESmStA(Znr, 1) = 0 Or ESmStA(Znr, 2) = 0 Or ESmStA(Znr, 3) = 0 Then GoTo SysErr

            bm = -1
            ' Stops at the segment holding KUAtm, or two nodes before the terminator; the two
            ' corrections below keep the window bm - 1 to bm + 2 inside the series.
            Do : bm += 1 : Loop Until KUAtm >= ESmStA(Znr, bm) And KUAtm < ESmStA(Znr, bm + 1) Or ESmStA(Znr, bm + 2) = 0

            If ESmStA(Znr, bm + 2) = 0 Then bm -= 1
            If bm = 0 Then bm += 1

            KurvenIvA(1) = ESmStA(Znr, bm - 1) : KurvenIvA(2) = ESmStA(Znr, bm)
            KurvenIvA(3) = ESmStA(Znr, bm + 1) : KurvenIvA(4) = ESmStA(Znr, bm + 2)

            LAIV(1) = ESmIVAg(Znr, bm - 1) : LAIV(2) = ESmIVAg(Znr, bm)
            LAIV(3) = ESmIVAg(Znr, bm + 1) : LAIV(4) = ESmIVAg(Znr, bm + 2)

            ' Outside the four-node window the end values are held flat instead of extrapolated.
            If KUAtm > KurvenIvA(4) Then
                Mglo = LAIV(4) : HlpIv = ESmIVB(Znr, bm + 2)
            ElseIf KUAtm < KurvenIvA(1) Then
                Mglo = LAIV(1) : HlpIv = ESmIVB(Znr, bm - 1)
            Else
                Mglo = IORtn.SmKintp(KurvenIvA, LAIV, KUAtm)
                LAIV(1) = ESmIVB(Znr, bm - 1) : LAIV(2) = ESmIVB(Znr, bm)
                LAIV(3) = ESmIVB(Znr, bm + 1) : LAIV(4) = ESmIVB(Znr, bm + 2)
                HlpIv = IORtn.SmKintp(KurvenIvA, LAIV, KUAtm)
            End If

            ' Both curve values are clamped to 1..350 before the time blend.
            If Mglo > SchwGrenze Then Mglo = SchwGrenze
            If Mglo < uGrenze Then Mglo = uGrenze

            If HlpIv > SchwGrenze Then HlpIv = SchwGrenze
            If HlpIv < uGrenze Then HlpIv = uGrenze
            bm = IORtn.Dtdf(TA, Prjd)

            Iytohh8 = (HlpIv - Mglo) / TX
            ' Example: 20 on the A curve, 26 on the B curve, ESmBt = 30 and 10 days after A give
            ' 20 + 0.2 * 10 = 22.
            Hbnltws = Mglo + Iytohh8 * bm

        Else
            If ESmStA(Znr, 0) = 0 Or ESmStA(Znr, 1) = 0 Or ESmStA(Znr, 2) = 0 Or ESmStA(Znr, 3) = 0 Then GoTo SysErr

            bm = -1
            Do : bm += 1 : Loop Until KUAtm >= ESmStA(Znr, bm) And KUAtm < ESmStA(Znr, bm + 1) Or ESmStA(Znr, bm + 2) = 0

            If ESmStA(Znr, bm + 2) = 0 Then bm -= 1
            If bm = 0 Then bm += 1

            KurvenIvA(1) = ESmStA(Znr, bm - 1) : KurvenIvA(2) = ESmStA(Znr, bm)
            KurvenIvA(3) = ESmStA(Znr, bm + 1) : KurvenIvA(4) = ESmStA(Znr, bm + 2)

            LAIV(1) = ESmIVB(Znr, bm - 1) : LAIV(2) = ESmIVB(Znr, bm)
            LAIV(3) = ESmIVB(Znr, bm + 1) : LAIV(4) = ESmIVB(Znr, bm + 2)

            If KUAtm > KurvenIvA(4) Then
                Mglo = LAIV(4) : HlpIv = ESmIVC(Znr, bm + 2)
            ElseIf KUAtm < KurvenIvA(1) Then
                Mglo = LAIV(1) : HlpIv = ESmIVC(Znr, bm - 1)
            Else
                Mglo = IORtn.SmKintp(KurvenIvA, LAIV, KUAtm)
                LAIV(1) = ESmIVC(Znr, bm - 1) : LAIV(2) = ESmIVC(Znr, bm)
                LAIV(3) = ESmIVC(Znr, bm + 1) : LAIV(4) = ESmIVC(Znr, bm + 2)
                HlpIv = IORtn.SmKintp(KurvenIvA, LAIV, KUAtm)
            End If

            If Mglo > SchwGrenze Then Mglo = SchwGrenze
            If Mglo < uGrenze Then Mglo = uGrenze

            If HlpIv > SchwGrenze Then HlpIv = SchwGrenze
            If HlpIv < uGrenze Then HlpIv = uGrenze
            bm = IORtn.Dtdf(TB, Prjd)

            Iytohh8 = (HlpIv - Mglo) / TXossl
            Hbnltws = Mglo + Iytohh8 * bm
        End If
        '#####

        If Hbnltws > 500 Or Hbnltws < 1 Then GoTo SysErr

        ' IV Kurve 2 ermitteln

        GP9BFlBer = "a"

        ' Second pass with the same segment search and time blend, but at the strike PrK itself;
        ' only its distance from the current ATM IV ESmatmTA is added to the ATM term.
        If Prjd >= TA And Prjd <= TB Then

            ' IV A und B ermitteln

            If ESmStA(Znr, 0) = 0 Or ESmStA(Znr, 1) = 0 Or ESmStA(Znr, 2) = 0 Or ESmStA(Znr, 3) = 0 Then GoTo SysErr

            bm = -1
            Do : bm += 1 : Loop Until PrK >= ESmStA(Znr, bm) And PrK < ESmStA(Znr, bm + 1) Or ESmStA(Znr, bm + 2) = 0

            If ESmStA(Znr, bm + 2) = 0 Then bm -= 1
            If bm = 0 Then bm += 1

            KurvenIvA(1) = ESmStA(Znr, bm - 1) : KurvenIvA(2) = ESmStA(Znr, bm)
            KurvenIvA(3) = ESmStA(Znr, bm + 1) : KurvenIvA(4) = ESmStA(Znr, bm + 2)

            LAIV(1) = ESmIVAg(Znr, bm - 1) : LAIV(2) = ESmIVAg(Znr, bm)
            LAIV(3) = ESmIVAg(Znr, bm + 1) : LAIV(4) = ESmIVAg(Znr, bm + 2)

            If PrK > KurvenIvA(4) Then
                Mglo = LAIV(4) : HlpIv = ESmIVB(Znr, bm + 2)
            ElseIf PrK < KurvenIvA(1) Then
                Mglo = LAIV(1) : HlpIv = ESmIVB(Znr, bm - 1)
            Else
                Mglo = IORtn.SmKintp(KurvenIvA, LAIV, PrK)
                LAIV(1) = ESmIVB(Znr, bm - 1) : LAIV(2) = ESmIVB(Znr, bm)
                LAIV(3) = ESmIVB(Znr, bm + 1) : LAIV(4) = ESmIVB(Znr, bm + 2)
                HlpIv = IORtn.SmKintp(KurvenIvA, LAIV, PrK)
            End If

            If Mglo > SchwGrenze Then Mglo = SchwGrenze
            If Mglo < uGrenze Then Mglo = uGrenze

            If HlpIv > SchwGrenze Then HlpIv = SchwGrenze
            If HlpIv < uGrenze Then HlpIv = uGrenze

            bm = IORtn.Dtdf(TA, Prjd)

            Iytohh8 = (HlpIv - Mglo) / TX

            IvUm = Mglo + Iytohh8 * bm

            ' IvF is the smile offset of strike PrK over the current ATM IV; a flat curve adds 0.
            IvF = IvUm - ESmatmTA(Znr)

            Hbnltws = Hbnltws + IvF
        Else

            If ESmStA(Znr, 0) = 0 Or ESmStA(Znr, 1) = 0 Or ESmStA(Znr, 2) = 0 Or ESmStA(Znr, 3) = 0 Then GoTo SysErr
            ' IV A und B ermitteln

            bm = -1
            Do : bm += 1 : Loop Until PrK >= ESmStA(Znr, bm) And PrK < ESmStA(Znr, bm + 1) Or ESmStA(Znr, bm + 2) = 0

            If ESmStA(Znr, bm + 2) = 0 Then bm -= 1
            If bm = 0 Then bm += 1

            KurvenIvA(1) = ESmStA(Znr, bm - 1) : KurvenIvA(2) = ESmStA(Znr, bm)
            KurvenIvA(3) = ESmStA(Znr, bm + 1) : KurvenIvA(4) = ESmStA(Znr, bm + 2)

            LAIV(1) = ESmIVB(Znr, bm - 1) : LAIV(2) = ESmIVB(Znr, bm)
            LAIV(3) = ESmIVB(Znr, bm + 1) : LAIV(4) = ESmIVB(Znr, bm + 2)

            If PrK > KurvenIvA(4) Then
                Mglo = LAIV(4) : HlpIv = ESmIVC(Znr, bm + 2)
            ElseIf PrK < KurvenIvA(1) Then
                Mglo = LAIV(1) : HlpIv = ESmIVC(Znr, bm - 1)
            Else
                Mglo = IORtn.SmKintp(KurvenIvA, LAIV, PrK)
                LAIV(1) = ESmIVC(Znr, bm - 1) : LAIV(2) = ESmIVC(Znr, bm)
                LAIV(3) = ESmIVC(Znr, bm + 1) : LAIV(4) = ESmIVC(Znr, bm + 2)
                HlpIv = IORtn.SmKintp(KurvenIvA, LAIV, PrK)
            End If

            If Mglo > SchwGrenze Then Mglo = SchwGrenze
            If Mglo < uGrenze Then Mglo = uGrenze

            If HlpIv > SchwGrenze Then HlpIv = SchwGrenze
            If HlpIv < uGrenze Then HlpIv = uGrenze

            bm = IORtn.Dtdf(TB, Prjd)

            Iytohh8 = (HlpIv - Mglo) / TXossl

            IvUm = Mglo + Iytohh8 * bm

            IvF = IvUm - ESmatmTA(Znr)

            Hbnltws = Hbnltws + IvF
        End If
        '#####

        ' Aktien IV !
        Dim wam As Single, Aiv As Single, PrKo As Integer, Kormtwa As Single

        wam = 50
        Aiv = EIV(Znr)
        PrKo = ESmSlAT

        ' The share of EIV(Znr) grows linearly with the days since date A and reaches 50 % at
        ' ESmSlAT days. Example: 30 of 60 days gives 25, so the result is 25 % EIV and 75 % curve
        ' value.
        AtIv = (CSng(Dtdf(TA, Prjd)) / PrKo * wam) ' Zeitanteil..in %.
        Kormtwa = 100 - AtIv
        Hbnltws = ((AtIv * Aiv) + (Hbnltws * Kormtwa)) / 100

        If Hbnltws > 500 Or Hbnltws < 1 Then GoTo SysErr

        Return Hbnltws

' Every failed table check or range check arrives here and returns -1.
SysErr:
        IVAbgriff = -1 : Exit Function
    End Function

#End Region

#Region "3.3) Smile Variante"

    ''' <summary>
    ''' Returns the ATM IV per series (index 1..16) from the table chosen by SmABC. With Znr &gt; 0
    ''' it forces mode "O", sets the underlying to Udl, and computes series Znr alone.
    ''' </summary>
    Public Function SmIVatmTABC(ByVal SmABC As String, ByVal Znr As Integer, ByVal Udl As Single) As Single()
        ' Builds a GSstrukt.ODaterw per slot with the chosen IV table, lets GSstrukt.OpDaktualerw
        ' evaluate it, and keeps KuIVB as that slot's ATM IV. Entries for slots that are skipped
        ' stay 0.
        Dim P As Integer, Y As Integer
        Dim OATM(17) As Single '
        Dim S0 As GSstrukt.ODaterw

        For P = 1 To 16
            If ETra(P) = "a" And (Znr = 0 Or Znr = P) Then

                S0 = OpzinStrukterw(P)
                S0.IVa = EOPC(P)
                If ESmotm = "O" Then S0.IVa = "O"

                If Znr > 0 Then
                    S0.IVa = "O" ' LFz ausgleich.
                    S0.Ulk = Udl
                End If

                S0.Prjd = EOHdt(P)
                S0.Nlue = "a"
                S0.Stka = "i"
                S0.KuIVa = "a"
                S0.IVg = "i"

                Y = -1
                ' Copies nodes up to and including the zero terminator, or at most 991 nodes. An
                ' SmABC other than "TAg", "TB", "TBg" or "TC" copies only strikes.
                Do
                    Y += 1
                    If SmABC = "TAg" Then
                        S0.IV(Y) = ESmIVAg(P, Y)
                    ElseIf SmABC = "TB" Then
                        S0.IV(Y) = ESmIVB(P, Y)
                    ElseIf SmABC = "TBg" Then
                        S0.IV(Y) = ESmIVBg(P, Y)
                    ElseIf SmABC = "TC" Then
                        S0.IV(Y) = ESmIVC(P, Y)
                    End If

                    S0.Stks(Y) = ESmStA(P, Y)
                Loop Until S0.Stks(Y) = 0 Or Y > 990
                S0 = GSstrukt.OpDaktualerw(S0)

                OATM(P) = S0.KuIVB

                If Znr > 0 Then Return OATM
            End If

        Next
        Return OATM

    End Function
    ''' <summary>
    ''' Moves the table B ATM IVs to the targets along a straight line in percent over days, then
    ''' widens or narrows the ESmIVBg wings by the factor ESmW around each slot's current ATM IV.
    ''' </summary>
    Private Function SmpIVabTB() As Char
        Dim P As Integer, Y As Integer, Vk As Integer, IVFlk As Single, Ixwf As Single, ZILO As Char
        Dim PAk As Single, PAo As Single, Hlpr As Single, Mmfix As Single ' OK (0 , faktor oder Wingspread (1 bis 10  = 38%

        ' A target IV outside (0.1, 500) falls back to the current ATM IV, giving a 0 % change on
        ' that end.
        If ESmpkIV <= 0.1 Or ESmpkIV >= 500 Then ESmpkIV = ESmskIV
        If ESmplIV <= 0.1 Or ESmplIV >= 500 Then ESmplIV = ESmslIV
        If ESmW < -90 Or ESmW > 500 Then ESmW = 0 ' MmFix

        ' Percent change at each end. Example: current 20 and target 25 give 25; current 18 and
        ' target 18 give 0.
        PAk = ((ESmpkIV / ESmskIV) - 1) * 100
        PAo = ((ESmplIV / ESmslIV) - 1) * 100

        If ESmSlOT - ESmSkOT > 0 Then IVFlk = (PAo - PAk) / (ESmSlOT - ESmSkOT) Else IVFlk = 0

        For P = 1 To 16
            If ETra(P) = "a" Then
                ZILO = "a"
                If EVT(P) = ESmSkOV Then ESmatmTB(P) = ESmpkIV : ZILO = "i"
                If EVT(P) = ESmSlOV Then ESmatmTB(P) = ESmplIV : ZILO = "i"

                If ZILO = "a" Then
                    Vk = LLz(P) - ESmSkOT
                    Ixwf = PAk + Vk * IVFlk
                    Hlpr = 1 + (Ixwf / 100)
                    ' Example: PAk 25, PAo 0, ESmSkOT 10 and ESmSlOT 110 give -0.25 % per day, so
                    ' a slot with LLz = 60 rises by 12.5 %, from 16 to 18.
                    ESmatmTB(P) = ESmatmTA(P) * Hlpr
                End If
            End If
        Next

        ' neue ATM TB ...


        Mmfix = EKU(ESmZikO)
        ' Reference underlying at 90 % of the nearest slot's underlying, for example 100 becomes
        ' 90; VdWrtb reads the same level through EsmWingref.
        Mmfix = Mmfix - Mmfix / 10
        EsmWingref = Mmfix

        Dim MLNE As Single = ESmW / 100
        Dim OAIV(17) As Single, IVatm As Single ' neue IV ATM
        ' IV of the nearest slot's A curve at the reference underlying, evaluated for that slot
        ' alone.
        IVatm = SmIVatmTABC("TAg", ESmZikO, Mmfix)(ESmZikO)

        Dim VDk As Single
        Dim ioATm As Single = ESmatmTA(ESmZikO)
        Dim oiaatm As Single = IVatm - ioATm
        Dim OATLM As Single = IVatm + 1 - ioATm ' New

        Dim Teler As Single

        ' (OATLM / oiaatm) - 1 equals 1 / oiaatm. Example: IVatm 24 and ATM 20 give 0.25. Equal
        ' IVs, as on a flat curve, give 0, so the wings keep their distance from ATM.
        Dim OAtiATm As Single = If(oiaatm = 0, 0, (OATLM / oiaatm) - 1)
        Dim Pkyh, AtOBs As Single, Zeitwt As Single
        ' The wing effect shrinks with the square root of ESmSlAT / (ESmSlAT - ESmBt); SmAtBtCt
        ' keeps the divisor positive. Example: 60 and 30 give about 1.414, so 0.25 becomes about
        ' 0.177.
        Zeitwt = CSng(ESmSlAT) / (ESmSlAT - ESmBt)
        Zeitwt = Sqrt(Zeitwt)
        OAtiATm = OAtiATm / Zeitwt

        ' With ESmW = 0 the factor is 1 and the wings stay as they are. Example: 0.177 and ESmW =
        ' 10 give about 2.77.
        Pkyh = 1 + OAtiATm * ESmW

        EsmWingref = Mmfix
        ESmVdA = OATLM ' 1 % erhöhung IV
        Dim Mlmi As Integer

        For P = 1 To 16
            If ETra(P) = "a" Then
                Mlmi = 0 ' Vorsicht! StocKTAB ' IV Negativ..!!!

                Dim Lbobrd As Single = ESmatmTA(P) / 4 ' 75% IV Drop !! shift! NEU..

                Do
                    ' Each node's distance from the slot's current ATM IV is multiplied by Pkyh.
                    ' Example: node 24 around ATM 20 with Pkyh 2.77 gives 20 + 4 * 2.77, about
                    ' 31.1. The terminator node is not processed.
                    Teler = ESmIVBg(P, Mlmi) - ESmatmTA(P) : Teler *= Pkyh
                    AtOBs = ESmatmTA(P) + Teler
                    ESmIVBg(P, Mlmi) = AtOBs
                    If AtOBs < Lbobrd Then EsmWWa = "a"
                    Mlmi += 1

                Loop Until ESmStB(P, Mlmi) = 0 Or Mlmi > 995

            End If
        Next

        Return "o"
    End Function
    ''' <summary>
    ''' Builds the B ("TB") or C ("TC") curve for each active slot by mapping each strike to where
    ''' it sits on the remaining time to expiry, interpolating the source IVs there, extending the
    ''' wings, capping at 150 and shifting the curve so its ATM IV stays unchanged. Returns "e" for
    ''' too many nodes or a broken interpolation window.
    ''' </summary>
    Private Function SmTRr(ByVal TBTC As String) As Char
        Dim Iv As Single
        Dim Z1 As Integer
        Dim Hlpu As Char, Hfu As Char, ImbordH As Integer
        Dim Hlpkgi As Integer, UHlpfi As Single, OHlpfi As Single, Kums As Single, Tl As Integer

        Dim OatM As Single
        Dim Xkoe As Single, YKu() As Single, XSt() As Single, Lfrzx As Boolean

        Dim pg(1000), pga(1000) As Single ' Sys1000
        Dim rwg(1000), paa, fat(), StKs() As Single
        Dim lkj, lkx, Pymm1, Pymm2 As Single
        Dim Kx, Y, Hlpg, Pymm3, Pymm4, Pymm5, Pymm6, Pymm7, Pymm8 As Single
        Dim Hlpi As Integer
        Dim Dv, BmI, BmIS, i, LBAbt As Integer
        Dim Ahf, UaH, AbH As Single

        Dim Pymm1g, Pymm2g As Single, Pymm3g As Single, Pymm4g As Single, Pymm5g As Single, Pymm6g As Single
        Dim Pymm7g As Single, Pymm8g As Single

        Dim ObnG As Single = 150

        For P = 1 To 16 'Arbitrage TB

            If ETra(P) = "a" Then

                ' A first strike below half the second is left out of the mapping, and the second
                ' strike becomes the lower limit lkx.
                If ESmStA(P, 0) < ESmStA(P, 1) / 2 Then 'Vorsicht Anfangszikmet Knicksfaktor

                    ImbordH = 1 : lkx = ESmStA(P, 1)
                Else
                    ImbordH = 0 : lkx = ESmStA(P, 0)
                End If

                paa = 0 : Hlpkgi = -1
                ' paa is the last real strike, the one before the terminator.
                Do : Hlpkgi += 1 : Loop Until ESmStA(P, Hlpkgi) = 0
                paa = ESmStA(P, Hlpkgi - 1)

                ' Clears the work arrays through the terminator index, so stale values from the
                ' previous slot cannot leak into this one.
                Hlpkgi = -1 : Do : Hlpkgi += 1 : pg(Hlpkgi) = 0 : pga(Hlpkgi) = 0 : rwg(Hlpkgi) = 0 : Loop Until ESmStA(P, Hlpkgi) = 0

                Tl = ImbordH
                Do
                    Kx = ESmStA(P, Tl) ' Strikepreis

                    Y = EKU(P) ' KU
                    Dv = EVT(P) ' VT

                    Hlpi = ESmBtA ' Ziel Prjd

                    If TBTC = "TB" Then lkj = ESmIVBg(P, Tl)
                    ' For "TC" the source curve is the A or B wing curve, chosen by ESmBCko.
                    If TBTC = "TC" And ESmBCko = "A" Then lkj = ESmIVAg(P, Tl)
                    If TBTC = "TC" And ESmBCko = "B" Then lkj = ESmIVBg(P, Tl)

                    If TBTC = "TB" Then Hlpi = ESmBtB Else Hlpi = ESmBtC

                    Hlpg = Dtdf(EOHdt(P), Dv) ' Laufzeit

                    ' Pymm2 = sqrt(days from quote to expiry / days from the target date to
                    ' expiry), which is above 1 because the target date lies after the quote date.
                    Pymm1 = Dtdf(Hlpi, Dv) : Pymm2 = Sqrt(Hlpg / Pymm1) ' x
                    Pymm3 = Y - Kx     ' y
                    Pymm4 = Y - Pymm3 / Pymm2 '#### Wurzel t ###

                    Pymm5 = 2.718281 ' Wurzelwert...
                    ' The distance between underlying and strike is taken in the 1/Pymm5 power,
                    ' divided by Pymm2, and raised back. A strike at the underlying maps to
                    ' itself, and Pymm2 = 1 returns the strike unchanged.
                    Pymm6 = Y ^ (1 / Pymm5)
                    Pymm7 = Kx ^ (1 / Pymm5)
                    Pymm8 = (Pymm6 - Pymm7) / Pymm2

                    OatM = Pymm6 - Pymm8

                    OatM = OatM ^ Pymm5

                    ' A mapped strike outside the slot's strike range gets 0, which marks it
                    ' unusable for the interval search below.
                    If OatM >= lkx And OatM <= paa Then
                        pga(Tl) = OatM : pg(Tl) = lkj
                    Else
                        pga(Tl) = 0 : pg(Tl) = 0
                    End If
                    '

                    Tl += 1
                Loop Until ESmStA(P, Tl) = 0 Or Tl > 995
                pga(Tl) = 0 : pg(Tl) = 0
                LBAbt = Tl - 1

                If Tl >= 995 Then SmTRr = "e" : Exit Function
                '

                Dim UVa(7), OVa(7) As Single ' Abstand Strike knoten / Arbitrage Punkte
                Dim ImbKn As Integer, ImbA As Integer

                Dim IVhlpi, PtKa, PtKa1 As Single
                Dim lKy As Single = 10000000, OPtA As Integer, UPtA As Integer, UPtVs As Single = 0
                Dim OPtVs As Single = 0, SkinM As Single = 0

                For T = 0 To LBAbt

                    Iv = ESmStB(P, T) 'Iv ist Kursvalue aus TAB

                    ImbKn = 0
                    Do 'ermittelt alle Intervalle und ihre Kurse
                        ' Searches the mapped strikes for the interval that holds table B strike
                        ' Iv and interpolates the source IVs there. Strikes that fall in no
                        ' interval keep rwg 0 and are filled by the wing rules that follow.
                        If pga(ImbKn) > 0 And Iv >= pga(ImbKn) And Iv <= pga(ImbKn + 1) Then
                            ImbA = ImbKn

                            ' Moves the four-node window inward at the ends; a window that still
                            ' touches a zero mapped strike aborts with "e".
                            If ImbKn + 1 >= LBAbt Then ImbA = LBAbt - 2

                            If ImbA <= 0 Then ImbA = 1

                            If pga(ImbA - 1) = 0 Then ImbA += 1
                            If pga(ImbA + 2) = 0 Then ImbA -= 1

                            If pga(ImbA - 1) = 0 Or pga(ImbA) = 0 Or pga(ImbA + 1) = 0 Or pga(ImbA + 2) = 0 Then SmTRr = "e" : Exit Function

                            UVa(1) = pga(ImbA - 1) : UVa(2) = pga(ImbA) : UVa(3) = pga(ImbA + 1) : UVa(4) = pga(ImbA + 2)
                            OVa(1) = pg(ImbA - 1) : OVa(2) = pg(ImbA) : OVa(3) = pg(ImbA + 1) : OVa(4) = pg(ImbA + 2)
                            IVhlpi = IORtn.SmKintp(UVa, OVa, Iv) '###### IVOHLDI ist Fakt

                            rwg(T) = IVhlpi

                            ' Tracks the highest and the lowest strike that received a value, with
                            ' their IVs, as anchors for the flat or extrapolated wings.
                            If Iv >= OPtVs Then OPtVs = Iv : OPtA = T : SkinM = IVhlpi
                            If Iv <= lKy Then lKy = Iv : UPtA = T : UPtVs = IVhlpi '

                            Exit Do
                        End If
                        ImbKn += 1
                    Loop Until pga(ImbKn) = 0

                Next

                If UPtVs > 0 Then

                    BmI = 1

                    ' With room on both sides, the lower wing is extended linearly from the lowest
                    ' valued node using the IV drop over one node per strike span of two nodes. If
                    ' any extended value is 0 or less, the lower wing falls back to the flat value
                    ' UPtVs instead.
                    If UPtA < LBAbt - 2 And UPtA >= 1 Then

                        BmI = 0 ' ImbJk = 1

                        AbH = ESmStA(P, UPtA)
                        UaH = ESmStA(P, UPtA + 2)
                        Pymm1g = rwg(UPtA) '## ok
                        Pymm2g = rwg(UPtA + 1)

                        For BmIS = UPtA To 1 Step -1
                            Ahf = ESmStA(P, BmIS - 1)
                            Pymm8g = Pymm1g - Pymm2g '## ok
                            Pymm3g = (AbH - Ahf) / (UaH - AbH)
                            Pymm4g = Pymm8g * Pymm3g
                            rwg(BmIS - 1) = Pymm1g + Pymm4g

                            If rwg(BmIS - 1) <= 0 Then BmI = 1 : Exit For
                        Next

                    End If

                    If BmI > 0 Then
                        For BmIS = UPtA To 0 Step -1 : rwg(BmIS) = UPtVs : Next
                    End If
                End If

                If SkinM > 0 Then
                    ' Above the highest valued strike the curve is held flat at its IV.
                    For BmIS = OPtA To LBAbt : rwg(BmIS) = SkinM : Next
                End If

                For BmIS = 0 To LBAbt
                    If rwg(BmIS) > ObnG Then rwg(BmIS) = ObnG
                Next

                ReDim fat(LBAbt), StKs(LBAbt) ' Kudlpara, Offset..k, Rwa ' Offset = IVATM Kudl.Para.

                For BmIS = 0 To LBAbt
                    fat(BmIS) = rwg(BmIS) : StKs(BmIS) = ESmStA(P, BmIS)
                Next

                Dim ugkr As Single, Oise As Single
                ' The ATM IV is measured before and after IORtn.SerIntp, and the difference is
                ' removed from every node. Example: 20.0 before and 20.3 after lower all nodes by
                ' 0.3.
                Dim gsh = IORtn.IVATMSer(StKs, fat, EKU(P))
                ' SerIntp(SK() As Single, FiOx() As Single, Wy As Char, Kabguw As Integer) As Single()
                fat = IORtn.SerIntp(StKs, fat, "r", 20)
                ' IVATMSer(SK() As Single, IV() As Single, KU As Single) As Single ' ATM IV.. Mean Value / TBE OK
                Oise = IORtn.IVATMSer(StKs, fat, EKU(P)) - gsh
                'OIse: Abweichung zu Integral 1

                For BmIS = 0 To LBAbt 'IABtx = Ir
                    rwg(BmIS) = fat(BmIS) - Oise
                Next


                Tl = -1
                Do
                    Tl += 1

                    If TBTC = "TB" Then
                        ' For "TB" the curve is also kept in ESmIVBh, which KuSmSim reads as the
                        ' base of its simulations.
                        ESmIVB(P, Tl) = rwg(Tl) : ESmIVBh(P, Tl) = rwg(Tl)
                    Else
                        ESmIVC(P, Tl) = rwg(Tl)
                    End If
                Loop Until ESmStB(P, Tl) = 0 'IV
            End If
        Next

        Dim Irgfh(17) As Single, PhvO(17) As Single

        ' neue ATM TB unterschehidung !!!!

        If TBTC = "TB" Then
            ' Refreshes the ATM evaluation of the source table and of the result table through
            ' SmIVatmTABC with all slots.
            SmIVatmTABC("TBg", 0, 0)
        End If

        If TBTC = "TC" And ESmBCko = "A" Then
            SmIVatmTABC("TAg", 0, 0)
        End If

        If TBTC = "TC" And ESmBCko = "B" Then
            SmIVatmTABC("TBg", 0, 0)
        End If

        SmIVatmTABC(TBTC, 0, 0)

        SmTRr = "o"
    End Function
    ''' <summary>
    ''' Sets price bounds around the mean underlying VA: the upper one is VA + VA * (ESmskIV / 2.4)
    ''' / 100 * sqrt(ESmSlAT / 365) * 5.5, and the lower one is VA squared over the upper. Example:
    ''' VA 100, ESmskIV 24 and 365 days give about 155 and 64.5, which are then clamped to the
    ''' strike range.
    ''' </summary>
    Private Sub ArbbTAZBTC()

        SmObererArbb = 100000000
        SmUntererArbb = 0

        Try
            Dim VA, Volc, Baher, ICA As Single

            VA = BgndlE() '   ATM !! Bale Geldmarktzins oder RF
            Volc = ESmskIV / 2.4
            Baher = VA / 100 * Volc
            ICA = Sqrt(ESmSlAT / 365.0F)
            Dim C As Single = Baher * ICA * 5.5 + VA
            Dim B As Single = VA / (C / VA)

            SmObererArbb = C
            SmUntererArbb = B

            If SmObererArbb > SmGrHStr Then SmObererArbb = SmGrHStr
            If SmUntererArbb < SmGrTStr Then SmUntererArbb = SmGrTStr
            '

        Catch ex As Exception
            SmObererArbb = 100000000
            SmUntererArbb = 0
        End Try

    End Sub
    ''' <summary>
    ''' Average underlying over the active slots, or 0 when no slot is active.
    ''' </summary>
    Public Function BgndlE() As Single
        Dim Summe As Single = 0
        Dim P As Integer
        Dim Anz As Integer = 0

        For P = 1 To 16
            If ETra(P) = "a" Then
                Summe += EKU(P)
                Anz += 1
            End If
        Next

        If Anz = 0 Then Return 0

        Summe /= Anz
        Return Summe
    End Function
    ''' <summary>
    ''' Prices every table B node of each active slot with OPrsnbrchn and stores the absolute price
    ''' in ESmPrB for "TB" or ESmPrC for "TC". The valuation date is B (A when EsmMMF = "a") or C,
    ''' and the rate comes from Zinsabg at that date.
    ''' </summary>
    Private Function OpprTBC(ByVal BC As String) As Char
        Dim MgPr As Single, Prjd As Integer, Aksp As Boolean, ODtrk As ODaten

        For Tl = 1 To 16

            If ETra(Tl) = "a" Then

                Dim I As Integer = 0
                Do

                    Dim SpInt As Integer = EVT(Tl)
                    Dim Hlpi As Integer = ESmBtB

                    Dim Iv As Single = ESmIVB(Tl, I)
                    Dim KudlP As Single = EKU(Tl)
                    Dim Strtyp As Single = ESmStB(Tl, I)
                    Dim Divid As Single = ESmDiv(Tl, I)
                    Dim ZiOP As Single

                    If BC = "TB" Then
                        Hlpi = ESmBtB
                        If EsmMMF = "a" Then Hlpi = ESmBtA
                        Iv = ESmIVB(Tl, I)
                    End If

                    If BC = "TC" Then
                        Hlpi = ESmBtC
                        Iv = ESmIVC(Tl, I)
                    End If

                    ODtrk = OpzinStrukt(Tl)
                    ODtrk.VrfM = -1

                    If ESmotm = "O" Then
                        ' In mode "O" strikes at or above the underlying are priced as calls and
                        ' those below as puts; otherwise the slot's own kind is used.
                        If Strtyp >= KudlP Then ODtrk.PC = "C" Else ODtrk.PC = "P"
                    Else
                        ODtrk.PC = EOPC(Tl)
                    End If

                    ZiOP = Zinsabg(ESmBtA, ESmBtB, ESmBtC, Hlpi, SpInt, ESmBr)
                    ODtrk.Zins = ZiOP
                    ODtrk.Gr = "k"

                    ODtrk.Prjd = Hlpi
                    ODtrk.Vrf = SpInt
                    ODtrk.KUl = KudlP
                    ODtrk.IV = Iv
                    ODtrk.IDiv = Divid
                    ODtrk.Stk = Strtyp

                    ODtrk = OPrsnbrchn(ODtrk) ' Preisberechnung

                    MgPr = Abs(ODtrk.Pr)

                    If BC = "TB" Then
                        ESmPrB(Tl, I) = MgPr
                    End If

                    If BC = "TC" Then
                        ESmPrC(Tl, I) = MgPr
                    End If

                    I += 1
                Loop Until ESmStB(Tl, I) = 0 Or I > 995
            End If
        Next
        Return "o"
    End Function
    ''' <summary>
    ''' Stores in EsmVdB and EsmVdC how far the nearest slot's ATM IV on tables B and C, read at the
    ''' reference underlying EsmWingref, lies from EsmATNIVnZiB and EsmATNIVnZiC.
    ''' </summary>
    Private Function VdWrtb() As Char
        Dim Iv As Single, Gesmktrndl() As Single, KAtm As Single, OyKAtm As Single
        Dim OA As Single, OB As Single
        Dim OldKuIV(17) As Single

        Iv = EsmWingref

        OA = SmIVatmTABC("TB", ESmZikO, Iv)(ESmZikO)
        OB = SmIVatmTABC("TC", ESmZikO, Iv)(ESmZikO)

        EsmVdB = OA - EsmATNIVnZiB(ESmZikO)
        EsmVdC = OB - EsmATNIVnZiC(ESmZikO)

        Return "o"
    End Function
    ''' <summary>
    ''' Resets table B IVs to the A wing curve for each active slot, including the terminator node;
    ''' when the first strike is 0.1 or less, node 0 takes the plain A IV instead.
    ''' </summary>
    Private Function SmMMfg() As Char
        Dim Grcvx() As Single, Y As Integer, T As Integer

        For P = 1 To 16
            If ETra(P) = "a" Then
                Y = -1
                Do : Y += 1 : ESmIVB(P, Y) = ESmIVAg(P, Y) : Loop Until ESmStA(P, Y) = 0
                If ESmStA(P, 0) <= 0.1 Then ESmIVB(P, 0) = ESmIVA(P, 0)
            End If
        Next ' IVAg
        Return "o"
    End Function
    ''' <summary>
    ''' Rebuilds table B for a simulated underlying price: strikes are scaled by target / current
    ''' underlying, the IVs are read back at the original strikes, shifted by the IV change between
    ''' the two prices, floored at 0 and flattened at the top. It then refreshes the series display,
    ''' repricing first unless ESmTgIVPr = "I".
    ''' </summary>
    Public Function KuSmSim() As Char
        ' Target erfüllt...?
        Dim Kusi As Single, P As Integer, Y As Single, StA() As Single, Zele As Single, AbtTLU As Single
        Dim UaKu, OaKu, ZaTwk, IXWF, ZTU As Integer
        Dim Xwert1 As Single, Xwert(10) As Single, Ywert(10) As Single, Yh(1000) As Single, Ygh As Single, OYgh As Single, YXls As Single
        Dim YKup As Single, NurfDLW As Single, ZlO As Integer, YKC As Single, YKA As Single, Ztw As Single, Hzwert As Single

        Dim Mlwb As Integer = 0, pt5 As Single = 0

        If ESmFk = "i" Then KuSmSim = "e" : Exit Function ' kein error...
        If ESmKS = "i" Then KuSmSim = "e" : Exit Function ' kein error...

        ESmKsA = ESmFXW
        Smdst.SmKsA.Text = Txta.TSm_42 & Format(ESmKsA, "0.00")

        For P = 1 To 16
            If ETra(P) = "a" Then

                Y = EKU(P)
                pt5 = 0

                YKup = ESmFXW ' Ziel Kurs Lagerkurs Bestand
                ' The target is ESmFXW itself, or a percent change when ESmabPr = "p"; for example
                ' 100 and 5 give 105. It never drops below a tenth of the underlying.
                If ESmabPr = "p" Then YKup = Y + (Y / 100) * ESmFXW ' Fallweise prozentual

                If YKup < (Y / 10) Then YKup = (Y / 10) ' Strike geht gegen 0... ..

                If ESmKsM <> "i" Then ' PtK  !!!!!!

                    UaKu = 0 : Do : UaKu += 1 : Loop Until ESmStB(P, UaKu) = 0 : Mlwb = UaKu - 1

                    ' At least seven nodes are needed, so that the four-node windows below fit.
                    If Mlwb < 6 Then KuSmSim = "e" : Exit Function

                    For UaKu = 0 To Mlwb ' Kursfingerabdruck
                        If ESmStB(P, UaKu) > Y Then
                            ' The first node above the price is moved into 2..Mlwb - 1, so the
                            ' window UaKu - 2 to UaKu + 1 stays inside the series.
                            If UaKu < 3 Then
                                UaKu = 2
                            ElseIf UaKu >= Mlwb Then
                                UaKu = Mlwb - 1
                            End If
                            Exit For
                        End If
                    Next

                    Ywert(1) = ESmIVBh(P, UaKu - 2) : Ywert(2) = ESmIVBh(P, UaKu - 1) : Ywert(3) = ESmIVBh(P, UaKu) : Ywert(4) = ESmIVBh(P, UaKu + 1)
                    Xwert(1) = ESmStB(P, UaKu - 2) : Xwert(2) = ESmStB(P, UaKu - 1) : Xwert(3) = ESmStB(P, UaKu) : Xwert(4) = ESmStB(P, UaKu + 1)

                    NurfDLW = IORtn.SmKintp(Xwert, Ywert, Y)

                    ' Der eigene Kursfor..
                    For UaKu = 0 To Mlwb ' Kursfingerabdruck
                        If ESmStB(P, UaKu) > YKup Then
                            If UaKu < 3 Then
                                UaKu = 2
                            ElseIf UaKu >= Mlwb Then
                                UaKu = Mlwb - 1
                            End If
                            Exit For
                        End If
                    Next

                    Ywert(1) = ESmIVBh(P, UaKu - 2) : Ywert(2) = ESmIVBh(P, UaKu - 1) : Ywert(3) = ESmIVBh(P, UaKu) : Ywert(4) = ESmIVBh(P, UaKu + 1)
                    Xwert(1) = ESmStB(P, UaKu - 2) : Xwert(2) = ESmStB(P, UaKu - 1) : Xwert(3) = ESmStB(P, UaKu) : Xwert(4) = ESmStB(P, UaKu + 1)

                    ' pt5 is the IV change on the ESmIVBh curve between the current and the target
                    ' price; it is added to every rebuilt node.
                    pt5 = IORtn.SmKintp(Xwert, Ywert, YKup) - NurfDLW

                    ' pt5 = DLW Formelband Kurve !! NEU!! )
                End If

                Y = EKU(P)

                YXls = YKup / Y ' Kurssimulationsfaktor

                UaKu = -1
                Do
                    UaKu += 1
                    ' Example: underlying 100 and target 110 move strike 100 to 110; the
                    ' terminator stays 0 after scaling.
                    Ygh = ESmStA(P, UaKu) : Yh(UaKu) = Ygh * YXls
                Loop Until Ygh = 0

                OaKu = UaKu - 1

                For UaKu = 0 To OaKu

                    Ygh = ESmStA(P, UaKu) : YKC = 100000 : ZaTwk = -1

                    ' Picks the pair of scaled strikes whose midpoint lies nearest to the original
                    ' strike; the clamp below keeps the four-node window inside the series.
                    For ZlO = 0 To OaKu - 1 ' Heraussuchen Zwischennull < Ruhg

                        OYgh = Ygh - (Yh(ZlO) + Yh(ZlO + 1)) / 2
                        If OYgh < 0 Then OYgh = -OYgh

                        If OYgh < YKC Then YKC = OYgh : ZaTwk = ZlO
                    Next

                    If ZaTwk < 1 Then ZaTwk = 1
                    If ZaTwk > OaKu - 2 Then ZaTwk = OaKu - 2
                    '

                    If EsmMMF = "a" Then
                        ' With EsmMMF = "a" the A wing curve is the source; otherwise it is the
                        ' saved B curve ESmIVBh, so repeated simulations do not build on each
                        ' other.
                        Ywert(1) = ESmIVAg(P, ZaTwk - 1) : Ywert(2) = ESmIVAg(P, ZaTwk)
                        Ywert(3) = ESmIVAg(P, ZaTwk + 1) : Ywert(4) = ESmIVAg(P, ZaTwk + 2)
                    Else
                        Ywert(1) = ESmIVBh(P, ZaTwk - 1) : Ywert(2) = ESmIVBh(P, ZaTwk)
                        Ywert(3) = ESmIVBh(P, ZaTwk + 1) : Ywert(4) = ESmIVBh(P, ZaTwk + 2)
                    End If
                    Xwert(1) = Yh(ZaTwk - 1) : Xwert(2) = Yh(ZaTwk) : Xwert(3) = Yh(ZaTwk + 1) : Xwert(4) = Yh(ZaTwk + 2)

                    Ztw = IORtn.SmKintp(Xwert, Ywert, Ygh)

                    ESmIVB(P, UaKu) = Ztw + pt5 ' Dlw-Fingerabdruck..

                Next

                For UaKu = 0 To OaKu  ' Horizontale verbindungen
                    If ESmIVB(P, UaKu) <= 0 Then ESmIVB(P, UaKu) = 0 '
                Next

                ' From the top, find the last node that rises above its left neighbour. Every node
                ' from there to the end is set to its value. A curve that never rises keeps its
                ' nodes.
                For UaKu = OaKu To 1 Step -1

                    AbtTLU = ESmIVB(P, UaKu)

                    If ESmIVB(P, UaKu - 1) < AbtTLU Then Hzwert = AbtTLU : Exit For
                Next

                If UaKu > 0 Then
                    For ZTU = UaKu To OaKu
                        ESmIVB(P, ZTU) = Hzwert
                    Next ' Eigenkoeziant Horizontal..
                End If
            End If
        Next

        ' Prices are recomputed only when ESmTgIVPr is not "I"; in both cases the series display
        ' is refreshed.
        If ESmTgIVPr = "I" Then
            Smdst.SmSerErst() : KuSmSim = "o"
        Else
            OpprKuSi() : Smdst.SmSerErst() : KuSmSim = "o"
        End If

    End Function
    ''' <summary>
    ''' Prices table B at the simulated underlying ESmKsA twice per node: with the simulated IV into
    ''' ESmPrB, and with the A wing IV scaled by the ratio of target to current ATM IVs into ESmPrC.
    ''' Negative prices are stored as 0.
    ''' </summary>
    Private Function OpprKuSi() As Char
        Dim Wrk1 As Single, P As Integer, Y As Integer, PrTB As Single, IvV As Single
        Dim Mgatm As Single, KudlP As Single, Prjd As Integer, ZiOP As Single, Iv As Single, Strtyp As Single, Divid As Single
        Dim Wumm As Single, Wumm2 As Single
        Dim SpInt As Integer, ODtrk As ODaten

        Wrk1 = ESmskIV + ESmslIV

        ' Example: targets 25 and 18 against current 20 and 18 give 43 / 38, about 1.13; a current
        ' sum of 0 or less gives 1.
        If Wrk1 > 0 Then Wumm = ESmpkIV + ESmplIV : Wumm2 = Wumm / Wrk1 Else Wumm2 = 1


        Mgatm = ESmKsA
        Prjd = ESmBtB

        If EsmMMF = "a" Then Prjd = ESmBtA

        For P = 1 To 16
            If ETra(P) = "a" Then
                Y = 0
                Do

                    Divid = ESmDiv(P, Y)
                    Iv = ESmIVB(P, Y)
                    SpInt = EVT(P)
                    Strtyp = ESmStB(P, Y)

                    ODtrk = OpzinStrukt(P)
                    ODtrk.VrfM = -1

                    If ESmotm = "O" Then
                        If Strtyp >= Mgatm Then ODtrk.PC = "C" Else ODtrk.PC = "P"
                    Else
                        ODtrk.PC = EOPC(P)
                    End If

                    ZiOP = Zinsabg(ESmBtA, ESmBtB, ESmBtC, Prjd, SpInt, ESmBr)
                    ODtrk.Zins = ZiOP

                    ODtrk.Gr = "k"
                    ODtrk.Prjd = Prjd
                    ODtrk.Vrf = SpInt
                    ODtrk.KUl = Mgatm
                    ODtrk.IV = Iv
                    ODtrk.IDiv = Divid
                    ODtrk.Stk = Strtyp

                    ODtrk = OPrsnbrchn(ODtrk) ' Preisberechnung

                    PrTB = ODtrk.Pr : If PrTB < 0 Then PrTB = 0

                    ESmPrB(P, Y) = PrTB

                    ' The second pricing reuses the structure returned by the first, with only the
                    ' IV changed.
                    Iv = ESmIVAg(P, Y) * Wumm2
                    ODtrk.IV = Iv
                    ODtrk = OPrsnbrchn(ODtrk) ' Preisberechnung
                    PrTB = ODtrk.Pr : If PrTB < 0 Then PrTB = 0

                    ESmPrC(P, Y) = PrTB

                    Y += 1
                Loop Until ESmStB(P, Y) = 0 Or Y > 995 'IV
            End If
        Next

        Return "o"
    End Function
    ''' <summary>
    ''' Rate at date TX for an expiry TOV. It first builds each active slot's rate at TX (HlpAk1),
    ''' then interpolates linearly in term between the slots whose ELz values lie just below and
    ''' just above Zwz, never going under ESm3Mr.
    ''' </summary>
    Public Function Zinsabg(ByVal TA As Integer, ByVal TB As Integer, ByVal TC As Integer, ByVal TX As Integer, ByVal TOV As Integer, ByVal ESmBr As Char) As Single
        ' Lit Low Hight Backtesting..

        Dim LTV As Integer, LTL As Integer, Ltu As Single
        Dim Zwz As Integer = Dtdf(TX, TOV) 'Fix Position! .
        Dim ZaTw As Integer, Mlmi As Integer, OzO As Single, LTVO As Integer, LTLA As Single, Ldf As Single

        ' Zins KU 1D Angleichung waagerecht ab TB
        Dim Pk1 As Integer, Pu1 As Integer, MG1 As Single, MG0 As Single
        Dim HlpAk1(17) As Single

        ' Mode "B" moves each rate from EsmZiTA to ESmZiTBC over the days from TA to TB and holds
        ' the target from TB on. Any mode other than "B" or "C" leaves every HlpAk1 at 0.
        If ESmBr = "B" Then
            ' Prjd < TB Zins 1 zwischen TA-TB Monatsweise...
            If TX < TB Then
                Pk1 = Dtdf(TA, TB)
                Pu1 = Dtdf(TA, TX)

                For P = 1 To 16
                    If ETra(P) = "a" Then
                        MG1 = (ESmZiTBC(P) - EsmZiTA(P)) / Pk1
                        MG0 = EsmZiTA(P) + (MG1 * Pu1)
                        HlpAk1(P) = MG0
                    End If
                Next
            End If

            ' Prjd >= TB Zins ist Zinsende ab TB
            If TX >= TB Then
                For P = 1 To 16
                    If ETra(P) = "a" Then
                        HlpAk1(P) = ESmZiTBC(P)
                    End If
                Next
            End If

        End If

        If ESmBr = "C" Then ' Zinsangleichung Variabel wählbar ..

            Pk1 = Dtdf(TA, TC)
            ' Mode "C" spreads the change over the days from TA to TC plus one. Example: 59 + 1 =
            ' 60 days, rates 2 and 3 and TX 30 days after TA give 2.5.
            Pk1 += 1

            Pu1 = Dtdf(TA, TX)

            For P = 1 To 16
                If ETra(P) = "a" Then
                    MG1 = (ESmZiTBC(P) - EsmZiTA(P)) / Pk1
                    MG0 = EsmZiTA(P) + (MG1 * Pu1)
                    HlpAk1(P) = MG0
                End If
            Next
        End If

        LTV = 100000

        For P = 1 To 16 ' nächsten VT Grosszikmet
            If ETra(P) = "a" Then
                Ldf = ELz(P) - Zwz

                ' ZaTw is the slot with the smallest ELz at or above Zwz.
                If Ldf >= 0 And Ldf < LTV Then
                    LTV = Ldf : LTL = ELz(P) : Ltu = HlpAk1(P)
                    ZaTw = P
                End If
            End If
        Next

        LTV = 100000 : Mlmi = 0

        For P = 1 To 16      ' When Zwz ist grösser als ELz(P) Mgmt auf P+1 zwischen
            If ETra(P) = "a" Then
                Ldf = ELz(P) - Zwz : OzO = -Ldf
                ' Mlmi is the slot with the largest ELz at or below Zwz; both are the same slot
                ' only when its ELz equals Zwz, and then its rate is returned directly.
                If Ldf <= 0 And OzO < LTV Then LTV = OzO : LTVO = ELz(P) : LTLA = HlpAk1(P) : Mlmi = P ' Zwz zwischen drin!!!
            End If
        Next

        If Mlmi = ZaTw And ZaTw > 0 Then Zinsabg = Ltu : Exit Function ' Wert gefunden ! Iv aus lk1 ...

        ' Ränder: ZiOP 1D Inter- oder extrapolieren..

        If Mlmi = 0 Then LTL = ELz(ESmZikO) : Ltu = HlpAk1(ESmZikO) : LTVO = 90 : LTLA = ESm3Mr
        ' Simply..

        Dim Mmg As Single, Anfz As Integer, Rstor As Single, ZiOP As Single

        Mmg = Ltu - LTLA : Anfz = LTL - LTVO '
        ' Two anchors with the same term or a reversed order return ESm3Mr through Rstor.
        If Anfz <= 0 Then Rstor = ESm3Mr : GoTo Jmgr
        Rstor = Mmg / Anfz

        ' Example: term 30 at rate 2 and term 90 at rate 3 with Zwz = 60 give 2 + (1 / 60) * 30 =
        ' 2.5.
        ZiOP = LTLA + (Rstor * (Zwz - LTVO))
        If ZiOP < ESm3Mr Then ZiOP = ESm3Mr

        Return ZiOP
Jmgr:
        Return Rstor
    End Function

#End Region
End Module
