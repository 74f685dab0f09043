' Sets up the chart dChart in one pass. It lays out four stacked chart areas and five titles, and
' gives twelve series their types, colours and line styles. Every series is emptied. Nothing runs
' unless XH0eIx is zero or more. When GP4linai is "i", a second theme applies: a white background,
' dark title text, invisible area shadows, larger axis fonts and thicker lines, with the larger
' fonts and lines applied in a block at the end. All four areas read their Y limits and grid
' spacing from index 1 of YOd, YUd and YGLd, so those values must be in place before the call.
' Points added to any series before the call are lost.
Option Strict On
Option Explicit On
Option Infer Off

Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class BtVerlf
    Inherits System.Windows.Forms.Form


#Region "Chart Functions"


    ''' <summary>
    ''' dChart must already hold at least four ChartAreas, five Titles and twelve Series, because
    ''' each is reached by a fixed index and a missing one makes the indexer throw. Calling the
    ''' method again reapplies the same settings, creates new Font objects and clears all series
    ''' data again.
    ''' </summary>
    Private Sub InitChartmodul()

        ' These seven colours are declared outside the If but are only assigned inside it. Each
        ' one is chosen from two candidates depending on GP4linai and then shared by several
        ' areas, titles or the chart itself.
        Dim Farbas, Farbbs, Farbbf, Farbge, Farbs2, Farbxg, Farbxst As System.Drawing.Color

        ' A negative XH0eIx skips the whole body. The chart then keeps its previous layout,
        ' colours and any points it already holds.
        If XH0eIx >= 0 Then
            'Hintergrund-Farbe
            Dim dunkelblau As Drawing.Color = Drawing.Color.FromArgb(131, 170, 241)
            Dim weiss As Drawing.Color = Drawing.Color.FromArgb(255, 255, 255)
            ' Farbas is the outer chart background behind all four areas. It is the light blue
            ' (131,170,241) by default and pure white when GP4linai is "i".
            Farbas = dunkelblau
            If GP4linai = "i"c Then
                Farbas = weiss
            End If
            'Diverse Hintergrund Farben
            Dim dunkelblau2 As Drawing.Color = Drawing.Color.FromArgb(0, 0, 100)
            ' The alpha value comes first here. farbebf is a translucent black used as the shadow
            ' colour of every chart area. telet has alpha 0, so it is fully transparent.
            Dim farbebf As Drawing.Color = Drawing.Color.FromArgb(&H3A, 0, 0, 0)
            Dim telet As Drawing.Color = Drawing.Color.FromArgb(&H0, 0, 0, 0)
            ' In the "i" theme the areas keep a ShadowOffset of 3, but the shadow colour is
            ' transparent, so no shadow is visible.
            Farbbs = farbebf
            If GP4linai = "i"c Then
                Farbbs = telet
            End If
            ' Farbbf and Farbge are the top and bottom colours of each area's TopBottom gradient.
            ' In the "i" theme both are white, so the gradient turns into a flat white fill.
            Dim grau As Drawing.Color = Drawing.Color.FromArgb(147, 186, 255)
            Dim hellgrau As Drawing.Color = Drawing.Color.FromArgb(207, 229, 255)
            Dim weiss2 As Drawing.Color = Drawing.Color.FromArgb(255, 255, 255)
            Dim weiss3 As Drawing.Color = Drawing.Color.FromArgb(255, 255, 255)   'Weiss 
            Farbbf = grau
            Farbge = hellgrau
            If GP4linai = "i"c Then
                Farbbf = weiss2
                Farbge = weiss3
            End If

            'Diverse Border Farben
            Dim colBlack As Drawing.Color = Drawing.Color.FromArgb(0, 0, 0)
            ' colBlack, colDcAxis and colGrAxis are opaque black and are used for area borders,
            ' axis lines and tick marks. colLiAxis is black with a low alpha (&H25), which makes
            ' the dashed grid lines faint.
            Dim colDcAxis As Drawing.Color = Drawing.Color.FromArgb(0, 0, 0)
            Dim colLiAxis As Drawing.Color = Drawing.Color.FromArgb(&H25, 0, 0, 0)  'Gray 16
            Dim colGrAxis As Drawing.Color = Drawing.Color.FromArgb(0, 0, 0)  'Black

            'Diverse Font Farben
            Dim blau9 As Drawing.Color = Drawing.Color.FromArgb(12, 9, 157)
            Dim red9 As Drawing.Color = Drawing.Color.FromArgb(178, 34, 34)
            ' Bstat is a translucent grey with alpha &H32. It is the drop shadow of every line
            ' series, each drawn with an offset of 1.
            Dim Bstat As Drawing.Color = Drawing.Color.FromArgb(&H32, &H64, &H64, &H64)
            'Farben
            Dim colOrange As Drawing.Color = Drawing.Color.FromArgb(227, 108, 10)
            ' Each of these colours is given to exactly one series: orange to 1, dark green to 2,
            ' light blue to 3, colRot to 4, colPurple to 5, the two yellows to 6 and 7, white to
            ' 8. Several share identical RGB values. Series 6 and 7 both get (255,255,0), and
            ' series 5, 9 and 10 all get (112,48,160), so those series look alike on screen.
            ' Editing one variable recolours only its own series.
            Dim colDkGreen As Drawing.Color = Drawing.Color.FromArgb(14, 104, 38)
            Dim colLightBlue As Drawing.Color = Drawing.Color.FromArgb(50, 50, 255)
            Dim colRot As Drawing.Color = Drawing.Color.FromArgb(200, 0, 0)
            Dim colPurple As Drawing.Color = Drawing.Color.FromArgb(112, 48, 160)
            Dim colYellow As Drawing.Color = Drawing.Color.FromArgb(255, 255, 0)
            Dim colYellow2 As Drawing.Color = Drawing.Color.FromArgb(255, 255, 0)
            Dim colWhite As Drawing.Color = Drawing.Color.FromArgb(255, 255, 255)

            ' pcolPurple goes to series 9 and SMAcolPurple to series 10. They are kept as separate
            ' variables even though their values are equal.
            Dim pcolPurple As Drawing.Color = Drawing.Color.FromArgb(112, 48, 160)
            Dim SMAcolPurple As Drawing.Color = Drawing.Color.FromArgb(112, 48, 160)

            ' p4colblue is a dark navy used for series 11, both for the line and for its markers.
            Dim p4colblue As Drawing.Color = Drawing.Color.FromArgb(0, 32, 96)

            Dim weiss4 As Drawing.Color = Drawing.Color.FromArgb(234, 234, 234)
            Dim grau2 As Drawing.Color = Drawing.Color.FromArgb(80, 80, 80)
            ' Farbs2 is a light grey and Farbxg a dark grey. They are only used through Farbxst.
            Farbs2 = weiss4
            Farbxg = grau2
            ' Farbxst is the text colour of titles 0, 1 and 4. It is dark grey on the white "i"
            ' background and light grey on the blue default background, which keeps the titles
            ' readable in both themes.
            If GP4linai = "i"c Then
                Farbxst = Farbxg
            Else
                Farbxst = Farbs2
            End If
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            'Chart Definieren und Zuweisungen
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            dChart.Location = New Point(0, 0)
            ' The chart is placed at the form's top-left corner. With Dock set to None it stays
            ' there at whatever size it already has.
            dChart.BackColor = Farbas

            ' A solid 1-pixel dark blue outline frames the whole chart in both themes.
            dChart.BorderlineColor = dunkelblau2
            dChart.BorderlineDashStyle = ChartDashStyle.Solid
            dChart.BorderlineWidth = 1
            dChart.Dock = DockStyle.None


            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' ChartArea(0) "STOCK"
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++

            dChart.Titles(0).Position.X = 8.5F                       ' X Position Top left
            ' Title positions are percentages of the whole chart. X 8.5 puts the text 0.5 to the
            ' right of the plot's left edge at 8. Y 2.1 puts it 0.1 below the top of area 0 at 2,
            ' so the label sits inside the upper-left corner of the plot.
            dChart.Titles(0).Position.Y = 2.1F                        ' ..
            dChart.Titles(0).Position.Width = 14F                    ' Width
            dChart.Titles(0).Position.Height = 5F                    'Height

            ' TopLeft anchors the text in the corner of its 14 by 5 box, so a longer text grows to
            ' the right rather than being centred.
            dChart.Titles(0).Alignment = ContentAlignment.TopLeft
            dChart.Titles(0).Text = "Basiswert"
            dChart.Titles(0).ForeColor = Farbxst

            ' The same alignment style is given to all four areas. Since their inner plots also
            ' share the same horizontal percentages, the plots line up vertically.
            dChart.ChartAreas(0).AlignmentStyle = DataVisualization.Charting.AreaAlignmentStyles.All
            ' Auto is switched off so the chart uses the fixed percentages below instead of laying
            ' the areas out by itself.
            dChart.ChartAreas(0).Position.Auto = False
            ' All values here are percent of the chart. The four areas stack from top to bottom:
            ' area 0 spans 2 to 32, area 1 spans 34 to 54, area 2 spans 56 to 76 and area 3 spans
            ' 78 to 98. That leaves 2-percent gaps between them and 2 percent free at the bottom.
            dChart.ChartAreas(0).Position.X = 0F                   ' %-Modus
            dChart.ChartAreas(0).Position.Y = 2F                  ' %-Modus
            dChart.ChartAreas(0).Position.Width = 100F
            ' Area 0 is 30 percent tall, which is half again as tall as each of the three lower
            ' areas at 20 percent.
            dChart.ChartAreas(0).Position.Height = 30F
            ' The shadow is offset by 3 pixels in the colour Farbbs, so it is visible only in the
            ' default theme.
            dChart.ChartAreas(0).ShadowColor = Farbbs
            dChart.ChartAreas(0).ShadowOffset = 3

            ' Inner plot values are percent of the area, not of the chart. X 8 with width 84 makes
            ' the plot run from 8 to 92 percent, leaving 8 percent on each side for the left and
            ' right Y-axis labels.
            dChart.ChartAreas(0).InnerPlotPosition.Auto = False
            dChart.ChartAreas(0).InnerPlotPosition.X = 8           ' %-Modus
            dChart.ChartAreas(0).InnerPlotPosition.Y = 0          ' %-Modus
            dChart.ChartAreas(0).InnerPlotPosition.Width = 84
            ' A height of 90 on a 30-percent area gives a plot 27 percent of the chart tall. The
            ' bottom 3 percent of the area is left for the X-axis labels. The lower areas use 100
            ' instead.
            dChart.ChartAreas(0).InnerPlotPosition.Height = 90

            ' The background fades from Farbbf at the top to Farbge at the bottom.
            dChart.ChartAreas(0).BackGradientStyle = System.Windows.Forms.DataVisualization.Charting.GradientStyle.TopBottom
            dChart.ChartAreas(0).BackColor = Farbbf
            dChart.ChartAreas(0).BackSecondaryColor = Farbge
            ' Each area gets a solid 1-pixel black border, drawn around the whole area.
            dChart.ChartAreas(0).BorderColor = colBlack
            dChart.ChartAreas(0).BorderDashStyle = ChartDashStyle.Solid
            dChart.ChartAreas(0).BorderWidth = 1

            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++

            dChart.ChartAreas(0).AxisY.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.True
            ' Each call builds a new 8-point Arial font for every axis label style. In the "i"
            ' theme, the final block replaces most of them with 10-point fonts.
            dChart.ChartAreas(0).AxisY.TitleAlignment = System.Drawing.StringAlignment.Far
            dChart.ChartAreas(0).AxisY.LabelStyle.Font = New System.Drawing.Font("Arial", 8)
            dChart.ChartAreas(0).AxisY.LineWidth = 1
            dChart.ChartAreas(0).AxisY.LineColor = colDcAxis

            ' The secondary Y axis gets the same style as the primary one, so value labels appear
            ' on both the left and right edges of the plot.
            dChart.ChartAreas(0).AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.True
            dChart.ChartAreas(0).AxisY2.TitleAlignment = System.Drawing.StringAlignment.Far
            dChart.ChartAreas(0).AxisY2.LabelStyle.Font = New System.Drawing.Font("Arial", 8)
            dChart.ChartAreas(0).AxisY2.LineWidth = 1
            dChart.ChartAreas(0).AxisY2.LineColor = colDcAxis

            ' Both Y axes get the same limits, so the two sides show the same scale. For example,
            ' YUd(1)=0, YOd(1)=100 and YGLd(1)=20 give labels at 0, 20, 40, 60, 80 and 100 on each
            ' side.
            dChart.ChartAreas(0).AxisY.Maximum = CDbl(YOd(1))
            dChart.ChartAreas(0).AxisY.Minimum = CDbl(YUd(1))

            dChart.ChartAreas(0).AxisY2.Maximum = CDbl(YOd(1))
            dChart.ChartAreas(0).AxisY2.Minimum = CDbl(YUd(1))
            ' The label interval comes from index 1 of YGLd.
            dChart.ChartAreas(0).AxisY.Interval = CDbl(YGLd(1))
            ' An offset of 0 makes labels start exactly at Minimum instead of being shifted inside
            ' the range.
            dChart.ChartAreas(0).AxisY.IntervalOffset = 0.0

            dChart.ChartAreas(0).AxisY2.Interval = CDbl(YGLd(1))
            dChart.ChartAreas(0).AxisY2.IntervalOffset = 0.0

            ' Horizontal grid lines follow the same spacing as the labels, so every label has its
            ' own grid line.
            dChart.ChartAreas(0).AxisY.MajorGrid.Enabled = True
            dChart.ChartAreas(0).AxisY.MajorGrid.Interval = CDbl(YGLd(1))
            dChart.ChartAreas(0).AxisY.MajorGrid.LineWidth = 1
            ' The faint colLiAxis and the dashed style keep the grid behind the data visually.
            dChart.ChartAreas(0).AxisY.MajorGrid.LineColor = colLiAxis
            dChart.ChartAreas(0).AxisY.MajorGrid.LineDashStyle = ChartDashStyle.Dash
            ' The grid comes only from the primary Y axis. A second grid on AxisY2 would fall on
            ' the same positions, because both axes share one range and interval.
            dChart.ChartAreas(0).AxisY2.MajorGrid.Enabled = False

            dChart.ChartAreas(0).AxisY.MinorGrid.Enabled = False
            dChart.ChartAreas(0).AxisY2.MinorGrid.Enabled = False

            dChart.ChartAreas(0).AxisY.MajorTickMark.Enabled = True
            ' Tick marks are spaced at one fifth of the grid interval. With YGLd(1)=20, ticks fall
            ' every 4 units, which puts four extra ticks between neighbouring grid lines.
            dChart.ChartAreas(0).AxisY.MajorTickMark.Interval = CDbl(YGLd(1) / 5)
            ' InsideArea draws the tick marks into the plot instead of outward toward the labels.
            dChart.ChartAreas(0).AxisY.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
            ' The tick size is a percentage of the chart, so the tick length grows with the chart.
            dChart.ChartAreas(0).AxisY.MajorTickMark.Size = 0.36F
            dChart.ChartAreas(0).AxisY.MajorTickMark.LineWidth = 1
            dChart.ChartAreas(0).AxisY.MajorTickMark.LineColor = colGrAxis

            dChart.ChartAreas(0).AxisY2.MajorTickMark.Enabled = True
            dChart.ChartAreas(0).AxisY2.MajorTickMark.Interval = CDbl(YGLd(1) / 5)
            dChart.ChartAreas(0).AxisY2.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
            dChart.ChartAreas(0).AxisY2.MajorTickMark.Size = 0.36F
            dChart.ChartAreas(0).AxisY2.MajorTickMark.LineWidth = 1
            dChart.ChartAreas(0).AxisY2.MajorTickMark.LineColor = colGrAxis


            dChart.ChartAreas(0).AxisY.MinorTickMark.Enabled = False
            dChart.ChartAreas(0).AxisY2.MinorTickMark.Enabled = False

            ' The bottom X axis gets the same line, font and colour style as the Y axes.
            dChart.ChartAreas(0).AxisX.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.True
            dChart.ChartAreas(0).AxisX.TitleAlignment = System.Drawing.StringAlignment.Far
            dChart.ChartAreas(0).AxisX.LabelStyle.Font = New System.Drawing.Font("Arial", 8)
            dChart.ChartAreas(0).AxisX.LineWidth = 1
            dChart.ChartAreas(0).AxisX.LineColor = colDcAxis

            ' The top X axis is disabled, so no date labels appear along the upper edge of the
            ' area.
            dChart.ChartAreas(0).AxisX2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.False

            dChart.ChartAreas(0).AxisX.Minimum.ToString("Auto")
            dChart.ChartAreas(0).AxisX.Maximum.ToString("Auto")
            dChart.ChartAreas(0).AxisX.Interval.ToString("Auto")
            dChart.ChartAreas(0).AxisX.IntervalOffset.ToString("Auto")

            ' Vertical grid lines are switched on for the bottom axis.
            dChart.ChartAreas(0).AxisX.MajorGrid.Enabled = True
            dChart.ChartAreas(0).AxisX.MajorGrid.Interval.ToString("Auto")
            dChart.ChartAreas(0).AxisX.MajorGrid.LineWidth = 1
            ' Vertical grid lines use the same faint dashed black as the horizontal ones, so
            ' together they form a single uniform grid.
            dChart.ChartAreas(0).AxisX.MajorGrid.LineColor = colLiAxis
            dChart.ChartAreas(0).AxisX.MajorGrid.LineDashStyle = ChartDashStyle.Dash
            dChart.ChartAreas(0).AxisX2.MajorGrid.Enabled = False

            dChart.ChartAreas(0).AxisX.MinorGrid.Enabled = False
            dChart.ChartAreas(0).AxisX2.MinorGrid.Enabled = False

            ' X tick marks use the same size, width and colour as the Y tick marks, so all four
            ' edges look the same.
            dChart.ChartAreas(0).AxisX.MajorTickMark.Enabled = True
            dChart.ChartAreas(0).AxisX.MajorTickMark.Interval.ToString("Auto")
            dChart.ChartAreas(0).AxisX.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
            ' The X tick marks are also drawn inside the plot area.
            dChart.ChartAreas(0).AxisX.MajorTickMark.Size = 0.36F
            dChart.ChartAreas(0).AxisX.MajorTickMark.LineWidth = 1
            dChart.ChartAreas(0).AxisX.MajorTickMark.LineColor = colGrAxis
            dChart.ChartAreas(0).AxisX2.MajorTickMark.Enabled = False

            dChart.ChartAreas(0).AxisX.MinorTickMark.Enabled = False
            dChart.ChartAreas(0).AxisX2.MinorTickMark.Enabled = False

            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' SeriesCollection(0) ""
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            dChart.Series(0).XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Date
            dChart.Series(0).YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single

            ' /* for Open Close Series (requires, that data points contain open/close values as we set YValues collection size to 2.)
            dChart.Series(0)("OpenCloseStyle") = "line" ' OR "candlestick" 
            dChart.Series(0)("ShowOpenClose") = "Both" '"Open" or "Close" or Both

            ' The chart type is set after the custom attributes above. Those attributes only take
            ' effect once the series is a candlestick.
            dChart.Series(0).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.Candlestick
            ' The chart reads these string values as colour names. Rising points use the Windows
            ' system colour ActiveCaption, which follows the desktop theme, and falling points use
            ' Firebrick.
            dChart.Series(0)("PriceUpColor") = "ActiveCaption"
            dChart.Series(0)("PriceDownColor") = "Firebrick"

            ' blau9 sets the series' base colour, which is separate from the up and down price
            ' colours above.
            dChart.Series(0).Color = blau9


            ' The series is emptied, so a repeated call starts with no points.
            dChart.Series(0).Points.Clear()

            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' SeriesCollection(1) ""
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            dChart.Series(1).XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Date
            dChart.Series(1).YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
            'Close
            dChart.Series(1).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine

            ' Series 1 is an orange FastLine. Its width of 1 is raised to 2 in the "i" theme.
            dChart.Series(1).Color = colOrange

            ' A 1-pixel line is the width used outside the "i" theme.
            dChart.Series(1).BorderWidth = 1
            ' A translucent grey shadow, offset by 1 pixel, gives the line a slight depth. Every
            ' line series here uses the same pair of settings.
            dChart.Series(1).ShadowColor = Bstat
            dChart.Series(1).ShadowOffset = 1
            ' Old points are cleared so that the caller can fill the series from scratch.
            dChart.Series(1).Points.Clear()

            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' SeriesCollection(6) ""
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            dChart.Series(6).XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Date
            dChart.Series(6).YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single

            ' Series 6 uses yellow both for the line and, just below, for its markers.
            dChart.Series(6).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
            dChart.Series(6).Color = colYellow
            ' ++ Marker
            dChart.Series(6).MarkerColor = colYellow
            ' A marker border width of 0 draws the diamonds without an outline, so each one is a
            ' single solid colour.
            dChart.Series(6).MarkerBorderWidth = 0
            ' Diamonds are 4 pixels wide, which keeps them small next to the 1-pixel lines.
            dChart.Series(6).MarkerSize = 4
            ' A MarkerStep of 1 puts a marker on every data point. A step of 2 would mark every
            ' second point.
            dChart.Series(6).MarkerStep = 1
            ' The diamond style is shared by series 6 through 11.
            dChart.Series(6).MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Diamond
            dChart.Series(6).BorderWidth = 1
            dChart.Series(6).ShadowColor = Bstat
            dChart.Series(6).ShadowOffset = 1
            dChart.Series(6).Points.Clear()

            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' SeriesCollection(7) ""
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            dChart.Series(7).XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Date
            dChart.Series(7).YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
            dChart.Series(7).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
            ' colYellow2 has the same RGB as colYellow, so series 7 cannot be told apart from
            ' series 6 by colour.
            dChart.Series(7).Color = colYellow2
            ' +++ Marker
            dChart.Series(7).MarkerColor = colYellow2
            dChart.Series(7).MarkerBorderWidth = 0
            dChart.Series(7).MarkerSize = 4
            dChart.Series(7).MarkerStep = 1
            dChart.Series(7).MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Diamond
            dChart.Series(7).BorderWidth = 1
            dChart.Series(7).ShadowColor = Bstat
            dChart.Series(7).ShadowOffset = 1
            dChart.Series(7).Points.Clear()
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' SeriesCollection(8) ""
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            dChart.Series(8).XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Date
            dChart.Series(8).YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single

            dChart.Series(8).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
            ' Series 8 is drawn in white. On the white "i" background it contrasts only through
            ' its Bstat shadow.
            dChart.Series(8).Color = colWhite
            ' ++ Marker
            dChart.Series(8).MarkerColor = colWhite
            dChart.Series(8).MarkerBorderWidth = 0
            dChart.Series(8).MarkerSize = 4
            dChart.Series(8).MarkerStep = 1
            dChart.Series(8).MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Diamond
            dChart.Series(8).BorderWidth = 1
            dChart.Series(8).ShadowColor = Bstat
            dChart.Series(8).ShadowOffset = 1
            dChart.Series(8).Points.Clear()
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' SeriesCollection(9) ""
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            dChart.Series(9).XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Date
            dChart.Series(9).YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
            dChart.Series(9).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
            ' Series 9 uses the same purple value as series 5 and series 10.
            dChart.Series(9).Color = pcolPurple
            ' +++ Marker
            dChart.Series(9).MarkerColor = pcolPurple
            dChart.Series(9).MarkerBorderWidth = 0
            dChart.Series(9).MarkerSize = 4
            dChart.Series(9).MarkerStep = 1
            dChart.Series(9).MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Diamond
            dChart.Series(9).BorderWidth = 1
            dChart.Series(9).ShadowColor = Bstat
            dChart.Series(9).ShadowOffset = 1
            dChart.Series(9).Points.Clear()
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' SeriesCollection(10) ""
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            dChart.Series(10).XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Date
            dChart.Series(10).YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single

            dChart.Series(10).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
            ' Series 10 repeats the purple of series 9.
            dChart.Series(10).Color = SMAcolPurple
            ' ++ Marker
            dChart.Series(10).MarkerColor = SMAcolPurple
            dChart.Series(10).MarkerBorderWidth = 0
            dChart.Series(10).MarkerSize = 4
            dChart.Series(10).MarkerStep = 1
            dChart.Series(10).MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Diamond
            dChart.Series(10).BorderWidth = 1
            dChart.Series(10).ShadowColor = Bstat
            dChart.Series(10).ShadowOffset = 1
            dChart.Series(10).Points.Clear()
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' SeriesCollection(11) ""
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            dChart.Series(11).XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Date
            dChart.Series(11).YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single

            dChart.Series(11).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine

            ' Series 11 is dark navy, which makes it the darkest of the marker series.
            dChart.Series(11).Color = p4colblue
            '+++  Marker 
            dChart.Series(11).MarkerColor = p4colblue
            dChart.Series(11).MarkerBorderWidth = 0
            dChart.Series(11).MarkerSize = 4
            dChart.Series(11).MarkerStep = 1
            dChart.Series(11).MarkerStyle = System.Windows.Forms.DataVisualization.Charting.MarkerStyle.Diamond
            dChart.Series(11).BorderWidth = 1
            dChart.Series(11).ShadowColor = Bstat
            dChart.Series(11).ShadowOffset = 1
            dChart.Series(11).Points.Clear()


            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' ChartArea(1) ""
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            dChart.Titles(1).Position.X = 8.5F                       ' X Position Top left
            ' Y 34.1 is 0.1 below the top of area 1 at 34, matching how title 0 sits in area 0.
            dChart.Titles(1).Position.Y = 34.1F                        ' ..
            dChart.Titles(1).Position.Width = 14F                    ' Width
            dChart.Titles(1).Position.Height = 5F                    'Height

            dChart.Titles(1).Alignment = ContentAlignment.TopLeft
            ' The title uses Farbxst, so its colour follows the theme switch.
            dChart.Titles(1).Text = "Gew./Verl."
            dChart.Titles(1).ForeColor = Farbxst

            dChart.ChartAreas(1).AlignmentStyle = DataVisualization.Charting.AreaAlignmentStyles.All
            dChart.ChartAreas(1).Position.Auto = False
            dChart.ChartAreas(1).Position.X = 0F                   ' %-Modus
            ' Area 1 starts 2 percent below the bottom of area 0, which ends at 2 + 30 = 32.
            dChart.ChartAreas(1).Position.Y = 34F                  ' %-Modus
            dChart.ChartAreas(1).Position.Width = 100F
            ' Area 1 is 20 percent tall, so it ends at 54.
            dChart.ChartAreas(1).Position.Height = 20F
            dChart.ChartAreas(1).ShadowColor = Farbbs
            dChart.ChartAreas(1).ShadowOffset = 3


            dChart.ChartAreas(1).InnerPlotPosition.Auto = False
            dChart.ChartAreas(1).InnerPlotPosition.X = 8           ' %-Modus
            dChart.ChartAreas(1).InnerPlotPosition.Y = 0          ' %-Modus
            dChart.ChartAreas(1).InnerPlotPosition.Width = 84
            ' A height of 100 lets the plot fill the whole area, leaving no strip inside the area
            ' below it, unlike area 0's 90.
            dChart.ChartAreas(1).InnerPlotPosition.Height = 100

            dChart.ChartAreas(1).BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom
            dChart.ChartAreas(1).BackColor = Farbbf
            dChart.ChartAreas(1).BackSecondaryColor = Farbge
            dChart.ChartAreas(1).BorderColor = colBlack
            dChart.ChartAreas(1).BorderDashStyle = ChartDashStyle.Solid
            dChart.ChartAreas(1).BorderWidth = 1

            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            dChart.ChartAreas(1).AxisY.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.True
            dChart.ChartAreas(1).AxisY.TitleAlignment = System.Drawing.StringAlignment.Far
            dChart.ChartAreas(1).AxisY.LabelStyle.Font = New System.Drawing.Font("Arial", 8)
            dChart.ChartAreas(1).AxisY.LineWidth = 1
            dChart.ChartAreas(1).AxisY.LineColor = colDcAxis

            dChart.ChartAreas(1).AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.True
            dChart.ChartAreas(1).AxisY2.TitleAlignment = System.Drawing.StringAlignment.Far
            dChart.ChartAreas(1).AxisY2.LabelStyle.Font = New System.Drawing.Font("Arial", 8)
            dChart.ChartAreas(1).AxisY2.LineWidth = 1
            dChart.ChartAreas(1).AxisY2.LineColor = colDcAxis
            ' Areas 1 through 3 read the same YOd(1), YUd(1) and YGLd(1) as area 0, so all four
            ' panes share one vertical scale. A separate range for a pane would be assigned on
            ' these lines.
            dChart.ChartAreas(1).AxisY.Maximum = CDbl(YOd(1))
            dChart.ChartAreas(1).AxisY.Minimum = CDbl(YUd(1))

            dChart.ChartAreas(1).AxisY2.Maximum = CDbl(YOd(1))
            dChart.ChartAreas(1).AxisY2.Minimum = CDbl(YUd(1))
            ' The label spacing equals YGLd(1), just as in area 0.
            dChart.ChartAreas(1).AxisY.Interval = CDbl(YGLd(1))
            dChart.ChartAreas(1).AxisY.IntervalOffset = 0.0

            dChart.ChartAreas(1).AxisY2.Interval = CDbl(YGLd(1))
            dChart.ChartAreas(1).AxisY2.IntervalOffset = 0.0

            dChart.ChartAreas(1).AxisY.MajorGrid.Enabled = True
            ' Horizontal grid lines fall on the same positions as the labels.
            dChart.ChartAreas(1).AxisY.MajorGrid.Interval = CDbl(YGLd(1))
            dChart.ChartAreas(1).AxisY.MajorGrid.LineWidth = 1
            dChart.ChartAreas(1).AxisY.MajorGrid.LineColor = colLiAxis
            dChart.ChartAreas(1).AxisY.MajorGrid.LineDashStyle = ChartDashStyle.Dash
            dChart.ChartAreas(1).AxisY2.MajorGrid.Enabled = False

            dChart.ChartAreas(1).AxisY.MinorGrid.Enabled = False
            dChart.ChartAreas(1).AxisY2.MinorGrid.Enabled = False

            dChart.ChartAreas(1).AxisY.MajorTickMark.Enabled = True
            ' Ticks are spaced at one fifth of the grid interval, following the same rule as in
            ' area 0.
            dChart.ChartAreas(1).AxisY.MajorTickMark.Interval = CDbl(YGLd(1) / 5)
            dChart.ChartAreas(1).AxisY.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
            dChart.ChartAreas(1).AxisY.MajorTickMark.Size = 0.36F
            dChart.ChartAreas(1).AxisY.MajorTickMark.LineWidth = 1
            dChart.ChartAreas(1).AxisY.MajorTickMark.LineColor = colGrAxis

            dChart.ChartAreas(1).AxisY2.MajorTickMark.Enabled = True
            dChart.ChartAreas(1).AxisY2.MajorTickMark.Interval = CDbl(YGLd(1) / 5)
            dChart.ChartAreas(1).AxisY2.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
            dChart.ChartAreas(1).AxisY2.MajorTickMark.Size = 0.36F
            dChart.ChartAreas(1).AxisY2.MajorTickMark.LineWidth = 1
            dChart.ChartAreas(1).AxisY2.MajorTickMark.LineColor = colGrAxis

            dChart.ChartAreas(1).AxisY.MinorTickMark.Enabled = False
            dChart.ChartAreas(1).AxisY2.MinorTickMark.Enabled = False

            dChart.ChartAreas(1).AxisX.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.True
            dChart.ChartAreas(1).AxisX.TitleAlignment = System.Drawing.StringAlignment.Far
            dChart.ChartAreas(1).AxisX.LabelStyle.Font = New System.Drawing.Font("Arial", 8)
            dChart.ChartAreas(1).AxisX.LineWidth = 1
            dChart.ChartAreas(1).AxisX.LineColor = colDcAxis

            dChart.ChartAreas(1).AxisX2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.False

            dChart.ChartAreas(1).AxisX.Minimum.ToString("Auto")
            dChart.ChartAreas(1).AxisX.Maximum.ToString("Auto")
            dChart.ChartAreas(1).AxisX.Interval.ToString("Auto")
            dChart.ChartAreas(1).AxisX.IntervalOffset.ToString("Auto")

            dChart.ChartAreas(1).AxisX.MajorGrid.Enabled = True
            dChart.ChartAreas(1).AxisX.MajorGrid.Interval.ToString("Auto")
            dChart.ChartAreas(1).AxisX.MajorGrid.LineWidth = 1
            dChart.ChartAreas(1).AxisX.MajorGrid.LineColor = colLiAxis
            dChart.ChartAreas(1).AxisX.MajorGrid.LineDashStyle = ChartDashStyle.Dash
            dChart.ChartAreas(1).AxisX2.MajorGrid.Enabled = False

            dChart.ChartAreas(1).AxisX.MinorGrid.Enabled = False
            dChart.ChartAreas(1).AxisX2.MinorGrid.Enabled = False

            dChart.ChartAreas(1).AxisX.MajorTickMark.Enabled = True
            dChart.ChartAreas(1).AxisX.MajorTickMark.Interval.ToString("Auto")
            dChart.ChartAreas(1).AxisX.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
            dChart.ChartAreas(1).AxisX.MajorTickMark.Size = 0.36F
            dChart.ChartAreas(1).AxisX.MajorTickMark.LineWidth = 1
            dChart.ChartAreas(1).AxisX.MajorTickMark.LineColor = colGrAxis
            dChart.ChartAreas(1).AxisX2.MajorTickMark.Enabled = False

            dChart.ChartAreas(1).AxisX.MinorTickMark.Enabled = False
            dChart.ChartAreas(1).AxisX2.MinorTickMark.Enabled = False

            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' SeriesCollection(2) ""
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            dChart.Series(2).XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Date
            ' Series 2 uses the same date and single value types as the other series.
            dChart.Series(2).YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
            dChart.Series(2).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
            ' Clearing the points before the colour and width are set is harmless, because styling
            ' does not depend on the points.
            dChart.Series(2).Points.Clear()

            ' Series 2 is dark green. Its width becomes 2 in the "i" theme.
            dChart.Series(2).Color = colDkGreen
            dChart.Series(2).BorderWidth = 1
            dChart.Series(2).ShadowColor = Bstat
            dChart.Series(2).ShadowOffset = 1
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' ChartArea(2) ""
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            dChart.Titles(2).Position.X = 8.5F                       ' X Position Top left
            ' Title 2 sits 0.1 inside the top of area 2, which starts at 56.
            dChart.Titles(2).Position.Y = 56.1F                        ' ..
            dChart.Titles(2).Position.Width = 14F                    ' Width
            dChart.Titles(2).Position.Height = 5F                    'Height

            dChart.Titles(2).Alignment = ContentAlignment.TopLeft
            ' This title gets no ForeColor here, so its colour does not follow the theme switch.
            dChart.Titles(2).Text = "Pos.A"
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' ChartArea(2) ""
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            dChart.Titles(3).Position.X = 8.5F                       ' X Position Top left
            ' Y 58.5 is 2.4 below title 2, so "Pos.B" prints directly under "Pos.A" in the same
            ' pane corner.
            dChart.Titles(3).Position.Y = 58.5F                        ' ..
            dChart.Titles(3).Position.Width = 14F                    ' Width
            dChart.Titles(3).Position.Height = 5F                    'Height

            dChart.Titles(3).Alignment = ContentAlignment.TopLeft
            ' Like title 2, this title's colour is not changed here.
            dChart.Titles(3).Text = "Pos.B"
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' ChartArea(2) ""
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            dChart.ChartAreas(2).AlignmentStyle = DataVisualization.Charting.AreaAlignmentStyles.All
            ' Area 2 is placed with fixed percentages, the same way as the areas above.
            dChart.ChartAreas(2).Position.Auto = False
            dChart.ChartAreas(2).Position.X = 0F                   ' %-Modus
            ' Area 2 starts 2 percent below area 1's bottom at 54 and, at 20 percent tall, spans
            ' 56 to 76.
            dChart.ChartAreas(2).Position.Y = 56F                  ' %-Modus
            dChart.ChartAreas(2).Position.Width = 100F
            dChart.ChartAreas(2).Position.Height = 20F
            ' The shadow uses Farbbs, which is invisible in the "i" theme.
            dChart.ChartAreas(2).ShadowColor = Farbbs
            dChart.ChartAreas(2).ShadowOffset = 3



            dChart.ChartAreas(2).InnerPlotPosition.Auto = False
            dChart.ChartAreas(2).InnerPlotPosition.X = 8           ' %-Modus
            dChart.ChartAreas(2).InnerPlotPosition.Y = 0          ' %-Modus
            dChart.ChartAreas(2).InnerPlotPosition.Width = 84
            ' The plot fills the full area height, as in area 1.
            dChart.ChartAreas(2).InnerPlotPosition.Height = 100

            dChart.ChartAreas(2).BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom
            dChart.ChartAreas(2).BackColor = Farbbf
            dChart.ChartAreas(2).BackSecondaryColor = Farbge
            dChart.ChartAreas(2).BorderColor = colBlack
            dChart.ChartAreas(2).BorderDashStyle = ChartDashStyle.Solid
            dChart.ChartAreas(2).BorderWidth = 1

            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            dChart.ChartAreas(2).AxisY.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.True
            dChart.ChartAreas(2).AxisY.TitleAlignment = System.Drawing.StringAlignment.Far
            dChart.ChartAreas(2).AxisY.LabelStyle.Font = New System.Drawing.Font("Arial", 8)
            dChart.ChartAreas(2).AxisY.LineWidth = 1
            dChart.ChartAreas(2).AxisY.LineColor = colDcAxis

            dChart.ChartAreas(2).AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.True
            dChart.ChartAreas(2).AxisY2.TitleAlignment = System.Drawing.StringAlignment.Far
            dChart.ChartAreas(2).AxisY2.LabelStyle.Font = New System.Drawing.Font("Arial", 8)
            dChart.ChartAreas(2).AxisY2.LineWidth = 1
            dChart.ChartAreas(2).AxisY2.LineColor = colDcAxis
            ' Area 2 takes the same shared Y range as the other three areas.
            dChart.ChartAreas(2).AxisY.Maximum = CDbl(YOd(1))
            dChart.ChartAreas(2).AxisY.Minimum = CDbl(YUd(1))

            dChart.ChartAreas(2).AxisY2.Maximum = CDbl(YOd(1))
            dChart.ChartAreas(2).AxisY2.Minimum = CDbl(YUd(1))
            dChart.ChartAreas(2).AxisY.Interval = CDbl(YGLd(1))
            dChart.ChartAreas(2).AxisY.IntervalOffset = 0.0

            dChart.ChartAreas(2).AxisY2.Interval = CDbl(YGLd(1))
            dChart.ChartAreas(2).AxisY2.IntervalOffset = 0.0

            dChart.ChartAreas(2).AxisY.MajorGrid.Enabled = True
            ' Grid spacing equals the label interval.
            dChart.ChartAreas(2).AxisY.MajorGrid.Interval = CDbl(YGLd(1))
            dChart.ChartAreas(2).AxisY.MajorGrid.LineWidth = 1
            dChart.ChartAreas(2).AxisY.MajorGrid.LineColor = colLiAxis
            dChart.ChartAreas(2).AxisY.MajorGrid.LineDashStyle = ChartDashStyle.Dash
            dChart.ChartAreas(2).AxisY2.MajorGrid.Enabled = False

            dChart.ChartAreas(2).AxisY.MinorGrid.Enabled = False
            dChart.ChartAreas(2).AxisY2.MinorGrid.Enabled = False

            dChart.ChartAreas(2).AxisY.MajorTickMark.Enabled = True
            ' Ticks are spaced at one fifth of YGLd(1), as in the areas above.
            dChart.ChartAreas(2).AxisY.MajorTickMark.Interval = CDbl(YGLd(1) / 5)
            dChart.ChartAreas(2).AxisY.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
            dChart.ChartAreas(2).AxisY.MajorTickMark.Size = 0.36F
            dChart.ChartAreas(2).AxisY.MajorTickMark.LineWidth = 1
            dChart.ChartAreas(2).AxisY.MajorTickMark.LineColor = colGrAxis

            dChart.ChartAreas(2).AxisY2.MajorTickMark.Enabled = True
            dChart.ChartAreas(2).AxisY2.MajorTickMark.Interval = CDbl(YGLd(1) / 5)
            dChart.ChartAreas(2).AxisY2.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
            dChart.ChartAreas(2).AxisY2.MajorTickMark.Size = 0.36F
            dChart.ChartAreas(2).AxisY2.MajorTickMark.LineWidth = 1
            dChart.ChartAreas(2).AxisY2.MajorTickMark.LineColor = colGrAxis

            dChart.ChartAreas(2).AxisY.MinorTickMark.Enabled = False
            dChart.ChartAreas(2).AxisY2.MinorTickMark.Enabled = False

            dChart.ChartAreas(2).AxisX.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.True
            dChart.ChartAreas(2).AxisX.TitleAlignment = System.Drawing.StringAlignment.Far
            dChart.ChartAreas(2).AxisX.LabelStyle.Font = New System.Drawing.Font("Arial", 8)
            dChart.ChartAreas(2).AxisX.LineWidth = 1
            dChart.ChartAreas(2).AxisX.LineColor = colDcAxis

            dChart.ChartAreas(2).AxisX2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.False

            dChart.ChartAreas(2).AxisX.Minimum.ToString("Auto")
            dChart.ChartAreas(2).AxisX.Maximum.ToString("Auto")
            dChart.ChartAreas(2).AxisX.Interval.ToString("Auto")
            dChart.ChartAreas(2).AxisX.IntervalOffset.ToString("Auto")

            dChart.ChartAreas(2).AxisX.MajorGrid.Enabled = True
            dChart.ChartAreas(2).AxisX.MajorGrid.Interval.ToString("Auto")
            dChart.ChartAreas(2).AxisX.MajorGrid.LineWidth = 1
            dChart.ChartAreas(2).AxisX.MajorGrid.LineColor = colLiAxis
            dChart.ChartAreas(2).AxisX.MajorGrid.LineDashStyle = ChartDashStyle.Dash
            dChart.ChartAreas(2).AxisX2.MajorGrid.Enabled = False

            dChart.ChartAreas(2).AxisX.MinorGrid.Enabled = False
            dChart.ChartAreas(2).AxisX2.MinorGrid.Enabled = False

            dChart.ChartAreas(2).AxisX.MajorTickMark.Enabled = True
            dChart.ChartAreas(2).AxisX.MajorTickMark.Interval.ToString("Auto")
            dChart.ChartAreas(2).AxisX.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
            dChart.ChartAreas(2).AxisX.MajorTickMark.Size = 0.36F
            dChart.ChartAreas(2).AxisX.MajorTickMark.LineWidth = 1
            dChart.ChartAreas(2).AxisX.MajorTickMark.LineColor = colGrAxis
            dChart.ChartAreas(2).AxisX2.MajorTickMark.Enabled = False

            dChart.ChartAreas(2).AxisX.MinorTickMark.Enabled = False
            dChart.ChartAreas(2).AxisX2.MinorTickMark.Enabled = False
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' SeriesCollection(3) ""
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            dChart.Series(3).XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Date
            ' Series 3 uses date X values and single Y values.
            dChart.Series(3).YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
            dChart.Series(3).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
            ' Series 3 starts with no points on each call.
            dChart.Series(3).Points.Clear()

            dChart.Series(3).Color = colLightBlue
            dChart.Series(3).BorderWidth = 1
            dChart.Series(3).ShadowColor = Bstat
            dChart.Series(3).ShadowOffset = 1
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' SeriesCollection(4) ""
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            dChart.Series(4).XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Date
            dChart.Series(4).YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
            dChart.Series(4).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
            dChart.Series(4).Points.Clear()

            ' Series 4 is red. In the "i" theme it is also switched to a dash-dot line, the only
            ' series whose dash style changes.
            dChart.Series(4).Color = colRot
            dChart.Series(4).BorderWidth = 1
            dChart.Series(4).ShadowColor = Bstat
            dChart.Series(4).ShadowOffset = 1
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' ChartArea(3) ""
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            dChart.Titles(4).Position.X = 8.5F                       ' X Position Top left
            ' Y 78.1 places title 4 just inside the top of area 3.
            dChart.Titles(4).Position.Y = 78.1F                        ' ..
            dChart.Titles(4).Position.Width = 14F                    ' Width
            dChart.Titles(4).Position.Height = 5F                    'Height

            dChart.Titles(4).Alignment = ContentAlignment.TopLeft
            ' Title 4 follows the theme's Farbxst colour, as titles 0 and 1 do.
            dChart.Titles(4).Text = "Arb.Aw."
            dChart.Titles(4).ForeColor = Farbxst
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' ChartArea(3) ""
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            dChart.ChartAreas(3).AlignmentStyle = DataVisualization.Charting.AreaAlignmentStyles.All
            dChart.ChartAreas(3).Position.Auto = False
            dChart.ChartAreas(3).Position.X = 0F                   ' %-Modus
            ' Area 3 begins 2 percent below area 2's bottom at 76.
            dChart.ChartAreas(3).Position.Y = 78F                  ' %-Modus
            dChart.ChartAreas(3).Position.Width = 100F
            ' With 78 + 20 = 98, the last area leaves a 2-percent margin at the bottom of the
            ' chart.
            dChart.ChartAreas(3).Position.Height = 20F
            dChart.ChartAreas(3).ShadowColor = Farbbs
            dChart.ChartAreas(3).ShadowOffset = 3


            dChart.ChartAreas(3).InnerPlotPosition.Auto = False
            dChart.ChartAreas(3).InnerPlotPosition.X = 8           ' %-Modus
            dChart.ChartAreas(3).InnerPlotPosition.Y = 0          ' %-Modus
            dChart.ChartAreas(3).InnerPlotPosition.Width = 84
            ' The plot fills the whole area height.
            dChart.ChartAreas(3).InnerPlotPosition.Height = 100

            dChart.ChartAreas(3).BackGradientStyle = DataVisualization.Charting.GradientStyle.TopBottom
            dChart.ChartAreas(3).BackColor = Farbbf
            dChart.ChartAreas(3).BackSecondaryColor = Farbge
            dChart.ChartAreas(3).BorderColor = colBlack
            dChart.ChartAreas(3).BorderDashStyle = ChartDashStyle.Solid
            dChart.ChartAreas(3).BorderWidth = 1

            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++


            dChart.ChartAreas(3).AxisY.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.True
            dChart.ChartAreas(3).AxisY.TitleAlignment = System.Drawing.StringAlignment.Far
            dChart.ChartAreas(3).AxisY.LabelStyle.Font = New System.Drawing.Font("Arial", 8)
            dChart.ChartAreas(3).AxisY.LineWidth = 1
            dChart.ChartAreas(3).AxisY.LineColor = colDcAxis

            dChart.ChartAreas(3).AxisY2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.True
            dChart.ChartAreas(3).AxisY2.TitleAlignment = System.Drawing.StringAlignment.Far
            dChart.ChartAreas(3).AxisY2.LabelStyle.Font = New System.Drawing.Font("Arial", 8)
            dChart.ChartAreas(3).AxisY2.LineWidth = 1
            dChart.ChartAreas(3).AxisY2.LineColor = colDcAxis
            ' Area 3 uses the same YOd(1) to YUd(1) range as every other pane.
            dChart.ChartAreas(3).AxisY.Maximum = CDbl(YOd(1))
            dChart.ChartAreas(3).AxisY.Minimum = CDbl(YUd(1))

            dChart.ChartAreas(3).AxisY2.Maximum = CDbl(YOd(1))
            dChart.ChartAreas(3).AxisY2.Minimum = CDbl(YUd(1))
            dChart.ChartAreas(3).AxisY.Interval = CDbl(YGLd(1))
            dChart.ChartAreas(3).AxisY.IntervalOffset = 0.0

            dChart.ChartAreas(3).AxisY2.Interval = CDbl(YGLd(1))
            dChart.ChartAreas(3).AxisY2.IntervalOffset = 0.0

            dChart.ChartAreas(3).AxisY.MajorGrid.Enabled = True
            ' The grid matches the label spacing.
            dChart.ChartAreas(3).AxisY.MajorGrid.Interval = CDbl(YGLd(1))
            dChart.ChartAreas(3).AxisY.MajorGrid.LineWidth = 1
            dChart.ChartAreas(3).AxisY.MajorGrid.LineColor = colLiAxis
            dChart.ChartAreas(3).AxisY.MajorGrid.LineDashStyle = ChartDashStyle.Dash
            dChart.ChartAreas(3).AxisY2.MajorGrid.Enabled = False

            dChart.ChartAreas(3).AxisY.MinorGrid.Enabled = False
            dChart.ChartAreas(3).AxisY2.MinorGrid.Enabled = False

            dChart.ChartAreas(3).AxisY.MajorTickMark.Enabled = True
            ' Ticks are spaced at one fifth of the grid interval.
            dChart.ChartAreas(3).AxisY.MajorTickMark.Interval = CDbl(YGLd(1) / 5)
            dChart.ChartAreas(3).AxisY.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
            dChart.ChartAreas(3).AxisY.MajorTickMark.Size = 0.36F
            dChart.ChartAreas(3).AxisY.MajorTickMark.LineWidth = 1
            dChart.ChartAreas(3).AxisY.MajorTickMark.LineColor = colGrAxis

            dChart.ChartAreas(3).AxisY2.MajorTickMark.Enabled = True
            dChart.ChartAreas(3).AxisY2.MajorTickMark.Interval = CDbl(YGLd(1) / 5)
            dChart.ChartAreas(3).AxisY2.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
            dChart.ChartAreas(3).AxisY2.MajorTickMark.Size = 0.36F
            dChart.ChartAreas(3).AxisY2.MajorTickMark.LineWidth = 1
            dChart.ChartAreas(3).AxisY2.MajorTickMark.LineColor = colGrAxis

            dChart.ChartAreas(3).AxisY.MinorTickMark.Enabled = False
            dChart.ChartAreas(3).AxisY2.MinorTickMark.Enabled = False
            dChart.ChartAreas(3).AxisX.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.True
            dChart.ChartAreas(3).AxisX.TitleAlignment = System.Drawing.StringAlignment.Far
            dChart.ChartAreas(3).AxisX.LabelStyle.Font = New System.Drawing.Font("Arial", 8)
            dChart.ChartAreas(3).AxisX.LineWidth = 1
            dChart.ChartAreas(3).AxisX.LineColor = colDcAxis

            dChart.ChartAreas(3).AxisX2.Enabled = System.Windows.Forms.DataVisualization.Charting.AxisEnabled.False

            dChart.ChartAreas(3).AxisX.Minimum.ToString("Auto")
            dChart.ChartAreas(3).AxisX.Maximum.ToString("Auto")
            dChart.ChartAreas(3).AxisX.Interval.ToString("Auto")
            dChart.ChartAreas(3).AxisX.IntervalOffset.ToString("Auto")

            dChart.ChartAreas(3).AxisX.MajorGrid.Enabled = True
            dChart.ChartAreas(3).AxisX.MajorGrid.Interval.ToString("Auto")
            dChart.ChartAreas(3).AxisX.MajorGrid.LineWidth = 1
            dChart.ChartAreas(3).AxisX.MajorGrid.LineColor = colLiAxis
            dChart.ChartAreas(3).AxisX.MajorGrid.LineDashStyle = ChartDashStyle.Dash
            dChart.ChartAreas(3).AxisX2.MajorGrid.Enabled = False

            dChart.ChartAreas(3).AxisX.MinorGrid.Enabled = False
            dChart.ChartAreas(3).AxisX2.MinorGrid.Enabled = False

            dChart.ChartAreas(3).AxisX.MajorTickMark.Enabled = True
            dChart.ChartAreas(3).AxisX.MajorTickMark.Interval.ToString("Auto")
            dChart.ChartAreas(3).AxisX.MajorTickMark.TickMarkStyle = System.Windows.Forms.DataVisualization.Charting.TickMarkStyle.InsideArea
            dChart.ChartAreas(3).AxisX.MajorTickMark.Size = 0.36F
            dChart.ChartAreas(3).AxisX.MajorTickMark.LineWidth = 1
            dChart.ChartAreas(3).AxisX.MajorTickMark.LineColor = colGrAxis
            dChart.ChartAreas(3).AxisX2.MajorTickMark.Enabled = False

            dChart.ChartAreas(3).AxisX.MinorTickMark.Enabled = False
            dChart.ChartAreas(3).AxisX2.MinorTickMark.Enabled = False
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            ' SeriesCollection(5) ""
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++

            dChart.Series(5).XValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Date
            ' Series 5 uses date X values and single Y values.
            dChart.Series(5).YValueType = System.Windows.Forms.DataVisualization.Charting.ChartValueType.Single
            dChart.Series(5).ChartType = System.Windows.Forms.DataVisualization.Charting.SeriesChartType.FastLine
            dChart.Series(5).Points.Clear()

            ' colPurple has the same RGB as the colours of series 9 and 10.
            dChart.Series(5).Color = colPurple
            dChart.Series(5).BorderWidth = 1
            dChart.Series(5).ShadowColor = Bstat
            dChart.Series(5).ShadowOffset = 1

            ' This block runs last so that it overrides the 8-point fonts and 1-pixel widths set
            ' above. Moving it earlier would let those defaults undo it.
            If GP4linai = "i"c Then
                ' Only area 0 also enlarges its X-axis labels. Areas 1 through 3 keep 8-point date
                ' labels.
                dChart.ChartAreas(0).AxisX.LabelStyle.Font = New System.Drawing.Font("Arial", 10)
                dChart.ChartAreas(0).AxisY.LabelStyle.Font = New System.Drawing.Font("Arial", 10)
                dChart.ChartAreas(0).AxisY2.LabelStyle.Font = New System.Drawing.Font("Arial", 10)

                ' In the lower panes only the Y-axis labels are enlarged to 10 points.
                dChart.ChartAreas(1).AxisY.LabelStyle.Font = New System.Drawing.Font("Arial", 10)
                dChart.ChartAreas(1).AxisY2.LabelStyle.Font = New System.Drawing.Font("Arial", 10)

                dChart.ChartAreas(2).AxisY.LabelStyle.Font = New System.Drawing.Font("Arial", 10)
                dChart.ChartAreas(2).AxisY2.LabelStyle.Font = New System.Drawing.Font("Arial", 10)

                dChart.ChartAreas(3).AxisY.LabelStyle.Font = New System.Drawing.Font("Arial", 10)
                dChart.ChartAreas(3).AxisY2.LabelStyle.Font = New System.Drawing.Font("Arial", 10)

                ' Series 1 through 5 are doubled to 2 pixels. The candlestick series 0 and the
                ' marker series 6 through 11 keep a width of 1.
                dChart.Series(1).BorderWidth = 2
                dChart.Series(2).BorderWidth = 2
                dChart.Series(3).BorderWidth = 2
                dChart.Series(4).BorderWidth = 2
                ' Outside the "i" theme, this method leaves series 4's dash style untouched.
                dChart.Series(4).BorderDashStyle = ChartDashStyle.DashDot
                ' Series 5 is the last series widened for the "i" theme.
                dChart.Series(5).BorderWidth = 2
            End If
        End If

    End Sub

#End Region

End Class
