' Builds value tables over a list of price levels for up to 16 option columns and two further
' legs, one table per mode character E, G or V, and writes dividend figures to labels on the
' GSentw form. GXUl holds the levels and ends at its first zero entry; every fill loop walks it
' from index 0. GYOEGVk writes the GYO?k/GYB?k tables and ends by calling DivGVAusschreiben.
' GYOGhsw writes the GYOGhs/GYBGhs tables for the day Prjd and sets HDUl, which GYOEGVk later
' tests before writing its GrMHe* results. FutOptVtf adjusts a leg value on that path and reads
' the EBzins rate that GYOEGVk stores.
Imports OTDatabaseModuleT
Imports OptBrchngn


Partial Module GSentwS

    ''' <summary>
    ''' Fills one of the E, G or V tables, chosen by EGV, for start day Strt (Strtx is used for the
    ''' V-specific tests) and returns "o", or "e" when it stops early. The option columns are
    ''' computed only when UDL is not "U"; the two legs are always computed.
    ''' </summary>
    Private Function GYOEGVk(Strt As Integer, Strtx As Integer, ByVal EGV As Char, UDL As Char) As Char
        'UDL ist immer U ausser bei GYSDivUeb (Übersetzung "V" bekommt in der rechten Spalte den aktuellen Divi-Stand angezeigt anstelle der Kursdifferenz)
        'Get Forward Prijs de calculer dans Cours decalees
        Dim OAAAZiPrjG, Ah, Bh, Ch, FB, Fh As Single, i, j As Integer
        ' At least two nonzero levels are needed, otherwise nothing is written and "e" is
        ' returned.
        If GXUl(0) = 0 Or GXUl(1) = 0 Then GYOEGVk = "e" : Exit Function
        ' In this mode the selected table is only cleared, for the columns marked in ETraa and
        ' EBTraa (not ETra and EBTra, which the fills below use), and "e" is returned.
        If GP6Smai = "i" Then
            For j = 1 To 16
                If ETraa(j) = "a" Then
                    If EGV = "E" Then
                        i = 0
                        ' This Do form always writes index 0 and then continues while the next
                        ' level is nonzero, so it writes indexes 0 to k-1, where k is the first
                        ' zero after index 0.
                        Do
                            GYOEk(i, j) = 0
                            i = i + 1
                        Loop While GXUl(i) <> 0
                    ElseIf EGV = "G" Then
                        i = 0
                        Do
                            GYOGk(i, j) = 0
                            i = i + 1
                        Loop While GXUl(i) <> 0
                    ElseIf EGV = "V" Then
                        i = 0
                        Do
                            GYOVk(i, j) = 0
                            i = i + 1
                        Loop While GXUl(i) <> 0
                    End If
                End If
            Next j
            For j = 1 To 2
                If EBTraa(j) = "a" Then
                    If EGV = "E" Then
                        i = 0
                        Do
                            GYBEk(i, j) = 0
                            i = i + 1
                        Loop While GXUl(i) <> 0
                    ElseIf EGV = "G" Then
                        i = 0
                        Do
                            GYBGk(i, j) = 0
                            i = i + 1
                        Loop While GXUl(i) <> 0
                    ElseIf EGV = "V" Then
                        i = 0
                        Do
                            GYBVk(i, j) = 0
                            i = i + 1
                        Loop While GXUl(i) <> 0
                    End If
                End If
            Next j
            GYOEGVk = "e" : Exit Function
        End If

        'Letzterfassung
        ECoBw = ContBackw(ECtBwAEt, ECtBwAEZi, GP9PD)
        Dim userlbAEZ As Integer = 0
        Dim ACstd As Single
        Dim USh, DivveTitres As Single
        If ECoBw(0) = 1 And ECoBw(1) = 1 Then 'Letzterfassung vorhanden
            ' Interpolates between ECoBw(2) and ECoBw(4): with 110 and 100, GP9Sysl 10 and GP9Rz
            ' 4, ACstd is 1 and OAAAZiPrjG is 110 - 1 * 6 = 104.
            ACstd = ECoBw(2) - ECoBw(4)
            ACstd = ACstd / GP9Sysl
            OAAAZiPrjG = ECoBw(2) - ACstd * (GP9Sysl - GP9Rz)
            userlbAEZ = 1
            ' E takes ECoBw(2) directly, V takes ECoBw(4), and only G keeps the interpolated value
            ' and stores it in ECoBw(9).
            If EGV = "E" Then OAAAZiPrjG = ECoBw(2)
            If EGV = "V" Then OAAAZiPrjG = ECoBw(4)
            If EGV = "G" Then ECoBw(9) = OAAAZiPrjG
        Else
            ECoBw(9) = 0
        End If

        ' USh below depends on OAAAZiPrjG, so the ECoBw step above must run before both loops.
        If UDL <> "U" Then
            Dim BZL As New OptBrchngn.ODaten
            Dim ZsbM As Char
            If EGV = "E" Then ZsbM = "n" Else ZsbM = "m"
            For i = 1 To 16
                If ETra(i) = "a" Then
                    ' Columns whose EOHdt start lies after Strt are set to zero; GoTo z30 jumps to
                    ' Next i and skips the rest of the column.
                    If Strt < EOHdt(i) Then 'HistOptTit noch nicht anfangsgeloggt
                        If EGV = "E" Then
                            j = 0
                            Do
                                GYOEk(j, i) = 0
                                j = j + 1
                            Loop While GXUl(j) <> 0
                            GoTo z30 'auf 0 gestzt hier, für HistOptTits bereits beendeter Aktien
                        ElseIf EGV = "G" Then
                            j = 0
                            Do
                                GYOGk(j, i) = 0
                                j = j + 1
                            Loop While GXUl(j) <> 0
                            GoTo z30
                        ElseIf EGV = "V" Then
                            j = 0
                            Do
                                GYOVk(j, i) = 0
                                j = j + 1
                            Loop While GXUl(j) <> 0
                            GoTo z30
                        End If
                    End If
                    ' For column EAPosi, once Strt reaches EADatum with both flags set, E and G
                    ' get the constant EPr(i) * EKA(i) * EBzvO at every level.
                    If Strt >= EADatum And EAuserlb = 1 And EAusuebg = 1 And i = EAPosi Then
                        '1. Variante für zusätzlich angeschaffte und vor Start nicht vorhandene Optionen
                        DivveTitres = EPr(i) * EKA(i) * EBzvO
                        If EGV = "E" Then
                            j = 0
                            Do
                                GYOEk(j, i) = DivveTitres
                                j = j + 1
                            Loop While GXUl(j) <> 0
                            GoTo z30
                        ElseIf EGV = "G" Then
                            j = 0
                            Do
                                GYOGk(j, i) = DivveTitres
                                j = j + 1
                            Loop While GXUl(j) <> 0
                            GoTo z30
                        End If
                    End If

                    'Jetzt wenn EGV = V, GEHTS WEITER!
                    If EGV = "V" And Strtx >= EADatum And EAuserlb = 1 And EAusuebg = 1 And i = EAPosi Then
                        '1. Variante für zusätzlich angeschaffte und vor Start nicht vorhandene Optionen für V
                        DivveTitres = EPr(i) * EKA(i) * EBzvO
                        ' V uses Strtx instead of Strt for the same test, so V can take the
                        ' constant while E and G with the same Strt are computed, or the other way
                        ' round.
                        j = 0
                        Do
                            GYOVk(j, i) = DivveTitres
                            j = j + 1
                        Loop While GXUl(j) <> 0
                    Else

                        ' The shift OAAAZiPrjG is added to the levels only for columns whose EVT
                        ' equals that of column ECoBw(7).
                        USh = 0
                        If ECoBw(0) = 1 And ECoBw(1) = 1 Then
                            Dim smlbxBw, smlbx As Integer
                            smlbxBw = ECoBw(7)
                            smlbx = EVT(smlbxBw)
                            If EVT(i) = smlbx Then USh = OAAAZiPrjG Else USh = 0
                            '2. Variante für zusätzlich angeschaffte und vor Start nicht vorhandene Optionen
                        End If

                        BZL = OpzinStrukt(i)
                        BZL.VrfM = -1
                        BZL.Prjd = Strt
                        Ah = BZL.ges
                        ' Bh is the result at the column's own EIV, EOHdt and EKU inputs, and Ch =
                        ' Bh - Ah is carried as an offset into every level.
                        Bh = GYOZsb(i, BZL, EIV(i), EOHdt(i), EKU(i), ZsbM, "k")
                        Ch = Bh - Ah
                        ' For G and V the offset is scaled by the remaining share of the span from
                        ' EOHdt to EVT: with Bh - Ah = 6, smlEVT = 30 and smlSch = 10, Ch = 2.
                        If EGV = "G" Or EGV = "V" Then
                            Dim smlEVT, smlSch As Integer
                            smlEVT = Dtdf(EOHdt(i), EVT(i))
                            smlSch = Dtdf(Strt, EVT(i))
                            Ch = (Bh - Ah) / smlEVT
                            Ch = Ch * smlSch
                        End If
                        j = 0
                        Do
                            ' Each cell is Ah minus the result at the current GWIVE IV and the
                            ' shifted level, plus the offset Ch.
                            FB = Ah - GYOZsb(i, BZL, GWIVE(i), Strt, GXUl(j) + USh, ZsbM, "k")
                            Fh = FB + Ch
                            If EGV = "E" Then
                                GYOEk(j, i) = Fh
                            End If
                            If EGV = "G" Then
                                GYOGk(j, i) = Fh
                            End If
                            If EGV = "V" Then
                                GYOVk(j, i) = Fh
                            End If
                            j = j + 1
                        Loop While GXUl(j) <> 0
                        ' The GrMHe* results are written only in G mode and only when HDUl is
                        ' positive.
                        If EGV = "G" And ESeSe = "i" And GP6Heai = "a" And HDUl > 0 Then 'Hist
                            ' When the column starts on Strt and GWIVE is within 0.1 of EIV, the
                            ' stored difference is zero.
                            If EOHdt(i) = Strt And Math.Abs(GWIVE(i) - EIV(i)) < 0.1 Then 'geloggte Aktie
                                GrMHeOPr(i) = 0
                                GrMHeIV(i) = IVhlp
                            Else
                                GrMHeOPr(i) = Ah - GYOZsb(i, BZL, GWIVE(i), Strt, HDUl + USh, "n", "k") 'Hist
                                GrMHeIV(i) = IVhlp 'Hist
                            End If
                        End If
                    End If
                End If

' z30 on Next i makes the GoTo statements act as a continue for the option loop.
z30:        Next i
        End If

        '-------------------------BWZ------------
        Dim BwzSt As New GSstrukt.BDaten 'Struktur UBgl, Abtrag, EOp  used for EEUOv
        Dim DivGs As Single
        Dim DivVs As Single
        Dim NDivTLeg As Integer 'Number Divi Terminations Legs
        Dim DDiPD As Integer
        ' These totals are reset only for the mode being filled, so an E call leaves both
        ' unchanged.
        If EGV = "G" Then EDivG = 0
        If EGV = "V" Then EDivV = 0
        For i = 1 To 2
            If EBTra(i) = "a" Then
                ' Legs starting after Strt are zeroed and skipped through z31.
                If Strt < EBHdt(i) Then
                    If EGV = "E" Then
                        j = 0
                        Do
                            GYBEk(j, i) = 0
                            j = j + 1
                        Loop While GXUl(j) <> 0
                        GoTo z31 'auf 0 gestzt hier
                    ElseIf EGV = "G" Then
                        j = 0
                        Do
                            GYBGk(j, i) = 0
                            j = j + 1
                        Loop While GXUl(j) <> 0
                        GoTo z31
                    ElseIf EGV = "V" Then
                        j = 0
                        Do
                            GYBVk(j, i) = 0
                            j = j + 1
                        Loop While GXUl(j) <> 0
                        GoTo z31
                    End If
                End If

                ' A leg gets the shift only when a record exists and its EBKU is within 0.01 of
                ' ECoBw(3).
                If userlbAEZ = 1 And Math.Abs(ECoBw(3) - EBKU(i)) < 0.01 Then USh = OAAAZiPrjG Else USh = 0 'ATS Einst Prj, letzer Eroberungspreis
                BwzSt = BwzinStrukt(i)
                BwzSt.Prjd = Strt
                ' GYBZvb is called on BwzSt before NDivT, DDiPD, Zins and ADiv are read from it.
                GYBZvb(BwzSt)
                ' NDivTLeg keeps the value of the last leg with a positive NDivT, and DDiPD
                ' becomes 1 if any leg has a positive DDiPD.
                If BwzSt.NDivT > 0 Then NDivTLeg = BwzSt.NDivT
                If BwzSt.DDiPD > 0 Then DDiPD = 1
                ' FutOptVtf reads this stored rate.
                EBzins(i) = BwzSt.Zins
                Ah = BwzSt.ges
                j = 0
                Do
                    FB = Ah - GYBZsb1(BwzSt, Strt, GXUl(j) + USh)

                    If EGV = "E" Then
                        GYBEk(j, i) = FB
                    End If
                    If EGV = "G" Then
                        GYBGk(j, i) = FB
                    End If
                    If EGV = "V" Then
                        GYBVk(j, i) = FB
                    End If
                    j = j + 1
                Loop While GXUl(j) <> 0
                Dim ADivF As Single = 0
                ' ADiv is added to the GrMHeBPr result only when GP9FlDiv is "a".
                If GP9FlDiv = "a" Then ADivF = BwzSt.ADiv
                If EGV = "G" And ESeSe = "i" And GP6Heai = "a" And HDUl > 0 Then
                    GrMHeBPr(i) = Ah - GYBZsb1(BwzSt, Strt, HDUl + USh) + ADivF 'Hist
                End If
                If EGV = "G" Then
                    DivGs = DivGs + BwzSt.ADiv
                    ' DivGs is summed in every case, but EDivG takes the sum only when EBrse is
                    ' not "FBRSE_10".
                    If EBrse <> "FBRSE_10" Then EDivG = DivGs
                End If
                ' The V total counts only legs already started by Strtx.
                If EGV = "V" And EBHdt(i) <= Strtx Then
                    DivVs = DivVs + BwzSt.ADiv
                    EDivV = DivVs
                End If
            End If
z31:    Next i
        ' This runs for every mode, so an E call also rewrites the GP9LNDivT label.
        DivGVAusschreiben(EGV, EDivG, EDivV, DDiPD, NDivTLeg)
        GYOEGVk = "o"
    End Function
    ''' <summary>
    ''' Shows the dividend totals on GSentw. V writes only GP9LDivV and returns; E and G go on to
    ''' the GP9LNDivT label.
    ''' </summary>
    Private Sub DivGVAusschreiben(EGV As Char, DGo As Single, DVf As Single, DDiP As Integer, DtnDiv As Integer)
        If EGV = "V" Then
            ' Format "0.##" gives up to two decimals and drops the point for whole numbers, so
            ' 12.5 shows as " 12.5" and 12 as " 12".
            If DGo < 10000 Then GSentw.GP9LDivV.Text = " " & Format(DVf, "0.##") Else GSentw.GP9LDivV.Text = Format(DVf, "0")
            Exit Sub
        End If
        If EGV = "G" Then
            Dim stn As String = ""
            ' When the G and V totals agree within 0.01 and G is not near zero, the label uses
            ' Vswz and gets " (!)"; for example 3.20 and 3.205 match.
            If Math.Abs(DGo - DVf) < 0.01 And Math.Abs(DGo) > 0.01 Then GSentw.GP9LDiv.ForeColor = Vswz : stn = " (!)" Else GSentw.GP9LDiv.ForeColor = Vsf
            ' A DDiP flag of 1 overrides either colour.
            If DDiP = 1 Then GSentw.GP9LDiv.ForeColor = Vfbr
            If DGo < 10000 Then
                GSentw.GP9LDiv.Text = " " & Format(DGo, "0.##") & stn
            Else
                GSentw.GP9LDiv.Text = Format(DGo, "0") & stn
            End If
        End If
        If DtnDiv > 0 Then
            If DDiP = 1 Then GSentw.GP9LNDivT.ForeColor = Vfbr Else GSentw.GP9LNDivT.ForeColor = Vsf
            ' A count above GP9SEd takes colour Bgw, overriding the DDiP colour.
            If DtnDiv > GP9SEd Then GSentw.GP9LNDivT.ForeColor = Bgw
            GSentw.GP9LNDivT.Text = DItS(DtnDiv, 7)
        Else
            GSentw.GP9LNDivT.ForeColor = Vsf
            GSentw.GP9LNDivT.Text = "-  -  -"
        End If
    End Sub
    ''' <summary>
    ''' Fills the GYOGhs/GYBGhs tables and the GrHe* results for day Prjd and sets HDUl and
    ''' GPXIVATM. It returns "o" on success, or "e" at the first failing step, leaving any columns
    ''' already written in place.
    ''' </summary>
    Private Function GYOGhsw(Prjd As Integer) As Char
        HDUl = 0
        GrFehlausschr("i")
        Dim i, j As Integer
        For i = 1 To 16
            If ETraa(i) = "a" Then
                ' Starting at -1 and incrementing first also writes the slot that holds the
                ' terminating zero, one more than the fill loops write.
                j = -1
                Do
                    j = j + 1
                    GYOGhs(j, i) = 0
                Loop While GXUl(j) <> 0
            End If
        Next i
        For i = 1 To 2
            If EBTraa(i) = "a" Then
                j = -1
                Do
                    j = j + 1
                    GYBGhs(j, i) = 0
                Loop While GXUl(j) <> 0
            End If
        Next i

        GPXIVATM = 0
        ' The tables are cleared and HDUl and GPXIVATM are zeroed even when this mode check
        ' returns "e".
        If ESeSe = "a" Or GP6Heai = "i" Then Return "e"

        ECoBw = ContBackw(ECtBwAEt, ECtBwAEZi, Prjd)
        Dim erfa As Integer = 0
        Dim ACstd, USh As Single
        ACstd = 0
        If ECoBw(0) = 1 And ECoBw(1) = 1 Then 'Letzterfassung vorhanden
            ' With a record present, the shift comes from CtBwHistE for Prjd instead of the
            ' interpolation used in GYOEGVk.
            ACstd = CtBwHistE(Prjd)
            erfa = 1 'ecobwlsa
        End If
        GP9HCBGr = ACstd 'für Hist Verwendung
        Dim h1, h3 As Single
        h3 = 0
        h1 = Bglgfnd(Prjd)
        ' A zero from Bglgfnd returns "e" before any column is computed.
        If h1 = 0 Then Return "e"
        Dim DivveTitres As Single
        Dim smlbxBw, smlbx As Integer
        For i = 1 To 16
            If ETra(i) = "a" Then
                ' Any active option whose EVT lies before Prjd makes the whole call return "e".
                If Prjd > EVT(i) Then 'Prjd=Historientag muss nicht unbedingt auf einem Optionstag stehen
                    Return "e"
                Else
                    GrHeOPr(i) = 0
                    GrHeIV(i) = 0
                    ' Columns that start after Prjd are not written here.
                    If Prjd >= EOHdt(i) Then
                        If Prjd >= EADatum And EAuserlb = 1 And EAusuebg = 1 And i = EAPosi Then
                            DivveTitres = EPr(i) * EKA(i) * EBzvO
                            j = 0
                            Do
                                GYOGhs(j, i) = DivveTitres
                                j = j + 1
                            Loop While GXUl(j) <> 0
                        Else
                            USh = 0
                            If ECoBw(0) = 1 And ECoBw(1) = 1 Then
                                smlbxBw = ECoBw(7)
                                smlbx = EVT(smlbxBw)
                                If EVT(i) = smlbx Then USh = ACstd Else USh = 0
                                '2. Variante für zusätzlich angeschaffte und vor Start nicht vorhandene Optionen
                            End If
                            Dim ODtn As New OptBrchngn.ODaten
                            OZeileAkt(i, Prjd, ODtn)
                            If ODtn.Erg = "e" Then Return "e"
                            ODtn.VrfM = -1
                            Bglgfnd(Prjd)
                            ODtn.hdt = Prjd
                            ODtn.Prjd = Prjd
                            ' When the IV in the loaded row is effectively zero, OpIVneub
                            ' recomputes it with KUl set to the Bglgfnd value h1.
                            If ODtn.IV <= 0.001 Then
                                ODtn.KUl = h1
                                ODtn = OpIVneub(ODtn)
                                If ODtn.Erg = "e" Then Return "e"
                            End If
                            ' ESH(i) minus the computed value is the difference stored for the
                            ' option column.
                            h3 = ESH(i) - ODtn.ges 'Hist
                            GrHeOPr(i) = h3 'HistOptTit
                            GrHeIV(i) = ODtn.IV
                            ' Copies the current BOpen, BHigh and BLow values into their H
                            ' counterparts.
                            BOpenH = BOpen
                            BHighH = BHigh
                            BLowH = BLow
                            j = 0
                            Do
                                ' Uses GYOZsb with mode "s", whereas GYOEGVk uses "k".
                                GYOGhs(j, i) = ESH(i) - GYOZsb(i, ODtn, GWIVE(i), Prjd, GXUl(j) + USh, "n", "s")
                                j = j + 1
                            Loop While GXUl(j) <> 0
                        End If
                    End If
                End If
            End If
        Next i

        Dim BZL As New GSstrukt.BDaten
        Dim h2, h4, AC, UB, ArgCstd As Single
        Dim CtArgCstd As Integer

        For i = 1 To 2
            If EBTra(i) = "a" Then
                ' Uses the same shift test as GYOEGVk, with the CtBwHistE value as the shift.
                If erfa = 1 And Math.Abs(ECoBw(3) - EBKU(i)) < 0.01 Then USh = ACstd Else USh = 0
                If Prjd < EBHdt(i) Then
                    j = 0
                    Do
                        GYBGhs(j, i) = 0
                        j = j + 1
                    Loop While GXUl(j) <> 0
                Else
                    ' AC is the dividend at Prjd, taken only when GP9FlDiv is "a", and added to
                    ' GrHeBPr.
                    AC = 0
                    If GP9FlDiv = "a" Then
                        BZL = BwzinStrukt(i)
                        BZL.Prjd = Prjd
                        GYBZvb(BZL)
                        AC = BZL.ADiv
                    End If
                    BZL = BwzinStrukt(i)
                    h4 = BZL.ges

                    ' When the fourth character of UFDtlBl is "F", a Prjd after Vrf is clamped to
                    ' Vrf.
                    If Mid(BZL.UFDtlBl, 4, 1) = "F" And Prjd > BZL.Vrf Then BZL.Prjd = BZL.Vrf Else BZL.Prjd = Prjd

                    HistDEbzv(BZL)
                    If BZL.Erg <> "e" Then
                        h2 = BZL.ges
                        ' Legs that FutOptVtf does not select keep h2 unchanged.
                        h2 = FutOptVtf(BBgndlg, h2, Prjd, i, BZL.bs) 'dividende heute
                        ' A leg whose HistDEbzv result is "e" keeps its table column and GrHeBPr
                        ' unchanged and is left out of the average.
                        GrHeBPr(i) = h4 - h2 + AC
                        UB = BZL.UBgl
                        ArgCstd = ArgCstd + UB

                        CtArgCstd = CtArgCstd + 1
                        j = 0
                        Do
                            GYBGhs(j, i) = h4 - GYBZsb1(BZL, Prjd, GXUl(j) + USh)
                            j = j + 1
                        Loop While GXUl(j) <> 0
                    End If
                End If
            End If
        Next i

        ' h1 is nonzero here because zero returned earlier, so the average of the UBgl values is
        ' used only when h1 is negative.
        If h1 > 0 Then
            HDUl = h1
        Else
            HDUl = ArgCstd / CtArgCstd
        End If
        GPXIVATM = IVATMS(Prjd)
        Return "o"
    End Function
    ''' <summary>
    ''' Returns hsp unchanged unless Prjd equals GP9SEd, EISIN is one of the three listed values and
    ''' the fourth character of EUFDtlbl(i) is "F". Otherwise it returns the leg amount plus simple
    ''' interest up to EBVT(i), negated for side "b".
    ''' </summary>
    Private Function FutOptVtf(BBgndlg As Single, hsp As Single, Prjd As Integer, i As Integer, bs As Char) As Single
        'vtf=vor terminierungsfall nur für Fut
        If Prjd <> GP9SEd Then Return hsp 'Nur für Termin
        If Not (EISIN = "DE0008469008" Or EISIN = "EU0009658145" Or EISIN = "EU0009658186") Then Return hsp 'nur um DE0008469008, EU0009658145, EU0009658186 behandeln
        If Mid(EUFDtlbl(i), 4, 1) <> "F" Then Return hsp 'nur bei Fut

        Dim hs, abtv, Zj As Single
        Dim dtnGes As Integer

        dtnGes = Dtdf(Prjd, EBVT(i))
        Zj = EBzins(i)
        ' With BBgndlg 100, EBBzvh 1 and EBKA 10 (amount 1000), Zj 3 and dtnGes 73, abtv = 1000 /
        ' 100 * 3 / 365 * 73 = 6, so hs = 1006, or -1006 when bs is "b".
        abtv = BBgndlg * EBBzvh(i) * EBKA(i) / 100.0! * Zj / 365.0! * dtnGes
        hs = BBgndlg * EBBzvh(i) * EBKA(i) + abtv
        If bs = "b" Then hs = -hs
        Return hs
    End Function

End Module
