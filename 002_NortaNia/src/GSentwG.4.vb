' Turns mouse presses, releases, double-clicks and wheel steps on the chart field into changes of
' shared module state. That state is the visible data range (GXdu, GXdo, GYdu, GYdo), the drag
' mode in zmart, the label selection state in GrFgb1 and the position counts passed to Eingabe.
' Umkxy converts a pixel into data values plus a region code in element 2, and that code decides
' which branch runs. A press records the starting range and anchor. Mausloslassen then treats the
' gesture as a click, cancels it, or applies a rectangle zoom before ending it. strest keeps one
' earlier range as a restore point, which a double-click on the field brings back.
Option Strict Off
Option Explicit On
Partial Module GSentwG

    ''' <summary>
    ''' x range saved by strest("s") when a gesture starts (zoo1x, zoo2x), and the restore point
    ''' copied from it (zooi1x, zooi2x); the restore point is only applied once zooi2x exceeds
    ''' zooi1x.
    ''' </summary>
    Private zoo1x, zooi1x, zoo2x, zooi2x As Single
    ''' <summary>
    ''' Same pair for the y range: zooou* holds the range at gesture start, zooiu* the restore
    ''' point.
    ''' </summary>
    Private zooou1y, zooiu1y, zooou2y, zooiu2y As Single




    ''' <summary>
    ''' Left press. The bottom strips and region 4 end the call early; otherwise it advances the
    ''' label selection in GrFgb1, and when nothing consumed the press it arms a drag whose kind
    ''' depends on the region code.
    ''' </summary>
    Public Sub Mauslinksdruecken(x As Integer, y As Integer, dc As Char) 'dc = doubleclick
        If Grakti <> "a" Then
            Mlra = "l"
            Dim TXR(3) As Single
            TXR = Umkxy(x, y)

            ' Press in the bottom tenth of region 0 while turn mode is on: calls ErstDatFk for the
            ' x data value under the mouse and seeds the turn state later used by Mausrad and by a
            ' press in region 4.
            If GP9FlDh = "a" And GP4Fkai = "a" And TXR(2) = 0 And y <= GFuy And y > GFuy - GFHoy / 10 Then
                    'druecken streifen   
                GDhDfkt = -1
                GrSerber("a") 'Refresh
                Dim Daft() As Single
                Daft = ErstDatFk(TXR(0))
                ' GDhDfkt stays -1 when no data is found, so the wheel and region 4 branches,
                ' which both need GDhDfkt > 0, stay inactive.
                If Daft(0) <= -1 Then
                    Exit Sub
                End If


                GDhUdE = TXR(0)
                GDhDat = GP9PD
                GDhDfk = -Daft(22)
                GDhDfku = GDhDfk
                ' The wheel step is a fiftieth of the starting value, but never smaller in size
                ' than a 500000th of the visible y span. E.g. a span of 100 gives a floor of
                ' 0.0002, so a start value of -0.005 (step -0.0001) gets step -0.0002; a zero
                ' start gets the positive floor.
                GDhDAef = GDhDfk / 50
                'für Jahresausschnitt 500000 kalendertage
                Dim DAefU As Single = (GYdo - GYdu) / 500000
                If Math.Abs(GDhDAef) < DAefU Then
                    If GDhDAef >= 0 Then
                        GDhDAef = DAefU
                    Else
                        GDhDAef = -DAefU
                    End If
                End If
                GDhDfkt = Daft(21)
                GrSerber("a") 'Refresh
                GSentw.GSeagb()
                Exit Sub


            ElseIf GP9BFlVtf = "a" And GP9FlVT = "T" And TXR(2) = 2 And y <= GFuy And y > GFuy - GFHoy / 5 Then
                'Taeglich Wochentlich  
                If GP9FlVTvr = "f" Then '  volumen oberes fenster
                    ' Press in the bottom fifth of region 2 switches GP9FlVTvr between "f" and
                    ' "r"; with "r" the factor GP9TtarfP takes GP9TSkf, with "f" it is reset to 1.
                    GP9FlVTvr = "r" ' fenster hinten
                    GP9TtarfP = GP9TSkf
                Else
                    GP9FlVTvr = "f" 'oberes fenster
                    GP9TtarfP = 1
                End If
                GrSerber("a") 'Refresh
                GSentw.GSeagb()
                Exit Sub

            ElseIf GP9FlDh = "a" And GP4Fkai = "a" And TXR(2) = 4 And GDhUdE > 0 And GDhDfk <> 0 And GDhDfkt > 0 Then '
                    'drehen-strg
                DhUdleb(GDhDat, GDhUdE, GDhDfk)
                ' Region 4 applies the seeded turn state through DhUdleb; it needs GDhUdE > 0, a
                ' nonzero GDhDfk and GDhDfkt > 0, which the bottom-strip press sets.
                EXAPIVdG = "i"
                Exit Sub

            Else
                Dim d As Integer
                ' Hit test for the label list: rows are 11 pixels apart starting 4 pixels below
                ' GrTxtY, and x is shifted 150 pixels left before it is compared with GrTxtX.
                d = y - (GrTxtY + 4)
                Dim w As Integer
                w = x - 150
                ' State "c" (list shown): a press more than 100 pixels left or right of the list
                ' closes it. Otherwise the row within 5 pixels of the press is copied into
                ' GrTxtznr(0) and the state becomes "d"; e.g. y = GrTxtY + 26 gives d = 22, so the
                ' third row matches. The list ends at the first zero entry, and missing every row
                ' resets the state to "a".
                If GrFgb1 = "c" Then
                    If w < GrTxtX - 100 Or w > GrTxtX + 100 Then
                        GrFgb1 = "a"
                        Exit Sub
                    End If
                    Dim z As Integer
                    z = 1
                    While GrTxtznr(z) <> 0
                        If Math.Abs(d) <= 5 Then
                            GrTxtznr(0) = GrTxtznr(z)
                            GrFgb1 = "d"
                            Exit Sub
                        End If
                        d = d - 11
                        z = z + 1
                    End While
                    GrFgb1 = "a"
                    Exit Sub
                ElseIf GrFgb1 = "b" Then
                    ' State "b": with exactly one candidate it is selected at once, otherwise the
                    ' list state "c" is entered.
                    If GrTxtznr(1) > 0 And GrTxtznr(2) = 0 Then
                        GrTxtznr(0) = GrTxtznr(1)
                        GrFgb1 = "d"
                        Exit Sub
                    Else
                        GrFgb1 = "c"
                        Exit Sub
                    End If
                ElseIf GrFgb1 = "d" Then
                        ' ondie label
                    If x > GFlx And x < GFlx + 350 And y > 0 And y < GFoy Then
                        GrFgb1 = "a"

                        Exit Sub
                    End If
                    If Math.Abs(x - GrSelX) <= 7 And Math.Abs(y - GrSelY) <= 7 Then
                        GrFgb1 = "a"
                        Exit Sub
                    End If
                    If y > GrSelY - 50 And y < GrSelY + 150 Then
                            If x > GrSelX - 150 And x < GrSelX + 150 Then

                                If Straktiv = "a" Then

                                    Dim i As Integer = GrTxtznr(0)

                                    ' Loads the extended record for the selected entry and
                                    ' recomputes it with Prjd set to hdt, giving up on any error
                                    ' result before the entry arrays are touched.
                                    Dim Daten2 As New GSstrukt.ODaterw
                                    Daten2 = GSstrukt.OpzinStrukterw(i)
                                    Daten2.Prjd = Daten2.hdt
                                    Daten2.Stka = "a"
                                    Daten2.IVa = "i"
                                    Daten2 = GSstrukt.OpDaktualerw(Daten2)
                                    If Daten2.Erg = "e" Then
                                        Exit Sub
                                    End If
                                    Dim Daten As OptBrchngn.ODaten
                                    Daten = GSstrukt.OpzinStrukt(i)
                                    If Daten.Erg = "e" Then
                                        Exit Sub
                                    End If
                                    ' The side of the selection point the press lands on decides
                                    ' whether the t pair or the h pair becomes the new Stk and
                                    ' IdCtr.
                                    If x < GrSelX Then
                                        Daten.Stk = Daten2.Stkt
                                        Daten.IdCtr = Daten2.IdCtrt
                                    Else
                                        Daten.Stk = Daten2.Stkh
                                        Daten.IdCtr = Daten2.IdCtrh
                                    End If

                                    Daten.Prjd = Daten2.hdt
                                    Daten = GSstrukt.OpDaktual(Daten, 0)
                                    If Daten.Erg = "e" Then
                                        Exit Sub
                                    End If
                                    ' The per-entry arrays are updated only after both
                                    ' recomputations succeed, followed by IVErst, the Basispreis
                                    ' input and a fresh contract id.
                                    ESt(i) = Daten.Stk
                                    EPr(i) = Daten.Pr
                                    EIV(i) = Daten.IV
                                    EOdiv(i) = Daten.IDiv

                                    GSentw.IVErst()
                                    Call Eingabe("G", i, "Basispreis", " ", "")
                                    EIdCtr(i) = AGIT.SuCtID(i)

                                    GrSerber(GP4Skeai) 'Refresh
                                    Exit Sub
                                End If
                                Exit Sub
                            End If
                    End If

                End If
            End If
            ' Saves the current range as a candidate restore point before a drag begins; strest
            ' does nothing while a label state is active.
            Call strest("s")
            ' Drag setup by region: Zoombg and Zoombgy are data units per pixel, divided by 1 for
            ' region 0 ("bs") and by 2 for the axis regions. With GXdo-GXdu = 200 over GFBrx = 400
            ' they are 0.5 and 0.25. A drag already in progress (zmart not empty) is left
            ' unchanged.
            If TXR(2) = 0 And zmart = "" Then
                Zoomux = GXdu
                Zoomox = GXdo
                Zoomgi = x
                Zoombg = (GXdo - GXdu) / GFBrx / 1
                Zoomuy = GYdu
                Zoomoy = GYdo
                Zoomgiy = y
                Zoombgy = (GYdo - GYdu) / GFHoy / 1
                zmart = "bs"
            End If
            If TXR(2) = 1 And zmart = "" Then
                Zoomux = GXdu
                Zoomox = GXdo
                Zoomgi = x
                Zoombg = (GXdo - GXdu) / GFBrx / 2

                zmart = "x"

            End If
            If TXR(2) = 2 And zmart = "" Then
                Zoomuy = GYdu
                Zoomoy = GYdo
                Zoomgiy = y
                Zoombgy = (GYdo - GYdu) / GFHoy / 2

                zmart = "y"

            End If
            If TXR(2) = 3 And zmart = "" Then
                Zoomux = GXdu
                Zoomox = GXdo
                Zoomgi = x
                Zoombg = (GXdo - GXdu) / GFBrx / 2
                Zoomuy = GYdu
                Zoomoy = GYdo
                Zoomgiy = y
                Zoombgy = (GYdo - GYdu) / GFHoy / 2

                zmart = "xy"

            End If

           
        End If






    End Sub
    ''' <summary>
    ''' Right press. The bottom fifth of region 2 toggles GP9TPCu between "C" and "P", and a
    ''' selected entry whose EKA is zero opens the Aktion input. Otherwise a press in region 0
    ''' starts a rectangle zoom ("as") anchored at the data point under the mouse.
    ''' </summary>
    Public Sub Mausrechtsdruecken(x As Integer, y As Integer, dc As Char) 'dc = doubleclick
        If Grakti <> "a" Then
            Dim TXR(3) As Single
            TXR = Umkxy(x, y)
            If GP9BFlVtf = "a" And GP9FlVT = "T" And TXR(2) = 2 And y <= GFuy And y > GFuy - GFHoy / 5 Then
                'Taeglich Wochentlich  
                If GP9TPCu = "C" Then
                    GP9TPCu = "P"
                Else
                    GP9TPCu = "C"
                End If
                GrSerber("a") 'Refresh
                GSentw.GSeagb()

                Exit Sub
            End If
            If GrFgb1 = "d" And Straktiv = "a" Then
                Dim pz As Integer
                pz = GrTxtznr(0)
                If EKA(pz) = 0 Then
                    Call Eingabe("O", pz, "Aktion", 0, "")
                    GrSerber(GP4Skeai) 'Refresh
                    Exit Sub
                End If
            End If
            ' Mausloslassen measures the release distance against Mpx and Mpy, and it needs Mlra
            ' "l" to treat the release as a click.
            Mlra = "l"
            Mpx = x
            Mpy = y
            TXR = Umkxy(x, y)
            If TXR(2) = 0 And zmart = "" Then
                Zoomux = TXR(0)
                Zoomuy = TXR(1)
                Call strest("s")
                zmart = "as"

            End If
        End If
    End Sub
    ''' <summary>
    ''' Release. Under 2 pixels of movement on both axes counts as a click and cycles GP4Fkef: it is
    ''' forced to "i" while GP4Fkai is "i", else toggled between "i" and "a". Under 10 pixels
    ''' cancels the drag. Both cases return without strest("u") or GeGraus.
    ''' </summary>
    Public Sub Mausloslassen(x As Integer, y As Integer, dc As Char) 'dc = doubleclick

        If Math.Abs(Mpx - x) < 2 And Math.Abs(Mpy - y) < 2 And Mlra = "l" Then
            zmart = ""
            If GP4Fkai = "i" Then
                GP4Fkef = "i"
            ElseIf GP4Fkef = "i" Then
                GP4Fkef = "a"
            Else
                GP4Fkef = "i"
            End If

            Exit Sub
        End If
        If Math.Abs(Mpx - x) < 10 And Math.Abs(Mpy - y) < 10 And Mlra = "l" Then
            zmart = ""

            Exit Sub
        End If
        If zmart = "as" Then
            Dim a As Single
            Dim b As Single
            Dim c As Single
            Dim d As Single
            Dim DBrG As Single ' Datenbreite Grenze
            Dim DHoG As Single ' Datenhoehengrenze
            ' Limits come from the full range GeXu..GeXo. A rectangle narrower than a fiftieth of
            ' it on either axis is ignored, and a side narrower than a tenth is widened to a
            ' tenth. E.g. with a full x range of 1000, a drag from 300 to 330 becomes 300 to 400,
            ' while one 15 wide cancels the zoom on both axes.
            DBrG = (GeXo - GeXu) / 10
            DHoG = (GeYo - GeYu) / 10
            Dim DBrB As Single 'datenbrite Bild
            Dim DHoB As Single ' daten hoehe Bild
            DBrB = DBrG / 5
            DHoB = DHoG / 5


            ' Orders the corners so a and b are the lower bounds, whatever direction the drag
            ' went.
            If Zoomux >= Zoomox Then
                a = Zoomox
                c = Zoomux
            Else
                c = Zoomox
                a = Zoomux
            End If
            If Zoomuy >= Zoomoy Then
                b = Zoomoy
                d = Zoomuy
            Else
                d = Zoomoy
                b = Zoomuy
            End If
            'kein Zoom wenn Dbril kleine DBrB
            If Not (c - a < DBrB Or d - b < DHoB) Then
                If c - a < DBrG Then
                    c = a + DBrG

                End If
                If d - b < DHoG Then
                    d = b + DHoG

                End If

                GXdu = a
                GXdo = c
                GYdu = b
                GYdo = d
            End If

        End If


        ' Updates the restore point from the range saved at press time, then clears the drag mode
        ' and calls GeGraus.
        Call strest("u")
        zmart = ""
        GeGraus()
    End Sub
    ''' <summary>
    ''' A double-click on the field returns to the restore point kept by strest.
    ''' </summary>
    Public Sub Grflddplcl() 'FLD doubleclick
        If Grakti <> "a" Then
            Call strest("r")
            GeGraus()
        End If
    End Sub

    ''' <summary>
    ''' Leaving the field ("o") passes the point -50,-50 to Curea1, so a hidden cursor is shown
    ''' again as long as that point lies outside the field bounds.
    ''' </summary>
    Public Sub MausausZfld(io As Char)
        If io = "o" Then
            Call Curea1(-50, -50)
              
        End If
    End Sub
    ''' <summary>
    ''' Keeps the zoom restore point, only while GrFgb1 is "a". "s" saves the current range if
    ''' zoomrest is "i". "u" promotes that saved range to the restore point when any bound moved
    ''' more than 10 pixels' worth of data; e.g. an x span of 200 over 400 pixels gives a 5-unit
    ''' threshold. "r" applies the restore point.
    ''' </summary>
    Private Sub strest(sr As Char)
        If GrFgb1 = "a" Then
            If sr = "s" And zoomrest = "i" Then
                zoo1x = GXdu
                zoo2x = GXdo
                zooou1y = GYdu
                zooou2y = GYdo
                zoomrest = "a"
                Exit Sub
            End If
            If sr = "u" And zoomrest = "a" Then
                Dim zggross As Single
                zggross = ((GXdo - GXdu) / GFBrx) * 10
                Dim zggrosy As Single
                zggrosy = ((GYdo - GYdu) / GFHoy) * 10

                If Math.Abs(GXdu - zoo1x) > zggross Or Math.Abs(GXdo - zoo2x) > zggross Or Math.Abs(GYdu - zooou1y) > zggrosy Or Math.Abs(GYdo - zooou2y) > zggrosy Then

                    zooi1x = zoo1x
                    zooi2x = zoo2x
                    zooiu1y = zooou1y
                    zooiu2y = zooou2y
                    zoomrest = "i"
                End If

            End If
            If sr = "r" AndAlso zooi2x > zooi1x Then
                GXdu = zooi1x
                GXdo = zooi2x
                GYdu = zooiu1y
                GYdo = zooiu2y
                zoomrest = "i"
            End If

        End If
    End Sub
    ''' <summary>
    ''' Hides the system cursor inside the field while GP4Fkai is "a" and GP4Fkef is "i", and shows
    ''' it elsewhere. Curfl1 records the current state, so Hide and Show are called only on a change
    ''' and stay paired.
    ''' </summary>
    Private Sub Curea1(x As Integer, y As Integer) 'Flagcursor
        If x > GFlx And x < GFrx And y > GFoy And y < GFuy Then
            If GP4Fkai = "a" And GP4Fkef = "i" Then
                If Curfl1 = "e" Then
                    Curfl1 = "a"
                    System.Windows.Forms.Cursor.Hide()
                End If
            Else
                If Curfl1 = "a" Then
                    Curfl1 = "e"
                    System.Windows.Forms.Cursor.Show()
                End If
            End If
        Else
            If Curfl1 = "a" Then
                Curfl1 = "e"
                System.Windows.Forms.Cursor.Show()
            End If

        End If
    End Sub
    ''' <summary>
    ''' Wheel. With scaling enabled and GrFgb1 "a", it scales all active positions together. In turn
    ''' mode it steps GDhDfk by GDhDAef, and with an entry selected it changes that entry's count by
    ''' vz. The last two reset EstepPaz so the next scaling takes a fresh snapshot.
    ''' </summary>
    Public Sub Mausrad(vz As Integer) 'vz + = nach oben
        If Grakti <> "a" Then
            If GSeGtgai = "a" And GP9FlDh = "i" And GrFgb1 = "a" And GSentwFl = "a" Then
                Dim EKAMin As Integer ' Kleinster Faktor der eingestellten Kontraktanzahlen (mindestens 1)
                EKAMin = 10000000
                Dim j As Integer
                Dim EKAdiv As Single
                Dim EKAdivr As Single
                Dim EKAKf As Integer
                Dim n As Integer
                Dim fa As String
                Dim fm As Char
                fm = "i"
                ' The first scaling step after a reset snapshots the active counts (EstepPa,
                ' EstepBPa, EstepBBv). It then finds EstepKf, the largest factor dividing every
                ' active EKA within 0.001. E.g. counts 4 and 6 give EKAMin 4; factors 1 and 2
                ' divide both, 3 and 4 do not, so EstepKf = 2. With no active positions, or a zero
                ' count, the loop doesn't run and EstepKf stays 1.
                If EstepPaz = 0 Then
                        'Muss Eingestellt Werden

                    EstepKf = 1
                    For n = 1 To 16
                        If ETraax(n) = "a" Then
                            EstepPa(n) = EKA(n)
                        Else
                            EstepPa(n) = 0
                        End If
                        If ETraax(n) = "a" And EKA(n) < EKAMin Then
                            EKAMin = EKA(n)
                        End If
                    Next
                    For n = 1 To 2
                        If EBTraax(n) = "a" Then
                            EstepBPa(n) = EBKA(n)
                            EstepBBv(n) = EBBzvh(n)
                        Else
                            EstepBPa(n) = 0
                            EstepBBv(n) = 0
                        End If
                    Next
                    'gemeinsamer Teiler finden
                    If EKAMin < 10000000 Then
                        For EKAKf = 1 To EKAMin
                            j = 0
                            For n = 1 To 16
                                If ETraax(n) = "a" Then
                                    EKAdiv = EKA(n) / EKAKf
                                    EKAdivr = CInt(EKAdiv)
                                    If Math.Abs(EKAdiv - EKAdivr) > 0.001 Then
                                        j = j + 1
                                    End If
                                End If
                            Next
                            If j = 0 Then
                                EstepKf = EKAKf

                            End If
                        Next
                    End If

                        ' und gegen 0 n<der Factor selbst
                    EstepKfm = EstepKf
                    ' While EstepPaz is nonzero, later steps keep scaling from this snapshot, so
                    ' ratios between positions survive rounding.
                    EstepPaz = EstepPaz + 1
                End If

                For n = 1 To 16
                    If ETraax(n) = "a" Then
                        fm = "a"
                    End If
                Next

                ' The multiplier grows by 5% rounded, but at least by 1: 2 becomes 3, 40 becomes
                ' 42. Only vz = 1 counts as up; any other value steps down by 5% or at least 1,
                ' never below 1.
                If vz = 1 Then
                    If EstepKfm * 1.05 > EstepKfm + 1 Then
                        EstepKfm = Math.Round(EstepKfm * 1.05)

                    Else
                        EstepKfm = EstepKfm + 1
                    End If
                Else
                    If EstepKfm / 1.05 < EstepKfm - 1 Then
                        EstepKfm = Math.Round(EstepKfm / 1.05)

                    Else
                        EstepKfm = EstepKfm - 1
                    End If
                    If EstepKfm < 1 Then
                        EstepKfm = 1
                    End If
                End If
                If fm <> "i" Then

                    For n = 1 To 16
                        If ETraax(n) = "a" Then
                            ' Each count becomes snapshot / EstepKf * EstepKfm; e.g. counts 4 and
                            ' 6 with EstepKf 2 and multiplier 3 become 6 and 9.
                            fa = Format(CInt(EstepPa(n) / EstepKf * EstepKfm), "####")
                            Call Eingabe("O", n, "Kontrakte", fa, "")
                        End If
                    Next
                    For n = 1 To 2
                        If EBTraax(n) = "a" Then
                            fa = Format(EstepBBv(n) / EstepKf * EstepKfm, "0.######")
                            Call Eingabe("B", n, "Kontraktwert", fa, "")
                        End If
                    Next
                Else
                    ' With no active option positions, each active EBKA is stepped directly by the
                    ' same 5%-or-1 rule and written as Anzahl.
                    For n = 1 To 2
                        If EBTraax(n) = "a" Then
                            If vz > 0 Then
                                If EBKA(n) * 1.05 > EBKA(n) + 1 Then
                                    EBKA(n) = Math.Round(EBKA(n) * 1.05)

                                Else
                                    EBKA(n) = EBKA(n) + 1
                                End If
                            Else
                                If EBKA(n) / 1.05 < EBKA(n) - 1 Then
                                    EBKA(n) = Math.Round(EBKA(n) / 1.05)
                                Else
                                    EBKA(n) = EBKA(n) - 1
                                End If
                            End If


                            fa = Format(EBKA(n), "####")
                            Call Eingabe("B", n, "Anzahl", fa, "")
                        End If
                    Next
                End If
                GrSerber(GP4Skeai)
                Exit Sub
            End If

            If GP9FlDh = "a" And GP4Fkai = "a" And GDhDfkt > 0 Then
                EstepPaz = 0
                ' GDhDfk only changes while GDhDat has not passed GP9PD.
                If GDhDat <= GP9PD Then
                    If vz > 0 Then
                        GDhDfk = GDhDfk + GDhDAef
                    Else
                        GDhDfk = GDhDfk - GDhDAef
                    End If
                    GrSerber("a") 'Refresh

                    GSentw.GSeagb()
                End If
            ElseIf GrFgb1 = "d" AndAlso Straktiv = "a" Then
                EstepPaz = 0
                Dim ai As Integer
                ai = GrTxtznr(0)
                Dim ek As Integer
                ek = EKA(ai)
                ' The count moves by vz and anything below 1 becomes 0, so stepping down from 1
                ' gives 0 and 0 stays 0.
                ek = ek + vz
                If ek < 1 Then
                    ek = 0
                End If
                Dim fa As String
                fa = Format(ek, "###")
                Call Eingabe("O", ai, "Kontrakte", fa, "")
                GrSerber(GP4Skeai)

            End If

        End If
    End Sub
End Module
