' Small stand-in for the .NET Framework chart control (System.Windows.Forms.DataVisualization),
' written for this project because Mono's copy is not implemented. The Chart draws its areas
' (background, grid, ticks, axes, labels), its series (lines, point markers, candles), titles and
' legends as plain text on itself; then the Paint event runs for the caller's own drawing.
Namespace System.Windows.Forms.DataVisualization.Charting

    Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Friend Shared ReadOnly Std As New Font("Microsoft Sans Serif", 8.0F)
        Public ReadOnly Property ChartAreas As New Collection(Of ChartArea)
        Public ReadOnly Property Series As New Collection(Of Series)
        Public ReadOnly Property Titles As New Collection(Of Title)
        Public ReadOnly Property Legends As New Collection(Of Legend)
        Public Property BorderlineColor As Color
        Public Property BorderlineDashStyle As ChartDashStyle
        Public Property BorderlineWidth As Integer = 1
        Public Property BackImageTransparentColor As Color
        Public Property TextAntiAliasingQuality As TextAntiAliasingQuality

        Public Sub New()
            DoubleBuffered = True : ResizeRedraw = True : BackColor = Color.White
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g = e.Graphics, cr As RectangleF = ClientRectangle
            g.TextRenderingHint = If(TextAntiAliasingQuality = TextAntiAliasingQuality.High, Drawing.Text.TextRenderingHint.AntiAlias, Drawing.Text.TextRenderingHint.SystemDefault)
            For Each a In ChartAreas
                Dim pr = Rect(a.InnerPlotPosition, Rect(a.Position, cr))
                If pr.Width < 1 OrElse pr.Height < 1 Then Continue For
                Dim ss = Series.Where(Function(s) s.ChartArea = a.Name OrElse (s.ChartArea = "" AndAlso a Is ChartAreas(0))).ToList()
                Dim xv = ss.SelectMany(Function(s) s.Points.Select(Function(p) p.XValue)).ToList()
                Dim yv = ss.SelectMany(Function(s) s.Points.SelectMany(Function(p) p.YValues)).ToList()
                Dim dt = ss.Any(Function(s) s.XValueType = ChartValueType.Date)
                Using b As New SolidBrush(a.ShadowColor)
                    If a.ShadowOffset > 0 Then g.FillRectangle(b, pr.X + a.ShadowOffset, pr.Y + a.ShadowOffset, pr.Width, pr.Height)
                End Using
                Using b As Brush = If(a.BackGradientStyle = GradientStyle.TopBottom, New LinearGradientBrush(pr, a.BackColor, a.BackSecondaryColor, 90.0F), New SolidBrush(a.BackColor))
                    g.FillRectangle(b, pr)
                End Using
                Dim xs = Skala(a.AxisX, xv, True), ys = Skala(a.AxisY, yv, False)
                Achse(g, a.AxisX, xs, pr, 0, dt) : Achse(g, a.AxisX2, Skala(a.AxisX2, xv, True), pr, 1, dt)
                Achse(g, a.AxisY, ys, pr, 2, False) : Achse(g, a.AxisY2, Skala(a.AxisY2, yv, False), pr, 3, False)
                g.SetClip(pr)
                For Each s In ss
                    s.Points.Ch = Me
                    ' Every series without a colour gets this one blue in this stub; the real
                    ' chart gives each such series the next colour of its palette.
                    Dim c = If(s.Color.IsEmpty, Color.FromArgb(65, 140, 240), s.Color)
                    Dim pp = s.Points.Where(Function(p) p.YValues.Length > 0).Select(Function(p) New PointF(Px(xs, p.XValue, pr, 0), Px(ys, p.YValues(0), pr, 2))).ToArray()
                    Select Case s.ChartType
                        Case SeriesChartType.FastPoint
                            ' MarkerStyle is not read here, and each point is drawn as a diamond
                            ' of MarkerSize; the real chart draws the chosen marker style.
                            Dim m = s.MarkerSize / 2.0F
                            Using b As New SolidBrush(If(s.MarkerColor.IsEmpty, c, s.MarkerColor))
                                For i = 0 To pp.Length - 1 Step Math.Max(1, s.MarkerStep)
                                    Dim q = pp(i)
                                    g.FillPolygon(b, {New PointF(q.X, q.Y - m), New PointF(q.X + m, q.Y), New PointF(q.X, q.Y + m), New PointF(q.X - m, q.Y)})
                                Next
                            End Using
                        Case SeriesChartType.Candlestick   ' Y values: high, low, open, close
                            Dim w = Math.Max(1.0F, 0.6F * pr.Width / Math.Max(1, s.Points.Count))
                            Using pn As New Pen(c), bu As New SolidBrush(Fb(s("PriceUpColor"), c)), bd As New SolidBrush(Fb(s("PriceDownColor"), c))
                                For Each p In s.Points.Where(Function(q) q.YValues.Length >= 4)
                                    Dim x = Px(xs, p.XValue, pr, 0), y = p.YValues.Select(Function(v) Px(ys, v, pr, 2)).ToArray()
                                    g.DrawLine(pn, x, y(0), x, y(1))
                                    g.FillRectangle(If(p.YValues(3) >= p.YValues(2), bu, bd), x - w / 2, Math.Min(y(2), y(3)), w, Math.Max(1.0F, Math.Abs(y(2) - y(3))))
                                Next
                            End Using
                        Case Else
                            If pp.Length < 2 Then Continue For
                            Using sp As New Pen(s.ShadowColor, s.BorderWidth), pn As New Pen(c, s.BorderWidth) With {.DashStyle = CType(s.BorderDashStyle, DashStyle)}
                                If s.ShadowOffset > 0 Then g.DrawLines(sp, pp.Select(Function(q) New PointF(q.X + s.ShadowOffset, q.Y + s.ShadowOffset)).ToArray())
                                g.DrawLines(pn, pp)
                            End Using
                    End Select
                Next
                g.ResetClip()
                Using pn As New Pen(a.BorderColor, a.BorderWidth) With {.DashStyle = CType(a.BorderDashStyle, DashStyle)}
                    If a.BorderWidth > 0 Then g.DrawRectangle(pn, pr.X, pr.Y, pr.Width, pr.Height)
                End Using
            Next
            For Each t In Titles.Where(Function(q) q.Visible)
                Dim r = Rect(t.Position, cr)
                Using b As New SolidBrush(t.BackColor), f As New SolidBrush(t.ForeColor), sf As New StringFormat
                    If t.Alignment <> ContentAlignment.TopLeft Then sf.Alignment = StringAlignment.Center : sf.LineAlignment = StringAlignment.Center
                    g.FillRectangle(b, r) : g.DrawString(t.Text, t.Font, f, r, sf)
                End Using
            Next
            For Each l In Legends.Where(Function(q) q.Enabled)
                Dim r = Rect(l.Position, cr)
                Using b As New SolidBrush(l.BackColor), tf As New SolidBrush(l.TitleForeColor), f As New SolidBrush(l.ForeColor)
                    g.FillRectangle(b, r) : g.DrawString(l.Title, l.Font, tf, r.X, r.Y)
                    Dim y = r.Y + l.Font.Height
                    ' Each entry is the series name as plain text, without the colour sample that
                    ' the real legend draws beside it.
                    For Each s In Series.Where(Function(q) q.IsVisibleInLegend AndAlso (q.Legend = l.Name OrElse q.Legend = ""))
                        g.DrawString(s.Name, l.Font, f, r.X, y) : y += l.Font.Height
                    Next
                End Using
            Next
            Using pn As New Pen(BorderlineColor, BorderlineWidth) With {.DashStyle = CType(BorderlineDashStyle, DashStyle)}
                ' The frame is drawn whenever BorderlineWidth is positive, whatever the dash
                ' style; the real Chart draws no frame while BorderlineDashStyle is NotSet, its
                ' default.
                If BorderlineWidth > 0 Then g.DrawRectangle(pn, 0, 0, Width - 1, Height - 1)
            End Using
            MyBase.OnPaint(e)
        End Sub

        ''' <summary>Pixel rectangle of a position given in percent of r.</summary>
        Private Shared Function Rect(p As ElementPosition, r As RectangleF) As RectangleF
            Dim q = If(p.Auto, p.Std, New RectangleF(p.X, p.Y, p.Width, p.Height))
            Return New RectangleF(r.X + q.X * r.Width / 100, r.Y + q.Y * r.Height / 100, q.Width * r.Width / 100, q.Height * r.Height / 100)
        End Function

        ''' <summary>{Minimum, Maximum, Interval, first label} of an axis: its own where set, else from
        ''' the values; an automatic X range keeps one point step free at each end, Y is rounded.</summary>
        Private Shared Function Skala(ax As Axis, v As List(Of Double), x As Boolean) As Double()
            Dim n = v.Distinct().Count(), m = If(x AndAlso n > 1, (v.Max - v.Min) / (n - 1), 0)
            Dim mn = If(Double.IsNaN(ax.Minimum), If(n > 0, v.Min - m, 0), ax.Minimum)
            Dim mx = If(Double.IsNaN(ax.Maximum), If(n > 0, v.Max + m, 100), ax.Maximum)
            If mx <= mn Then mx = mn + 1
            Dim iv = ax.Interval
            If Not iv > 0 OrElse (mx - mn) / iv > 200 Then
                Dim r = (mx - mn) / 5, p = Math.Pow(10, Math.Floor(Math.Log10(r)))
                iv = {1, 2, 5, 10}.Select(Function(k) k * p).First(Function(k) k >= r)
            End If
            If Not x AndAlso Double.IsNaN(ax.Minimum) Then mn = Math.Floor(mn / iv) * iv
            If Not x AndAlso Double.IsNaN(ax.Maximum) Then mx = Math.Max(Math.Ceiling(mx / iv) * iv, mn + iv)
            Return {mn, mx, iv, If(Double.IsNaN(ax.Minimum), Math.Ceiling(mn / iv) * iv, mn)}
        End Function

        ''' <summary>Pixel of value v along side sd (0 X below, 1 X2 above, 2 Y left, 3 Y2 right).</summary>
        Private Shared Function Px(sk As Double(), v As Double, pr As RectangleF, sd As Integer) As Single
            Dim f = CSng((v - sk(0)) / (sk(1) - sk(0)))
            Return If(sd < 2, pr.Left + f * pr.Width, pr.Bottom - f * pr.Height)
        End Function

        Private Shared Function Fb(n As String, c As Color) As Color
            Dim f = Color.FromName(If(n, ""))
            Return If(f.IsKnownColor, f, c)
        End Function

        ''' <summary>Grid lines, tick marks, axis line and labels of one axis on side sd.</summary>
        Private Sub Achse(g As Graphics, ax As Axis, sk As Double(), pr As RectangleF, sd As Integer, dt As Boolean)
            ' Under Auto the secondary axes X2 and Y2 are always hidden in this stub, since no
            ' series can be placed on them; the real chart shows a secondary axis under Auto when
            ' a series uses it.
            If ax.Enabled = AxisEnabled.False OrElse (ax.Enabled = AxisEnabled.Auto AndAlso sd Mod 2 = 1) Then Exit Sub
            Dim ek = {pr.Bottom, pr.Top, pr.Left, pr.Right}(sd), d = {-1, 1, 1, -1}(sd)
            Dim gm = ax.MajorGrid, tm = ax.MajorTickMark, tl = tm.Size * Height / 100 * If(tm.TickMarkStyle = TickMarkStyle.InsideArea, d, -d)
            Using gp As New Pen(gm.LineColor, gm.LineWidth) With {.DashStyle = CType(gm.LineDashStyle, DashStyle)}, tp As New Pen(tm.LineColor, tm.LineWidth)
                For Each e In {gm, tm}.Where(Function(q) q.Enabled)
                    Dim iv = If(e.Interval > 0, e.Interval, sk(2))
                    If (sk(1) - sk(0)) / iv > 1000 Then Continue For
                    For v = sk(3) + ax.IntervalOffset To sk(1) + iv / 1000 Step iv
                        Dim p = Px(sk, v, pr, sd), a = If(e Is gm, If(sd < 2, pr.Top, pr.Left), ek), b = If(e Is gm, If(sd < 2, pr.Bottom, pr.Right), ek + tl)
                        If sd < 2 Then g.DrawLine(If(e Is gm, gp, tp), p, a, p, b) Else g.DrawLine(If(e Is gm, gp, tp), a, p, b, p)
                    Next
                Next
            End Using
            Using pn As New Pen(ax.LineColor, ax.LineWidth), br As New SolidBrush(ForeColor), sf As New StringFormat With {.Alignment = CType({1, 1, 2, 0}(sd), StringAlignment), .LineAlignment = CType({0, 2, 1, 1}(sd), StringAlignment)}
                If sd < 2 Then g.DrawLine(pn, pr.Left, ek, pr.Right, ek) Else g.DrawLine(pn, ek, pr.Top, ek, pr.Bottom)
                For v = sk(3) + ax.IntervalOffset To sk(1) + sk(2) / 1000 Step sk(2)
                    Dim p = Px(sk, v, pr, sd), o = ek - d * 3, s = If(dt, Date.FromOADate(v).ToString("d"), Math.Round(v, 6).ToString())
                    If sd < 2 Then g.DrawString(s, ax.LabelStyle.Font, br, p, o, sf) Else g.DrawString(s, ax.LabelStyle.Font, br, o, p, sf)
                Next
            End Using
        End Sub

    End Class

End Namespace
