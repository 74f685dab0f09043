' Prepares inputs for an option pricer, computes dividend and futures-basis adjustments for the
' underlying positions, and works out how many minutes remain until an option's expiry in its
' market's local time. OPrsnbrchn and OpIVneub pass an ODaten record to one shared OptBrchngn
' instance. DivVorteil copies each base position into a BDaten record and calls GYBZvb, which
' picks one of five routines by a two-character type key; these routines fill ADiv or MDiv.
' ZeitzonenLaden fills the shared four-entry DtZtatF table from a fetched date/time text, which it
' caches in ZeitzonenTxt, and writes the remaining minutes into VrfM. Dates are integers whose hex
' digits read yyyymmdd, and times are singles read as hh.mm.
Imports OptBrchngn
Imports OTDatabaseModuleT

Module OPb

    ''' <summary>
    ''' One market's clock and expiry settings: Dt and Zt hold the market's local date and time, and
    ''' each of the three label/time pairs ties a series label to an expiry time in hh.mm. Erg is
    ''' set to "Data" once the entry has been filled.
    ''' </summary>
    Public Structure DtZtDat
        Dim Erg As String
        Dim Dt As Integer
        Dim Zt As Single
        Dim Stadt As String
        Dim OADtlbl As String
        Dim OAUVf As Single
        Dim OIDtlbl As String
        Dim OIUVf As Single
        Dim OFDtlbl As String
        Dim OFUVf As Single
        ''' <summary>
        ''' A list of exceptions written as "symbol,ISIN,time" triples separated by ";".
        ''' ZeitzonenLaden joins these lists from several entries and matches them against the
        ''' current market or ISIN.
        ''' </summary>
        Dim OausnUVF As String
    End Structure

    Private opt As New OptBrchngn.OptBrchngn
    ''' <summary>
    ''' Four entries, indices 0 to 3, filled in that order by ZeitzonenLaden: Frankfurt first, then
    ''' two Chicago entries, then São Paulo.
    ''' </summary>
    Public DtZtatF(3) As DtZtDat
    ''' <summary>
    ''' Holds the downloaded date/time text, so later calls to ZeitzonenLaden reuse it without
    ''' fetching it again.
    ''' </summary>
    Public ZeitzonenTxt As String = ""
    Private fileReadery As New Net.WebClient

    Public Function OPrsnbrchn(zo As OptBrchngn.ODaten) As ODaten

        Dim mn, i, di, VrfM As Integer

        mn = zo.VrfM
        ' VrfU is set to -1 on each call. After pricing, nIter and VrfM are set back further
        ' below, so settings made for one call are not carried into the next.
        zo.VrfU = -1

        Try
            If zo.PC = "C" Then
                ' Character 7 of ODtlbl must be "A", which marks an American-style option. The
                ' iteration count is raised only for calls that have a dividend and whose first
                ' dividend date falls between Prjd and Vrf.
                If Mid(zo.ODtlbl, 7, 1) = "A" Then        ' nur US-Aktienoptionen
                    If zo.IDiv > 0 Then
                        If zo.DDiv.Count > 0 Then
                            If zo.DDiv(0) >= zo.Prjd And zo.DDiv(0) <= zo.Vrf Then
                                zo.nIter = 150
                                ' The nearer the dividend, the higher the count. Each later test
                                ' overrides the earlier one. For example, di = 3 sets 150, then
                                ' 170 because 3 < 10, then 185 because 3 <= 4, and stays at 185
                                ' because 3 > 2.
                                di = IORtn.Dtdf(zo.Prjd, zo.DDiv(0))
                                If di < 10 Then zo.nIter = 170
                                If di <= 4 Then zo.nIter = 185
                                If di <= 2 Then zo.nIter = 200
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception
            ' If any of the checks throws, a low fixed iteration count is used instead.
            zo.nIter = 50
        End Try

        opt.OPrsnbrchn(zo)
        ' After pricing, the iteration count returns to the global default Bmiter, and VrfM
        ' returns to -1. ZeitzonenLaden only works when VrfM is 0 or more.
        zo.nIter = Bmiter
        zo.VrfM = -1

        Return zo

    End Function

    Public Function OpIVneub(zo As OptBrchngn.ODaten) As ODaten

        zo.VrfU = -1

        opt.IVbrchn(zo)

        Return zo

    End Function

    Public Function DivVorteil() As Single

        Dim BVoraussetz As Byte
        Dim DVorteil As Single
        Dim i, Prjdl As Integer
        Dim Kusiix As Single
        Dim Bwk As New BDaten

        Try
            EDivVorteilB = 0
            EDivVorteilF = 0
            DVorteil = 0
            BVoraussetz = 0
            For i = 1 To 2
                ' The dividend advantage is only computed when at least one of the two base
                ' positions has the flag "a".
                If EBTra(i) = "a" Then BVoraussetz = 1 : Exit For
            Next
            If BVoraussetz = 0 Then Return 0                       ' DivVorteil
            ' Prjdl starts at a ceiling date and becomes the earliest expiry among the active
            ' legs. Base positions count only if they are not of type "U" and have an expiry on or
            ' after their own date.
            Prjdl = &H21001231
            For i = 1 To 16
                If ETra(i) <> "i" Then
                    If EVT(i) < Prjdl Then Prjdl = EVT(i)
                End If
            Next
            For i = 1 To 2
                If EBTra(i) <> "i" Then
                    If EBTyp(i) <> "U" Then
                        If EBVT(i) < Prjdl And EBVT(i) >= EBHdt(i) Then Prjdl = EBVT(i)
                    End If
                End If
            Next
            ' If no leg lowered the ceiling, or the earliest expiry lies before the floor date,
            ' there is no due date to value, so the function returns 0.
            If Prjdl >= &H21001231 Or Prjdl < &H19800101 Then Return 0         ' DivVorteil=0
            For i = 1 To 2
                If EBTra(i) <> "i" Then
                    If EBTyp(i) = "U" Then
                        If Mid(EUFDtlbl(i), 3, 2) = "C_" Or Mid(EUFDtlbl(i), 3, 2) = "A_" Then
                            ' Spot positions of the index ("C_") or share ("A_") kind are valued
                            ' on a copy, with both the pricing date and DSyE set to the earliest
                            ' expiry. The dividend amount GYBZvb returns is added to the total and
                            ' to the separate EDivVorteilB counter.
                            Bwk = BwzinStrukt(i)
                            Bwk.Prjd = Prjdl
                            Bwk.DSyE = Prjdl
                            GYBZvb(Bwk)
                            DVorteil += Bwk.ADiv
                            EDivVorteilB += Bwk.ADiv                                 ' zur Unterscheidung Utits, Futs
                        End If
                    End If
                    If EBTyp(i) = "F" Then
                        If Mid(EUFDtlbl(i), 3, 2) = "CF" Or Mid(EUFDtlbl(i), 3, 2) = "AF" Then
                            Bwk = BwzinStrukt(i)
                            ' If there is no market data for a futures position, the whole
                            ' function returns 0 at once. EVortrag is then not added, and the
                            ' counters keep any values already summed.
                            If EztaTsta(EFxq, Bwk.Boerse, Bwk.hdt, Bwk.ISIN, EeaOT, 0) = "No Data" Then Return 0      ' Nullsetzung der DV mit Abbruch
                            ' The futures part is the spread between BBgndlg and the position's
                            ' KUl, scaled by Bzvh and Ka, and negated for "s". For example, (105 -
                            ' 100) * 10 * 1 = 50, or -50 for a short position.
                            Kusiix = (BBgndlg - Bwk.KUl) * Bwk.Bzvh * Bwk.Ka
                            If Bwk.bs = "s" Then Kusiix = -Kusiix
                            DVorteil += Kusiix
                            EDivVorteilF += Kusiix
                        End If
                    End If
                End If
            Next
        Catch ex As Exception
            DVorteil = 0
            EDivVorteilB = 0
            EDivVorteilF = 0
        End Try

        ' EVortrag is added on every path that reaches this line, including after an exception has
        ' reset the sums to 0.
        DVorteil = DVorteil + EVortrag

        Return DVorteil

    End Function

    Public Sub GYBZvb(ByRef Bwk As BDaten)

        Dim UltiF As String

        Bwk.ADiv = 0
        Bwk.MDiv = 0

        If ESeSe <> "a" Then
            ' The key is built from character 3 of the global EBDtlbl and character 4 of the
            ' position's own UFDtlBl. "_" marks spot and "F" marks a future.
            UltiF = Mid(EBDtlbl, 3, 1) & Mid(Bwk.UFDtlBl, 4, 1)
            If Mid(UltiF, 4, 1) = "F" And Bwk.hdt > Bwk.Vrf Then Exit Sub
            If UltiF = "E_" Then Exit Sub
            ' Only one routine runs for each key. "E_" is left at zero, and any key not listed
            ' also leaves ADiv and MDiv at 0.
            If UltiF = "EF" Then PfIxFuZi(Bwk)
            If UltiF = "C_" Then KrsIxDiv(Bwk)
            If UltiF = "CF" Then KrsIxFut(Bwk)
            If UltiF = "A_" Then Aktieabh(Bwk)
            If UltiF = "AF" Then SSTFabh(Bwk)
        End If

    End Sub

    Private Sub PfIxFuZi(ByRef Bwk As BDaten)

        Dim i As Integer
        Dim DBwrt, UmlZins, GeherZ As Single
        Dim l, di As Integer

        Bwk.MDiv = 0
        Bwk.ADiv = 0

        If ESeSe = "a" Then Exit Sub

        If EztaTsta(EFxq, Bwk.Boerse, Bwk.hdt, Bwk.ISIN, EeaOT, 0) = "No Data" Then Exit Sub

        l = 0
        ' BFVD is a list of futures expiries that ends at the first 0. The routine looks for the
        ' entry whose expiry equals the position's Vrf.
        Do Until BFVD(l) = 0
            If BFVD(l) = Bwk.Vrf Then
                DBwrt = BF(l) - BFBgl(l)            ' aktuelle Kursdifferenz
                If DBwrt <= 0 Then Exit Sub
                i = IORtn.Dtdf(Bwk.hdt, Bwk.Vrf)
                If i <= 0 Then Exit Sub

                ' The spread BF - BFBgl is spread evenly over the days left to expiry, and its
                ' annual rate in percent of BF may replace Bwk.Zins. For example, a spread of 10
                ' over 20 days gives 0.5 per day, which is about 18.07 % on a BF of 1010. With 8
                ' days to Prjd, MDiv = 10 - 0.5 * 8 = 6.
                UmlZins = DBwrt / i
                GeherZ = UmlZins * 365 * 100 / BF(l)
                ' The derived rate is used only while it stays below three times the current Zins.
                If GeherZ < Bwk.Zins * 3 Then Bwk.Zins = GeherZ
                i = IORtn.Dtdf(Bwk.hdt, Bwk.Prjd)
                If i < 0 Then i = 0
                Bwk.MDiv = DBwrt - UmlZins * i
                Exit Sub
            End If
            l += 1
        Loop

    End Sub

    Private Sub KrsIxDiv(ByRef Bwk As BDaten)

        Dim OName As OTDatabaseModuleT.GMrkt
        Dim AGesTgl, Ddif, Ddifst, KrsDiv, VlD1 As Single
        Dim i, j, k, n As Integer

        Bwk.ADiv = 0
        Bwk.MDiv = 0
        If ESeSe = "a" Then Exit Sub
        ' This only runs when GSentwFl is "a", which means dividend expectations are included.
        If GSentwFl <> "a" Then Exit Sub                ' Div.-Erwartung nicht einbeziehen

        ' The market record is requested with the valuation date as a hex string, which gives the
        ' yyyymmdd digits.
        OName = GesMrktLadS(EFxq, Bwk.Boerse, Trim(Hex(Bwk.hdt)), Bwk.ISIN, RegKfA)
        If OName.Erg = "No Data" Then Exit Sub

        n = OName.iOpt.Length - 1
        For i = 0 To n
            If IORtn.Vali("&H" & OName.iOpt(i).Vrf) = GP9SEd Then Exit For
        Next
        ' If the For loop finishes without Exit For, i ends at n + 1, which means no series has
        ' the expiry GP9SEd.
        If i > n Then Exit Sub

        VlD1 = IORtn.Vals(OName.iOpt(i).iDiv(0))
        AGesTgl = IORtn.Dtdf(Bwk.hdt, Bwk.DSyE)
        If AGesTgl = 0 Then Exit Sub
        ' The first dividend value of the matching series is spread over the days from hdt to
        ' DSyE. The daily amount is then multiplied by the days up to Prjd. For example, 3 over 30
        ' days gives 0.1 per day; 12 days with Ka 1 and Bzvh 100 then gives ADiv = 120.
        Ddif = VlD1 / AGesTgl                               ' Taeglicher Streuwert

        j = IORtn.Dtdf(Bwk.hdt, Bwk.Prjd)
        If j = 0 Then Exit Sub
        Ddifst = Ddif * j * Bwk.Ka * Bwk.Bzvh
        If Bwk.bs = "s" Then Ddifst = -Ddifst
        KrsDiv = Math.Round(Ddifst, 2)
        Bwk.ADiv = KrsDiv

    End Sub

    Private Sub KrsIxFut(ByRef Bwk As BDaten)

        Dim DBwrt0, DBwrt, Dffk As Single
        Dim i, j As Integer

        DBwrt0 = 1
        Bwk.ADiv = 0
        Bwk.MDiv = 0
        If ESeSe = "a" Then Exit Sub
        If EztaTsta(EFxq, Bwk.Boerse, Bwk.hdt, Bwk.ISIN, EeaOT, 0) = "No Data" Then Exit Sub

        i = 0
        Do
            If BFVD(i) = 0 Then Exit Sub
            If BFVD(i) = Bwk.Vrf Then Exit Do
            i += 1
        Loop
        ' The sign here is the reverse of PfIxFuZi: BFBgl minus BF. A spread smaller than DBwrt0
        ' (which is 1) is ignored.
        DBwrt = BFBgl(i) - BF(i)            ' aktuelle Kursdifferenz
        If DBwrt < DBwrt0 Then Exit Sub
        j = IORtn.Dtdf(Bwk.hdt, Bwk.Vrf)
        If j <= 0 Then Exit Sub
        Dffk = DBwrt / j
        j = IORtn.Dtdf(Bwk.hdt, Bwk.Prjd)
        If j <= 0 Then j = 0
        ' The routine returns the negated part of the spread that has not yet been consumed by
        ' Prjd. For example, a spread of 10 over 20 days is 0.5 per day; with 8 days to Prjd, MDiv
        ' = 4 - 10 = -6.
        Bwk.MDiv = Dffk * j - DBwrt
    End Sub

    Private Sub Aktieabh(ByRef Bwk As BDaten)

        Dim i, j, k, Gj, n, l, nDi, Div As Integer
        Dim Prjdl, Bghdnl As Integer
        Dim ADiv, TDif As Single
        Dim nD(10) As Integer
        Dim VD(10) As Single

        Bwk.ADiv = 0
        Bwk.MDiv = 0
        If ESeSe = "a" Then Exit Sub
        ' Both the first dividend date and the first dividend amount must be non-zero. Only
        ' BDiv(0) is used as the amount for every payment.
        If Bwk.DDiv(0) = 0 Or Bwk.BDiv(0) = 0 Then Exit Sub

        ADiv = Bwk.BDiv(0)

        Prjdl = &H20401231                  ' Notreinbau, Bewertungstag muss vor Prjdl liegen
        Bghdnl = &H19800101
        n = Bwk.hdt
        ' The valuation date, the pricing date and DSyE must all lie between the floor date and
        ' the ceiling date. Otherwise the routine exits and ADiv stays at 0.
        If n < Bghdnl Or n > Prjdl Then Exit Sub
        If Bwk.Prjd < Bghdnl Or Bwk.Prjd > Prjdl Then Exit Sub
        If Bwk.DSyE < Bghdnl Or Bwk.DSyE > Prjdl Then Exit Sub
        ' Under these exercise conditions, the valuation date moves to Bghdt(0). n keeps the value
        ' read before this override.
        If EAPosi > 0 And EAusuebg = 1 And EAuserlb = 1 And EBTra(2) = "a" Then
            If EADatum > Bghdt(0) Then
                If Bghdt(0) > &H20501231 Or Bghdt(0) < &H19800101 Then Exit Sub
                Bwk.hdt = Bghdt(0)
            End If
        End If
        ' Faelligkeiten ordnen
        Gj = -1
        i = 0
        ' Each dividend date is moved in steps of ±365 through DtneE until it is the first step at
        ' or after n. For example, a date one year and a few weeks before n moves forward twice.
        ' The list ends at the first 0 in DDiv, and nD and VD have room for 11 entries.
        Do Until Bwk.DDiv(i) = 0
            nDi = Bwk.DDiv(i)
            If nDi < Bghdnl Or nDi > Prjdl Then Exit Sub       ' Falls Div.rechner Fehlinformation liefert
            While nDi >= n
                nDi = IORtn.DtneE(nDi, -365)
            End While
            While nDi < n
                nDi = IORtn.DtneE(nDi, 365)
            End While
            nD(i) = nDi
            VD(i) = Bwk.BDiv(i)
            Gj = i
            i += 1
        Loop
        nD(i) = 0
        VD(i) = 0
        ' A bubble sort by date. VD is swapped together with nD so that each amount stays with its
        ' date.
        If Gj >= 1 Then
            For k = 0 To Gj - 1
                For l = 0 To Gj - 1
                    If nD(l) > nD(l + 1) Then
                        j = nD(l)
                        nD(l) = nD(l + 1)
                        nD(l + 1) = j
                        TDif = VD(l)
                        VD(l) = VD(l + 1)
                        VD(l + 1) = TDif
                    End If
                Next
            Next
        End If
        ' Fälligkeitsliste sortiert
        k = 0
        Bwk.DDiPD = 0
        Bwk.NDivT = 0
        ' Each pass goes through the sorted dates and then moves every date on by a year, so
        ' payments are counted across the years. Dates from n up to and including Prjd are
        ' counted. At the first date on or after Prjd, ADiv = BDiv(0) * k * Ka * Bzvh, negated for
        ' "s". For example, two dates a year with Prjd in the second year after both dates of the
        ' first year give k = 3.
        Do
            i = 0
            Do Until nD(i) = 0
                ' NDivT records the first payment date on or after Prjd. DDiPD becomes 1 if a
                ' payment falls exactly on Prjd.
                If Bwk.NDivT = 0 And nD(i) >= Bwk.Prjd Then Bwk.NDivT = nD(i)      ' Merker für EEEwC1-Routine
                If nD(i) = Bwk.Prjd Then Bwk.DDiPD = 1
                If nD(i) >= n And nD(i) <= Bwk.Prjd Then k += 1

                If nD(i) >= Bwk.Prjd Then
                    Bwk.ADiv = ADiv * k * Bwk.Ka * Bwk.Bzvh
                    If Bwk.bs <> "s" Then Exit Sub
                    Bwk.ADiv = -Bwk.ADiv : Exit Sub
                End If
                nD(i) = IORtn.DtneE(nD(i), 365)
                i += 1
            Loop
        Loop

    End Sub

    Private Sub SSTFabh(ByRef Bwk As BDaten)

        ' Sonderrhythmisches Fut von Euwax - Optionsprgs nachbilden
        ' Erwartete Diviendenrate der Aktie muss bekannt sein

        Dim i, j, k, Gj, n, m, l, lp, nDi, Div As Integer
        Dim Prjdl, Bghdnl As Integer
        Dim ADiv, TDif, KDe As Single
        Dim nD(10) As Integer
        Dim VD(10) As Single

        Bwk.ADiv = 0
        Bwk.MDiv = 0
        If ESeSe = "a" Then Exit Sub
        If Bwk.DDiv(0) = 0 Or Bwk.BDiv(0) = 0 Then Exit Sub

        Prjdl = &H20401231                  ' Notreinbau, Bewertungstag muss vor Prjdl liegen
        Bghdnl = &H19800101
        n = Bwk.hdt
        If n < Bghdnl Or n > Prjdl Then Exit Sub
        If Bwk.Prjd < Bghdnl Or Bwk.Prjd > Prjdl Then Exit Sub
        If Bwk.DSyE < Bghdnl Or Bwk.DSyE > Prjdl Then Exit Sub
        ' The routine needs market data, and the spread KDe = BFBgl - BF of the futures entry that
        ' expires at Vrf. If no entry matches, KDe stays 0.
        If EztaTsta(EFxq, Bwk.Boerse, Bwk.hdt, Bwk.ISIN, EeaOT, 0) = "No Data" Then Exit Sub
        i = 0
        KDe = 0
        Do Until BFVD(i) = 0
            If BFVD(i) = Bwk.Vrf Then
                KDe = BFBgl(i) - BF(i)              ' aktuelle Kursdifferenz
                Exit Do
            End If
            i += 1
        Loop
        ' If the spread is zero or negative, MDiv is set to the negated spread multiplied by the
        ' share of days from Prjd to Vrf out of the days from hdt to Vrf. No dividend dates are
        ' used in this case.
        If KDe <= 0 Then
            j = IORtn.Dtdf(Bwk.hdt, Bwk.Vrf)
            If j <= 0 Then Exit Sub
            k = IORtn.Dtdf(Bwk.Prjd, Bwk.Vrf)
            Bwk.MDiv = -KDe / j * k
            Exit Sub
        End If
        Gj = -1
        i = 0
        Do Until Bwk.DDiv(i) = 0                                        ' Faelligkeiten ordnen
            nDi = Bwk.DDiv(i)
            If nDi < Bghdnl Or nDi > Prjdl Then Exit Sub       ' Falls Div.rechner Fehlinformation liefert
            While nDi >= n
                nDi = IORtn.DtneE(nDi, -365)
            End While
            While nDi < n
                nDi = IORtn.DtneE(nDi, 365)
            End While
            nD(i) = nDi
            VD(i) = Bwk.BDiv(i)
            Gj = i
            i += 1
        Loop
        nD(i) = 0
        VD(i) = 0
        If Gj >= 1 Then
            For k = 0 To Gj - 1
                For l = 0 To Gj - 1
                    If nD(l) > nD(l + 1) Then
                        j = nD(l)
                        nD(l) = nD(l + 1)
                        nD(l + 1) = j
                        TDif = VD(l)
                        VD(l) = VD(l + 1)
                        VD(l + 1) = TDif
                    End If
                Next
            Next
        End If
        k = 0
        ' j has to be reset here because the sort above used it as a swap variable. k counts the
        ' payments up to Vrf, and j counts those up to Prjd.
        j = 0
        m = 0
        Do
            i = 0
            Do Until nD(i) = 0                                          ' Fälligkeitsliste sortiert
                If nD(i) >= n And nD(i) <= Bwk.Vrf Then k += 1
                If nD(i) >= n And nD(i) <= Bwk.Prjd Then j += 1
                ' The count stops at the first date on or after Vrf, after that date has been
                ' counted against Vrf.
                If nD(i) >= Bwk.Vrf Then m = 1 : Exit Do
                nD(i) = IORtn.DtneE(nD(i), 365)
                i += 1
            Loop
        Loop Until m > 0

        ' The spread is split evenly across the payments up to expiry. MDiv is minus the share of
        ' the payments after Prjd. For example, KDe = 6, k = 3 and j = 1 give 2 - 6 = -4.
        If k <> 0 Then Bwk.MDiv = KDe / k * j - KDe
    End Sub

    Public Sub HistDEbzv(ByRef Bwk As BDaten)

        Dim i, j, lp As Integer
        Dim Bglv As Single

        Bwk.ADiv = 0
        Bwk.MDiv = 0
        ' Erg stays "e" unless a price is found. In that case it becomes "o".
        Bwk.Erg = "e"
        If ESeSe = "a" Then Exit Sub
        If Mid(Bwk.UFDtlBl, 4, 1) = "F" And Bwk.hdt >= Bwk.Vrf Then Exit Sub
        If Mid(Bwk.UFDtlBl, 4, 1) = "F" And Bwk.Prjd > Bwk.Vrf Then Exit Sub
        If EztaTsta(EFxq, Bwk.Boerse, Bwk.Prjd, Bwk.ISIN, EeaOT, 0) = "No Data" Then Exit Sub
        ' For spot positions the price defaults to BBgndlg. When Prjd equals DSyE, the price for
        ' that day is looked up first in the futures list, taking BF. If the futures list ends,
        ' the lookup continues in the BVD/BSA list.
        If Mid(Bwk.UFDtlBl, 4, 1) = "_" Then
            Bglv = BBgndlg

            If Bwk.Prjd = Bwk.DSyE Then
                lp = 0 : i = 0
                Do
                    j = BFVD(lp)
                    If j = 0 Then
                        Do
                            j = BVD(i)
                            If j = 0 Then Exit Do
                            If j = Bwk.DSyE Then Bglv = BSA(i) : lp = 1 : Exit Do
                            i += 1
                        Loop Until j = 0
                        Exit Do                                            ' Darstellung der Optionswerte bei Verfall
                    End If
                    If j = Bwk.DSyE Then Bglv = BF(lp) : lp = 1 : Exit Do
                    lp += 1
                Loop Until j = 0
            End If
            Bwk.UBgl = Bglv
            ' The position value is price × Ka × Bzvh. It is negated for buyers ("b").
            Bwk.ges = Bglv * Bwk.Ka * Bwk.Bzvh
            If Bwk.bs = "b" Then Bwk.ges = -Bwk.ges

            Bwk.Erg = "o"
            Exit Sub
        End If
        i = 0
        Do
            If BFVD(i) = 0 Then Exit Do
            If BFVD(i) = Bwk.Vrf Then
                Bwk.MDiv = BF(i) - BFBgl(i)
                Bwk.ges = BF(i) * Bwk.Ka * Bwk.Bzvh
                If Bwk.bs = "b" Then Bwk.ges = -Bwk.ges
                Bwk.Erg = "o"
                ' If the stored base price BFBgl is missing (zero or less), it is set in the
                ' shared array to the current price, and the difference is reported as 0.
                If BFBgl(i) <= 0 Then
                    Bwk.MDiv = 0
                    BFBgl(i) = BF(i)
                End If
                ' For positions with "H" or "I" as character 3 of UFDtlBl, the value is still set,
                ' but no difference is reported.
                If Mid(Bwk.UFDtlBl, 3, 1) = "H" Or Mid(Bwk.UFDtlBl, 3, 1) = "I" Then Bwk.MDiv = 0
                Exit Sub
            End If
            i += 1
        Loop
    End Sub

    Public Function GYBZsb1(ByRef zb As GSstrukt.BDaten, Datumg As Integer, Kurs As Single) As Single

        Dim kfm, Coptg As Single
        Dim VrlI As String
        Dim Prjdl, Bghdnl As Integer

        Prjdl = &H20401231
        Bghdnl = &H19800101
        VrlI = Mid(zb.UFDtlBl, 4, 1)
        If zb.hdt < Bghdnl Or zb.hdt > Prjdl Then Return 0
        If zb.Prjd < Bghdnl Or zb.Prjd > Prjdl Then Return 0
        If zb.Prjd < zb.hdt Then Return 0

        ' Buyers get a negative factor. For example, Kurs 100, MDiv -6, Bzvh 1 and Ka 10 for a
        ' buyer give (100 - 6) × -10 = -940.
        kfm = zb.Bzvh * zb.Ka
        If zb.bs = "b" Then kfm = -kfm
        Coptg = (Kurs + zb.MDiv) * kfm
        If VrlI = "_" Then Return Coptg
        If VrlI = "F" Then
            ' For a future whose expiry lies before the pricing date, the price is replaced by
            ' GP9Tb1k, and MDiv is not added. If GP9Tb1k is below 0.1, the result is 0.
            If zb.Prjd > zb.Vrf Then
                If GP9Tb1k < 0.1 Then Return 0
                Coptg = GP9Tb1k * kfm
            End If
            Return Coptg
        End If
        Return 0

    End Function
    Public Sub ZeitzonenLaden(ByRef Od As OptBrchngn.ODaten)

        ' The routine runs only when VrfM is 0 or more. VrfM is set to -1 at once, so every early
        ' exit leaves it at -1.
        If Od.VrfM < 0 Then Exit Sub
        Od.VrfM = -1

        Dim Txt, UFVrf, USVrf As String
        Dim Af() As String
        Dim kdr() As String
        Dim i, StdtFDat, StLdogDat As Integer
        Dim FZt, LayZt, aktZt, Dzz As Single

        If ZeitzonenTxt = "" Then
            Txt = IntDatumZeit("http://zeitserver.example/CBOE/DatumZeit.php")     '  Internetdatei auslesen
            ' A failed fetch leaves the cache empty, so the next call tries again.
            If Txt = "FEHLER" Then Exit Sub
            ZeitzonenTxt = Txt
        Else
            Txt = ZeitzonenTxt
        End If

        UFVrf = Mid(Txt, 1, 10)
        ' The text starts with "dd.mm.yyyy". It is reordered to yyyymmdd and read as hex, so it
        ' gives the same packed date form that is used everywhere else in this module.
        USVrf = Mid(UFVrf, 7, 4) & Mid(UFVrf, 4, 2) & Mid(UFVrf, 1, 2)
        StdtFDat = Vali("&H" & USVrf)
        If StdtFDat < &H20000101 Or StdtFDat > &H21001231 Then Exit Sub
        ' The time at characters 14 to 18, "hh:mm", becomes hh.mm. The part after the point means
        ' minutes, not a fraction of an hour.
        FZt = Vals(Trim(Replace(Mid(Txt, 14, 5), ":", ".")))                ' Uhrzeit
        If FZt < 0 Or FZt > 24 Then Exit Sub

        ' ZtDtD gives a base date and time from the fetched clock. The Chicago and São Paulo
        ' entries are derived from this base with ZtUrchng. The Frankfurt entry keeps the fetched
        ' values as they are.
        kdr = ZtDtD(StdtFDat, FZt, &H326, &H1029)
        StLdogDat = Vali("&H" & kdr(0))
        LayZt = Vals(kdr(1))
        DtZtatF(0).Dt = StdtFDat
        DtZtatF(0).Zt = FZt
        DtZtatF(0).Stadt = "Frankfurt"
        DtZtatF(0).OADtlbl = "DEAO35A_1A"
        DtZtatF(0).OAUVf = 17.31
        DtZtatF(0).OIDtlbl = "DEEO35E_1A"
        DtZtatF(0).OIUVf = 13
        DtZtatF(0).OFDtlbl = "DEFO45A_1A"
        DtZtatF(0).OFUVf = 17.15
        DtZtatF(0).OausnUVF = "SX5E,EU0009658145,12.0;SX5P,EU0009658160,12.0"
        DtZtatF(0).Erg = "Data"

        kdr = ZtUrchng(StLdogDat, LayZt, &H312, &H1105, -6)
        StdtFDat = Vali("&H" & kdr(0))
        aktZt = Vals(kdr(1))
        DtZtatF(1).Dt = StdtFDat
        DtZtatF(1).Zt = aktZt
        DtZtatF(1).Stadt = "Chicago"
        DtZtatF(1).OADtlbl = "USAO35A_3A"                                               ' Für die Einlesefunktion USoOgtWerteinLs
        DtZtatF(1).OAUVf = 16.0
        DtZtatF(1).OIDtlbl = "USCO35E_3A"
        DtZtatF(1).OIUVf = 16.0
        DtZtatF(1).OFDtlbl = "USFO35E_3A"
        DtZtatF(1).OFUVf = 16.0
        DtZtatF(1).OausnUVF = ""
        DtZtatF(1).Erg = "Data"

        DtZtatF(2).Dt = StdtFDat
        DtZtatF(2).Zt = aktZt
        DtZtatF(2).Stadt = "Chicago"
        DtZtatF(2).OADtlbl = "USAO35A_2D"                                               ' Für die Einlesefunktion USoOgtWerteinLs
        DtZtatF(2).OAUVf = 16.0
        DtZtatF(2).OIDtlbl = "USHO35A_2D"
        DtZtatF(2).OIUVf = 16.0
        DtZtatF(2).OFDtlbl = "USHO35A_2D"
        DtZtatF(2).OFUVf = 16.0
        DtZtatF(2).OausnUVF = "ES,US00000000ES,15.00;RTO,US0000000RTO,15.00;YM,US00000000YM,15.00;NQ,US00000000NQ,15.00;25,US0000000025,16.00;21,US0000000021,16.00;TN,US00000000TN,16.00;LO,US00000000LO,14.30;OG,US00000000OG,13.30;SO,US00000000SO,13.25;HX,US00000000HX,13.30;ADU,US0000000ADU,09.00;JPU,US0000000JPU,09.00;GBU,US0000000GBU,09.00;CAU,US0000000CAU,09.00;EUU,US0000000EUU,09.00;CHU,US0000000CHU,09.00;ON,US00000000ON,14.30;LN,US00000000LN,12.00;62,US0000000062,12.00;48,US0000000048,13.00;07,US0000000007,13.20;06,US0000000006,13.20;DA,US00000000DA,12.10;LBR,US0000000LBR,15.05;14,US0000000014,13.20;C,US000000000C,13.20;S,US000000000S,13.20;W,US000000000W,13.20;KW,US00000000KW,13.20;O,US000000000O,13.20;PO,US00000000PO,13.30;OB,US00000000OB,14.30;BTC,US0000000BTC,13.30;WM,US00000000WM,10.00;ETH,US0000000ETH,13.30;VM,US00000000VM,10.00"
        DtZtatF(2).Erg = "Data"

        ' A 0..0 window never contains a real month-day, so no extra hour is applied to this
        ' entry.
        kdr = ZtUrchng(StLdogDat, LayZt, 0, 0, -4)
        StdtFDat = Vali("&H" & kdr(0))
        aktZt = Vals(kdr(1))
        DtZtatF(3).Dt = StdtFDat
        DtZtatF(3).Zt = aktZt
        DtZtatF(3).Stadt = "São Paulo"
        DtZtatF(3).OADtlbl = "BrAO35A_B3"
        DtZtatF(3).OAUVf = 16.0
        DtZtatF(3).OIDtlbl = "BREO35A_B3"
        DtZtatF(3).OIUVf = 16.0
        DtZtatF(3).OFDtlbl = "BrHO35A_B3"
        DtZtatF(3).OFUVf = 16.0
        DtZtatF(3).OausnUVF = ""
        DtZtatF(3).Erg = "Data"

        ' Ermittlung der Verfallszeit in der Zeitzone des Marktes
        Dim Lfdl, Lfdng, Optb, Mk As String
        Dim Uegangsdatum, Bege, Wlhartger As String
        Dim Vrf, Art, y, LyWZt As Integer
        Dim KUVf, LyDZt As Single
        Dim WrtVrf, Wrtvrl, Wrtvrl1 As String
        Dim Bgd, Dt0, Dt1, Alz, zwDts, TgMin, Tge As Single

        Lfdl = Od.ODtlbl
        Lfdng = EMarkt
        Optb = EISIN
        Vrf = Od.Vrf
        y = DtZtatF.Count - 1

        ' Characters 9 and 10 of the option label pick the market. Character 3 picks the kind of
        ' series: "A" uses the OA pair, "E" or "C" uses the OI pair, and "F" or "H" uses the OF
        ' pair.
        Uegangsdatum = Mid(Lfdl, 9, 2)
        Wlhartger = Mid(Lfdl, 3, 1)
        Bege = ""
        KUVf = -1
        For i = 0 To y
            If DtZtatF(i).Erg <> Nothing Then
                ' Exception lists are collected from every entry checked up to and including the
                ' matching one.
                Bege += DtZtatF(i).OausnUVF & ";"
                If Mid(DtZtatF(i).OADtlbl, 9, 2) = Uegangsdatum And Wlhartger = "A" Then
                    KUVf = DtZtatF(i).OAUVf
                    LyDZt = DtZtatF(i).Zt
                    LyWZt = DtZtatF(i).Dt
                    Exit For
                End If
                If Mid(DtZtatF(i).OIDtlbl, 9, 2) = Uegangsdatum And (Wlhartger = "E" Or Wlhartger = "C") Then
                    KUVf = DtZtatF(i).OIUVf
                    LyDZt = DtZtatF(i).Zt
                    LyWZt = DtZtatF(i).Dt
                    Exit For
                End If
                If Mid(DtZtatF(i).OFDtlbl, 9, 2) = Uegangsdatum And (Wlhartger = "F" Or Wlhartger = "H") Then
                    KUVf = DtZtatF(i).OFUVf
                    LyDZt = DtZtatF(i).Zt
                    LyWZt = DtZtatF(i).Dt
                    Exit For
                End If
            End If
        Next
        ' If no entry matched, i ends at y + 1.
        If i > y Then Exit Sub
        Mk = DtZtatF(i).Stadt
        kdr = Split(Bege, ";")
        Dim x As Integer = kdr.Count - 1
        If x < 0 Then Exit Sub
        For i = 0 To x
            Af = Split(kdr(i), ",")
            If Af.Count < 3 Then Continue For
            ' An exception triple whose symbol equals EMarkt, or whose ISIN equals EISIN,
            ' overrides the expiry time. The first such match wins.
            If Af(0) = Lfdng Then
                KUVf = Vals(Af(2)) : Exit For
            End If
            If Af(1) = Optb Then
                KUVf = Vals(Af(2)) : Exit For
            End If
        Next
        If KUVf < 0 Then Exit Sub                                                       '  ohne eigenen default nicht genehmigt
        ' A stored time for this exact expiry in BVD/BVU, given there as hh.mm × 100, overrides
        ' every earlier choice.
        For i = 0 To 59
            If Glvar.BVD(i) <= 0 Then Exit For
            If Od.Vrf = Glvar.BVD(i) Then KUVf = Glvar.BVU(i) / 100 : Exit For
        Next
        ' Market date after the expiry date: the option has expired, so VrfM = 0. Same day: the
        ' difference between the two hh.mm times in minutes. For example, 14.30 against 16.00
        ' gives 960 - 870 = 90.
        If LyWZt > Vrf Then
            Od.VrfM = 0
        ElseIf LyWZt = Vrf And LyDZt >= KUVf Then
            Od.VrfM = 0
        ElseIf LyWZt = Vrf And LyDZt < KUVf Then
            Dt1 = Fix(LyDZt)            ' Stunden
            zwDts = (LyDZt - Dt1) * 100 ' Minuten
            Alz = Dt1 * 60 + zwDts
            Dt0 = Fix(KUVf)             ' Stunden
            zwDts = (KUVf - Dt0) * 100  ' Minuten
            Dzz = Dt0 * 60 + zwDts - Alz

            If Dzz < 0 Then Od.VrfM = 0 Else Od.VrfM = CInt(Dzz)                         ' Exp.szt. ist vorbei
        Else
            ' On earlier days, 1440 minutes are added for each day between the market date and the
            ' expiry date. A negative result counts as expired.
            Art = IORtn.Dtdf(LyWZt, Vrf)
            If Art <= 0 Then
                Od.VrfM = 0
            Else
                TgMin = Art * 24 * 60                               ' minutes between two days
                Dt0 = Fix(KUVf)                                     ' my Exp
                zwDts = (KUVf - Dt0) * 100                          ' Minuten
                Dzz = Dt0 * 60 + zwDts + TgMin                      ' minutes
                Dt1 = Fix(LyDZt)
                zwDts = (LyDZt - Dt1) * 100
                Alz = Dt1 * 60 + zwDts                              ' minutes
                Dzz = Dzz - Alz
                If Dzz < 0 Then Od.VrfM = 0 Else Od.VrfM = CInt(Dzz)                     ' Exp.szt. ist vorbei
            End If
        End If

        ' The display text is built only for the expiry EXAPIkL. It shows the market's local date
        ' and time, then the expiry, then the time left. For example, 1530 minutes gives "1d 1h
        ' 30m".
        If Vrf = EXAPIkL Then
            Bgd = Od.VrfM : Wrtvrl = " " & Mk & ":"
            WrtVrf = Hex(LyWZt)                                             ' Date value first
            WrtVrf = Mid(WrtVrf, 7, 2) & "." & Mid(WrtVrf, 5, 2) & "." & Mid(WrtVrf, 1, 4)
            Wrtvrl = Wrtvrl & " " & WrtVrf & " " & "-" & " "
            ' Format may use a decimal comma depending on the culture. The comma is replaced so
            ' the time reads hh:mm.
            Wrtvrl1 = Format(LyDZt, "0.00")
            Wrtvrl1 = Replace(Wrtvrl1, ",", ":")
            Wrtvrl = Wrtvrl & Wrtvrl1 & " " & vbCrLf

            Wrtvrl = Wrtvrl & " exp.:"                                      ' expiry date second
            WrtVrf = Hex(Vrf)
            WrtVrf = Mid(WrtVrf, 7, 2) & "." & Mid(WrtVrf, 5, 2) & "." & Mid(WrtVrf, 1, 4)
            Wrtvrl = Wrtvrl & " " & WrtVrf & " " & "-" & " "
            Wrtvrl1 = Format(KUVf, "0.00")
            Wrtvrl1 = Replace(Wrtvrl1, ",", ":")
            Wrtvrl = Wrtvrl & Wrtvrl1 & vbCrLf

            Tge = Fix(Bgd / (24 * 60))                                      ' minutes left: third
            zwDts = Bgd - Tge * 24 * 60
            Dt1 = Fix(zwDts / 60)
            zwDts = zwDts - Dt1 * 60
            Wrtvrl = Wrtvrl & " next exp.: "                                ' Altfunktionaler Text, aber notwendig
            If Tge > 0 Then Wrtvrl = Wrtvrl & Tge & "d "
            If Dt1 > 0 Then Wrtvrl = Wrtvrl & Dt1 & "h "
            Wrtvrl = Wrtvrl & zwDts & "m"

            EXAPITxt = Wrtvrl
        End If

    End Sub

    Private Function IntDatumZeit(Quelle As String) As String
        Dim Txt As String = ""

        Try
            System.Net.ServicePointManager.Expect100Continue = True
            ' TLS 1.2 is required for the download. Any failure is returned as "FEHLER" instead of
            ' throwing.
            System.Net.ServicePointManager.SecurityProtocol = Net.SecurityProtocolType.Tls12
            Txt = fileReadery.DownloadString(Quelle)
        Catch enr As System.Net.WebException
            Txt = "FEHLER"
        Catch ex As Exception
            Txt = "FEHLER"
        End Try
        fileReadery.Dispose()                                       ' Schliessen der Verbindung

        Return Txt

    End Function

    Private Function ZtUrchng(Dt As Integer, Zt As Single, StSz As Integer, EdSz As Integer, Dif As Single) As String()
        Dim day, n As Integer                        ' Prüfung und Setzung der Differenz
        Dim zwDts, zwDts1, zwDts2 As Single
        Dim Bge(1) As String

        ' The low four hex digits of the packed date are its month and day. They are compared
        ' against the window from StSz to EdSz.
        day = Dt And &HFFFF
        n = Dt                    ' Datumsparameter
        zwDts1 = Zt + Dif
        ' Whole hours are shifted by Dif, and the date changes if the result passes midnight.
        ' Inside the window, one more hour is added. For example, 15.45 with Dif -6 gives 9.45, or
        ' 10.45 inside the window. The window is checked against the input date, not the shifted
        ' one.
        zwDts2 = Fix(Zt) + Dif
        zwDts = Zt - Fix(Zt)
        If zwDts2 >= 24 Then
            zwDts2 -= 24 : n = DtneE(Dt, 1)
        ElseIf zwDts2 < 0 Then
            zwDts2 = 24 - Math.Abs(zwDts2) : n = IORtn.DtneE(Dt, -1)
        End If

        If day >= StSz And day <= EdSz Then
            zwDts2 += 1
            If zwDts2 >= 24 Then zwDts2 = 23 : n = IORtn.DtneE(n, 1)
        End If
        zwDts1 = zwDts2 + zwDts
        Bge(0) = Trim(Hex(n))
        Bge(1) = Format(zwDts1, "0.00")
        Bge(1) = Replace(Bge(1), ",", ".")

        Return Bge
    End Function
    Private Function ZtDtD(Dt As Integer, Zt As Single, StSz As Integer, EdSz As Integer) As String()
        Dim day, n As Integer                        ' Prüfung und Setzung der Differenz
        Dim zwDts0, zwDts1, zwDts As Single
        Dim Bge(1) As String

        day = Dt And &HFFFF
        n = Dt                    ' Datumsparameter
        zwDts0 = Fix(Zt)
        zwDts = Zt - zwDts0
        ' Inside the window, one hour is subtracted. Below zero the hour wraps to 23 on the
        ' previous day. For example, 00.30 becomes 23.30 of the day before. Outside the window the
        ' time is returned unchanged.
        If day >= StSz And day <= EdSz Then
            zwDts0 -= 1
            If zwDts0 < 0 Then zwDts0 = 23 : n = IORtn.DtneE(n, -1)
            zwDts1 = zwDts0 + zwDts
        Else
            zwDts1 = Zt
        End If
        Bge(0) = Trim(Hex(n))
        Bge(1) = Format(zwDts1, "0.00")
        Bge(1) = Replace(Bge(1), ",", ".")

        Return Bge
    End Function
    Private Function UhrzAuswerten(Af As String) As String()

        Dim Erg(3) As String
        Dim Af0, Af1, UFVrf, USVrf As String
        Dim Uhrz As String
        Dim n As Integer = 0

        Erg(0) = "No Data"
        Erg(1) = "0"
        Erg(2) = "0"
        ' The routine reads the text after "time clock" as hh:mm and returns it as hh.mm. It then
        ' skips a fixed offset, finds "date" and turns the "dd.mm.yyyy" that follows into a
        ' yyyymmdd string. If either marker is missing, it returns "No Data" with zeros.
        n = InStr(Af, "time clock")
        If n <= 0 Then Return Erg
        Af1 = Mid(Af, n + 12)
        Af0 = Mid(Af1, 1, 5)
        Af0 = Replace(Af0, ":", ".")
        Af1 = Mid(Af1, &H5A)
        n = InStr(Af1, "date")
        If n <= 0 Then Return Erg
        Uhrz = Mid(Af1, n + 6, 10)
        USVrf = Mid(Uhrz, 7, 4) & Mid(Uhrz, 4, 2) & Mid(Uhrz, 1, 2)

        Erg(0) = "Data"
        Erg(1) = Af0
        Erg(2) = USVrf
        Return Erg
    End Function

End Module
