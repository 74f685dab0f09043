' Computes the combined option Greeks for a given date, shows them in the GP9LGr label, and
' exports projection curves to a text file. GrPrZtp walks up to 16 option slots and prices each
' eligible one through OPrsnbrchn, using the price source chosen by GP9FlMoHi. It weights and sums
' the results. DeltaUnderl, DeltaHdgAnz and ActiveOpt supply the underlying delta, the hedge
' surplus and the no-options case. ProjAufPlatte turns the shared GXUl and GYG arrays into
' semicolon-separated rows, either writing them at once or buffering them in XachseUeberDieZeit
' until GP9PD reaches GP9SEd.
Imports System.Math
Imports OptBrchngn
Imports VB = Microsoft.VisualBasic
Partial Module GSentwS

    ''' <summary>
    ''' Returns the same Greek text it shows in GP9LGr. It returns "" on any abort or when only the
    ''' underlying delta is shown, and "W" when no option slot contributed. Every abort except the
    ''' GP9BFlGr gate writes its reason to GP9LGr.
    ''' </summary>
    Public Function GrPrZtp(ByVal PrDt As Integer, ByVal Udl As Single) As String ' Greeks und Projektionen Zeit
        'Nur Hauptprogramm, Hauptform, kein Projektionsmenü, keine Hedgeoptionen   , siehe auch GSentwK.vb GrPrK
        If GP9BFlGr = "i" Then GrPrZtp = "" : Exit Function
        Dim GrAPIO As ODaten
        ' Cleared first so that an early exit leaves no Gamma/Theta ratio from an earlier call.
        GammaDivTheta = ""
        If PrDt < GP9GSt Or PrDt > GP9GEd Then GSentw.GP9LGr.Text = "Date: out of range - fatal error" : GrPrZtp = "" : Exit Function
        Dim G As Integer
        Dim Hzhlr As Integer
        Dim Gamma As Single
        Dim Vega As Single
        Dim Theta As Single
        Dim Delta As Single

        Dim DeltaAnteile As Single
        Dim vigdm As Single
        Gamma = 0
        Vega = 0
        Theta = 0
        Delta = 0
        ' Hzhlr becomes 1 once any slot has been summed, and it picks between the formatted output
        ' and "W" at the end. If GP9FlMoHi is none of "M", "H" or "A", no branch runs and it stays
        ' 0.
        Hzhlr = 0
        DeltaAnteile = 0

        If GP9FlMoHi = "M" Then  'modellpreis
            GSentw.GP9LGr.ForeColor = Vsf
            ' With GP4Fkai "i", the passed Udl is ignored and replaced by the source's own price;
            ' each branch uses its own variable for this.
            If GP4Fkai = "i" Then Udl = GP9Udlb
            If Udl < 0.1 Or Udl > 1000000 Then GSentw.GP9LGr.Text = "No hist data: Greeks not available" : GrPrZtp = "" : Exit Function
            If ErstDatFk(Udl)(0) < 0 Then GSentw.GP9LGr.Text = "Model: Greeks not available" : GrPrZtp = "" : Exit Function
            ' A slot contributes only if it is active and PrDt lies within EOHdt(G) to EVT(G)
            ' inclusive. It is also skipped if it is the EAPosi slot, EADatum has been reached,
            ' and EAuserlb and EAusuebg are both 1.
            For G = 1 To 16
                If ETraa(G) = "a" Then 'nur die aktiven 
                    If Not (PrDt < EOHdt(G) Or PrDt > EVT(G)) Then
                        If EADatum <= PrDt And EAuserlb = 1 And EAusuebg = 1 And G = EAPosi Then
                            'keine Gr
                        Else
                            GrAPIO = OpzinStrukt(G)
                            ' Model pricing uses the slot's GWIVE volatility and VrfM -1 on the
                            ' OpzinStrukt copy of the slot.
                            GrAPIO.IV = GWIVE(G)
                            GrAPIO.VrfM = -1
                            GrAPIO.Prjd = PrDt
                            ' The price is shifted by GP9MCBGr only when ECoBw(0) and ECoBw(1) are
                            ' both 1, and only for a slot whose EKU lies within 0.01 of ECoBw(3).
                            ' The historical and API branches shift by GP9HCBGr instead.
                            If ECoBw(0) = 1 And ECoBw(1) = 1 And Abs(ECoBw(3) - EKU(G)) < 0.01 Then
                                GrAPIO.KUl = Udl + GP9MCBGr
                            Else
                                GrAPIO.KUl = Udl
                            End If
                            GrAPIO.Gr = "a"
                            GrAPIO = OPrsnbrchn(GrAPIO)
                            If GrAPIO.Erg = "e" Then GSentw.GP9LGr.Text = "Calculation not possible!" : GrPrZtp = "" : Exit Function
                            ' Each Greek is scaled by Ka times BzvhO. For example, Ka 5 and BzvhO
                            ' 100 with a slot delta of 0.4 add 200 to Delta.
                            vigdm = GrAPIO.Ka * GrAPIO.BzvhO
                            Gamma = Gamma + GrAPIO.Gamma * vigdm
                            Vega = Vega + GrAPIO.Vega * vigdm
                            Theta = Theta + GrAPIO.Theta * vigdm
                            Delta = Delta + GrAPIO.Delta * vigdm
                            DeltaAnteile = DeltaAnteile + GrAPIO.ges
                            Hzhlr = 1
                        End If
                    End If
                End If
            Next
            ' The underlying positions are added once, after the option loop.
            Delta = Delta + DeltaUnderl(PrDt)
        End If

        If GP9FlMoHi = "H" Then  'hist Daten
            GSentw.GP9LGr.ForeColor = Vgrd
            If GP6Heai = "i" Then GSentw.GP9LGr.Text = "Activate historical data!   (Button: H.e.)" : GrPrZtp = "" : Exit Function
            If GP4Fkai = "i" Then Udl = HDUl
            If Udl < 0.1 Or Udl > 1000000 Then GSentw.GP9LGr.Text = "Hist data: Greeks not available" : GrPrZtp = "" : Exit Function
            If ErstDatFk(Udl)(12) < 0 Then GSentw.GP9LGr.Text = "Hist data: Greeks not available" : GrPrZtp = "" : Exit Function
            For G = 1 To 16
                If ETraa(G) = "a" Then
                    If Not (PrDt < EOHdt(G) Or PrDt > EVT(G)) Then
                        If EADatum <= PrDt And EAuserlb = 1 And EAusuebg = 1 And G = EAPosi Then
                            'keine Gr
                        Else
                            GrAPIO = OpzinStrukt(G)
                            GrAPIO.Prjd = PrDt
                            GrAPIO.hdt = PrDt
                            ' OpDaktual loads the record for hdt. KUl, Gr and VrfM are set after
                            ' this call, so OPrsnbrchn receives the values set here.
                            GrAPIO = OpDaktual(GrAPIO, 0)
                            If GrAPIO.Erg = "e" Then GSentw.GP9LGr.Text = "Data not available" : GrPrZtp = "" : Exit Function
                            If ECoBw(0) = 1 And ECoBw(1) = 1 And Abs(ECoBw(3) - EKU(G)) < 0.01 Then
                                GrAPIO.KUl = Udl + GP9HCBGr
                            Else
                                GrAPIO.KUl = Udl
                            End If
                            GrAPIO.Gr = "a"
                            GrAPIO.VrfM = -1
                            GrAPIO = OPrsnbrchn(GrAPIO)
                            If GrAPIO.Erg = "e" Then GSentw.GP9LGr.Text = "Calculation not possible!" : GrPrZtp = "" : Exit Function
                            vigdm = GrAPIO.Ka * GrAPIO.BzvhO
                            Gamma = Gamma + GrAPIO.Gamma * vigdm
                            Vega = Vega + GrAPIO.Vega * vigdm
                            Theta = Theta + GrAPIO.Theta * vigdm
                            Delta = Delta + GrAPIO.Delta * vigdm
                            DeltaAnteile = DeltaAnteile + GrAPIO.ges
                            Hzhlr = 1
                        End If
                    End If
                End If
            Next
            Delta = Delta + DeltaUnderl(PrDt)
        End If

        If GP9FlMoHi = "A" Then  'api
            GSentw.GP9LGr.ForeColor = Vswz
            ' Requires EXAPIVdG to be "a". Unlike the model and historical branches, it does no
            ' 0.1 to 1000000 range check on Udl.
            If EXAPIVdG <> "a" Then GSentw.GP9LGr.Text = "API is not active" : GrPrZtp = "" : Exit Function
            If GP4Fkai = "i" Then Udl = EAPIBGl
            If ErstDatFk(Udl)(15) < 0 Then GSentw.GP9LGr.Text = "API data: Greeks not available" : GrPrZtp = "" : Exit Function
            For G = 1 To 16
                If ETraa(G) = "a" Then
                    If Not (PrDt < EOHdt(G) Or PrDt > EVT(G)) Then
                        If EADatum <= PrDt And EAuserlb = 1 And EAusuebg = 1 And G = EAPosi Then
                            'keine Gr     gibt es überhaupt Gr bei APIO  ODaten aber nötig für die nächste Summierungen
                        Else
                            ' Starts from the slot's record in GSstrukt.GrAPIO and uses its EVTM
                            ' value for VrfM instead of -1.
                            GrAPIO = GSstrukt.GrAPIO(G) ' In Dalief rein
                            If ECoBw(0) = 1 And ECoBw(1) = 1 And Abs(ECoBw(3) - EKU(G)) < 0.01 Then
                                GrAPIO.KUl = Udl + GP9HCBGr
                            Else
                                GrAPIO.KUl = Udl
                            End If
                            GrAPIO.Gr = "a"
                            GrAPIO.VrfM = EVTM(G)
                            GrAPIO = OPrsnbrchn(GrAPIO)
                            If GrAPIO.Erg = "e" Then GSentw.GP9LGr.Text = "Calculation not possible!" : GrPrZtp = "" : Exit Function
                            vigdm = GrAPIO.Ka * GrAPIO.BzvhO
                            Gamma = Gamma + GrAPIO.Gamma * vigdm
                            Vega = Vega + GrAPIO.Vega * vigdm
                            Theta = Theta + GrAPIO.Theta * vigdm
                            Delta = Delta + GrAPIO.Delta * vigdm
                            DeltaAnteile = DeltaAnteile + GrAPIO.ges
                            Hzhlr = 1
                        End If
                    End If
                End If
            Next
            ' The API branch reads the underlying delta at PrDt, like the other price sources.
            Delta = Delta + DeltaUnderl(PrDt)
        End If

        ' The hedge surplus is added for every source. In the no-options case below, Delta is
        ' recomputed from the underlyings alone, so the surplus is dropped there.
        Delta = Delta + DeltaHdgAnz() '                 Hedgeüberschuss hinzufügen
        Dim TXT As String
        Dim ausgabe As String
        ' With no active option slot, only the underlying delta is shown and the function returns
        ' "".
        If ActiveOpt() = 0 Then
            Delta = DeltaUnderl(PrDt)
            If Abs(Delta) >= 1000 Then TXT = Format(Delta, "0") Else TXT = Format(Delta, "0.00")
            GSentw.GP9LGr.Text = "Delta:  " + TXT
            GrPrZtp = ""
            Exit Function
        End If
        If Hzhlr = 1 Then
            ' Values of magnitude 1000 or more drop their decimals: 1234.567 prints "1235", while
            ' 12.3 prints "12.30".
            If Abs(Delta) >= 1000 Then TXT = Format(Delta, "0") Else TXT = Format(Delta, "0.00")
            ausgabe = "D " + TXT
            If Abs(Gamma) >= 10 Then TXT = Format(Gamma, "0.00") Else TXT = Format(Gamma, "0.0000")
            ' A very small gamma is shown multiplied by 1000 under the tag "Gt", so 0.0021 becomes
            ' "Gt 2.1000". Otherwise the tag is "G", with two decimals from 10 upward and four
            ' below.
            If Abs(Gamma) < 0.005 Then
                TXT = Format(Gamma * 1000, "0.0000")
                ausgabe = ausgabe + " Gt " + TXT
            Else
                ausgabe = ausgabe + " G " + TXT
            End If
            If Abs(Vega) >= 1000 Then TXT = Format(Vega, "0") Else TXT = Format(Vega, "0.00")
            ausgabe = ausgabe + " V " + TXT
            If Abs(Theta) >= 1000 Then TXT = Format(Theta, "0") Else TXT = Format(Theta, "0.00")
            ausgabe = ausgabe + " T " + TXT
            GSentw.GP9LGr.Text = ausgabe
            Dim GTT As Single
            ' The ratio uses the absolute value, so Gamma 0.02 and Theta -0.5 give 0.04. A theta
            ' smaller than 0.000001 in magnitude produces the error text instead of a division.
            If Abs(Theta) < 0.000001 Then GammaDivTheta = "Gamma/Theta" + vbCrLf + "error" Else GTT = Abs(Gamma / Theta) : GammaDivTheta = "Gamma/Theta: " + vbCrLf + Format(GTT, "0.########")

            GrPrZtp = ausgabe
        Else 'kein Hzhlr
            GrPrZtp = "W"
        End If
    End Function
    ''' <summary>
    ''' Sums the two underlying slots. An active "U" entry counts from its EBHdt onward, and an "F"
    ''' entry only from EBHdt through EBVT. Each adds EBKA times EBBzvh, negated for "s": EBKA 10
    ''' and EBBzvh 100 sold give -1000.
    ''' </summary>
    Private Function DeltaUnderl(ByVal PrDatum As Integer) As Single  ' nur Aktien/Fut Deltas ohne akt. in der 3. Ebene
        Dim G As Integer
        DeltaUnderl = 0
        Dim Dvi As Single
        For G = 1 To 2
            If EBTraa(G) = "a" Then
                If EBTyp(G) = "U" Then
                    If EBHdt(G) > PrDatum Then Continue For
                    Dvi = EBKA(G) * EBBzvh(G)
                    If EBbs(G) = "s" Then Dvi = -Dvi
                    DeltaUnderl = DeltaUnderl + Dvi
                End If
                If EBTyp(G) = "F" Then
                    If EBHdt(G) > PrDatum Or EBVT(G) < PrDatum Then Continue For
                    Dvi = EBKA(G) * EBBzvh(G)
                    If EBbs(G) = "s" Then Dvi = -Dvi
                    DeltaUnderl = DeltaUnderl + Dvi
                End If
            End If
        Next
    End Function
    ''' <summary>
    ''' Profit of the same two slots at price UDL, using the same date windows: (UDL - EBKU) times
    ''' EBKA times EBBzvh, negated for "s". UDL 105, EBKU 100, EBKA 2 and EBBzvh 10 bought give 100.
    ''' A non-positive UDL returns 0.
    ''' </summary>
    Private Function GVUnderl(ByVal UDL As Single, ByVal PrDt As Integer) As Single
        If UDL <= 0 Then GVUnderl = 0 : Exit Function
        Dim Ergebnis As Single
        Ergebnis = 0
        Dim G As Integer
        Dim delUdl As Single
        Dim vi As Single
        For G = 1 To 2
            If EBTraa(G) = "a" Then
                If EBTyp(G) = "U" Then
                    If EBHdt(G) > PrDt Then Continue For
                    delUdl = UDL - EBKU(G)
                    vi = EBKA(G) * EBBzvh(G) * delUdl
                    If EBbs(G) = "s" Then vi = -vi
                    Ergebnis = Ergebnis + vi
                End If
                If EBTyp(G) = "F" Then
                    If EBHdt(G) > PrDt Or EBVT(G) < PrDt Then Continue For
                    delUdl = UDL - EBKU(G)
                    vi = EBKA(G) * EBBzvh(G) * delUdl
                    If EBbs(G) = "s" Then vi = -vi
                    Ergebnis = Ergebnis + vi
                End If
            End If
        Next
        GVUnderl = Ergebnis
    End Function
    ''' <summary>
    ''' Returns 1 as soon as any of the 16 option slots is active, and 0 otherwise.
    ''' </summary>
    Private Function ActiveOpt() As Single
        Dim G As Integer
        For G = 1 To 16
            If ETraa(G) = "a" Then ActiveOpt = 1 : Exit Function
        Next
        ActiveOpt = 0
    End Function
    Private Function DeltaHdgAnz() As Single  ' in Verwendung Zahl 1 1d und Zahl 3 2n und Zahl 4 3n
        ' GDhDfk counts only when GP9FlDh is not "i" and GDhDat is not after GP9PD.
        If GP9FlDh = "i" Then DeltaHdgAnz = 0 : Exit Function
        If GDhDat > GP9PD Then DeltaHdgAnz = 0 : Exit Function  '31.12.79
        DeltaHdgAnz = GDhDfk
    End Function
    ''' <summary>
    ''' Linear interpolation between (USX, USY) and (OSX, OSY) at Udl; element 0 holds the value and
    ''' element 1 the slope. USX 100, OSX 110, USY 5, OSY 7 and Udl 104 give slope 0.2 and value
    ''' 5.8. A span below 0.0001, including a reversed interval, returns USY with slope 0.
    ''' </summary>
    Private Function LIpfk(ByVal Udl As Single, ByVal USX As Single, ByVal OSX As Single, ByVal USY As Single, ByVal OSY As Single) As Single()
        Dim Erg(2) As Single
        Dim sx As Single
        sx = OSX - USX
        If sx < 0.0001 Then Erg(0) = USY : Erg(1) = 0 : LIpfk = Erg : Exit Function 'Sicherung lineare ohne Machwert 2.Stelle gesetzt
        Dim delx As Single
        Dim dely As Single
        delx = Udl - USX
        dely = OSY - USY
        Erg(0) = USY + delx * dely / sx
        Erg(1) = dely / sx
        LIpfk = Erg
    End Function
    ''' <summary>
    ''' Each call builds one block: a header from GP9PD, a column line, then one row per GXUl point
    ''' with the four GYG series. With zdD 0 the block is written at once, overwriting the file.
    ''' Otherwise blocks accumulate and are written together when GP9PD equals GP9SEd.
    ''' </summary>
    Public Sub ProjAufPlatte(ByVal zdD As Integer) 'spei2
        Dim Dbg As String
        Dbg = Hex(GP9PD)
        ' The hex digits of GP9PD are regrouped as characters 7 to 8, 5 to 6 and 1 to 4, separated
        ' by spaces.
        Dbg = vbCrLf + "* new" + vbCrLf + Mid(Dbg, 7, 2) + " " + Mid(Dbg, 5, 2) + " " + Mid(Dbg, 1, 4) + vbCrLf
        Dim Ausgabe As String
        Ausgabe = Dbg
        Ausgabe += "Kurs(x);Einstieg;Projektion;hist.Daten" + vbCrLf
        Dim I As Integer
        I = 0
        ' Nothing is written unless the first three x values are nonzero; a zero in GXUl ends the
        ' rows.
        If GXUl(0) = 0 Or GXUl(1) = 0 Or GXUl(2) = 0 Then Exit Sub
        Do
            Ausgabe += Format(GXUl(I), "0.##") + ";"
            Ausgabe += Format(GYGEs(I), "0.####") + ";"
            Ausgabe += Format(GYGGs(I), "0.####") + ";"
            Ausgabe += Format(GYGVs(I), "0.####") + ";"
            Ausgabe += Format(GYGGhs(I), "0.####")
            ' A line break goes only between rows, so the block ends without one after its last
            ' row.
            If GXUl(I + 1) <> 0 Then Ausgabe += vbCrLf
            I += 1
        Loop Until GXUl(I) = 0
        ' Turns any decimal comma from the current culture into a point. Fields are separated by
        ' semicolons, so the columns stay intact.
        Ausgabe = Replace(Ausgabe, ",", ".")
        Dim DtNa As String
        DtNa = Tp_29
        DtNa = Replace(DtNa, ".txt", "")
        ' The file name is Tp_29 without ".txt", then "_", the trimmed AnzOTs, and ".txt".
        DtNa = DtNa + "_" + Trim(AnzOTs) + ".txt"
        If zdD = 0 Then My.Computer.FileSystem.WriteAllText(DtNa, Ausgabe, False) : Exit Sub
        XachseUeberDieZeit += Ausgabe
        If GP9PD = GP9SEd Then
            My.Computer.FileSystem.WriteAllText(DtNa, XachseUeberDieZeit, False)
            ' After the combined write, the buffer is emptied and GP9FlMovA is set to "i", so
            ' later calls start a new accumulation.
            XachseUeberDieZeit = ""
            GP9FlMovA = "i"
        End If

    End Sub
End Module
