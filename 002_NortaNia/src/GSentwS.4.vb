' Builds a probability-weighted assessment of a profit/loss curve at one underlying value and
' writes the result to GSentw.GP9LWb; DtPeine also keeps a running hedge sum over dates. Mode "H"
' takes the underlying value from history and other modes take the crosshair value. Wbfunktion
' lays a geometric grid into GYWbXa, interpolates the curve onto it and weights it with a density
' from ProbaDens. It leaves the intermediate and scaled arrays filled for later use. PEINE is the
' shared lookup: it interpolates linearly in one of several curve tables over the support
' abscissae in GXUl, which end at the first zero. A DtPeine call with date GP9SSt resets its
' accumulators and the semicolon text in U2HdgB, and later calls add one line per new date.
Partial Module GSentwS

    '###### GSentw.reB 50-50--60-------
    Public Function Wbfunktion(ByVal Prjd As Int32, ByVal Udlx As Single) As Char
        '============================
        ' Wahrscheinlichkeitsbeurteilung
        '============================
        Dim XA As Single, XB As Single

        ' Returns "e" only when the scaled curve is flat, and every other path returns "o"; input
        ' errors are reported through GWbFehl = "e" and a message in GP9LWb instead.
        Dim Ptt As Single, Pe As Single, Pk As Single, M As Single
        Dim BAs As Single, Sts As Single
        Dim M1 As Single, M2 As Single
        Dim W1Wert As Single
        Dim NoDat As String, NoHst As String, NoF4 As String

        Dim IML As Single
        Dim PNy As Single, yzyM2 As Single
        Dim Py As Single
        Dim EP As Int32
        Dim IVmk As Single

        Dim MnWb As Single

        ' ====== Fehlermeldungen
        NoDat = "Activate historical data!   (Button: H.e.)"
        NoHst = "No hist. data available!"

        NoF4 = "Activate the crosshairs!   (Button: Fk.)"

        ' Density cutoff: grid points whose weight GYWbVg is below 0.004 are left out of the
        ' normalising sum, the expected value and the profit/loss shares, and an edge point above
        ' it flags the output with "!!!".
        MnWb = 0.004

        ' ====== Betriebsart festlegen
        If GP9BFlWb = "i" Then        ' und Ausgang (= keine Berechnung)
            Wbfunktion = "o"
            Exit Function
        End If

        ' A positive GP9FkAps also skips the whole calculation, so the label and arrays keep their
        ' earlier contents.
        If GP9FkAps > 0 Then
            Wbfunktion = "o"
            Exit Function
        End If

        ' GWbFehl is reset only after the two silent exits, so it turns "e" only in the three
        ' message cases below.
        GWbFehl = "o"

        If GP9LFlWb = "M" Then
            GSentw.GP9LWb.ForeColor = Vsf
        Else
            GSentw.GP9LWb.ForeColor = Vgrd
        End If

        ' In mode H, GP6Heai "i" or HDUl below 0.0001 stop with a message; in mode M, GP4Fkai "i"
        ' does.
        If GP9LFlWb = "H" And GP6Heai = "i" Then   ' ---- aus bei H und i : Fehlermeldung
            GSentw.GP9LWb.Text = NoDat
            GWbFehl = "e"
            Wbfunktion = "o"

            Exit Function
        End If

        If GP9LFlWb = "H" And (GP6Heai = "a" And HDUl < 0.0001) Then    ' ---- aus bei H kein hist
            GSentw.GP9LWb.Text = NoHst
            GWbFehl = "e"
            Wbfunktion = "o"
            Exit Function
        End If

        If GP9LFlWb = "M" And GP4Fkai = "i" Then   ' ---- aus bei M und Fk.i.: Fehlermeldung Activate the crosshairs!   (Button: Fk.)
            GSentw.GP9LWb.Text = NoF4
            GWbFehl = "e"
            Wbfunktion = "o"
            Exit Function
        End If

        ' ---- W1Wert
        If GP9LFlWb = "H" Then
            W1Wert = HDUl            ' hist.Dkt
        Else
            W1Wert = GP9FkAp         ' Fadenkreuzkurswert
        End If

        ' ---- rechte Halbnormale
        Dim xmx As Int32 = GXmxi  ' die vorgegebene Anzahl  der Stützpunkte
        ' The grid runs from DabDue (GeXu/1.2, but at least GeXo/30) up to DusDabo (twice GeXo).
        ' Example: GeXo 100 and GeXu 60 give 50 to 200, and the floor 3.33 does not apply.
        Dim DusDabo As Single = GeXo * 2
        Dim DabDue As Single = GeXu / 1.2F
        If DabDue < GeXo / 30 Then DabDue = GeXo / 30
        ' The step factor is 1 plus ln(upper/lower)/(xmx-2), the first-order form of the exact
        ' root. Example: ln(200/50) = 1.386 with xmx 100 gives 1.01415. Because 1+a < e^a, the
        ' grid grows slightly slower than the exact root would.
        Dim PosEx As Single = (CSng(Math.Log(DusDabo / DabDue)) / (xmx - 2)) + 1

        GYWbXa(0) = DabDue
        ' Each point is the previous one times PosEx; once a point reaches DusDabo, xmx is cut to
        ' that index and every later loop uses the shorter grid.
        For iz = 1 To xmx - 1
            Dim iMe As Single = GYWbXa(iz - 1)
            Dim iMe2 As Single = iMe * PosEx
            GYWbXa(iz) = iMe2
            If GYWbXa(iz) >= DusDabo Then
                xmx = iz : Exit For
            End If
            ' ---- vorgegebener Punkt ?
            For iez = 1 To 16
                ' The first enabled entry (ETra "a") of ESt(1..16) lying strictly between the old
                ' and new point is inserted before the new point. Changing iz inside the For
                ' shifts the rest of the grid by one, so at most one entry is inserted per step;
                ' clamping iz to xmx ends the loop.
                If ETra(iez) = "a" And ESt(iez) > iMe And ESt(iez) < iMe2 Then
                    GYWbXa(iz) = ESt(iez)
                    iz = iz + 1
                    GYWbXa(iz) = iMe2
                    If iz >= xmx Then iz = xmx
                    Exit For
                End If
            Next
        Next
        ' Zero at index xmx marks the end of the grid.
        GYWbXa(xmx) = 0

        ' ---- Geradengleichungen bestimmen
        EP = 0
        ' EP is the current support segment in GXUl. It only moves forward, by at most one segment
        ' per grid point.
        For iz = 0 To xmx - 1
            ' ---- Abszissenwert herholen
            IVmk = GYWbXa(iz)

            ' Points left of the first support extrapolate from segment 0-1. Once GXUl(EP+2) is
            ' the zero terminator the last segment is kept, which also extrapolates points right
            ' of the last support.
            If IVmk < GXUl(0) Then
                ' ---- vor erster Stütze
                If GP6Smai = "a" And Smmdlng = "a" Then                 ' ---- Median ist gewünscht
                    ' Curve values come from GYGVk when both GP6Smai and Smmdlng are "a",
                    ' otherwise from GYGVs; all three branches make the same choice.
                    BAs = GYGVk(0) : Sts = GYGVk(1)
                Else                                                    ' ---- über best. Fkt. (alt)
                    BAs = GYGVs(0) : Sts = GYGVs(1)
                End If
                Xa = GXUl(0) : Xb = GXUl(1)
            ElseIf GXUl(EP + 2) = 0 Then
                ' ---- im letzten Abschnitt
                If GP6Smai = "a" And Smmdlng = "a" Then                 ' ---- Median ist gewünscht
                    BAs = GYGVk(EP) : Sts = GYGVk(EP + 1)
                Else                                                    ' ---- über best. Fkt. (alt)
                    BAs = GYGVs(EP) : Sts = GYGVs(EP + 1)
                End If
                Xa = GXUl(EP) : Xb = GXUl(EP + 1)
            Else
                ' ---- im mittleren Bereich
                If IVmk >= GXUl(EP + 1) And GXUl(EP) <> 0 And GXUl(EP + 1) <> 0 Then EP = EP + 1
                Xa = GXUl(EP) : Xb = GXUl(EP + 1)
                If GP6Smai = "a" And Smmdlng = "a" Then                 ' ---- Median ist gewünscht
                    BAs = GYGVk(EP) : Sts = GYGVk(EP + 1)
                Else
                    BAs = GYGVs(EP) : Sts = GYGVs(EP + 1)
                End If
            End If

            ' ---- y-Wert bestimmen
            If Math.Abs(Xb - Xa) > 0.0001 Then
                ' Linear interpolation. Example: Xa 100, Xb 110, BAs -5, Sts 3 and IVmk 104 give
                ' IML 0.4 and PNy -1.8. Segments narrower than 0.0001 take the left value.
                IML = (IVmk - Xa) / (Xb - Xa)
                PNy = BAs + (Sts - BAs) * IML
            Else
                PNy = BAs
            End If
            GYWbVf(iz) = PNy
        Next
        GYWbVf(xmx) = 0

        ' ---- Glockenkurve
        M = 0
        ' Reference bell curve from the system values, rescaled below so that its peak is exactly
        ' 0.4.
        For iz = 0 To xmx - 1
            IVmk = GYWbXa(iz)
            yzyM2 = ProbaDens(GP9Sysl, GP9Udlb, GP7IVEk, IVmk)
            If yzyM2 > M Then
                M = yzyM2
            End If
            GYWbVt(iz) = yzyM2
        Next
        IVmk = 0.4F / M
        For iz = 0 To xmx - 1
            GYWbVt(iz) = GYWbVt(iz) * IVmk
        Next

        '### Schnellauszug 110307
        If GP9SEd = Prjd Then
            ' Quick path: only the curve value at W1Wert is used. Ptt is that value, all share
            ' goes to profit if it is not negative and to loss otherwise, and GYWbFb becomes a
            ' flat line at the 0.2 baseline.
            Ptt = PEINE(W1Wert, 1)
            If Ptt >= 0 Then
                Pe = 100 : Pk = 0
            Else
                Pe = 0 : Pk = 100
            End If
            For iz = 0 To xmx - 1
                GYWbFb(iz) = 0.2
            Next
            Ptt = PEINE(W1Wert, 1)
            If Ptt >= 0 Then
                Pe = 100 : Pk = 0
            Else
                Pe = 0 : Pk = 100
            End If
            ' ---- Schnellauszug END
        Else

            ' The width starts at GP7IVEk. In mode H the IVATMS value replaces it unless it is not
            ' positive, and GVtIV keeps that value floored at 0.
            Dim IVonK As Single = GP7IVEk                            ' ur_entwVt
            If GP9LFlWb = "H" Then                                                  ' Dkt
                IVonK = IVATMS(Prjd)          ' ordinäre IV im Modus 10 ermittelt (denn tVe kann bei H ungleich sein)
                GVtIV = IVonK
                If GVtIV <= 0 Then GVtIV = 0
                If IVonK <= 0 Then IVonK = GP7IVEk
            End If

            ' The difference GP7IVAk - GP7IVEk is added and kept in GVtIVv. Example: GP7IVEk 20,
            ' GP7IVAk 25 and IVATMS 30 give 35; a result outside 0.5..500 falls back to GP7IVEk.
            Dim IVdfk As Single = GP7IVAk - GP7IVEk    '   tW1
            GVtIVv = IVdfk
            IVonK = IVonK + IVdfk
            If IVonK < 0.5 Or IVonK > 500 Then IVonK = GP7IVEk             ' --- paranoider Unsinnigkeitsabfang verfälscht kaum jemals reelle Werte
            ' ---- Wb.bew 110613; Ist die Glockenmitte verschoben, liegt es nur an den Annahmen (liquiditierende Werte) im Code und an der gewünschten Verteilung

            '#### Berechnung 1
            ' ---- Glockenkurve  2 von 2
            M = 0
            ' Weighting density centred on W1Wert; only points with a density of at least MnWb go
            ' into the sum M.
            For iz = 0 To xmx - 1
                IVmk = GYWbXa(iz)
                Py = ProbaDens(GP9Rz, W1Wert, IVonK, IVmk)

                GYWbVg(iz) = Py      ' ' ----- Nr. 11805 tW: Glockenkurve 1 von 2  : GYWbVg AbsWhk
                If Not (GYWbVg(iz) < MnWb) Then M = M + Py
            Next

            ' ----*38 3054 stimmt wohl dieser Dreisatz wirklich ?  Ja, stimmt, er wird für die Wertbestimmung verwendet.
            ' ---- Und für Py muss immer =1 herauskommen  2. DEC
            M = 1 / M

            ' After the division the weights of the kept points add up to 1, while points below
            ' the cutoff keep a small scaled weight.
            For iz = 0 To xmx - 1
                GYWbVh(iz) = GYWbVg(iz) * M
            Next
            Ptt = 0 : Pe = 0 : Pk = 0
            ' GYWbFa is the weighted curve value. Over the kept points, Ptt sums it as the
            ' expected value, Pe sums the positive parts and Pk the absolute negative parts.
            For iz = 0 To xmx - 1
                GYWbFa(iz) = GYWbVh(iz) * GYWbVf(iz)
                If GYWbVg(iz) >= MnWb Then
                    Ptt = Ptt + GYWbFa(iz)
                    If GYWbFa(iz) >= 0 Then Pe = Pe + GYWbFa(iz) Else Pk = Pk + Math.Abs(GYWbFa(iz))
                End If
            Next
            ' Pe becomes the positive share of the total absolute mass and Pk the rest. Example:
            ' sums 3 and 1 give 75 % and 25 %.
            Pe = Pe / (Pe + Pk) * 100
            Pk = 100 - Pe

            ' ---- Skalierung
            M1 = 0 : M2 = 0
            ' M1 and M2 start at 0, so they end as the largest value not below 0 and the smallest
            ' not above 0; negating M2 makes Akm the largest absolute weighted value.
            For z = 0 To xmx - 1
                If GYWbFa(z) < M2 Then M2 = GYWbFa(z)    ' Minima suchen
                If GYWbFa(z) > M1 Then M1 = GYWbFa(z)    ' Maxima suchen
            Next
            M2 = -M2                                   ' wer's nicht glaubt, probiere es aus
            Dim Akm As Single
            If M1 >= M2 Then Akm = M1 Else Akm = M2
            ' This exit leaves the label unchanged.
            If Math.Abs(Akm) < 0.001 Then Wbfunktion = "e" : Exit Function          ' n.i.o. ; ich glaub, das haut nie hin im reell.
            ' Maps -Akm..Akm onto 0..0.4 with 0 at 0.2. Example: a maximum of 0.05 and a minimum
            ' of -0.02 give M 4 and GYWbFb from 0.12 to 0.4.
            M = 0.2F / Akm              ' Skalierung auf 0...-0.2 oder 0...0.2
            For iz = 0 To xmx - 1
                GYWbFb(iz) = (GYWbFa(iz) * M) + 0.2F
            Next
        End If

        ' ---- Ausgabe
        Dim MnL As String = ""
        ' Density still above MnWb at the first or last grid point means part of the distribution
        ' lies outside the grid. In the quick path GYWbVg holds the values of an earlier call.
        If GYWbVg(0) > MnWb Or GYWbVg(xmx - 1) > MnWb Then
            MnL = "!!! "
        Else
            MnL = ""
        End If

        Dim E As String = ""
        ' Expected values with a magnitude of 1000 or more are shown without decimals.
        If Math.Abs(Ptt) < 1000 Then
            E = Format(Ptt, "0.00")
        Else
            E = Format(Ptt, "0")
        End If


        ' Example: Ptt 12.5, Pe 75 and Pk 25 give "Ew 12.50  P 75.00 %  L 25.00 %".
        Dim Laa As String = MnL & "Ew " & E & "  P " & Format(Pe, "0.00") & " %  L " & Format(Pk, "0.00") & " %"
        GSentw.GP9LWb.Text = Laa

        Wbfunktion = "o"

    End Function


    ' #######################################################################

    Public Sub DtPeine(ByVal x As Single, ByVal Dt As Int32)

        ' ====== Systemgewinn navigieren
        If Dt = GP9SSt Then
            ' At the start date the running sum, its extremes, the previous slope and date and the
            ' write-once flag schgz are cleared, and the text restarts with its header.
            HdgDlt = 0 : DtHdgalt = 0 : HdgSum = 0 : HdgMaxP = 0 : HdgMaxL = 0
            HdgUks = 0 : schgz = 0
            U2HdgB.Clear() : U2HdgB.Append("Date;hist.IV;Underl.;IV-ATM;max profit;max loss;sum;r.syst;m.syst;Dif.sum - .r.syst." & vbCrLf)
        End If

        ' PD picks the PEINE table: in mode "p" it is 3 (GYGGk) or 2 (GYGGs), depending on the
        ' median switches, and otherwise it is 4 (GYGGhs).
        Dim PD = 0        ' ----- 2 ist PEINE Profit/Loss
        If Hdgph = "p" Then
            If GP6Smai = "a" And Smmdlng = "a" Then
                PD = 3
            Else
                PD = 2                                       ' PEINE Profit/Loss (Optionspreisberechnung): bei TV3 Profit/Loss PER time-value;  sw_TV
            End If
        Else
            PD = 4
        End If

        ' Each date counts once: a repeated Dt is skipped, and nothing is counted while HDUl is
        ' 0.01 or less.
        If HDUl > 0.01 And DtHdgalt <> Dt Then
            Dim DphmT As Single = 0
            Dim HdgHm As Single = HdgDlt                     ' ---- vorigen Wert zwischenspeichern
            ' Slope of the curve over one unit at x.
            HdgDlt = PEINE(x + 1, PD) - PEINE(x, PD)
            ' Moving forward in date, the previous call's slope is applied to the move since then;
            ' moving back, the new slope is used. Example: previous slope 0.5, HdgUks 100 and x
            ' 104 add 2.
            If Dt >= DtHdgalt Then DphmT = HdgHm Else DphmT = HdgDlt
            HdgSum = HdgSum + (x - HdgUks) * DphmT
            ' Both extremes start at 0, so HdgMaxP never drops below 0 and HdgMaxL never rises
            ' above it.
            If HdgSum > HdgMaxP Then HdgMaxP = HdgSum
            If HdgSum < HdgMaxL Then HdgMaxL = HdgSum
            HdgUks = x : DtHdgalt = Dt
            ' The second column is "yes" only for table 4.
            Dim TVc As String = "yes" : If PD <> 4 Then TVc = "no"
            Dim DtA = DItS(Dt, 2)
            DtA = Replace(DtA, "_", "-")
            U2HdgB.Append(DtA & ";" & TVc & ";" & KzTx(HDUl) & ";" & Format(GPXIVATM, "0.00") & ";" & KzTx(HdgMaxP) & ";" _
            & KzTx(HdgMaxL) & ";" & KzTx(HdgSum) & ";" & KzTx(GrHeGV) & ";" & KzTx(GrMHeGV) & ";" _
            & KzTx(HdgSum - GrHeGV) & vbCrLf)
        End If

        ' The log is written only once, because schgz blocks further writes until the start date
        ' resets it. Example: Tp_28a "log.txt" and AnzOTs "3" give "log_3.txt", then "log_3.csv"
        ' with the same semicolon text.
        If GP9PD = GP9SEd And schgz = 0 And GP9FlMov = "a"c Then
            Dim ST As String = Tp_28a
            Hdgbrcht = U2HdgB.ToString
            ST = Replace(ST, ".txt", "")
            ST = ST & "_" & Trim(AnzOTs) & ".txt"
            ' False makes the call overwrite any existing file.
            My.Computer.FileSystem.WriteAllText(ST, Hdgbrcht, False)
            ST = Replace(ST, ".txt", ".csv")
            My.Computer.FileSystem.WriteAllText(ST, Hdgbrcht, False)
            schgz = 1
        End If

        ' The label shows the sum after every call, even when the date was skipped.
        GSentw.GP9LHdg.Text = "S. " & KzTx(HdgSum)

        Dim col_neu As Color = Color.FromArgb(12, 9, 157)
        Dim col_neu2 As Color = Color.FromArgb(18, 100, 15)
        If Hdgph = "p" Then
            GSentw.GP9LHdg.ForeColor = col_neu
        Else
            GSentw.GP9LHdg.ForeColor = col_neu2
        End If

    End Sub

    ''' <summary>
    ''' Linearly interpolates at x in the table chosen by vd over the supports GXUl, extrapolating
    ''' outside them from the first or last segment. vd 1 uses GYGVk or GYGVs; vd 2, 3 and 4 use
    ''' GYGGs, GYGGk and GYGGhs; any other vd uses GYGVs. Any exception returns 0.
    ''' </summary>
    Private Function PEINE(ByVal x As Single, ByVal vd As Int32) As Single
        ' ====== Peine-System

        PEINE = 0

        ' Table 4 gives 0 while HDUl is below 0.1.
        If vd = 4 And HDUl < 0.1 Then Exit Function

        Dim Xa As Int32, Xb As Int32, BAs As Single, Sts As Single, PeineStp As Single
        Dim BAt As Single, Stt As Single, Pundx As Single
        Try

            PeineStp = GXUl(1) - GXUl(0)
            ' First guess from the spacing of the first two supports; the Single quotient is
            ' rounded when it is stored in the Int32.
            Xa = (x - GXUl(0)) / PeineStp

            ' Above GXUlEnd the segment GXUlEnd-1 to GXUlEnd is used; at or below 0 the first
            ' segment is used.
            If Xa > GXUlEnd Then

                Xa = GXUlEnd - 1
                Xb = GXUlEnd

            Else

                If Xa <= 0 Then

                    Xa = 0
                    Xb = 1

                Else

                    ' Walks back while the support exceeds x, stopping at index 0.
                    Do While GXUl(Xa) > x

                        Xa = Xa - 1
                        If Xa = 0 Then Exit Do

                    Loop

                    ' Walks forward to the first support above x or to the terminator. Example:
                    ' GXUl 90, 100, 110, 120, 0 with x 113 starts at 2, stops at 3, and gives
                    ' segment 2-3 with Pundx 0.3.
                    Do
                        If x < GXUl(Xa) Then Exit Do
                        Xa = Xa + 1                                                                       ' ----x liegt jetzt zwischen xa und xa-1
                    Loop While GXUl(Xa) <> 0

                    If Xa = 0 Then
                        Xa = 0
                        Xb = 1
                    ElseIf GXUl(Xa) = 0 Then
                        Xa = Xa - 2
                        Xb = Xa + 1
                    Else
                        Xa = Xa - 1

                        Xb = Xa + 1
                    End If
                End If
            End If

            BAt = GXUl(Xa)

            Stt = GXUl(Xb)

            If vd = 1 And GP6Smai = "a" And Smmdlng = "a" Then

                ' ---- versetzt berechneter Median ist gewünscht
                BAs = GYGVk(Xa)        ' ---- unverändert
                Sts = GYGVk(Xb)

            Else

                ' ---- Mittelwert oder alt
                BAs = GYGVs(Xa)
                Sts = GYGVs(Xb)

            End If

            ' vd 2 to 4 replace the values picked above.
            If vd = 2 Then
                BAs = GYGGs(Xa)
                Sts = GYGGs(Xb)
            End If
            If vd = 3 Then
                BAs = GYGGk(Xa)
                Sts = GYGGk(Xb)
            End If
            If vd = 4 Then
                BAs = GYGGhs(Xa)
                Sts = GYGGhs(Xb)
            End If

            ' ---- y-Wert bestimmen
            Pundx = (x - BAt) / (Stt - BAt)
            PEINE = BAs + (Sts - BAs) * Pundx

        Catch ex As Exception

            PEINE = 0

        End Try

    End Function

End Module
