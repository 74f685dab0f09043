' Handles mouse interaction and overlay drawing for dChart, a chart with four stacked panels, each
' with a strip below it and slider columns on both sides. DetBer sorts each pointer position into
' a panel and a zone. MouseDown stores the press point, button and zone in MdX, MdY, Butlr and
' RUS, and snapshots either the x window (OTP, UTP) or a panel's y range. MouseMove offsets those
' snapshots to stretch, pan or rescale, and calls Serienbefln or SerienYinit after each change.
' MouseUp commits a right-drag selection or sets the marker, then clears the press state, while
' the wheel handler scales or pans directly. MouseMove sets dFksichtbar and paintai and refreshes,
' so Paint draws the crosshair once and Chartanz and LegFG place value and date labels as chart
' titles 5 to 11.
Partial Public Class BtVerlf
    Inherits System.Windows.Forms.Form

#Region "Funktionen"

    ''' <summary>
    ''' Maps a dChart pixel to three integers. Element 0 is 1 when the point is in any zone, element
    ''' 1 is the panel 1 to 4, and element 2 is the zone kind. Kind 1 is the strip from uypx(n) to
    ''' the next panel's top oypx(n+1), kind 2 is the 30-pixel slider columns beside LZX and RZX,
    ''' and kind 0 is the panel interior. The tests run in that order and the first match returns.
    ''' </summary>
    Private Function DetBer(ByVal xi As Integer, ByVal yi As Integer) As Integer()

        ' A miss returns {0, 1, 0}, so callers must test element 0 before trusting the panel
        ' number in element 1.
        Dim xyz(2) As Integer
        xyz(0) = 0
        xyz(1) = 1
        xyz(2) = 0

        Dim x As Single
        Dim y As Single
        x = xi
        y = yi

        ' Innerhalb des Charts
        If x >= LZX And x <= RZX Then
            ' Bounds are half-open. y = uypx(1) lands in this strip, but y = oypx(2) is excluded
            ' here and also from the strict interior test below, so a point exactly on a panel's
            ' top edge comes back as a miss.
            If y >= uypx(1) And y < oypx(2) Then
                xyz(0) = 1
                xyz(1) = 1
                xyz(2) = 1
                Return xyz
            End If
            If y >= uypx(2) And y < oypx(3) Then
                xyz(0) = 1
                xyz(1) = 2
                xyz(2) = 1
                Return xyz
            End If
            If y >= uypx(3) And y < oypx(4) Then
                xyz(0) = 1
                xyz(1) = 3
                xyz(2) = 1
                Return xyz
            End If
            ' Panel 4 has no following panel, so a fixed 20-pixel strip below it stands in for the
            ' gap.
            If y >= uypx(4) And y < uypx(4) + 20 Then
                xyz(0) = 1
                xyz(1) = 4
                xyz(2) = 1
                Return xyz
            End If
        End If

        ' Cursor im Slider rechts
        If x >= RZX And x < RZX + 30 Then
            If y >= oypx(1) And y < uypx(1) Then
                xyz(0) = 1
                xyz(1) = 1
                xyz(2) = 2
                Return xyz
            End If
            If y >= oypx(2) And y < uypx(2) Then
                xyz(0) = 1
                xyz(1) = 2
                xyz(2) = 2
                Return xyz
            End If
            If y >= oypx(3) And y < uypx(3) Then
                xyz(0) = 1
                xyz(1) = 3
                xyz(2) = 2
                Return xyz
            End If
            If y >= oypx(4) And y < uypx(4) Then
                xyz(0) = 1
                xyz(1) = 4
                xyz(2) = 2
                Return xyz
            End If
        End If

        ' Cursor im Slider links
        If x <= LZX And x > LZX - 30 Then
            If y >= oypx(1) And y < uypx(1) Then
                xyz(0) = 1
                xyz(1) = 1
                xyz(2) = 2
                Return xyz
            End If
            If y >= oypx(2) And y < uypx(2) Then
                xyz(0) = 1
                xyz(1) = 2
                xyz(2) = 2
                Return xyz
            End If
            If y >= oypx(3) And y < uypx(3) Then
                xyz(0) = 1
                xyz(1) = 3
                xyz(2) = 2
                Return xyz
            End If
            If y >= oypx(4) And y < uypx(4) Then
                xyz(0) = 1
                xyz(1) = 4
                xyz(2) = 2
                Return xyz
            End If
        End If

        ' Innerhalb des Chart, innerhalb der Diagrammflächen
        If x >= LZX And x <= RZX Then
            If y > oypx(1) And y < uypx(1) Then
                xyz(0) = 1
                xyz(1) = 1
                xyz(2) = 0
            ElseIf y > oypx(2) And y < uypx(2) Then
                xyz(0) = 1
                xyz(1) = 2
                xyz(2) = 0
            ElseIf y > oypx(3) And y < uypx(3) Then
                xyz(0) = 1
                xyz(1) = 3
                xyz(2) = 0
            ElseIf y > oypx(4) And y < uypx(4) Then
                xyz(0) = 1
                xyz(1) = 4
                xyz(2) = 0
            End If
        End If

        DetBer = xyz
    End Function
    ''' <summary>
    ''' Records the press point in MdX/MdY, the button in Butlr and the zone in RUS. It also
    ''' snapshots the values MouseMove later offsets: the x window into ZMi/ZMa, or a slider panel's
    ''' displayed y range into YZMi/YZMa.
    ''' </summary>
    Private Sub dChart_MouseDown(sender As Object, e As MouseEventArgs) Handles dChart.MouseDown

        If Grst = 0 Then Exit Sub

        Dim n As Integer
        Dim m As MouseButtons = e.Button

        ' When both buttons are reported, the right-button test runs last and wins, giving Butlr =
        ' 2; the other handlers use the same rule.
        Butlr = 0
        If (m And MouseButtons.Left) <> 0 Then
            Butlr = 1
        End If
        If (m And MouseButtons.Right) <> 0 Then
            Butlr = 2
        End If
        MdX = e.X
        MdY = e.Y

        RUS = DetBer(MdX, MdY)
        ' Yes Bereich, Yes Rechter-Cursor, Maustaste Links 
        If RUS(0) = 1 And RUS(2) = 1 And Butlr = 1 Then
            ZMa = UTP
            ZMi = OTP
            Exit Sub
        End If

        ' Yes Bereich, Yes Skalierungs-Cursor, Maustaste Links 
        If RUS(0) = 1 And RUS(2) = 2 And Butlr = 1 Then

            n = RUS(1)

            If n >= 1 And n <= 4 Then
                ' YZMi takes the upper displayed bound YOd and YZMa the lower YUd, as the slider
                ' formulas in MouseMove expect.
                YZMi = YOd(n)
                YZMa = YUd(n)
                Exit Sub
            End If

        End If

        ' Yes Bereich, No Cursor, Maustaste Links
        If RUS(0) = 1 And RUS(2) = 0 And Butlr = 1 Then
            ZMa = UTP
            ZMi = OTP
            Exit Sub
        End If

        ' Yes Bereich, No Cursor, Maustaste Right
        If RUS(0) = 1 And RUS(2) = 0 And Butlr = 2 Then
            ZMa = UTP
            ZMi = OTP
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Commits a right-button drag inside a panel as the new x window, or treats a right click
    ''' without movement as picking a marker index, then clears the press state.
    ''' </summary>
    Private Sub dChart_MouseUp(sender As Object, e As MouseEventArgs) Handles dChart.MouseUp

        If Grst = 0 Then Exit Sub

        Dim h1 As Integer
        Dim h2 As Integer

        Dim m As MouseButtons = e.Button
        Butlr = 0
        If (m And MouseButtons.Left) <> 0 Then
            Butlr = 1
        End If
        If (m And MouseButtons.Right) <> 0 Then
            Butlr = 2
        End If

        Dim RCS() As Integer
        RCS = DetBer(e.X, e.Y)

        ' Yes Bereich, No Cursor, Maustaste Right
        If RCS(0) <> 0 Then
            ' More than 20 pixels of horizontal travel counts as a range selection. The far edge
            ' comes from XC, the last MouseMove position, not from e.X.
            If RCS(2) = 0 And Butlr = 2 And Math.Abs(e.X - MdX) > 20 Then

                ' The pixel further right supplies OTP and the one further left supplies UTP,
                ' whichever way the drag went.
                If XC >= MdX Then
                    h1 = PixIx(XC)
                    h2 = PixIx(MdX)
                Else
                    h1 = PixIx(MdX)
                    h2 = PixIx(XC)
                End If

                UTP = h2
                OTP = h1
                Serienbefln()
            End If
            ' Under 3 pixels in both directions counts as a click; travel between 3 and 20 pixels
            ' does neither.
            If RCS(2) = 0 And Butlr = 2 And Math.Abs(e.X - MdX) < 3 And Math.Abs(e.Y - MdY) < 3 Then
                Dim iii As Integer = PixIx(e.X)
                ' The index is capped at XH0lgDIx. It becomes the marker XH0TrBg only when it lies
                ' inside UTP..OTP and XH0 at that index is 0.
                If iii > XH0lgDIx Then iii = XH0lgDIx
                If iii >= UTP And iii <= OTP AndAlso XH0(iii) = 0 Then

                    If iii > XH0lgDIx Then iii = XH0lgDIx
                    XH0TrBg = iii
                    XH0TrDt = XDt(iii)
                    If YaDtF(XH0TrBg) = 1 Then Serienbefln()
                    If AwP1BFlT = "a"c Then AwP1LDt.Text = DItS(XH0TrDt, 7) Else AwP1LDt.Text = " -  -  - "
                End If
            End If
        End If
        ' Resetting to -1 turns off the left-drag branches in MouseMove, which require MdX and MdY
        ' above 0.
        MdX = -1
        MdY = -1
        Butlr = 0
    End Sub
    ''' <summary>
    ''' Swallows wheel events from the form and the listed controls by setting Handled. When the
    ''' last known chart position is in a zone, it moves focus to dChart so later wheel turns reach
    ''' dChart_MouseWheel.
    ''' </summary>
    Private Sub BtVerlf_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel, AwP1C1B.MouseWheel, AwP1C2B.MouseWheel, AwP1C2A.MouseWheel, AwP1CDf.MouseWheel, AwP1C1A.MouseWheel

        ' Wenn der Cursor im Chart ist und das dChart im Focus, kommt das Wheel-Event von dort
        Dim ehe As HandledMouseEventArgs = CType(e, HandledMouseEventArgs)
        ehe.Handled = True
        ' dChart_MouseLeave clears dChartFocus, so focus is taken again on each re-entry.
        If dChartFocus <> 1 Then
            If DetBer(XC, YC)(0) = 1 Then
                dChartFocus = 1
                dChart.Focus()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Also wired to the form's MouseMove. Any movement over the form outside dChart therefore
    ''' hides the crosshair, restores the system cursor through CurSiUs, hides titles 5 to 11 and
    ''' drops the focus flag.
    ''' </summary>
    Private Sub dChart_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseMove, dChart.MouseLeave

        If Grst = 0 Then Exit Sub

        dFksichtbar = 0

        CurSiUs()
        LegFGu()

        dChartFocus = 0

    End Sub

    ''' <summary>
    ''' Depending on the zone of the press point (RUS) and of the current point, it stretches the x
    ''' window, rescales a panel's y range or pans the window. It then updates the crosshair flags,
    ''' the titles and the info display, and repaints.
    ''' </summary>
    Private Sub dChart_MouseMove(sender As Object, e As MouseEventArgs) Handles dChart.MouseMove

        If Grst = 0 Then Exit Sub

        Dim xuy As Integer
        ' Zoomf blocks re-entry while an earlier move is still being processed; both exit paths
        ' below clear it again.
        If Zoomf > 0 Then Exit Sub
        Zoomf = 1

        Dim m As MouseButtons = e.Button
        Butlr = 0
        If (m And MouseButtons.Left) <> 0 Then
            Butlr = 1
        End If
        If (m And MouseButtons.Right) <> 0 Then
            Butlr = 2
        End If


        XC = e.X   ' Aktuelle Mauskoordinaten
        YC = e.Y

        ' Yes Bereich, Yes Max. Min, Yes Cursor
        Dim RCS() As Integer
        RCS = DetBer(XC, YC)

        ' Outside every zone, the info display falls back to the last index XH0lgDIx and the
        ' crosshair is hidden.
        If RCS(0) = 0 Then
            AwFkAsgb(XH0lgDIx)
            dFksichtbar = 0
            Zoomf = 0
            Exit Sub
        End If

        Dim xVorx As Integer
        ' Xab is the drag distance in data indices, taken as press index minus current index.
        xVorx = PixIx(MdX)
        xuy = PixIx(XC)
        Dim Xab As Integer = xVorx - xuy  ' Delta Startx zu jetzt x

        ' Yes sind in einem Korridor der eigenen Y-Messwerte
        ' Yes ziehe/schiebe das Steuerdiagramm

        Dim Yg As Single
        Dim WA As Single
        Dim Ya As Single
        Dim YoNeu As Single
        Dim YuNeu As Single
        Dim Dts() As Single
        ' Left-drag adjustments need a recorded press, meaning MdX and MdY above 0.
        If MdX > 0 And MdY > 0 And Butlr = 1 Then
            ' Yes Bereich, Yes Rechter-Cursor, Bewegung mit Maustatste links
            If RCS(2) = 1 And RUS(2) = 1 Then

                If RCS(1) >= 1 And RCS(1) <= 4 Then

                    OTP = ZMi + Xab
                    UTP = ZMa - Xab

                    If OTP > XH0eIx Then OTP = XH0eIx
                    If UTP < 0 Then UTP = 0

                    Serienbefln()
                End If
            End If

            ' Yes Bereich, Yes Skalierungs-Cursor, Bewegung  mit Maustatste links
            If RCS(0) = 1 And RCS(2) = 2 And RUS(2) = 2 And Butlr = 1 Then
                ReDim Dts(5)

                If RCS(1) = 1 And RCS(2) = 2 And RUS(2) = 2 Then
                    ' WA = 1 + 2*(upward drag)/(panel height), and the new range keeps its centre
                    ' with span old*(2 - WA). Range 0..10 dragged up a quarter of the height gives
                    ' WA 1.5, YuNeu -2.5 and a new range of 2.5..7.5; dragging down widens it.
                    WA = 1 + (MdY - YC) * 2 / (uypx(1) - oypx(1))
                    Ya = (YZMi - YZMa) * WA
                    YuNeu = (YZMi - YZMa - Ya) / 2
                    YoNeu = YZMi + YuNeu
                    Yg = YZMa - YuNeu
                    ' The new range is kept only while its top stays above YO(n) and its bottom
                    ' below YU(n). Otherwise dGskalier is given YU(n) and YO(n), and its elements
                    ' 2, 3 and 4 become YUd, YOd and YGLd.
                    If YoNeu > YO(1) And Yg < YU(1) Then
                        YUd(1) = Yg
                        YOd(1) = YoNeu
                    Else
                        Dts(0) = YU(1)
                        Dts(1) = YO(1)
                        Dts(2) = 0
                        Dts(3) = 0
                        Dts(4) = 0
                        Dts = dGskalier(Dts)
                        YUd(1) = Dts(2)
                        YOd(1) = Dts(3)
                        YGLd(1) = Dts(4)
                    End If
                    ' SerienYinit runs after every y-range change, here and in dChart_MouseWheel.
                    SerienYinit()
                End If

                ' Panels 2 to 4 repeat the panel 1 calculation with their own pixel heights and
                ' limits.
                If RCS(1) = 2 And RCS(2) = 2 And RUS(2) = 2 Then
                    WA = 1 + (MdY - YC) * 2 / (uypx(2) - oypx(2))
                    Ya = (YZMi - YZMa) * WA
                    YuNeu = (YZMi - YZMa - Ya) / 2
                    YoNeu = YZMi + YuNeu
                    Yg = YZMa - YuNeu
                    If YoNeu > YO(2) And Yg < YU(2) Then
                        YUd(2) = Yg
                        YOd(2) = YoNeu
                    Else
                        Dts(0) = YU(2)
                        Dts(1) = YO(2)
                        Dts(2) = 0
                        Dts(3) = 0
                        Dts(4) = 0
                        Dts = dGskalier(Dts)
                        YUd(2) = Dts(2)
                        YOd(2) = Dts(3)
                        YGLd(2) = Dts(4)
                    End If
                    SerienYinit()

                End If

                If RCS(1) = 3 And RCS(2) = 2 And RUS(2) = 2 Then
                    WA = 1 + (MdY - YC) * 2 / (uypx(3) - oypx(3))
                    Ya = (YZMi - YZMa) * WA
                    YuNeu = (YZMi - YZMa - Ya) / 2
                    YoNeu = YZMi + YuNeu
                    Yg = YZMa - YuNeu
                    If YoNeu > YO(3) And Yg < YU(3) Then
                        YUd(3) = Yg
                        YOd(3) = YoNeu
                    Else
                        Dts(0) = YU(3)
                        Dts(1) = YO(3)
                        Dts(2) = 0
                        Dts(3) = 0
                        Dts(4) = 0
                        Dts = dGskalier(Dts)
                        YUd(3) = Dts(2)
                        YOd(3) = Dts(3)
                        YGLd(3) = Dts(4)
                    End If
                    SerienYinit()
                End If

                If RCS(1) = 4 And RCS(2) = 2 And RUS(2) = 2 Then
                    WA = 1 + (MdY - YC) * 2 / (uypx(4) - oypx(4))
                    Ya = (YZMi - YZMa) * WA
                    YuNeu = (YZMi - YZMa - Ya) / 2
                    YoNeu = YZMi + YuNeu
                    Yg = YZMa - YuNeu
                    If YoNeu > YO(4) And Yg < YU(4) Then
                        YUd(4) = Yg
                        YOd(4) = YoNeu
                    Else
                        Dts(0) = YU(4)
                        Dts(1) = YO(4)
                        Dts(2) = 0
                        Dts(3) = 0
                        Dts(4) = 0
                        Dts = dGskalier(Dts)
                        YUd(4) = Dts(2)
                        YOd(4) = Dts(3)
                        YGLd(4) = Dts(4)
                    End If
                    SerienYinit()
                End If

            End If
        End If

        ' Yes Bereich, No Cursor, Bewegung mit Maustatste links
        Dim XAx As Integer
        Dim XBx As Integer
        Dim xa As Integer


        ' Panel drag pans: both ends move by Xab from the press snapshots, so the width is kept.
        ' Any overshoot past XH0eIx or below 0 is shifted back onto both ends. With XH0eIx 1000,
        ' ZMi 990, ZMa 790 and Xab 25, the ends become 1015/815, then 1000/800.
        If RCS(2) = 0 And Butlr = 1 And RUS(0) = 1 And RUS(2) = 0 Then

            XAx = ZMi + Xab
            XBx = ZMa + Xab

            If XAx > XH0eIx Or XBx < 0 Then
                If XAx > XH0eIx Then
                    xa = XAx - XH0eIx
                    XAx = XH0eIx
                    XBx = XBx - xa
                ElseIf XBx < 0 Then
                    xa = 0 - XBx
                    XBx = 0
                    XAx = XAx + xa
                End If
            End If

            OTP = XAx
            UTP = XBx

            Serienbefln()

        End If

        Dim flgf As Integer = 0

        ' Yes Bereich, Yes Maus bewegt
        If MdXm < 0 Or MdYm < 0 Then
            flgf = 1
        End If

        If MdXm > 0 Or MdYm > 0 Then
            If Math.Abs(MdXm - XC) > 6 Or Math.Abs(MdYm - YC) > 6 Then
                MdXm = -1
                MdYm = -1
                flgf = 1
            Else
                flgf = 0
            End If
        End If


        ' Yes Bereich, No cursor, BTngn 2, in Bewegung 
        If RCS(0) = 1 And RCS(2) = 0 And Butlr = 2 Then
            flgf = 0
        End If

        ' paintai = 1 lets the next Paint draw the overlay once; Paint resets it to 0.
        If RCS(2) = 0 And flgf = 1 Then
            dFksichtbar = 1
            paintai = 1
        Else
            dFksichtbar = 0
            paintai = 1

        End If
        ' Titles are built for the index under the pointer, but the info display is capped at
        ' XH0lgDIx when the pointer's date lies beyond it.
        Dim ix As Integer = PixIx(XC)
        Chartanz(ix)

        Dim ii As Integer
        If XDt(ix) > XDt(XH0lgDIx) Then
            ii = XH0lgDIx
        Else
            ii = ix
        End If
        AwFkAsgb(ii)


        ' Redraw the chart with current mouse location 
        dChart.Refresh()

        ' CurSiUs runs after the refresh, once dFksichtbar has its final value for this move.
        CurSiUs()

        Zoomf = 0

    End Sub
    ''' <summary>
    ''' Hides the system cursor while the full-line crosshair (dChBFk = "a") is visible over a panel
    ''' interior, and shows it otherwise. Cursorfl records the state ("s" shown, "u" hidden), so
    ''' Hide and Show are called only on a change and stay paired.
    ''' </summary>
    Private Sub CurSiUs()

        ' Reads the live mouse position; the local XC and YC shadow the form fields of the same
        ' names, which stay untouched.
        Dim MPos As Point = dChart.PointToClient(MousePosition)
        Dim XC As Integer = MPos.X
        Dim YC As Integer = MPos.Y
        Dim yrg() As Integer = DetBer(XC, YC)

        ' Yes Bereich, Yes Maus bewegt, Yes Sichtbarkeit des Cursors
        If dFksichtbar = 1 And yrg(0) = 1 And yrg(2) = 0 And dChBFk = "a"c Then
            If Cursorfl = "s"c Then
                Cursorfl = "u"c
                Cursor.Hide()
            End If
        Else
            If Cursorfl = "u"c Then
                Cursorfl = "s"c
                Cursor.Show()
            End If
        End If

    End Sub
    ''' <summary>
    ''' Restores the full x window 0..XH0eIx. It uses MdX/MdY from the second MouseDown of the
    ''' double click, because WinForms raises DoubleClick before that click's MouseUp clears them.
    ''' </summary>
    Private Sub dChart_DoubleClick(sender As Object, e As EventArgs) Handles dChart.DoubleClick

        If Grst = 0 Then Exit Sub
        Dim RCS() As Integer = DetBer(MdX, MdY)

        ' Yes Bereich, No Cursor, Maustaste Links doppelt
        If RCS(0) = 1 And RCS(2) = 0 Then
            OTP = XH0eIx
            UTP = 0
            Serienbefln()
            Exit Sub
        End If

    End Sub
    ''' <summary>
    ''' Over a strip the wheel widens or narrows the x window symmetrically, over a slider it scales
    ''' that panel's y range by about 10 percent, and over a panel interior it pans. Nothing happens
    ''' while a button is held.
    ''' </summary>
    Private Sub dChart_MouseWheel(sender As Object, e As MouseEventArgs) Handles dChart.MouseWheel

        If Grst = 0 Then Exit Sub

        Dim zoff As Integer
        Dim Wd As Integer
        Dim bb As Integer
        Dim aa As Integer
        Dim wdf As Integer

        If Butlr <> 0 Then Exit Sub

        ' Mausvorgeschichte Zoom
        If MdXm < 0 Or MdYm < 0 Then
            MdXm = e.X
            MdYm = e.Y
        End If

        ' Zoomgeschwindigkeit

        zoff = CInt(Math.Sqrt(Math.Abs(2 * (OTP - UTP) \ 100)))
        If zoff = 0 Then zoff = 1

        Wd = e.Delta
        ' A forward turn (positive Delta) makes the step negative.
        If Wd > 0 Then
            zoff = 0 - zoff
        End If

        Dim FEa() As Integer

        FEa = DetBer(e.X, e.Y)

        If FEa(0) = 0 Then Exit Sub

        ' Yes Bereich, Yes Cursor, Maus-Wheel
        If FEa(2) = 1 Then

            ' Wenn die Scheibe nicht bei OTP steht
            If OTP < UTP Then
                OTP = XH0eIx
                UTP = 0
            End If

            ' d.h. nach oben, sichtbarer Bereich scrollt nach oben, d.h. in Richtung Historie
            bb = OTP + zoff
            aa = UTP - zoff

            If bb < aa Then Exit Sub

            OTP = bb
            UTP = aa

            If OTP > XH0eIx Then OTP = XH0eIx
            If UTP < 0 Then UTP = 0

            Serienbefln()
        End If

        Dim DVs(5) As Single
        Dim Dts() As Single
        Dim eingf As Single

        ' A forward turn gives a factor of 1.1, a backward turn 1/1.1.
        If Wd > 0 Then
            eingf = 1.1
        Else
            eingf = 1 / 1.1
        End If

        ' Yes Bereich, Yes Skalierungs-Cursor, Maus-Wheel
        Dim b1 As Single
        Dim Ya As Single
        Dim YoNeu As Single
        Dim YuNeu As Single
        If FEa(1) = 1 And FEa(2) = 2 Then

            ' New span = old span*(2 - eingf) about the same centre, so a span of 100 becomes 90
            ' forward and about 109.1 backward. The same acceptance test and dGskalier fallback as
            ' in MouseMove follow.
            b1 = (YOd(1) - YUd(1)) * eingf
            Ya = (YOd(1) - YUd(1) - b1) / 2

            YoNeu = YOd(1) + Ya
            YuNeu = YUd(1) - Ya

            If YoNeu > YO(1) And YuNeu < YU(1) Then
                YUd(1) = YuNeu
                YOd(1) = YoNeu
            Else
                DVs(0) = YU(1)
                DVs(1) = YO(1)
                DVs(2) = 0
                DVs(3) = 0
                DVs(4) = 0
                Dts = dGskalier(DVs)
                YUd(1) = Dts(2)
                YOd(1) = Dts(3)
                YGLd(1) = Dts(4)
            End If

            SerienYinit()
        End If

        If FEa(1) = 2 And FEa(2) = 2 Then

            b1 = (YOd(2) - YUd(2)) * eingf
            Ya = (YOd(2) - YUd(2) - b1) / 2

            YoNeu = YOd(2) + Ya
            YuNeu = YUd(2) - Ya

            If YoNeu > YO(2) And YuNeu < YU(2) Then
                YUd(2) = YuNeu
                YOd(2) = YoNeu
            Else
                DVs(0) = YU(2)
                DVs(1) = YO(2)
                DVs(2) = 0
                DVs(3) = 0
                DVs(4) = 0
                Dts = dGskalier(DVs)
                YUd(2) = Dts(2)
                YOd(2) = Dts(3)
                YGLd(2) = Dts(4)
            End If

            SerienYinit()
        End If

        If FEa(1) = 3 And FEa(2) = 2 Then
            b1 = (YOd(3) - YUd(3)) * eingf
            Ya = (YOd(3) - YUd(3) - b1) / 2

            YoNeu = YOd(3) + Ya
            YuNeu = YUd(3) - Ya

            If YoNeu > YO(3) And YuNeu < YU(3) Then
                YUd(3) = YuNeu
                YOd(3) = YoNeu
            Else
                DVs(0) = YU(3)
                DVs(1) = YO(3)
                DVs(2) = 0
                DVs(3) = 0
                DVs(4) = 0
                Dts = dGskalier(DVs)
                YUd(3) = Dts(2)
                YOd(3) = Dts(3)
                YGLd(3) = Dts(4)
            End If

            SerienYinit()
        End If

        If FEa(1) = 4 And FEa(2) = 2 Then

            b1 = (YOd(4) - YUd(4)) * eingf
            Ya = (YOd(4) - YUd(4) - b1) / 2

            YoNeu = YOd(4) + Ya
            YuNeu = YUd(4) - Ya

            If YoNeu > YO(4) And YuNeu < YU(4) Then
                YUd(4) = YuNeu
                YOd(4) = YoNeu
            Else
                DVs(0) = YU(4)
                DVs(1) = YO(4)
                DVs(2) = 0
                DVs(3) = 0
                DVs(4) = 0
                Dts = dGskalier(DVs)
                YUd(4) = Dts(2)
                YOd(4) = Dts(3)
                YGLd(4) = Dts(4)
            End If
            SerienYinit()
        End If

        ' Yes Bereich, No Cursor, Maus-Wheel, Zoom-Gate
        If FEa(2) = 0 Then

            dFksichtbar = 0
            ' d.h. Scheibe ist nicht bei OTP
            If OTP < UTP Then
                OTP = XH0eIx
                UTP = 0
            End If

            ' d.h. nach oben, sichtbarer Bereich scrollt nach oben, d.h. in Richtung Historie
            bb = OTP + zoff
            aa = UTP + zoff

            If bb < aa Then Exit Sub

            If bb > XH0eIx Then
                wdf = bb - XH0eIx
                bb = XH0eIx
                aa = aa - wdf
            ElseIf aa < 0 Then
                wdf = 0 - aa
                aa = 0
                bb = bb + wdf
            End If

            If bb > XH0eIx Or aa < 0 Then Exit Sub

            OTP = bb
            UTP = aa

            Serienbefln()
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Draws overlays on the chart: the marker line at XH0TrBg, the right-drag selection band and
    ''' the crosshair. Apart from the marker, drawing happens only when MouseMove has set paintai to
    ''' 1, and paintai is cleared afterwards, so later repaints omit the crosshair.
    ''' </summary>
    Private Sub dChart_Paint(sender As Object, e As PaintEventArgs) Handles dChart.Paint

        If Grst = 0 Then Exit Sub

        If StrAusw = "i"c Then Exit Sub
        If GP4linai = "i"c Then dChartCF1 = dChartCF1A

        Dim myPen As Pen
        myPen = New Pen(dChartCF1, 1)
        Dim X1 As Integer
        Dim X2 As Integer
        Dim Y1 As Integer
        Dim Y2 As Integer
        Dim yv As Integer
        Dim i As Integer

        Dim g As Graphics = e.Graphics

        Dim RCS() As Integer
        RCS = DetBer(XC, YC)
        ' Yes Zeit bei XH0TrBg vorhanden, Yes Marker einzeichnen
        If AwP1BFlT = "a"c And XH0TrBg > 0 Then
            Dim XH0xpt As Integer
            XH0xpt = IxPix(XH0TrBg)
            If XH0xpt > LZX + 3 And XH0xpt < (RZX - 3) Then

                If dChBDt = "a"c And RCS(0) = 1 Then yv = 16 Else yv = 0

                For i = 1 To 4
                    Y1 = oypx(i)
                    Y2 = uypx(i) - 2

                    g.DrawLine(dChartNFf1, XH0xpt, Y1 + 1 + yv, XH0xpt, Y2)
                Next
            End If
        End If

        ' Yes wenn der X-/Y-Cursor gerade nicht benutzt wird ist das PBXt egal
        If paintai = 0 Then myPen.Dispose() : Exit Sub

        If RCS(0) = 0 Then
            paintai = 0
            myPen.Dispose()
            Exit Sub
        End If

        ' Orders the press point and the current point so the band below has a non-negative width.
        If XC >= MdX Then
            X1 = MdX
            X2 = XC
        Else
            X1 = XC
            X2 = MdX
        End If
        If YC >= MdY Then
            Y1 = MdY
            Y2 = YC
        Else
            Y1 = YC
            Y2 = MdY
        End If

        ' Yes Bereich, no cursor, Zielbereich wird angezeigt
        If RCS(2) = 0 And Butlr = 2 And dFksichtbar = 0 Then

            For i = 1 To 4
                Y1 = oypx(i)
                Y2 = uypx(i)

                Dim RectF As New Rectangle(X1, Y1, X2 - X1 + 1, Y2 - Y1)
                g.FillRectangle(dChartZFf, RectF)

                ' Cursorlinien
                g.DrawLine(dChartZFf1, XC, Y1, XC, Y2)
                g.DrawLine(dChartZFf1, MdX, Y1, MdX, Y2)
            Next

        End If

        ' Draws a vertical line in every other panel. In the panel under the pointer it draws a
        ' full horizontal and vertical line when dChBFk is "a", otherwise short ticks at the panel
        ' edges: 10 pixels left, right and top, and 7 at the bottom.
        If dFksichtbar = 1 Then

            If dChBDt = "a"c Then yv = 16 Else yv = 0

            For i = 1 To 4
                Y1 = oypx(i)
                Y2 = uypx(i) - 2
                If RCS(1) <> i Then g.DrawLine(myPen, XC, Y1 + 1 + yv, XC, Y2)

                ' Yes Bereich, No Cursor, Y1-Koordinaten Datenzeile
                If RCS(0) = 1 And RCS(1) = i And RCS(2) = 0 Then

                    If dChBFk = "a"c Then
                        ' Horizontale Linie und kleine vertikale 
                        g.DrawLine(myPen, LZX + 1, YC, RZX - 2, YC)
                        g.DrawLine(myPen, XC, Y1 + 1 + yv, XC, Y2)
                    Else
                        ' Horizontale Linie und kleine vertikale 
                        g.DrawLine(myPen, LZX + 1, YC, LZX + 11, YC)
                        g.DrawLine(myPen, RZX - 12, YC, RZX - 2, YC)
                        g.DrawLine(myPen, XC, Y1 + yv + 1, XC, Y1 + yv + 11)
                        g.DrawLine(myPen, XC, Y2, XC, Y2 - 7)
                    End If


                End If

            Next

        End If
        paintai = 0
        myPen.Dispose()
    End Sub
    ''' <summary>
    ''' While the crosshair is visible, fills titles 5 to 11 for data index OUXi. These show the y
    ''' value at the pointer on both sides of the plot, a date label below panel 1, and, when dChBDt
    ''' is "a", a line of series values at the top of each panel. Otherwise the titles are hidden.
    ''' </summary>
    Private Sub Chartanz(ByVal OUXi As Integer)

        Dim TbVX As Single
        Dim XPos As Single
        Dim YPos As Single
        Dim XWd As Single
        Dim YHg As Single
        Dim Hgt As Single
        Dim svb As String
        Dim ibie As Integer
        Dim cor As Color
        Dim FEa() As Integer


        FEa = DetBer(XC, YC)

        If FEa(0) = 0 Then Exit Sub

        Dim f As New StringFormat

        If dFksichtbar = 1 Then
            f.Alignment = StringAlignment.Center

            If FEa(1) <> 0 Then
                ' The pointer's y is interpolated linearly within the panel. With uypx 300, oypx
                ' 100, YC 250 and range 0..40, the fraction is 50/200 = 0.25 and the value is 10.
                ' XWd first holds the panel top, then the fraction; a height under 1 is treated as
                ' 1.
                YPos = uypx(FEa(1))
                XWd = oypx(FEa(1))
                TbVX = YUd(FEa(1))
                YHg = YOd(FEa(1))

                Hgt = YPos - XWd
                If Hgt < 1 Then Hgt = 1

                XWd = (YPos - YC) / Hgt
                XPos = TbVX + (YHg - TbVX) * XWd

                ' Non-negative values use dChartVSF, negative ones dChartFrb.
                svb = AzStr(XPos)
                If XPos >= 0 Then
                    cor = dChartVSF
                Else
                    cor = dChartFrb
                End If


                ' Title 6 starts just right of RZX and title 7 ends at LZX.
                If paintai = 1 Then LegFG(6, CInt(RZX) + 2, YC - 8, svb, "r"c, 1, 16, cor, 0, -1)
                If paintai = 1 Then LegFG(7, CInt(LZX) - 1, YC - 8, svb, "l"c, 1, 16, cor, 0, -1)

                ibie = XDt(OUXi)
                ' The label joins the DtWTges text with the number of indices from OUXi to XH0eIx.
                ' Labels beginning with Sun or Sat get dChartRnh.
                svb = DtWTges(ibie, OUXi) & " - " & XH0eIx - OUXi

                If Mid(svb, 1, 3) = "Sun" Or Mid(svb, 1, 3) = "Sat" Then
                    cor = dChartRnh
                Else
                    cor = dChartVSF
                End If
                If paintai = 1 Then LegFG(5, XC, CInt(uypx(1) + 2), svb, "m"c, 1, 16, cor, 1, -1)

                ' Yes unteres, Yes gleichen Font verwenden
                If dChBDt = "a"c And paintai = 1 Then

                    svb = "Clc.B. " & AzStr(YH0Bg(OUXi)) & "  O: " & AzStr(YH0Op(OUXi)) & "  H: " & AzStr(YH0Hi(OUXi)) & _
                             "  L: " & AzStr(YH0Lo(OUXi)) & "  C: " & AzStr(YH0Cl(OUXi))

                    LegFG(8, XC, CInt(oypx(1) + 1), svb, "m"c, 1, 16, dChartVSF, 2, 1)

                    svb = "P/L " & AzStr(YH0G(OUXi))

                    LegFG(9, XC, CInt(oypx(2) + 1), svb, "m"c, 1, 16, dChartVSF, 2, 2)

                    svb = "Pos.A: " & AzStr(YH0IA(OUXi)) & "  Pos.B: " & AzStr(YH0IB(OUXi))

                    LegFG(10, XC, CInt(oypx(3) + 2), svb, "m"c, 1, 16, dChartVSF, 2, 3)


                    svb = "Diff.A/B - A: " & AzStr(YH0Id(OUXi))

                    LegFG(11, XC, CInt(oypx(4) + 2), svb, "m"c, 1, 16, dChartVSF, 2, 4)
                End If
            End If

        Else

            LegFGu()

        End If
        f.Dispose()

    End Sub
    ''' <summary>
    ''' Picks the number of decimals by magnitude: 1234.4 becomes 1234, 12.3 becomes 12.30 and 0.5
    ''' becomes 0.5000, with the current culture's separators.
    ''' </summary>
    Private Function AzStr(ByVal Eg As Single) As String
        Dim EGs As String = "0.00"
        Dim ag As Single = Math.Abs(Eg)
        If ag >= 1000 Then EGs = "0"
        If ag < 1 Then EGs = "0.0000"
        AzStr = Format(Eg, EGs)
    End Function
    ''' <summary>
    ''' Titles 5 to 11 are the overlay labels set by LegFG. Nothing is hidden while StrAusw is "i",
    ''' the same condition under which Paint draws nothing.
    ''' </summary>
    Private Sub LegFGu()
        If StrAusw = "i"c Then Exit Sub
        For v As Integer = 5 To 11
            dChart.Titles(v).Visible = False
        Next
    End Sub
    ''' <summary>
    ''' Shows title l as a label anchored at pixel (X, Y), or hides it when vis is 0. Pixels are
    ''' converted to the chart's 0..100 percentage coordinates, with the width estimated from the
    ''' text length. lrm "l" puts the right edge at X, "m" centres the label, and any other value
    ''' puts the left edge at X.
    ''' </summary>
    Private Sub LegFG(ByVal l As Integer, ByVal X As Integer, ByVal Y As Integer, _
                ByVal Tx As String, ByVal lrm As Char, ByVal vis As Integer, ByVal HPix As Integer, _
                ByVal Col As Color, ByVal Sb As Integer, ByVal Fld As Integer)

        Dim Ha As Single
        Dim Wa As Single
        Dim bt As Single
        Dim bx As Single
        Dim Za As Single
        Dim Wr As Single

        If vis = 0 Then
            dChart.Titles(l).Visible = False
        Else

            dChart.Titles(l).Visible = True


            Ha = HPix * 100 / dChart.Height

            ' Estimated width is 15 pixels plus 5 per character, so a 10-character text is 65
            ' pixels wide and bx is 32.5.
            bt = 15 + 5 * Len(Tx)

            bx = bt / 2
            Wa = bt * 100 / dChart.Width

            ' Sb 1 keeps X at least bx inside LZX..RZX, and Sb 2 also leaves 70 extra pixels on
            ' the left. Assigning the Single sums to the Integer X rounds them.
            If Sb = 1 Then
                If X < LZX + bx Then
                    X = LZX + bx
                ElseIf X > RZX - bx Then
                    X = RZX - bx
                End If
            End If
            If Sb = 2 Then
                If X < LZX + bx + 70 Then
                    X = LZX + bx + 70
                ElseIf X > RZX - bx Then
                    X = RZX - bx
                End If
            End If

            ' Converts to percentages of the control size: X 400 on an 800-pixel-wide chart gives
            ' Za 50.
            Za = X * 100 / dChart.Width
            Wr = Y * 100 / dChart.Height

            If lrm = "l"c Then Za = Za - Wa
            If lrm = "m"c Then Za = Za - Wa / 2

            ' Absicherung auf gültigen Wertebereich
            If Za < 0 Then Za = 0
            If Za > 100 Then Za = 100
            If Wr < 0 Then Wr = 0
            If Wr > 100 Then Wr = 100

            If Wa < 0 Then Wa = 0
            If Wa > 100 Then Wa = 100
            If Ha < 0 Then Ha = 0
            If Ha > 100 Then Ha = 100

            ' DtAzHgTr receives the label's horizontal extent in percent, together with Fld and l.
            DtAzHgTr(Za, Za + Wa, Fld, l)

            dChart.Titles(l).Position.X = Za
            dChart.Titles(l).Position.Y = Wr
            dChart.Titles(l).Position.Width = Wa
            dChart.Titles(l).Position.Height = Ha
            dChart.Titles(l).Alignment = ContentAlignment.TopCenter
            dChart.Titles(l).ForeColor = Col

            ' Aztx caches the last text per title, so Text is assigned only when it changes.
            If Tx <> Aztx(l) Then
                Aztx(l) = Tx
                dChart.Titles(l).Text = Tx
            End If


        End If

    End Sub
#End Region


End Class
