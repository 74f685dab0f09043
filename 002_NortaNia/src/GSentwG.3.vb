' Helpers for an interactive chart: they map data coordinates to pixels and back (x either linear
' or through a power of 1/2.71828), clip line segments to the visible data range before drawing
' them, pick rounded axis bounds and tick steps, draw a bid/ask text box and test three successive
' segments for similar slopes. Mausbewegen ties these together on each mouse move. It updates
' readouts, drags a marker, pans or zooms by rewriting the visible range GXdu..GXdo and
' GYdu..GYdo, tracks legend hover, and then calls GeGraus. All routines share module-level state:
' the visible data range and the pixel frame (GFlx, GFrx, GFoy, GFuy, GFHoy, GFBrx). ZflX, ZflY
' and Umkxy read the range at call time, so a change made in Mausbewegen shifts every later
' mapping.
Option Explicit On
Imports System
Imports System.Math
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports Microsoft.Win32
Partial Module GSentwG
    ''' <summary>
    ''' Returns "s" when the slopes of the three segments v-a, a-f and f-z change by no more than
    ''' nw, and "z" otherwise. Each slope is scaled to a rise per 100 x units, and each change is
    ''' expressed in thousandths of the visible y span. Example: x = 0,10,20,30 and y = 0,5,10,15
    ''' give slopes 50,50,50 and changes of 0, so the result is "s" as long as the points lie inside
    ''' the range.
    ''' </summary>
    Private Function Sersm(vx As Single, ax As Single, fx As Single, zx As Single, vy As Single, ay As Single, fy As Single, zy As Single, nw As Single) As Char
        If (EBrse = "FBRSE_10" Or BUlBrse = "B3") And GP9Udlb > 1000 Then Return "z"
        ' Only the last two points are range-checked. An x of exactly 0 is treated like an
        ' out-of-range point.
        If zx = 0 Or zx >= GXdo Or zy >= GYdo Or zy <= GYdu Then Return "z"
        If fx = 0 Or fx >= GXdo Or fy >= GYdo Or fy <= GYdu Then Return "z"
        Dim v As Single, a As Single, f As Single, z As Single
        Dim vaAbstand As Single = ax - vx
        Dim affAbstand As Single = fx - ax
        Dim fzAbstand As Single = zx - fx
        v = ay - vy
        a = fy - ay
        f = zy - fy
        Dim Korrekt As Single = 100 / System.Math.Abs(vaAbstand)
        v = v * Korrekt
        Korrekt = 100 / System.Math.Abs(affAbstand)
        a = a * Korrekt
        Korrekt = 100 / System.Math.Abs(fzAbstand)
        f = f * Korrekt
        ' GrHo is the visible y span; spans under 1 are rejected before it is used as a divisor.
        Dim GrHo As Single = GYdo - GYdu
        If GrHo < 1 Then Return "z"
        If System.Math.Abs(a - v) * 1000 / GrHo > nw Then Return "z"
        If System.Math.Abs(f - a) * 1000 / GrHo > nw Then Return "z"
        Return "s"
    End Function
    ''' <summary>
    ''' Draws a white text box at the top right of the plot. It lists bid, ask, chosen price and IV
    ''' for every active slot among 1..16 whose ESt value matches slot i within 0.0001, which
    ''' includes i itself when it is active.
    ''' </summary>
    Private Sub RtDtZn(g As Graphics, i As Integer)
        If EXAPIVdG = "a" Then
            If EXAPItext = "" Then Exit Sub
            Dim EXAPIt As String = "", ESti As Single = ESt(i), xAPIWert As Single
            Dim Optanz As Integer = 0
            For j As Int32 = 1 To 16
                If ETra(j) = "a" Then
                    If Math.Abs(ESt(j) - ESti) < 0.0001 Then
                        If EXAPIt <> "" Then EXAPIt = EXAPIt & vbCrLf
                        ' Price rule: "mid" averages bid and ask. "mkb" takes the ask for EObs "b"
                        ' and the bid otherwise. Any other setting does the reverse of "mkb".
                        If EXAPIMIF = "mid" Then
                            xAPIWert = (APIOawx(j).OBid + APIOawx(j).OAsk) / 2
                        ElseIf EXAPIMIF = "mkb" Then
                            If EObs(j) = "b" Then
                                xAPIWert = APIOawx(j).OAsk
                            Else
                                xAPIWert = APIOawx(j).OBid
                            End If
                        Else
                            If EObs(j) = "b" Then
                                xAPIWert = APIOawx(j).OBid
                            Else
                                xAPIWert = APIOawx(j).OAsk
                            End If
                        End If
                        EXAPIt = EXAPIt & " " & j & " Bid " & Format(APIOawx(j).OBid, "0.00") & ("  Ask ") & Format(APIOawx(j).OAsk, "0.00") & vbCrLf
                        EXAPIt = EXAPIt & (" " & j & " Price ") & Format(xAPIWert, "0.00") & (" IV ") & Format(GrAPIO(j).IV, "0.00")
                        Optanz += 1
                    End If
                End If
            Next
            Dim EXAPIfmt As New System.Drawing.StringFormat
            EXAPIfmt.Alignment = StringAlignment.Near
            Dim Hoe As Int32
            ' Each matching slot adds two text lines, so the background grows by 28 pixels per
            ' slot; with no match its height is 0.
            Hoe = Optanz * 28
            g.FillRectangle(APIsgR, GFrx - 176, GFoy + 48, 176, Hoe)
            Dim X_font As New Font("Arial", 9, System.Drawing.FontStyle.Bold)
            Dim X_Color As Color = Color.FromArgb(255, 255, 255)
            Dim X_brush As SolidBrush = New SolidBrush(X_Color)
            g.DrawString(EXAPIt, X_font, X_brush, GFrx - 173, GFoy + GFAstx, EXAPIfmt)
            ' Only the font, brush and format created here are disposed; APIsgR belongs to the
            ' caller's state.
            X_font.Dispose()
            X_brush.Dispose()
            EXAPIfmt.Dispose()
        End If

    End Sub
    ''' <summary>
    ''' Clips the segment (vx,vy)-(ax,ay) to the visible data rectangle, converts both ends to
    ''' pixels and hands them to GSSerzn.GSSerezn, along with Md, SrTyp and Zr unchanged.
    ''' </summary>
    Private Sub ZwKopvb(vx As Single, vy As Single, ax As Single, ay As Single, Md As Char, SrTyp As Char, Zr As Int32, g As Graphics)
        ' Both ends below, or both above, the visible y band means the segment cannot enter it.
        If (vy < GYdu And ay < GYdu) Or (vy > GYdo And ay > GYdo) Then Exit Sub
        Dim Muvx As Int32, Muax As Int32, muAV As Int32
        If vx > GXdu And vx < GXdo And vy > GYdu And vy < GYdo Then
            Muvx = 1
        Else
            Muvx = 0
        End If
        If ax > GXdu And ax < GXdo And ay > GYdu And ay < GYdo Then
            Muax = 2
        Else
            Muax = 0
        End If
        ' muAV encodes which end is inside: 1 means only v, 2 means only a, 3 means both, 0 means
        ' neither. A segment that crosses the rectangle with both ends outside is therefore not
        ' drawn.
        muAV = Muvx + Muax
        Select Case muAV
            Case 0
                Exit Sub
            ' Both ends are visible, so no clipping is needed.
            Case 3
            Case 1
                ' Swapping makes a the inside point, so the shared code below only ever moves v.
                ' The pixel segment is then handed over in reverse order.
                Dim vx_ax As Single = vx
                vx = ax
                ax = vx_ax
                Dim vy_ay As Single = vy
                vy = ay
                ay = vy_ay
                GoTo Hop
            Case 2
