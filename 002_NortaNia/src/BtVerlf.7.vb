' Fills a four-section chart with candle, line and signal-marker series, derives each section's Y
' range and grid, and recomputes the form's layout and the chart's pixel bands on resize.
' Serienbefln walks the index window UTP to OTP over the shared YH0 arrays, adds points, and
' collects each section's extremes into YU/YO. It turns those extremes into display ranges YUd/YOd
' and grid widths YGLd through dGskalier, then calls SerienYinit to apply them to the chart.
' Section n (array index 1 to 4) maps to chart area n−1. StEnbupl places the controls from the
' form size and then calls Chrftb, which converts the chart size into the top and bottom pixels
' oypx/uypx of each section.
Imports System.Drawing.Drawing2D

Partial Public Class BtVerlf
    Inherits System.Windows.Forms.Form

    'Speicher Optimumnachhaltezeiten



    Private Sub SerienYinit()
        ' Section 1 goes to chart area 0. AxisY and AxisY2 get the same range so the left and
        ' right scales agree. Major ticks fall every fifth of the grid width. Values are rounded
        ' to two decimals here.
        dChart.ChartAreas(0).AxisY.Maximum = Math.Round(YOd(1), 2)
        dChart.ChartAreas(0).AxisY.Minimum = Math.Round(YUd(1), 2)
        dChart.ChartAreas(0).AxisY2.Maximum = Math.Round(YOd(1), 2)
        dChart.ChartAreas(0).AxisY2.Minimum = Math.Round(YUd(1), 2)

        dChart.ChartAreas(0).AxisY.Interval = Math.Round(YGLd(1), 2)
        dChart.ChartAreas(0).AxisY2.Interval = Math.Round(YGLd(1), 2)
        dChart.ChartAreas(0).AxisY.MajorGrid.Interval = Math.Round(YGLd(1), 2)
        dChart.ChartAreas(0).AxisY.MajorTickMark.Interval = Math.Round(YGLd(1) / 5, 2)
        dChart.ChartAreas(0).AxisY2.MajorTickMark.Interval = Math.Round(YGLd(1) / 5, 2)

        dChart.ChartAreas(1).AxisY.Maximum = Math.Round(YOd(2), 2)
        dChart.ChartAreas(1).AxisY.Minimum = Math.Round(YUd(2), 2)
        dChart.ChartAreas(1).AxisY2.Maximum = Math.Round(YOd(2), 2)
        dChart.ChartAreas(1).AxisY2.Minimum = Math.Round(YUd(2), 2)

        dChart.ChartAreas(1).AxisY.Interval = Math.Round(YGLd(2), 2)
        dChart.ChartAreas(1).AxisY2.Interval = Math.Round(YGLd(2), 2)
        dChart.ChartAreas(1).AxisY.MajorGrid.Interval = Math.Round(YGLd(2), 2)
        dChart.ChartAreas(1).AxisY.MajorTickMark.Interval = Math.Round(YGLd(2) / 5, 2)
        dChart.ChartAreas(1).AxisY2.MajorTickMark.Interval = Math.Round(YGLd(2) / 5, 2)

        dChart.ChartAreas(2).AxisY.Maximum = Math.Round(YOd(3), 2)
        dChart.ChartAreas(2).AxisY.Minimum = Math.Round(YUd(3), 2)
        dChart.ChartAreas(2).AxisY2.Maximum = Math.Round(YOd(3), 2)
        dChart.ChartAreas(2).AxisY2.Minimum = Math.Round(YUd(3), 2)

        dChart.ChartAreas(2).AxisY.Interval = Math.Round(YGLd(3), 2)
        dChart.ChartAreas(2).AxisY2.Interval = Math.Round(YGLd(3), 2)
        dChart.ChartAreas(2).AxisY.MajorGrid.Interval = Math.Round(YGLd(3), 2)
        dChart.ChartAreas(2).AxisY.MajorTickMark.Interval = Math.Round(YGLd(3) / 5, 2)
        dChart.ChartAreas(2).AxisY2.MajorTickMark.Interval = Math.Round(YGLd(3) / 5, 2)

        ' The last area rounds to four decimals, which matches the smaller 0.0001 floor that
        ' Serienbefln applies to YGLd(4).
        dChart.ChartAreas(3).AxisY.Maximum = Math.Round(YOd(4), 4)
        dChart.ChartAreas(3).AxisY.Minimum = Math.Round(YUd(4), 4)
        dChart.ChartAreas(3).AxisY2.Maximum = Math.Round(YOd(4), 4)
        dChart.ChartAreas(3).AxisY2.Minimum = Math.Round(YUd(4), 4)

        dChart.ChartAreas(3).AxisY.Interval = Math.Round(YGLd(4), 4)
        dChart.ChartAreas(3).AxisY2.Interval = Math.Round(YGLd(4), 4)
        dChart.ChartAreas(3).AxisY.MajorGrid.Interval = Math.Round(YGLd(4), 4)
        dChart.ChartAreas(3).AxisY.MajorTickMark.Interval = Math.Round(YGLd(4) / 5, 4)
        dChart.ChartAreas(3).AxisY2.MajorTickMark.Interval = Math.Round(YGLd(4) / 5, 4)

    End Sub
    Private Sub Serienbefln()
        ' The window must satisfy 0 <= UTP <= OTP <= XH0eIx. Otherwise the method returns before
        ' anything is cleared, so the chart keeps its previous content.
        If UTP < 0 Or OTP > XH0eIx Then Exit Sub
        If OTP < UTP Then Exit Sub
        If OTP < UTP Then Exit Sub
        If UTP < 0 Then Exit Sub
        ' Series 0 to 5 are emptied before refilling, so repeated calls replace points instead of
        ' appending them.
        dChart.Series(0).Points.Clear()          'Serie Candle  mit Hi Lo Op Cl
        dChart.Series(1).Points.Clear()          'Serie Line    mit Bg
        dChart.Series(2).Points.Clear()          'Serie Line    mit   G
        dChart.Series(3).Points.Clear()          'Serie Line    mit  IA
        dChart.Series(4).Points.Clear()          'Serie Line    mit  IB  
        dChart.Series(5).Points.Clear()          'Serie Line    mit  Id 
        ' This start value is overwritten by XH0Dt(i) in every loop pass, and the guard above
        ' ensures at least one pass.
        Dim bfrMzt As DateTime = VDMDatInNorm(&H20070101)
        Dim i As Integer
        Dim Ywert As Single

        Dim YminL As Single : Dim YmaxO As Single
        Dim YminBg As Single : Dim YmaxBg As Single
        Dim YminG As Single : Dim YmaxG As Single
        Dim YminAB As Single : Dim YmaxAB As Single
        Dim YminIA As Single : Dim YmaxIA As Single
        Dim YminIB As Single : Dim YmaxIB As Single
        Dim YminI As Single : Dim YmaxI As Single

        'Minima Maxima setzen. Y-Skalierung Zeichnungsabschnitt 1 bis 4
        YminL = 1.0E+10F
        YminBg = YminL
        YminG = YminL
        YminAB = YminL
        YminIA = YminL
        YminIB = YminL
        YminI = YminL
        YmaxO = -1.0E+10F
        YmaxBg = YmaxO
        YmaxG = YmaxO
        YmaxAB = YmaxO
        YmaxIA = YmaxO
        YmaxIB = YmaxO
        YmaxI = YmaxO
        For i = UTP To OTP
            'Zeichnungsabschnitt 1
            If YH0Hi(i) > YH0Bg(i) Then                           'größleren von High, Ba
                Ywert = YH0Hi(i)
            Else
                Ywert = YH0Bg(i)
            End If
            If Ywert > YmaxBg Then YmaxBg = Ywert
            If YH0Lo(i) < YH0Bg(i) Then                           'kleineren von Low, Ba
                Ywert = YH0Lo(i)
            Else
                Ywert = YH0Bg(i)
            End If
            If Ywert < YminBg Then YminBg = Ywert

            'Zeichnungsabschnitt 2
            If YH0G(i) > YmaxG Then YmaxG = YH0G(i)
            If YH0G(i) < YminG Then YminG = YH0G(i)
            'Zeichnungsabschnitt 3
            If YH0IA(i) > YmaxIA Then YmaxIA = YH0IA(i)
            If YH0IA(i) < YminIA Then YminIA = YH0IA(i)
            If YH0IB(i) > YmaxIB Then YmaxIB = YH0IB(i)
            If YH0IB(i) < YminIB Then YminIB = YH0IB(i)
            'Zeichnungsabschnitt 4
            If YH0Id(i) > YmaxI Then YmaxI = YH0Id(i)
            If YH0Id(i) < YminI Then YminI = YH0Id(i)

            bfrMzt = XH0Dt(i)

            ' dChBCLB selects the section 1 display: 'C' shows candles only, 'L' shows the Bg line
            ' only, 'B' shows both. The G series is always drawn.
            If dChBCLB = "C"c Or dChBCLB = "B"c Then
                dChart.Series(0).Points.AddXY(bfrMzt, YH0Hi(i), YH0Lo(i), YH0Op(i), YH0Cl(i))      'Serie Candle  mit Hi Lo Op Cl
            End If
            If dChBCLB = "L"c Or dChBCLB = "B"c Then
                dChart.Series(1).Points.AddXY(bfrMzt, YH0Bg(i))                                   'Serie Line    mit Bg
            End If

            dChart.Series(2).Points.AddXY(bfrMzt, YH0G(i))
            'Chart Serie Line mit G

            If YH0OpA > 0 Then
                dChart.Series(3).Points.AddXY(bfrMzt, YH0IA(i))                              'Chart Serie Line mit IA
            End If
            If YH0OpB > 0 Then
                dChart.Series(4).Points.AddXY(bfrMzt, YH0IB(i))                              'Chart Serie Line mit IB
            End If
            If YH0OpA > 0 And YH0OpB > 0 Then
                dChart.Series(5).Points.AddXY(bfrMzt, YH0Id(i))                              'Chart Serie Line mit Id
            End If

        Next i

        'Testausgabe NxTVG
        dChart.Series(6).Points.Clear()   'NxTVG Long Start
        dChart.Series(7).Points.Clear()   'NxTVG Long Stop
        dChart.Series(8).Points.Clear()   'NxTVG Long Mitte
        dChart.Series(9).Points.Clear()   'NxTVG Short Start
        dChart.Series(10).Points.Clear()   'NxTVG Short Stop
        dChart.Series(11).Points.Clear()   'NxTVG Short Mitte
        If AwP1BFlT = "a"c Then
            ' The marker window is the data window clamped to the indices up to XH0LuDIX.
            Dim jMx As Integer = XH0LuDIX
            Dim jMn As Integer = 0
            If jMx > XH0LuDIX Then jMx = XH0LuDIX
            If jMx > OTP Then jMx = OTP
            If jMn < UTP Then jMn = UTP
            If jMn <= jMx Then
                Dim liMrkLt As Integer
                Dim nNxTVS_Vor As Integer : Dim nNxTVS_LaSt As Integer

                Dim bSerieNeu As Integer : Dim nNxTVS_LaSp As Integer

                Dim bSaStVor As Integer : Dim nNxTVS_SaSt As Integer

                Dim bSaSpVor As Integer : Dim nNxTVS_SaSp As Integer
                nNxTVS_Vor = 0 : nNxTVS_LaSt = 0 : bSerieNeu = 0 : nNxTVS_LaSp = 0
                bSaStVor = 0 : nNxTVS_SaSt = 0 : bSaSpVor = 0 : nNxTVS_SaSp = 0

                ' Each YH0PEs entry is a bit set: 1 marks long start, 2 long stop, 4 long middle,
                ' 16 short start, 32 short stop, 64 short middle. A value of -1 ends the scan
                ' early.
                For i = jMn To jMx
                    liMrkLt = YH0PEs(i) : If liMrkLt = -1 Then Exit For
                    bfrMzt = XH0Dt(i)
                    ' The counters record how many runs of set bits have ended. For example, flags
                    ' 1,1,0,1,1,0 end two long-start runs, so nNxTVS_LaSt becomes 2. A run still
                    ' active at the end of the scan is not counted.
                    If liMrkLt And 1 Then 'Zeitpunkt Long Start
                        dChart.Series(6).Points.AddXY(bfrMzt, YH0GOG(i))
                        ' Start and stop markers widen section 1's extremes so the markers stay
                        ' inside the plotted range.
                        If YH0GOG(i) > YmaxBg Then YmaxBg = YH0GOG(i)
                        nNxTVS_Vor = 1
                    Else
                        If nNxTVS_Vor = 1 Then nNxTVS_Vor = 0 : nNxTVS_LaSt = nNxTVS_LaSt + 1
                    End If
                    If liMrkLt And 2 Then 'Zeitpunkt Long Stop
                        dChart.Series(7).Points.AddXY(bfrMzt, YH0GUG(i))
                        If YH0GUG(i) < YminBg Then YminBg = YH0GUG(i)
                        bSerieNeu = 1
                    Else
                        If bSerieNeu = 1 Then bSerieNeu = 0 : nNxTVS_LaSp = nNxTVS_LaSp + 1
                    End If
                    If liMrkLt And 4 Then 'Zeitpunkt Long Mitte
                        dChart.Series(8).Points.AddXY(bfrMzt, YH0MGG(i))
                    End If
                    If liMrkLt And 16 Then 'Zeitpunkt Short Start
                        dChart.Series(9).Points.AddXY(bfrMzt, YH0VOG(i))
                        If YH0VOG(i) > YmaxBg Then YmaxBg = YH0VOG(i)
                        bSaStVor = 1
                    Else
                        If bSaStVor = 1 Then bSaStVor = 0 : nNxTVS_SaSt = nNxTVS_SaSt + 1
                    End If
                    If liMrkLt And 32 Then 'Zeitpunkt Short Stop
                        dChart.Series(10).Points.AddXY(bfrMzt, YH0VUG(i))
                        If YH0VUG(i) < YminBg Then YminBg = YH0VUG(i)
                        bSaSpVor = 1
                    Else
                        If bSaSpVor = 1 Then bSaSpVor = 0 : nNxTVS_SaSp = nNxTVS_SaSp + 1
                    End If
                    If liMrkLt And 64 Then 'Zeitpunkt Short Mitte
                        dChart.Series(11).Points.AddXY(bfrMzt, YH0MVG(i))
                    End If
                Next i

                'Einstellung Chart Type deaktiviert
                '170811 wieder aktiviert, weil erst die Probleme mit fehlender Chart Type Einstellung
                'Entfallen waren
                'wenn sind <= 2 Punkte
                If nNxTVS_LaSt > 1 Or nNxTVS_LaSp > 1 Or nNxTVS_SaSt > 1 Or nNxTVS_SaSp > 1 Then
                    dChart.Series(6).ChartType = DataVisualization.Charting.SeriesChartType.FastPoint
                    dChart.Series(7).ChartType = DataVisualization.Charting.SeriesChartType.FastPoint
                    dChart.Series(8).ChartType = DataVisualization.Charting.SeriesChartType.FastPoint
                    dChart.Series(9).ChartType = DataVisualization.Charting.SeriesChartType.FastPoint
                    dChart.Series(10).ChartType = DataVisualization.Charting.SeriesChartType.FastPoint
                    dChart.Series(11).ChartType = DataVisualization.Charting.SeriesChartType.FastPoint
                Else
                    dChart.Series(6).ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                    dChart.Series(7).ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                    dChart.Series(8).ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                    dChart.Series(9).ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                    dChart.Series(10).ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                    dChart.Series(11).ChartType = DataVisualization.Charting.SeriesChartType.FastLine
                End If


            End If

        End If


        ' YU(1)/YO(1) take the new extremes only when AwP1BFla is "i". Otherwise section 1 keeps
        ' whatever range those arrays already hold.
        If AwP1BFla = "i"c Then
            YU(1) = YminBg : YO(1) = YmaxBg
        End If
        YU(2) = YminG : YO(2) = YmaxG
        ' Section 3 spans IA, IB or the union of both, depending on which options are above zero.
        ' With neither option, it falls back to the fixed range ±0.95.
        If YH0OpA = 0 And YH0OpB = 0 Then
            YminAB = -0.95F : YmaxAB = 0.95F
        ElseIf YH0OpA > 0 And YH0OpB = 0 Then
            YminAB = YminIA : YmaxAB = YmaxIA
        ElseIf YH0OpA = 0 And YH0OpB > 0 Then
            YminAB = YminIB : YmaxAB = YmaxIB
        Else
            If YmaxIA > YmaxIB Then
                YmaxAB = YmaxIA
            Else
                YmaxAB = YmaxIB
            End If
            If YminIA < YminIB Then
                YminAB = YminIA
            Else
                YminAB = YminIB
            End If
        End If

        YU(3) = YminAB : YO(3) = YmaxAB
        ' The Id section has data only when both options are active. Otherwise it gets the fixed
        ' range ±0.95.
        If YH0OpA = 0 Or YH0OpB = 0 Then
            YminI = -0.95F : YmaxI = 0.95F
        End If
        YU(4) = YminI : YO(4) = YmaxI
        'Gefundene Extremwerte in Zoomfaktoren berechnen

        'Y-Skalierung Zeichnungsabschnitt 1 in Display
        Dim YUYO(5) As Single
        YUYO(0) = YU(1)
        YUYO(1) = YO(1)
        YUYO(2) = 0 : YUYO(3) = 0 : YUYO(4) = 0
        Dim YUDOD() As Single = dGskalier(YUYO)
        YUd(1) = YUDOD(2)
        YOd(1) = YUDOD(3)
        YGLd(1) = YUDOD(4) 'Rasterweite


        'Y-Skalierung Zeichnungsabschnitt 2 in Display
        YUYO(0) = YU(2)
        YUYO(1) = YO(2)
        YUYO(2) = 0 : YUYO(3) = 0 : YUYO(4) = 0
        YUDOD = dGskalier(YUYO)
        YUd(2) = YUDOD(2)
        YOd(2) = YUDOD(3)
        YGLd(2) = YUDOD(4) 'Rasterweite

        'Y-Skalierung Zeichnungsabschnitt 3 in Display
        YUYO(0) = YU(3)
        YUYO(1) = YO(3)
        YUYO(2) = 0 : YUYO(3) = 0 : YUYO(4) = 0
        YUDOD = dGskalier(YUYO)
        YUd(3) = YUDOD(2)
        YOd(3) = YUDOD(3)
        YGLd(3) = YUDOD(4) 'Rasterweite

        'Y-Skalierung Zeichnungsabschnitt 4 in Display
        YUYO(0) = YU(4)
        YUYO(1) = YO(4)
        YUYO(2) = 0 : YUYO(3) = 0 : YUYO(4) = 0
        YUDOD = dGskalier(YUYO)
        YUd(4) = YUDOD(2)
        YOd(4) = YUDOD(3)
        YGLd(4) = YUDOD(4) 'Rasterweite

        ' The grid width is floored to the smallest step that survives SerienYinit's rounding. For
        ' example, a width of 0.004 would round to 0 at two decimals, so it is raised to 0.01.
        ' Section 4 uses 0.0001 to match its four-decimal rounding.
        Dim liMini As Single
        Dim liMini4 As Single
        liMini = 0.01F
        liMini4 = 0.0001F
        If YGLd(1) < liMini Then YGLd(1) = liMini
        If YGLd(2) < liMini Then YGLd(2) = liMini
        If YGLd(3) < liMini Then YGLd(3) = liMini
        If YGLd(4) < liMini4 Then YGLd(4) = liMini4
        ' Titles 2, 3 and 4 follow the same option tests as series 3, 4 and 5.
        If YH0OpA = 0 Then
            dChart.Titles(2).Visible = False
        Else
            dChart.Titles(2).Visible = True
        End If
        If YH0OpB = 0 Then
            dChart.Titles(3).Visible = False
        Else
            dChart.Titles(3).Visible = True
        End If
        If YH0OpA > 0 And YH0OpB > 0 Then
            dChart.Titles(4).Visible = True
        Else
            dChart.Titles(4).Visible = False
        End If
        ' WeFeZg gives the number of panels in use. Grid and ticks of areas 2 and 3 are switched
        ' on only up to that count. Any other value leaves their current settings unchanged.
        Dim nofPan As Integer = WeFeZg()
        If nofPan = 2 Then
            dChart.ChartAreas(2).AxisY.MajorGrid.Enabled = False
            dChart.ChartAreas(3).AxisY.MajorGrid.Enabled = False
            dChart.ChartAreas(2).AxisY.MajorTickMark.Enabled = False
            dChart.ChartAreas(2).AxisY2.MajorTickMark.Enabled = False
            dChart.ChartAreas(3).AxisY.MajorTickMark.Enabled = False
            dChart.ChartAreas(3).AxisY2.MajorTickMark.Enabled = False
        End If
        If nofPan = 3 Then
            dChart.ChartAreas(2).AxisY.MajorGrid.Enabled = True
            dChart.ChartAreas(3).AxisY.MajorGrid.Enabled = False
            dChart.ChartAreas(2).AxisY.MajorTickMark.Enabled = True
            dChart.ChartAreas(2).AxisY2.MajorTickMark.Enabled = True
            dChart.ChartAreas(3).AxisY.MajorTickMark.Enabled = False
            dChart.ChartAreas(3).AxisY2.MajorTickMark.Enabled = False
        End If
        If nofPan = 4 Then
            dChart.ChartAreas(2).AxisY.MajorGrid.Enabled = True
            dChart.ChartAreas(3).AxisY.MajorGrid.Enabled = True
            dChart.ChartAreas(2).AxisY.MajorTickMark.Enabled = True
            dChart.ChartAreas(2).AxisY2.MajorTickMark.Enabled = True
            dChart.ChartAreas(3).AxisY.MajorTickMark.Enabled = True
            dChart.ChartAreas(3).AxisY2.MajorTickMark.Enabled = True
        End If

        ' This call must follow the flooring of YGLd above, since SerienYinit reads YUd, YOd and
        ' YGLd as they stand.
        SerienYinit()  'Y-Bungsbereiche

    End Sub


    Public Function VDMDatInNorm(ByVal St As Integer) As Date
        'Hex-Ziffer YYYYMMDD in Datumformat umwandeln
        Dim j As Integer
        Dim i As Integer
        Dim k As Integer
        ' The hex digits of St are read as a decimal YYYYMMDD. Characters 1 to 4 are the year, 5
        ' to 6 the month, and 7 to 8 the day. This relies on Hex giving exactly eight digits, and
        ' a month or day out of range makes the DateTime constructor throw.
        j = Val(Mid(Hex(St), 1, 4))
        i = Val(Mid(Hex(St), 5, 2))
        k = Val(Mid(Hex(St), 7, 2))
        Return New DateTime(j, i, k, 0, 0, 0)
    End Function


    Private Sub StEnbupl()
        ' While the form is minimized, its size is not used for layout, so nothing is moved.
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub  'Minimieren
        Dim FrmWdt As Integer = Me.Width
        Dim FrmHght As Integer = Me.Height

        Dim n As Integer
        'Help Button
        n = FrmWdt - CInt(33 * DPISkF) : Dim m As Integer = FrmHght - CInt(58 * DPISkF)
        AwHlpUst.Location = New Point(n, m)

        'Panel neu platzieren
        BtP1.Location = New Point(FrmWdt - CInt(185 * DPISkF), CInt(12 * DPISkF))
        Dim DospHght As Integer = FrmHght - CInt(35 * DPISkF)
        ' The side panel sits at the right edge and takes the form height minus 35, capped at 542
        ' scaled pixels.
        If DospHght > CInt(542 * DPISkF) Then DospHght = CInt(542 * DPISkF)
        BtP1.Size = New Size(CInt(165 * DPISkF), DospHght)

        'Chart neu ausrichten
        dChart.Location = New Point(0, 0)
        ' The chart fills the form from the top left and leaves 197 scaled pixels on the right for
        ' the panel.
        dChart.Size = New Size(FrmWdt - CInt(197 * DPISkF), FrmHght - CInt(35 * DPISkF))

        ' The section pixel bands depend on the new chart size, so they are recomputed after every
        ' resize.
        Chrftb()
    End Sub

    Private Sub Chrftb()
        Dim GBrAzX1p As Single
        ' GBrAzX1p is one percent of the chart width in pixels. It turns the margin percentages
        ' liRp and reRp into the pixel margins LZX and RZX.
        GBrAzX1p = (dChart.Width / 100.0F)
        LZX = liRp * GBrAzX1p
        RZX = reRp * GBrAzX1p


        GBrAzPix1p = GBrAzX1p

        'Y-Breite des Zeichnungsbereiches in % zur Verfügung stehend
        Dim AzTif1p As Single
        AzTif1p = (dChart.Height / 100.0F) 'Y-Breite des Bereiches in Pixel
        ' GBrAzPix1p ends as 100/(100 − 2·liRp), not the pixel value assigned just before. For
        ' example, liRp = 5 gives 100/90 ≈ 1.11.
        GBrAzPix1p = 100 / (100 - liRp - liRp)
        Dim zfzbr As Single

        ' Section bands are set in percent of the chart height. Section 1 runs from 2% to 29%,
        ' because 30% × 90/100 gives 27%. Section 2 runs from 34% to 54%, section 3 from 56% to
        ' 76%, and section 4 from 78% to 98%. For example, a chart 500 pixels high gives oypx(1) =
        ' 10 and uypx(1) = 145.
        zfzbr = AzTif1p * 30.0F / 100
        oypx(1) = AzTif1p * 2 : uypx(1) = oypx(1) + zfzbr * 90

        zfzbr = AzTif1p * 20.0F / 100
        oypx(2) = AzTif1p * 34 : uypx(2) = oypx(2) + zfzbr * 100

        zfzbr = AzTif1p * 20.0F / 100
        oypx(3) = AzTif1p * 56 : uypx(3) = oypx(3) + zfzbr * 100

        zfzbr = AzTif1p * 20.0F / 100
        oypx(4) = AzTif1p * 78 : uypx(4) = oypx(4) + zfzbr * 100
    End Sub


End Class