Hop:
                Dim avy As Single
                Dim vay As Single = vy - ay
                ' avy is the inverse slope dx/dy. A near-zero dy is replaced by 0.01, and a zero
                ' result is nudged to 0.00001, so the later divisions by avy never divide by zero.
                If Math.Abs(vay) < 0.01 Then vay = 0.01
                avy = (vx - ax) / vay
                If avy = 0 Then avy = 0.00001
                ' For each edge lying between a and v, v is slid along the line onto that edge. If
                ' this overshoots a perpendicular edge, v is moved onto that edge instead.
                ' Example: a=(5,5), v=(5,15), GYdo=10 gives avy=0.00001 and v close to (5,10).
                If GYdo >= ay And GYdo <= vy Then
                    vx = ax + (GYdo - ay) * avy
                    vy = GYdo
                    If vx > GXdo Then
                        vy = ay + (GXdo - ax) / avy
                        vx = GXdo
                    End If
                    If vx < GXdu Then
                        vy = ay + (GXdu - ax) / avy
                        vx = GXdu
                    End If
                End If
                If GYdu <= ay And GYdu >= vy Then
                    vx = ax + (GYdu - ay) * avy
                    vy = GYdu
                    If vx > GXdo Then
                        vy = ay + (GXdo - ax) / avy
                        vx = GXdo
                    End If
                    If vx < GXdu Then
                        vy = ay + (GXdu - ax) / avy
                        vx = GXdu
                    End If
                End If
                If GXdu <= ax And GXdu >= vx Then
                    vy = ay + (GXdu - ax) / avy
                    vx = GXdu
                    If vy > GYdo Then
                        vx = ax + (GYdo - ay) * avy
                        vy = GYdo
                    End If
                    If vy < GYdu Then
                        vx = ax + (GYdu - ay) * avy
                        vy = GYdu
                    End If
                End If
                If GXdo >= ax And GXdo <= vx Then
                    vy = ay + (GXdo - ax) / avy
                    vx = GXdo
                    If vy > GYdo Then
                        vx = ax + (GYdo - ay) * avy
                        vy = GYdo
                    End If
                    If vy < GYdu Then
                        vx = ax + (GYdu - ay) * avy
                        vy = GYdu
                    End If
                End If
        End Select
        Dim vxBmX As Int32, vyBM As Int32
        Dim BmX As Int32 = ZflX(ax, Lgm, Lgux)
        Dim BmY As Int32 = ZflY(ay)
        vxBmX = ZflX(vx, Lgm, Lgux)
        vyBM = ZflY(vy)
        ' Ends more than 10 pixels outside the frame horizontally are not drawn; this can still
        ' happen after clipping, through rounding or the nonlinear x mapping.
        If vxBmX <= GFrx + 10 And vxBmX >= GFlx - 10 Then
            If BmX <= GFrx + 10 And BmX >= GFlx - 10 Then GSSerzn.GSSerezn(vxBmX, vyBM, BmX, BmY, Md, SrTyp, Zr, g)
        End If
    End Sub
    ''' <summary>
    ''' Data x to pixel x. With GP4Xlai "i" the mapping is linear: GXdu=0, GXdo=100, GFBrx=500,
    ''' GFlx=50 and x=20 give 150. Otherwise it is (x^(1/2.71828) - Lgux) * Lgm pixels from GFlx,
    ''' with both factors supplied by the caller.
    ''' </summary>
    Private Function ZflX(x As Single, Lgm As Single, Lgux As Single) As Int32
        Dim LgNx As Single, Lgd As Single, Bmx As Single, BmxI As Int32
        If GP4Xlai = "i" Then
            Dim LgmI As Single = (GFBrx) / (GXdo - GXdu)
            Lgd = x - GXdu
            Bmx = LgmI * Lgd
            BmxI = Int(Bmx)
            Dim xBmX As Int32 = (GFlx + BmxI)
            ' A value falling exactly one pixel past the right edge, as x=GXdo can through
            ' rounding, is pulled back onto GFrx.
            If xBmX = GFrx + 1 Then xBmX = GFrx
            Return xBmX
        End If
        LgNx = CSng(x ^ (1 / 2.71828F)) - Lgux
        Lgd = LgNx * Lgm
        Bmx = Lgd
        BmxI = Int(Bmx)
        ZflX = (GFlx + BmxI)
        If ZflX = GFrx + 1 Then ZflX = GFrx
    End Function
    ''' <summary>
    ''' Data y to pixel y, flipped because pixel y grows downward. GYdu=0, GYdo=10, GFHoy=200 and
    ''' GFoy=20 map y=10 to 20 and y=0 to 220. Any exception yields 0.
    ''' </summary>
    Private Function ZflY(y As Single) As Int32
        Try
            Dim GFHo As Single = GFHoy
            Dim Lgm As Single = GFHo / (GYdo - GYdu)
            Dim Lgd As Single = y - GYdu
            Dim Bmy As Single = Lgm * Lgd
            Dim BmyI As Int32 = Int(GFHo - Bmy)
            Dim yBmY As Int32 = GFoy + BmyI
            If yBmY = GFuy + 1 Then yBmY = GFuy
            ZflY = yBmY
        Catch ex As Exception
            ZflY = 0
        End Try
    End Function
    ''' <summary>
    ''' Inverse of ZflX/ZflY for a pixel. Entry 0 is data x, entry 1 is data y, and entry 2 is a
    ''' region code. Code 0 is inside the plot, 1 the strip below it, 2 the strip to its right, 3
    ''' the strip to its left and 4 the right half above it; anything else is -1.
    ''' </summary>
    Private Function Umkxy(x As Int32, y As Int32) As Single()
        Dim Daten(3) As Single
        ' Despite the names, Dx is the vertical pixel distance up from the plot bottom and Dy the
        ' horizontal distance from the left.
        Dim Dx As Int32 = GFHoy - (y - GFAsto)
        Dim vy As Single = GYdu + ((GYdo - GYdu) / GFHoy) * Dx
        Dim Lgm As Single, Lgu As Single
        Dim Dy As Int32 = x - GFAstx + 2
        Dim vx As Single
        If GP4Xlai = "i" Then
            vx = GXdu + ((GXdo - GXdu) / (GFBrx)) * Dy
            GoTo Dp
        End If
        ' The nonlinear case undoes ZflX's root: both bounds are raised to 1/2.71828 (a negative
        ' lower bound keeps its sign), the value is interpolated linearly between them, and the
        ' result is raised back to 2.71828.
        Lgm = GXdo ^ (1 / 2.71828F)
        Lgu = (Abs(GXdu)) ^ (1 / 2.71828F)
        If GXdu <= 0 Then Lgu = -Lgu
        Dim LgSk As Single = (GFBrx) / (Lgm - Lgu)
        vx = Lgu + ((Lgm - Lgu) / (GFBrx)) * Dy
        vx = vx ^ 2.71828F
Dp:
        Daten(0) = vx
        Daten(1) = vy
TestX:
        If x > GFlx And x < GFrx And y < GFuy And y > GFoy Then
            Daten(2) = 0
            Umkxy = Daten
            Exit Function
        End If
TestAstUnten:
        If x > GFlx And x < GFrx And y > GFuy And y < GFuy + GFAstu Then
            Daten(2) = 1
            Umkxy = Daten
            Exit Function
        End If
TestAstOben:
        If x > GFrx And x < GFrx + GFAstx And y < GFuy And y > GFoy Then
            Daten(2) = 2
            Umkxy = Daten
            Exit Function
        End If
        If x < GFlx And x > GFlx - GFAstx And y < GFuy And y > GFoy Then
            Daten(2) = 3
            Umkxy = Daten
            Exit Function
        End If
        ' Region 4 starts at the middle of the plot width and reaches up to pixel row 0.
        If x < GFrx And x > GFlx + GFBrx / 2 And y < GFoy And y > 0 Then
            Daten(2) = 4
            Umkxy = Daten
            Exit Function
        End If
        Daten(2) = -1
        Umkxy = Daten
    End Function
    ''' <summary>
    ''' Takes a range in entries 0 and 1 in either order and writes a rounded lower bound, upper
    ''' bound and tick step into entries 2, 3 and 4 of the same array, which it also returns.
    ''' Example: 0..7.3 gives 0..8 with step 1.
    ''' </summary>
    Public Function Gskalier(Uebgf() As Single) As Single()
        Dim u As Single, o As Single, uu As Single, uo As Single, i As Single, ger As Single, Hf As Single, j As Int32
        Dim eing(4) As Single
        u = Uebgf(0) : o = Uebgf(1)
        If u > o Then
            u = Uebgf(1) : o = Uebgf(0)
        End If
        ' Guarantees o > u, so an empty range still gets a nonzero span.
        If (o) < (u + 0.0001) Then o = o + 0.0001
        If o >= 0 And u >= 0 Then
            ' If the low end is more than 15% of the high end, the step comes from the span and
            ' the axis need not start near zero. Example: 50..60 gives a span of 10, step 1 and
            ' bounds 50..60.
            If u / o > 0.15 Then
                ger = o - u
                eing(0) = ger
                eing = Gskogr(eing)
                uo = eing(1)
                Hf = eing(2)
                ' j is an Int32, so the quotient is rounded to the nearest integer rather than
                ' truncated; the following check adds one step when rounding landed below o.
                j = (o / Hf)
                uo = (j * Hf)
                If uo < o Then uo = uo + Hf
            Else
                eing(0) = o
                eing = Gskogr(eing)
                uo = eing(1)
                Hf = eing(2)
            End If
            ' The lower bound is reached by stepping down whole ticks from uo, with one more step
            ' when rounding stopped above u.
            j = ((uo - u) / Hf)
            uu = uo - (Hf * j)
            If uu > u Then uu = uu - Hf
        End If
        If (o) >= 0 And (u) < 0 Then
            ger = o - u
            eing(0) = ger
            eing = Gskogr(eing)
            uo = eing(1)
            Hf = eing(2)
            j = (o / Hf)
            uo = (j * Hf)
            If uo < o Then uo = uo + Hf
            j = (u / Hf)
            uu = (j * Hf)
            If uu > u Then uu = uu - Hf
        End If
        ' All-negative ranges are mirrored to positive, solved with the rules above, and then
        ' mirrored back with the bounds swapped.
        If (o) < 0 And (u) < 0 Then
            Dim uou As Single = u
            u = 0 - (o)
            o = 0 - (uou)
            If u / o > 0.15 Then
                ger = o - u
                eing(0) = ger
                eing = Gskogr(eing)
                uo = eing(1)
                Hf = eing(2)
                j = (o / Hf)
                uo = (j * Hf)
                If uo < o Then uo = uo + Hf
            Else
                eing(0) = o
                eing = Gskogr(eing)
                uo = eing(1)
                Hf = eing(2)
            End If
            j = ((uo - u) / Hf)
            uu = uo - (Hf * j)
            If uu > u Then uu = uu - Hf
            uou = uu
            uu = 0 - (uo)
            uo = 0 - (uou)
        End If
        Uebgf(2) = uu
        Uebgf(3) = uo
        Uebgf(4) = Hf
        Gskalier = Uebgf
    End Function
    ''' <summary>
    ''' Takes a span in entry 0 and returns in entry 1 the next "nice" value at or above its
    ''' magnitude, and in entry 2 a tick step. Both keep the input's sign.
    ''' </summary>
    Private Function Gskogr(eing() As Single) As Single()
        Dim ger As Single, grk As Single, p As Single = 1, cr As Single = 10
        ger = eing(0)
        If (ger) < 0 Then
            ger = 0 - (ger)
        End If
        Dim ss As Single = (ger)
        ' Magnitudes below 0.001 get fixed values of 0.001 and 0.0001.
        If ger < 0.001 Then
            eing(1) = 0.001
            eing(2) = 0.0001
            Gskogr = eing
            Exit Function
        End If
        ' Splits the magnitude into a mantissa ss in [1,10] and a power p of ten. Example: 250
        ' becomes ss=2.5 and p=100, which matches the [2.5,2.8) row and gives 280 with step 40.
        ' Likewise 0.37 gives 0.4 with step 0.05.
        If ss >= cr Then
            Do Until ss <= cr
                ss = (ss / 10)
                p = p * cr
            Loop
        Else
            p = 10
            Do Until ss >= cr
                ss = (ss * cr)
                p = p / cr
            Loop
            ss = ss / cr
        End If
        If eing(0) < 0 Then p = 0 - (p)
        If ss >= 1 And ss < 1.2 Then
            eing(1) = p * 1.2
            eing(2) = p * 0.2
            Gskogr = eing
            Exit Function
        End If
        If ss >= 1.2 And ss < 1.4 Then
            eing(1) = p * 1.4
            eing(2) = p * 0.2
            Gskogr = eing
            Exit Function
        End If
        If ss >= 1.4 And ss < 1.5 Then
            eing(1) = p * 1.5
            eing(2) = p * 0.25
            Gskogr = eing
            Exit Function
        End If
        If ss >= 1.5 And ss < 1.6 Then
            eing(1) = p * 1.6
            eing(2) = p * 0.2
            Gskogr = eing
            Exit Function
        End If
        If ss >= 1.6 And ss < 1.8 Then
            eing(1) = p * 1.8
            eing(2) = p * 0.2
            Gskogr = eing
            Exit Function
        End If
        If ss >= 1.8 And ss < 2 Then
            eing(1) = p * 2
            eing(2) = p * 0.25
            Gskogr = eing
            Exit Function
        End If
        If ss >= 2 And ss < 2.2 Then
            eing(1) = p * 2.2
            eing(2) = p * 0.2
            Gskogr = eing
            Exit Function
        End If
        If ss >= 2.2 And ss < 2.4 Then
            eing(1) = p * 2.4
            eing(2) = p * 0.2
            Gskogr = eing
            Exit Function
        End If
        If ss >= 2.4 And ss < 2.5 Then
            eing(1) = p * 2.5
            eing(2) = p * 0.25
            Gskogr = eing
            Exit Function
        End If
        If ss >= 2.5 And ss < 2.8 Then
            eing(1) = p * 2.8
            eing(2) = p * 0.4
            Gskogr = eing
            Exit Function
        End If
        If ss >= 2.8 And ss < 3 Then
            eing(1) = p * 3
            eing(2) = p * 0.5
            Gskogr = eing
            Exit Function
        End If
        If ss >= 3 And ss < 3.5 Then
            eing(1) = p * 3.5
            eing(2) = p * 0.5
            Gskogr = eing
            Exit Function
        End If
        If ss >= 3.5 And ss < 4 Then
            eing(1) = p * 4
            eing(2) = p * 0.5
            Gskogr = eing
            Exit Function
        End If
        If ss >= 4 And ss < 4.5 Then
            eing(1) = p * 4.5
            eing(2) = p * 0.5
            Gskogr = eing
            Exit Function
        End If
        If ss >= 4.5 And ss < 5 Then
            eing(1) = p * 5
            eing(2) = p * 0.5
            Gskogr = eing
            Exit Function
        End If
        If ss >= 5 And ss < 5.5 Then
            eing(1) = p * 5.5
            eing(2) = p * 0.5
            Gskogr = eing
            Exit Function
        End If
        If ss >= 5.5 And ss < 6 Then
            eing(1) = p * 6
            eing(2) = p * 0.6
            Gskogr = eing
            Exit Function
        End If
        If ss >= 6 And ss < 6.6 Then
            eing(1) = p * 6.6
            eing(2) = p * 0.6
            Gskogr = eing
            Exit Function
        End If
        If ss >= 6.6 And ss < 7 Then
            eing(1) = p * 7
            eing(2) = p * 0.7
            Gskogr = eing
            Exit Function
        End If
        If ss >= 7 And ss < 8 Then
            eing(1) = p * 8
            eing(2) = p * 1
            Gskogr = eing
            Exit Function
        End If
        If ss >= 8 And ss < 9 Then
            eing(1) = p * 9
            eing(2) = p * 1
            Gskogr = eing
            Exit Function
        End If
        If ss >= 9 And ss <= 10 Then
            eing(1) = p * 10
            eing(2) = p * 1
            Gskogr = eing
            Exit Function
        End If
        ' A mantissa outside every row leaves entries 1 and 2 as they were passed in.
        Gskogr = eing
    End Function
    ''' <summary>
    ''' Mouse-move handler. It runs Curea1 first and then stops while Grakti is "a". Otherwise it
    ''' updates readouts, marker dragging, pan or zoom and legend hover, and finally redraws through
    ''' GeGraus.
    ''' </summary>
    Public Sub Mausbewegen(x As Int32, y As Int32, dc As Char)
        Curea1(x, y)
        If Grakti = "a" Then Exit Sub
        Dim a As Single, e As Single, g As Single
        GSentw.GP9LGr.Text = ""
        ' A pointer outside the plot plus its axis margins only triggers a redraw.
        If x < (GFlx - GFAstx) Or x > (GFrx + GFAstx) Or y < (GFoy - GFAsto) Or y > (GFuy + GFAstu) Then GeGraus() : Exit Sub
        ' In mode "i" the readout point follows the mouse. Otherwise ZfMx/ZfMy keep their previous
        ' values, so readouts stay pinned.
        If GP4Fkef = "i" Then
            ZfMx = x
            ZfMy = y
        End If
        Dim Upkw(3) As Single
        Upkw = Umkxy(ZfMx, ZfMy)
        If GP9BFlVtf = "a" And GP9FlVT = "V" And GP4Fkai = "a" And Upkw(2) = 0 Then
            SSmFk = Upkw(0)
            Call GSentwS.Vtfunktion(GP9PD, Upkw(0), GP9BFlVtf, GP9FlVT)
        Else
            SSmFk = -1
        End If
        ' SSmFk holds the readout x, or -1. The later blocks reset it only when the pointer leaves
        ' the plot or GP4Fkai is off, so a value set by an earlier block survives a disabled later
        ' flag.
        If GP9BFlWb = "a" And GP4Fkai = "a" And Upkw(2) = 0 Then
            SSmFk = Upkw(0)
            Call GSentwS.Wbfunktion(GP9PD, Upkw(0))
        ElseIf GP4Fkai <> "a" Or Upkw(2) <> 0 Then
            SSmFk = -1
        End If
        If GP9BFlVAR = "a" And GP4Fkai = "a" And Upkw(2) = 0 Then
            SSmFk = Upkw(0)
            Call GSentwS.VARFunktion(GP9PD, Upkw(0))
        ElseIf GP4Fkai <> "a" Or Upkw(2) <> 0 Then
            SSmFk = -1
        End If
        Dim vx As Int32, vy As Int32
        ' Dragging the theta marker: the grab zone sits on a line one fifth of the plot height
        ' above the bottom. It reaches 45 px above to 50 px below that line and 60 px left to 50
        ' px right of the marker, and excludes 10 px at each plot side.
        If GP9BFlVtf = "a" And GP9FlVT = "T" Then
            vy = GFuy - GFHoy / 5
            Dim vx_2 As Int32 = ZflX(GTtaUdl, Lgm, Lgux)
            If y > vy - 45 And y < vy + 50 Then
                If x > GFlx + 10 And x < GFrx - 10 Then
                    vx = ZflX(GTtaUdl, Lgm, Lgux)
                    If x > vx - 60 And x < vx + 50 Then
                        Dim q(3) As Single
                        q = Umkxy(x, y)
                        GTtaUdl = q(0)
                        Call GSentwS.Thetafunction(GP9PD)
                    End If
                End If
            End If
        End If
        ' "bs" pans: both bounds of each axis move by the same mouse-derived offset from the Zoom*
        ' start values, so the spans stay unchanged.
        If zmart = "bs" Then
            a = (x - Zoomgi) * Zoombg
            e = Zoomux - a
            g = Zoomox - a
            GXdu = e
            GXdo = g
            a = (y - Zoomgiy) * Zoombgy
            e = Zoomuy + a
            g = Zoomoy + a
            GYdu = e
            GYdo = g
        End If
        ' "xy" zooms both axes symmetrically, driven by vertical motion only. Each span is held to
        ' at least a tenth of the full range. Example: full x range 100 and computed span 8 give
        ' GXdu..GXdu+10.
        If zmart = "xy" Then
            a = (y - Zoomgiy) * Zoombgy
            a = 0 - (a)
            e = Zoomux + a
            g = Zoomox - a
            If ((g - e) * 10) < (GeXo - GeXu) Then e = GXdu : g = e + ((GeXo - GeXu) / 10)
            GXdu = e
            GXdo = g
            a = (y - Zoomgiy) * Zoombgy
            e = Zoomuy - a
            g = Zoomoy + a
            If ((g - e) * 10) < (GeYo - GeYu) Then e = GYdu : g = e + ((GeYo - GeYu) / 10)
            GYdu = e
            GYdo = g
        End If
        If zmart = "x" Then
            a = (x - Zoomgi) * Zoombg
            e = Zoomux + a
            g = Zoomox - a
            If ((g - e) * 10) < (GeXo - GeXu) Then e = GXdu : g = e + ((GeXo - GeXu) / 10)
            GXdu = e
            GXdo = g
        End If
        If zmart = "y" Then
            a = (y - Zoomgiy) * Zoombgy
            e = Zoomuy - a
            g = Zoomoy + a
            If ((g - e) * 10) < (GeYo - GeYu) Then e = GYdu : g = e + ((GeYo - GeYu) / 10)
            GYdu = e
            GYdo = g
        End If
        ' "as" records the data point under the mouse as the Zoomox/Zoomoy values.
        If zmart = "as" Then
            Dim v(3) As Single
            v = Umkxy(x, y)
            Zoomox = v(0)
            Zoomoy = v(1)
        End If
        ' Legend rows are 11 pixels apart starting at GrTxtY+4, and a row is hit within 5 pixels.
        ' Example: GrTxtY=100 and y=127 give tx=23, 12, 1, so GrSelF=3. The GrTxtznr list must end
        ' with a 0 entry for the loop to stop.
        Dim tx As Int32 = y - (GrTxtY + 4), ty As Int32 = x - 150, h As Int32 = 1
        GrSelF = -1
        If GrFgb1 = "c" And ty > GrTxtX - 100 And ty < GrTxtX + 100 Then
            Do Until GrTxtznr(h) = 0
                If Math.Abs(tx) <= 5 Then GrSelF = h
                tx = tx - 11
                h = h + 1
            Loop
        End If
        GeGraus()
    End Sub
End Module
