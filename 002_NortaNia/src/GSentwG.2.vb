' Paints one complete chart into an off-screen buffer in a single pass; GeGraus is the only
' procedure. Control runs top to bottom through fixed stages: range checks, background and frame,
' X and Y grids with labels, vertical markers for reference values and computed levels, optional
' lower panels, curve families drawn segment by segment through Sersm and ZwKopvb, marker dots
' with hover text, a crosshair readout, and finally MBfw.Render. Nearly all input, and some
' output, lives in Glvar. Values set early (Lgm, Lgux, axpn, gy100, the pixel column of GP9Udlb
' held in chohz) are reused by later stages, so the stage order matters. Glvar.Grakti is "a" while
' painting and returns to "i" at the end or at the empty-area exit, so a call made while it is "a"
' draws nothing.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Font
Imports System.Math

Partial Module GSentwG
    ''' <summary>
    ''' Takes no parameters: every input comes from Glvar, from module-level pens, brushes, fonts
    ''' and frame coordinates (GFlx, GFrx, GFoy, GFuy, GFBrx, GFHoy), and from the buffer behind
    ''' GSentw.MBfw.
    ''' </summary>
    Public Sub GeGraus()
        ' When EkOa is "e", nothing is painted: pending window messages are processed, GP4Fkai
        ' (which later gates the crosshair block) is set to "i", and the procedure returns without
        ' touching the buffer.
        If Glvar.EkOa = "e" Then Application.DoEvents() : Glvar.GP4Fkai = "i" : Exit Sub
        '
        If Glvar.Grakti <> "a" Then
            Dim Lod As Integer, eXa As Single
            Glvar.Grakti = "a"
            GSentw.IVWIAsg(0)
            ' Scht1a9 is the axis-label font for the rest of the pass. GP4linai "i" selects
            ' Scht1a1 and any other value selects Scht1a; the same flag switches between two
            ' complete sets of pens, brushes and fonts throughout the procedure.
            If Glvar.GP4linai = "i" Then Scht1a9 = Scht1a1 Else Scht1a9 = Scht1a
            ' Lod is 1 only when ECoBw(0) and ECoBw(1) are both 1. It enables the Ct/Bw companion
            ' lines at the GP9Udlb and HDUl markers, shortens the HDUl line, and lets DatFkasrb
            ' run when no crosshair is drawn.
            Lod = 0 : If Glvar.ECoBw(0) = 1 And Glvar.ECoBw(1) = 1 Then Lod = 1
            'vorwerte
            eXa = Glvar.GYdo - Glvar.GYdu
            ' A Y range below BBgndlg/500 or below 0.3 counts as too narrow, so the effective
            ' threshold is the larger of the two. Example: with BBgndlg 1000 the limit is 2, so a
            ' range of 1.5 triggers rescaling; with BBgndlg 100 the 0.3 limit decides.
            If eXa < Glvar.BBgndlg / 500 Or eXa < 0.3 Then
                'Option Scalierung Or BBgndlg * Faktor
                If Glvar.GSSkalf = "1" Then Glvar.Msgbtxt = Txta.TSm_F7 : StepMsg.StepMsgT()
                ' GSSkalf is "e" while Gskalier runs and becomes "o" right after this block. A
                ' value of "1" on entry additionally shows the message Txta.TSm_F7 through StepMsg
                ' before it is overwritten.
                Glvar.GSSkalf = "e" 'Coords nicht anpassen
                ' Both arrays hold seven elements (indices 0 to 6). Only indices 0 to 4 of lö are
                ' filled, and only indices 2 to 4 of the result are read.
                Dim lö(6), lös(6) As Single
                lö(0) = -Glvar.BBgndlg / 100
                lö(1) = Glvar.BBgndlg / 10
                lö(2) = 0.0#
                lö(3) = 0.0#
                lö(4) = 0.0#
                ' Gskalier receives -BBgndlg/100 and BBgndlg/10 in lö(0) and lö(1) with zeros
                ' after them. Whatever it returns in elements 2, 3 and 4 becomes the lower bound,
                ' upper bound and step of the Y axis.
                lös = Gskalier(lö)
                Glvar.GeYu = lös(2) : Glvar.GeYo = lös(3) : Glvar.GeYSk = lös(4)
                ' The result is kept twice. GeYu/GeYo/GeYSk hold it, and GYdu/GYdo/GYdsk, which
                ' every later Y computation reads, are overwritten with it.
                Glvar.GYdu = Glvar.GeYu : Glvar.GYdo = Glvar.GeYo : Glvar.GYdsk = Glvar.GeYSk
            End If
            ' On every path that reaches drawing, GSSkalf ends as "o", whatever the rescale branch
            ' did.
            Glvar.GSSkalf = "o" 'Coords anpassen
            ' Enforces minimum spans of 0.1 in X and 1 in Y. A span that is already wide enough
            ' keeps its width, because it is recomputed from its own absolute size.
            If Glvar.GXdo - Glvar.GXdu < 0.1 Or Glvar.GYdo - Glvar.GYdu < 1 Then
                Dim brand, bratax, datnn As Single
                brand = Abs(Glvar.GXdo - Glvar.GXdu)
                If brand < 0.1 Then brand = 0.1
                ' The X lower bound is clamped to zero before the width is added. Example: GXdu -3
                ' and GXdo -2.95 give width 0.05, raised to 0.1, so the range becomes 0 to 0.1.
                If Glvar.GXdu < 0 Then Glvar.GXdu = 0
                Glvar.GXdo = Glvar.GXdu + brand
                bratax = Abs(Glvar.GYdo - Glvar.GYdu)
                If bratax < 1 Then bratax = 1
                ' Because Abs is taken, an inverted Y range becomes ascending. Example: GYdu 5 and
                ' GYdo 4.5 give height 0.5, raised to 1, so GYdo becomes 6.
                Glvar.GYdo = Glvar.GYdu + bratax
            End If
            ' All drawing goes to the Graphics object of the buffered surface MBfw; nothing
            ' reaches the screen until MBfw.Render runs after the last stage.
            Dim deigr As Graphics = GSentw.MBfw.Graphics
            deigr.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim clntRect As Rectangle = GSentw.GrFld.ClientRectangle
            ' A zero-width or zero-height client area ends the pass here. Grakti is reset first,
            ' so later calls are not blocked.
            If clntRect.Width <= 0 Or clntRect.Height <= 0 Then Glvar.Grakti = "i" : Exit Sub
            ' Both gradient brushes span the whole client rectangle. Only one of them is painted,
            ' chosen by GP4linai, and both are disposed right after.
            Dim linGrBrsEvs As New Drawing2D.LinearGradientBrush(clntRect, OFvs, UFvs, Drawing2D.LinearGradientMode.Vertical)
            Dim linGrBrsE As New Drawing2D.LinearGradientBrush(clntRect, OFv, UFv, Drawing2D.LinearGradientMode.Vertical)
            If Glvar.GP4linai = "i" Then
                deigr.FillRectangle(linGrBrsEvs, clntRect)
            Else
                deigr.FillRectangle(linGrBrsE, clntRect)
            End If
            linGrBrsEvs.Dispose() : linGrBrsE.Dispose()
            ' The second fill covers the plot area with a one-pixel margin: it starts one pixel
            ' left of GFlx and above GFoy, and is one pixel wider than GFBrx and taller than
            ' GFHoy.
            clntRect = New Rectangle(GFlx - 1, GFoy - 1, GFBrx + 1, GFHoy + 1)
            Dim linGrBrsFvs As New Drawing2D.LinearGradientBrush(clntRect, OFv1s, UFv1s, Drawing2D.LinearGradientMode.Vertical)
            Dim linGrBrsF As New Drawing2D.LinearGradientBrush(clntRect, OFv1, UFv1, Drawing2D.LinearGradientMode.Vertical)
            If Glvar.GP4linai = "i" Then
                deigr.FillRectangle(linGrBrsFvs, clntRect)
            Else
                deigr.FillRectangle(linGrBrsF, clntRect)
            End If
            linGrBrsFvs.Dispose() : linGrBrsF.Dispose()
            Dim rahmstift As Pen
            ' In the "i" look the frame consists of four 1-pixel lines just outside the plot area,
            ' each side in its own pen colour.
            If Glvar.GP4linai = "i" Then
                rahmstift = New Pen(Rhoi, 1) : deigr.DrawLine(rahmstift, GFlx - 1, GFoy - 1, GFrx + 1, GFoy - 1) : rahmstift.Dispose() ' waagre o gr
                rahmstift = New Pen(Rhui, 1) : deigr.DrawLine(rahmstift, GFlx - 1, GFuy + 1, GFrx + 1, GFuy + 1) : rahmstift.Dispose() ' waagre u gr
                rahmstift = New Pen(Rvli, 1) : deigr.DrawLine(rahmstift, GFlx - 1, GFoy - 1, GFlx - 1, GFuy + 1) : rahmstift.Dispose() ' senkrechte l
                rahmstift = New Pen(Rvri, 1) : deigr.DrawLine(rahmstift, GFrx + 1, GFoy - 1, GFrx + 1, GFuy + 1) : rahmstift.Dispose() ' senkrechte r
            Else
                ' In the other look, two 4-pixel lines are drawn 2 pixels outside the bottom and
                ' right edges before the thin lines, so the thin frame stays on top. The thick
                ' lines start 4 to 5 pixels in from the opposite corner.
                rahmstift = New Pen(Rhois, 1) : deigr.DrawLine(rahmstift, GFlx - 1, GFoy - 1, GFrx + 1, GFoy - 1) : rahmstift.Dispose() ' waagre o gr
                rahmstift = New Pen(Rhuas, 4) : deigr.DrawLine(rahmstift, GFlx + 4, GFuy + 2, GFrx + 2, GFuy + 2) : rahmstift.Dispose() ' waagre u gr
                rahmstift = New Pen(Rhuis, 1) : deigr.DrawLine(rahmstift, GFlx - 1, GFuy + 1, GFrx + 1, GFuy + 1) : rahmstift.Dispose() ' waagre u gr
                rahmstift = New Pen(Rvlis, 1) : deigr.DrawLine(rahmstift, GFlx - 1, GFoy - 1, GFlx - 1, GFuy + 1) : rahmstift.Dispose() ' senkrechte l
                rahmstift = New Pen(Rvras, 4) : deigr.DrawLine(rahmstift, GFrx + 2, GFoy + 4, GFrx + 2, GFuy + 4) : rahmstift.Dispose() ' senkrechte r
                rahmstift = New Pen(Rvris, 1) : deigr.DrawLine(rahmstift, GFrx + 1, GFoy - 1, GFrx + 1, GFuy + 1) : rahmstift.Dispose() ' senkrechte r
            End If
            '
            'X-Achse-----------------------------------------------'
            Dim clnnz, chohz, clcnn, obdfcnn, ampe, cnezfz As Single, fmtnn As String, strfrmt As StringFormat, xachcnn, atxch As Single, anza As Integer, amspsx As Single, amsp As Int32
            ' chohz, clcnn and obdfcnn start as the X lower bound, upper bound and step. The step
            ' is adjusted below and saved in amspsx for the minor ticks.
            chohz = Glvar.GXdu : clcnn = Glvar.GXdo : obdfcnn = Glvar.GXdSk
            strfrmt = New StringFormat
            ' The condition is the constant True, so Lgox, Lgux and Lgm are recomputed on every
            ' pass. Every later ZflX call receives Lgm and Lgux.
            If True Then 'Option Logarithmisch
                ' Both X bounds are raised to the same fractional power. The lower bound is taken
                ' by magnitude and made negative when GXdu is zero or below, so the transformed
                ' span stays positive. Example: GXdu 0 and GXdo 100 give Lgux 0 and Lgox about
                ' 5.44.
                Lgox = Glvar.GXdo ^ 0.3678796887397766 : Lgux = Abs(Glvar.GXdu) ^ 0.3678796887397766 : If Glvar.GXdu <= 0 Then Lgux = -Lgux 'e**1/e
                ' Lgm is pixels per transformed unit. With GFBrx 600 and the example above it is
                ' about 110.3.
                Lgm = GFBrx / (Lgox - Lgux)
            End If
            ' ampe is the number of steps of size GXdSk in the X range, and anza becomes the pixel
            ' width of one step, despite the trailing comment.
            ampe = (Glvar.GXdo - Glvar.GXdu) / Glvar.GXdSk 'amaf pixel/einheit
            anza = GFBrx / ampe
            ' A step width of zero or less is replaced by 1 pixel, because doubling zero in the
            ' next loop would never reach GFAstu.
            If anza <= 0 Then anza = 1
            ' Steps narrower than GFAstu pixels are doubled together with the value step until
            ' they reach it; steps wider than 72 pixels are then halved. Example: GFBrx 600, range
            ' 0 to 100, GXdSk 20 give 5 steps of 120 pixels; if GFAstu is at most 120, one halving
            ' gives 60 pixels per step of 10. anza is Integer, so halving 75 gives 38 under
            ' banker's rounding.
            If anza < GFAstu Then Do : anza = anza * 2 : obdfcnn = obdfcnn * 2 : Loop While anza < GFAstu
            If anza > 72 Then Do : anza = anza / 2 : obdfcnn = obdfcnn / 2 : Loop While anza > 72
            amspsx = obdfcnn
            strfrmt.Alignment = StringAlignment.Center
            ' WPen and WStift are shared slots reassigned before each drawing group. The dash
            ' pattern is written into the pen object itself, so it stays on that pen after this
            ' pass.
            If Glvar.GP4linai = "i" Then Hptskx.DashPattern = New Single() {1, 5} : WPen = Hptskx : WStift = Schf1a Else Hptskxshow.DashPattern = New Single() {1, 12} : WPen = Hptskxshow : WStift = Schf1as
            ' The loop adds one step before testing, so the start value is one step below the
            ' largest multiple not above the lower bound. Example: lower bound 23 and step 10 give
            ' Int(2.3)=2 and start 10; 20 is tested and skipped, and 30 is the first drawn. Int
            ' rounds toward minus infinity, so -23 starts at -40 and tests -30 first.
            xachcnn = Int(chohz / obdfcnn) : xachcnn = xachcnn * obdfcnn - obdfcnn
            Do
                xachcnn = xachcnn + obdfcnn
                ' Values outside the X range are skipped; the loop ends after the first value
                ' beyond the upper bound.
                If xachcnn >= chohz And xachcnn <= clcnn Then
                    ' amsp is Int32, so the column returned by ZflX is rounded to a whole pixel
                    ' before the edge tests.
                    amsp = ZflX(xachcnn, Lgm, Lgux)
                    If amsp >= GFlx And amsp <= GFrx Then
                        ' Grid lines falling exactly on the left or right frame edge are not
                        ' drawn, so the frame stays solid; their labels still appear.
                        If amsp <> GFlx And amsp <> GFrx Then deigr.DrawLine(WPen, amsp, GFoy, amsp, GFuy)
                        fmtnn = xachcnn
                        ' Values of 1000 or more in magnitude print without decimals; smaller ones
                        ' print with two decimals.
                        If Abs(xachcnn) >= 1000 Then fmtnn = Format(xachcnn, "######") Else fmtnn = Format(xachcnn, "0.00")
                        ' Values within 0.0001 of zero print as "0", overriding the format chosen
                        ' above.
                        If Abs(xachcnn) < 0.0001 Then fmtnn = "0"
                        ' Labels sit 5 pixels below the frame, centred on the grid line by
                        ' strfrmt.
                        deigr.DrawString(fmtnn, Scht1a9, WStift, amsp, GFuy + 5, strfrmt)
                    End If
                End If
            Loop Until xachcnn > clcnn
            'Y-Achse   ''--------------------------------------------
            Dim astu(), axpnn, axpn(3) As Single, anzh, imtext As Int32, fmtynn As String
            Dim yacnrch, ycnrto, yacnrskf, nfkcavorv As Single, vfyd, vffakt, nfkcavor, amspsy As Single
            Dim strfrmty, strfrmtylf As StringFormat
            Dim nnithr As Int32, gy100 As Single
            strfrmty = New StringFormat
            strfrmtylf = New StringFormat
            ' When either lower-panel flag is "a", gy100 is the value one quarter up the Y range.
            ' Right-hand Y labels and right minor ticks are drawn only above it, which keeps the
            ' lower right margin free for the panel scale drawn later. Example: Y range 0 to 240
            ' gives gy100 60, while the panel labels stop at 50.
            If Glvar.GP9BFlVtf = "a" Or Glvar.GP9BFlWb = "a" Then
                gy100 = Glvar.GYdu + (Glvar.GYdo - Glvar.GYdu) / 4
            Else
                gy100 = 0
            End If
            ' yacnrch, ycnrto and yacnrskf play the same roles for Y as chohz, clcnn and obdfcnn
            ' did for X.
            yacnrch = Glvar.GYdu : ycnrto = Glvar.GYdo : yacnrskf = Glvar.GYdsk
            axpnn = yacnrch : If axpnn < 0 Then axpnn = -axpnn
            axpn(0) = ycnrto : If axpn(0) < 0 Then axpn(0) = -axpn(0)
            If axpnn > axpn(0) Then axpn(1) = axpnn Else axpn(1) = axpn(0)
            ' axpn(1) is the larger magnitude of the two Y bounds. From one million upward, labels
            ' are divided by axpn(3) = 1,000,000 and a note is printed in the top-left corner.
            ' axpn(2) = 1000 switches labels to whole numbers when the divided magnitude is still
            ' 1000 or more. Example: bounds -2,000,000 and 5,000,000 give axpn(2) 0, so the tick
            ' 2,500,000 prints as 2.50.
            If axpn(1) >= 1000000 Then axpn(3) = 1000000 Else axpn(3) = 1
            If axpn(1) / axpn(3) >= 1000 Then axpn(2) = 1000 Else axpn(2) = 0
            ' Same step logic as for X, measured against the plot height GFHoy. GYdSk and GYdsk
            ' are one member, since VB names ignore case.
            ampe = (Glvar.GYdo - Glvar.GYdu) / Glvar.GYdSk 'amaf pixel/einheit
            anzh = GFHoy / ampe
            ' A pixel height per step below 1 is raised to 1 so the doubling loop ends.
            If anzh < 1 Then anzh = 1
            If anzh < GFAstu Then Do : anzh = anzh * 2 : yacnrskf = yacnrskf * 2 : Loop While anzh < GFAstu
            If anzh > 72 Then Do : anzh = anzh / 2 : yacnrskf = yacnrskf / 2 : Loop While anzh > 72
            nfkcavor = yacnrskf
            ' amspsy keeps the adjusted Y step for the minor ticks further down.
            amspsy = nfkcavor
            ' strfrmty (Near) places text starting at the given point and strfrmtylf (Far) places
            ' text ending at it. The pair serves the labels right and left of the frame.
            strfrmty.Alignment = StringAlignment.Near
            strfrmtylf.Alignment = StringAlignment.Far
            'gestricheltes Koordinatennetz-----------------------------------
            If Glvar.GP4linai = "i" Then Hptskh.DashPattern = New Single() {1, 5} : WPen = Hptskh : WStift = Schf1a Else Hptskhshow.DashPattern = New Single() {1, 8} : WPen = Hptskhshow : WStift = Schf1as
            ' Same start computation as for X: one step below the first multiple, because the loop
            ' adds the step before testing.
            nfkcavor = Int(yacnrch / yacnrskf) : nfkcavor = nfkcavor * yacnrskf - yacnrskf
            Do
                nfkcavor = nfkcavor + yacnrskf
                If nfkcavor >= yacnrch And nfkcavor <= ycnrto Then
                    ' ZflY yields the pixel row for a value; rows between GFoy (top edge) and GFuy
                    ' (bottom edge) are inside the frame.
                    amsp = ZflY(nfkcavor)
                    If amsp >= GFoy And amsp <= GFuy Then
                        ' As with X, horizontal grid lines on the top or bottom edge are not
                        ' drawn, while their labels are.
                        If amsp <> GFoy And amsp <> GFuy Then deigr.DrawLine(WPen, GFlx, amsp, GFrx, amsp)
                        ' vfyd is the tick value divided by the million divisor; magnitudes under
                        ' 0.0001 are forced to 0.
                        vfyd = nfkcavor / axpn(3)
                        If Abs(vfyd) < 0.0001 Then vfyd = 0
                        If axpn(2) = 0 Then fmtynn = Format(vfyd, "0.00") Else fmtynn = Format(vfyd, "######")
                        ' The "######" pattern produces an empty string for zero, so zero is
                        ' written as "0" explicitly when whole-number labels are active.
                        If axpn(2) > 0 And vfyd = 0 Then fmtynn = "0"
                        ' The left label ends 3 pixels left of the frame and the right label
                        ' starts 3 pixels right of it, both raised 8 pixels to centre on the grid
                        ' line.
                        deigr.DrawString(fmtynn, Scht1a9, WStift, GFlx - 3, amsp - 8, strfrmtylf)
                        If gy100 = 0 Or nfkcavor > gy100 Then deigr.DrawString(fmtynn, Scht1a9, WStift, GFrx + 3, amsp - 8, strfrmty)
                    End If
                End If
            Loop Until nfkcavor > ycnrto
            ' Marks the million divisor in the top-left corner of the plot whenever axpn(3) is
            ' above 1.
            If axpn(3) > 1 Then deigr.DrawString("Y x 1000.000", Scht1a9, Schf1a, GFlx + 8, GFoy + 8, strfrmty)
            ' BCurr is printed 21 pixels above the frame, once ending at the left edge and once
            ' starting at the right edge.
            deigr.DrawString(Glvar.BCurr, Scht1a9, Schf1a, GFlx - 3, GFoy - 21, strfrmtylf)
            deigr.DrawString(Glvar.BCurr, Scht1a9, Schf1a, GFrx + 3, GFoy - 21, strfrmty)
            '
            'Subskalierung--------------------------------------------
            Dim sublängx As Int32
            ' Minor X ticks rise sublängx pixels from the bottom edge at one fifth of the major
            ' step saved in amspsx. Example: major step 10 gives minor ticks every 2 units. The
            ' strict comparisons skip ticks on the frame edges.
            sublängx = 2 'Option polprimkx
            chohz = Glvar.GXdu : clcnn = Glvar.GXdo
            obdfcnn = amspsx
            Subskx.DashPattern = New Single() {8, 2}
            cnezfz = obdfcnn / 5 'pixelfkt 10
            ' Same start rule as the major ticks, using the minor step cnezfz.
            xachcnn = Int(chohz / cnezfz) : xachcnn = xachcnn * cnezfz - cnezfz
            Do
                xachcnn = xachcnn + cnezfz
                If xachcnn >= chohz And xachcnn <= clcnn Then
                    amsp = ZflX(xachcnn, Lgm, Lgux)
                    If amsp > GFlx And amsp < GFrx Then deigr.DrawLine(Subskx, amsp, GFuy, amsp, GFuy - sublängx)
                End If
            Loop Until xachcnn > clcnn
            '
            Dim sublängy As Int32
            ' Minor Y ticks are one pixel long at the left edge. On the right edge they appear
            ' only above gy100, matching the right-hand labels.
            sublängy = 1
            chohz = Glvar.GYdu : clcnn = Glvar.GYdo
            obdfcnn = amspsy
            Subskx.DashPattern = New Single() {8, 2}
            cnezfz = obdfcnn / 5 'pixelfkt 10
            xachcnn = Int(chohz / cnezfz) : xachcnn = xachcnn * cnezfz - cnezfz
            Do
                xachcnn = xachcnn + cnezfz
                If xachcnn >= chohz And xachcnn <= clcnn Then
                    amsp = ZflY(xachcnn)
                    If amsp > GFoy And amsp < GFuy Then
                        ' Each minor Y tick runs inward from the frame edge by sublängy pixels,
                        ' drawn with Subskh.
                        deigr.DrawLine(Subskh, GFlx, amsp, GFlx + sublängy, amsp)
                        If gy100 = 0 Or xachcnn > gy100 Then deigr.DrawLine(Subskh, GFrx, amsp, GFrx - sublängy, amsp)
                    End If
                End If
            Loop Until xachcnn > clcnn
            ' ------ Down and out put
            If Glvar.HDUl > 0 And Glvar.ECoBw(0) = 0 Then
                cbaz = GesMrktLadS(Glvar.EFxq, Glvar.EBrse, Hex(Glvar.GP9PD), Glvar.EISIN, Glvar.RegKfA)
                If cbaz.Erg <> "No Data" Then
                    Dim staz, postz As Single, nfkclo, nfkchi, nfkcop As Int32
                    ' The Open, High and Low texts go through Vals before conversion to pixels.
                    ' High is kept in postz and Low is converted inline.
                    staz = Vals(cbaz.OHI.Open)
                    postz = Vals(cbaz.OHI.High)
                    nfkclo = ZflX(Vals(cbaz.OHI.Low), Lgm, Lgux) : nfkchi = ZflX(postz, Lgm, Lgux)
                    ' The Low to High band is shaded only in the "a" look and only when it
                    ' overlaps the frame. Both ends are then clipped to the edges, and the +1
                    ' includes the pixel at nfkchi. Example: Low at GFlx-20 and High at GFlx+50
                    ' give a band from GFlx that is 51 pixels wide.
                    If nfkclo < GFrx And nfkchi > GFlx And Glvar.GP4linai = "a" Then
                        If nfkclo <= GFlx Then nfkclo = GFlx
                        If nfkchi >= GFrx Then nfkchi = GFrx
                        deigr.FillRectangle(zhdabd, nfkclo, GFoy, nfkchi - nfkclo + 1, GFuy - GFoy - 1)
                    End If
                    nfkcop = ZflX(staz, Lgm, Lgux)
                    ' Open gets a 5-pixel tick rising from the bottom edge, drawn only strictly
                    ' inside the frame.
                    If nfkcop > GFlx And nfkcop < GFrx Then deigr.DrawLine(Fhopd, nfkcop, GFuy, nfkcop, GFuy - 5)
                End If
            End If
            If Glvar.GP9FlDh = "a" And Glvar.GP4Fkai = "a" Then
                ' The band height is one fifteenth of the plot height, rounded to Int32; GFHoy 300
                ' gives a 20-pixel band along the bottom edge.
                Dim dhhoe As Int32 = GFHoy / 15
                deigr.FillRectangle(DhPinsel, GFlx - 1, GFuy - dhhoe, GFBrx + 1, dhhoe)
            End If
            'Nullinie
            If Glvar.GYdu <= 0 And Glvar.GYdo >= 0 Then
                If Glvar.GP4linai = "i" Then WPen = SNulln Else WPen = SNullns
                amsp = ZflY(0.0#)
                If amsp > GFoy And amsp < GFuy Then deigr.DrawLine(WPen, GFlx, amsp, GFrx, amsp)
            End If
            ' The WPen/WStift chosen here serve only the O1 and O2 markers; the VAR block below
            ' replaces them.
            If Glvar.GP4linai = "i" Then SOrjmk.DashPattern = New Single() {24, 6} : WPen = SOrjmk : WStift = FSOrjmk Else SOrjmks.DashPattern = New Single() {24, 6} : WPen = SOrjmks : WStift = FSOrjmks
            '-Ohn(e)schlag 1 2 3 4-
            If Glvar.GP5Tb1o >= Glvar.GXdu And Glvar.GP5Tb1o <= Glvar.GXdo Then
                amsp = ZflX(Glvar.GP5Tb1o, Lgm, Lgux)
                If amsp > GFlx And amsp < GFrx Then
                    deigr.DrawLine(WPen, amsp, GFuy, amsp, GFoy + 28)
                    imtext = amsp : If imtext >= GFrx - 24 Then imtext = GFrx - 24
                    If imtext <= GFlx + 24 Then imtext = GFlx + 24
                    fmtynn = "O1" & vbNewLine
                    fmtynn = fmtynn & KzTx(Glvar.GP5Tb1o)
                    deigr.DrawString(fmtynn, FOrjmk, WStift, imtext, GFoy + 3, strfrmt)
                End If
            End If
            ' Same construction for GP5Tb2o. Both O labels share the same height and font.
            If Glvar.GP5Tb2o >= Glvar.GXdu And Glvar.GP5Tb2o <= Glvar.GXdo Then
                amsp = ZflX(Glvar.GP5Tb2o, Lgm, Lgux)
                If amsp > GFlx And amsp < GFrx Then
                    deigr.DrawLine(WPen, amsp, GFuy, amsp, GFoy + 28)
                    imtext = amsp : If imtext >= GFrx - 24 Then imtext = GFrx - 24
                    If imtext <= GFlx + 24 Then imtext = GFlx + 24
                    fmtynn = "O2" & vbNewLine
                    fmtynn = fmtynn & KzTx(Glvar.GP5Tb2o)
                    deigr.DrawString(fmtynn, FOrjmk, WStift, imtext, GFoy + 3, strfrmt)
                End If
            End If
            'Volarib Variation
            If Glvar.GP9BFlVAR <> "i" Then
                If Glvar.GP9BMVAR >= Glvar.GXdu And Glvar.GP9BMVAR <= Glvar.GXdo Then
                    amsp = ZflX(Glvar.GP9BMVAR, Lgm, Lgux)
                    If amsp > GFlx And amsp < GFrx Then
                        ' Plain VAR markers use SOrjmkv/FSOrjmkv and the (g) variants use
                        ' SOrjmkvg/FSOrjmkvg, independent of GP4linai.
                        WPen = SOrjmkv : WStift = FSOrjmkv
                        deigr.DrawLine(WPen, amsp, GFuy, amsp, GFoy + 160)
                        imtext = amsp : If imtext >= GFrx - 24 Then imtext = GFrx - 24
                        If imtext <= GFlx + 24 Then imtext = GFlx + 24
                        fmtynn = "VAR" & vbNewLine
                        ' The third label line is the value paired with the marker's position,
                        ' both passed through KzTx.
                        fmtynn = fmtynn & KzTx(Glvar.GP9BMVAR) : fmtynn = fmtynn & vbNewLine : fmtynn = fmtynn & KzTx(Glvar.GP9BVVAR)
                        deigr.DrawString(fmtynn, FOrjmk, WStift, imtext, GFoy + 120, strfrmt)
                    End If
                End If
                ' VAR(g) marker, same layout as VAR with the g pen pair.
                If Glvar.GP9BMVARg >= Glvar.GXdu And Glvar.GP9BMVARg <= Glvar.GXdo Then
                    amsp = ZflX(Glvar.GP9BMVARg, Lgm, Lgux)
                    If amsp > GFlx And amsp < GFrx Then
                        WPen = SOrjmkvg : WStift = FSOrjmkvg
                        deigr.DrawLine(WPen, amsp, GFuy, amsp, GFoy + 160)
                        imtext = amsp : If imtext >= GFrx - 24 Then imtext = GFrx - 24
                        If imtext <= GFlx + 24 Then imtext = GFlx + 24
                        fmtynn = "VAR(g)" & vbNewLine
                        fmtynn = fmtynn & KzTx(Glvar.GP9BMVARg) : fmtynn = fmtynn & vbNewLine : fmtynn = fmtynn & KzTx(Glvar.GP9BVVARg)
                        deigr.DrawString(fmtynn, FOrjmk, WStift, imtext, GFoy + 120, strfrmt)
                    End If
                End If
                ' VARn marker, drawn with the plain VAR pen pair.
                If Glvar.GP9BMVARn >= Glvar.GXdu And Glvar.GP9BMVARn <= Glvar.GXdo Then
                    amsp = ZflX(Glvar.GP9BMVARn, Lgm, Lgux)
                    If amsp > GFlx And amsp < GFrx Then
                        WPen = SOrjmkv : WStift = FSOrjmkv
                        deigr.DrawLine(WPen, amsp, GFuy, amsp, GFoy + 160)
                        imtext = amsp : If imtext >= GFrx - 24 Then imtext = GFrx - 24
                        If imtext <= GFlx + 24 Then imtext = GFlx + 24
                        fmtynn = "VARn" & vbNewLine
                        fmtynn = fmtynn & KzTx(Glvar.GP9BMVARn) : fmtynn = fmtynn & vbNewLine : fmtynn = fmtynn & KzTx(Glvar.GP9BVVARn)
                        deigr.DrawString(fmtynn, FOrjmk, WStift, imtext, GFoy + 120, strfrmt)
                    End If
                End If
                ' VAR(g)n marker, drawn with the g pen pair.
                If Glvar.GP9BMVARgn >= Glvar.GXdu And Glvar.GP9BMVARgn <= Glvar.GXdo Then
                    amsp = ZflX(Glvar.GP9BMVARgn, Lgm, Lgux)
                    If amsp > GFlx And amsp < GFrx Then
                        WPen = SOrjmkvg : WStift = FSOrjmkvg
                        deigr.DrawLine(WPen, amsp, GFuy, amsp, GFoy + 160)
                        imtext = amsp : If imtext >= GFrx - 24 Then imtext = GFrx - 24
                        If imtext <= GFlx + 24 Then imtext = GFlx + 24
                        fmtynn = "VAR(g)n" & vbNewLine
                        fmtynn = fmtynn & KzTx(Glvar.GP9BMVARgn) : fmtynn = fmtynn & vbNewLine : fmtynn = fmtynn & KzTx(Glvar.GP9BVVARgn)
                        deigr.DrawString(fmtynn, FOrjmk, WStift, imtext, GFoy + 120, strfrmt)
                    End If
                End If
            End If
            'Ausloeser
            Dim asltgzzb As String
            ' Drawn only when ESeSe is "i" and GP5B2ai is "a". Three levels below and three above
            ' GP9Udlb are spaced by equal factors: the factor is 2.718 raised to Vausl/100, and
            ' level k divides or multiplies GP9Udlb by that factor to the power k.
            If Glvar.ESeSe = "i" And Glvar.GP5B2ai = "a" Then
                If Glvar.GP4linai = "i" Then SAslmk.DashPattern = New Single() {12, 5} : WPen = SAslmk : WStift = FSAslmk Else SAslmks.DashPattern = New Single() {12, 5} : WPen = SAslmks : WStift = FSAslmks
                Dim A1AuW As Single
                A1AuW = 0 'AusloeserAuswahlWert
                Dim vaz, vappz, bepz, Fakto, epzt As Single
                Dim AtpA1, AtpA, AtpA_1, AtpA_2, AtpA_3 As Single
                Dim nfkcsvo As Int32
                Dim t00, t05, t10, t20, t30, e20, e30, t05s, t10s, t20s, t30s, svt05, svt10, svt20, svt30 As Single
                ' vappz is Vausl percent of GP9Udlb in value units, and Fakto converts it back to
                ' a fraction, so Fakto equals Vausl/100 whenever GP9Udlb is non-zero.
                vaz = Glvar.Vausl
                ' Example: GP9Udlb 100 and Vausl 10 give Fakto 0.1 and epzt about 1.1052, so t05
                ' is about 90.48 and e20 about 110.52.
                vappz = Glvar.GP9Udlb / 100 * vaz : Fakto = vappz / Glvar.GP9Udlb : epzt = 2.718 ^ Fakto
                t05 = Glvar.GP9Udlb / epzt
                e20 = Glvar.GP9Udlb * epzt
                ' Steps two and three double and triple the exponent. In the example, factor
                ' 1.2214 gives t10 ≈ 81.87 and e30 ≈ 122.14, and factor 1.3498 gives t20 ≈ 74.08
                ' and t30 ≈ 134.98.
                Fakto = vappz * 2 / Glvar.GP9Udlb : epzt = 2.718 ^ Fakto : t10 = Glvar.GP9Udlb / epzt : e30 = Glvar.GP9Udlb * epzt
                Fakto = vappz * 3 / Glvar.GP9Udlb : epzt = 2.718 ^ Fakto : t20 = Glvar.GP9Udlb / epzt : t30 = Glvar.GP9Udlb * epzt
                ' The svt values are the percentage distances of the lower levels below GP9Udlb;
                ' in the example svt05 is about 9.52.
                svt05 = 100 * (Glvar.GP9Udlb - t05) / Glvar.GP9Udlb
                svt10 = 100 * (Glvar.GP9Udlb - t10) / Glvar.GP9Udlb
                svt20 = 100 * (Glvar.GP9Udlb - t20) / Glvar.GP9Udlb
                ' t05s, t10s and t20s are the percentage distances of e20, e30 and t30 above
                ' GP9Udlb; in the example t05s is about 10.52.
                t05s = 100 * (e20 - Glvar.GP9Udlb) / Glvar.GP9Udlb
                t10s = 100 * (e30 - Glvar.GP9Udlb) / Glvar.GP9Udlb
                t20s = 100 * (t30 - Glvar.GP9Udlb) / Glvar.GP9Udlb
                ' A1AuW is GP9Udlb lowered by Vausl percent (90 in the example). Its pixel
                ' distance from GP9Udlb decides the label layout below.
                A1AuW = Glvar.GP9Udlb - (Glvar.GP9Udlb / 100 * Glvar.Vausl)
                AtpA_2 = Glvar.GP9Udlb : AtpA_3 = Glvar.GP9Udlb / 100 : AtpA_1 = Glvar.Vausl
                ' nfkcsvo moves these labels and line tops down. It is GFAsto when the deviation
                ' markers (GP5B1ai "a") will also be labelled at the top, and a fixed 37 pixels,
                ' overriding that, when the first step is narrower than 40 pixels.
                nfkcsvo = 0 : If Glvar.GP5B1ai = "a" Then nfkcsvo = GFAsto
                ' anza is reused here as a pixel distance. Text labels are drawn only when it
                ' exceeds 20 pixels; otherwise each level gets just an 8-pixel dot above the top
                ' end of its line.
                anza = Abs(ZflX(Glvar.GP9Udlb, Lgm, Lgux) - ZflX(A1AuW, Lgm, Lgux))
                If anza < 40 Then nfkcsvo = 37
                ' Each lower level is labelled with its percentage behind a minus sign, its offset
                ' from GP9Udlb through KzTx (negative here), and the level itself. The line runs
                ' from the bottom edge to 53 pixels below the top plus nfkcsvo.
                If t05 >= Glvar.GXdu And t05 <= Glvar.GXdo Then
                    amsp = ZflX(t05, Lgm, Lgux)
                    If amsp > GFlx And amsp < GFrx Then
                        deigr.DrawLine(WPen, amsp, GFuy, amsp, GFoy + 53 + nfkcsvo)
                        fmtynn = "Elng." & vbNewLine
                        fmtynn = fmtynn & "-" & Format(svt05, "0.00") & "%" & vbNewLine
                        fmtynn = fmtynn & KzTx(t05 - Glvar.GP9Udlb) & vbNewLine : fmtynn = fmtynn & KzTx(t05)
                        imtext = amsp : If imtext >= GFrx - 24 Then imtext = GFrx - 24
                        If imtext <= GFlx + 24 Then imtext = GFlx + 24
                        If anza > 20 Then
                            deigr.DrawString(fmtynn, FAslmk, WStift, imtext, GFoy + 3 + nfkcsvo, strfrmt)
                        Else
                            deigr.FillEllipse(WStift, imtext - 4, GFoy + 37 + nfkcsvo, 8, 8)
                        End If
                    End If
                End If
                ' Second lower level t10, same layout, with svt10.
                If t10 >= Glvar.GXdu And t10 <= Glvar.GXdo Then
                    amsp = ZflX(t10, Lgm, Lgux)
                    If amsp > GFlx And amsp < GFrx Then
                        deigr.DrawLine(WPen, amsp, GFuy, amsp, GFoy + 53 + nfkcsvo)
                        fmtynn = "Elng." & vbNewLine
                        fmtynn = fmtynn & "-" & Format(svt10, "0.00") & "%" & vbNewLine
                        fmtynn = fmtynn & KzTx(t10 - Glvar.GP9Udlb) & vbNewLine : fmtynn = fmtynn & KzTx(t10)
                        imtext = amsp : If imtext >= GFrx - 24 Then imtext = GFrx - 24
                        If imtext <= GFlx + 24 Then imtext = GFlx + 24
                        If anza > 20 Then
                            deigr.DrawString(fmtynn, FAslmk, WStift, imtext, GFoy + 3 + nfkcsvo, strfrmt)
                        Else
                            deigr.FillEllipse(WStift, imtext - 4, GFoy + 37 + nfkcsvo, 8, 8)
                        End If
                    End If
                End If
                ' Third lower level t20, same layout, with svt20.
                If t20 >= Glvar.GXdu And t20 <= Glvar.GXdo Then
                    amsp = ZflX(t20, Lgm, Lgux)
                    If amsp > GFlx And amsp < GFrx Then
                        deigr.DrawLine(WPen, amsp, GFuy, amsp, GFoy + 53 + nfkcsvo)
                        fmtynn = "Elng." & vbNewLine
                        fmtynn = fmtynn & "-" & Format(svt20, "0.00") & "%" & vbNewLine
                        fmtynn = fmtynn & KzTx(t20 - Glvar.GP9Udlb) & vbNewLine : fmtynn = fmtynn & KzTx(t20)
                        imtext = amsp : If imtext >= GFrx - 24 Then imtext = GFrx - 24
                        If imtext <= GFlx + 24 Then imtext = GFlx + 24
                        If anza > 20 Then
                            deigr.DrawString(fmtynn, FAslmk, WStift, imtext, GFoy + 3 + nfkcsvo, strfrmt)
                        Else
                            deigr.FillEllipse(WStift, imtext - 4, GFoy + 37 + nfkcsvo, 8, 8)
                        End If
                    End If
                End If
                ' Upper levels print their percentage without a sign: e20, e30 and t30 pair with
                ' t05s, t10s and t20s. The offset through KzTx is positive here.
                If e20 >= Glvar.GXdu And e20 <= Glvar.GXdo Then
                    amsp = ZflX(e20, Lgm, Lgux)
                    If amsp > GFlx And amsp < GFrx Then
                        deigr.DrawLine(WPen, amsp, GFuy, amsp, GFoy + 53 + nfkcsvo)
                        fmtynn = "Elng." & vbNewLine
                        fmtynn = fmtynn & Format(t05s, "0.00") & "%" & vbNewLine
                        fmtynn = fmtynn & KzTx(e20 - Glvar.GP9Udlb) & vbNewLine : fmtynn = fmtynn & KzTx(e20)
                        imtext = amsp : If imtext >= GFrx - 24 Then imtext = GFrx - 24
                        If imtext <= GFlx + 24 Then imtext = GFlx + 24
                        If anza > 20 Then
                            deigr.DrawString(fmtynn, FAslmk, WStift, imtext, GFoy + 3 + nfkcsvo, strfrmt)
                        Else
                            deigr.FillEllipse(WStift, imtext - 4, GFoy + 37 + nfkcsvo, 8, 8)
                        End If
                    End If
                End If
                ' Second upper level e30, same layout.
                If e30 >= Glvar.GXdu And e30 <= Glvar.GXdo Then
                    amsp = ZflX(e30, Lgm, Lgux)
                    If amsp > GFlx And amsp < GFrx Then
                        deigr.DrawLine(WPen, amsp, GFuy, amsp, GFoy + 53 + nfkcsvo)
                        fmtynn = "Elng." & vbNewLine
                        fmtynn = fmtynn & Format(t10s, "0.00") & "%" & vbNewLine
                        fmtynn = fmtynn & KzTx(e30 - Glvar.GP9Udlb) & vbNewLine : fmtynn = fmtynn & KzTx(e30)
                        imtext = amsp : If imtext >= GFrx - 24 Then imtext = GFrx - 24
                        If imtext <= GFlx + 24 Then imtext = GFlx + 24
                        If anza > 20 Then
                            deigr.DrawString(fmtynn, FAslmk, WStift, imtext, GFoy + 3 + nfkcsvo, strfrmt)
                        Else
                            deigr.FillEllipse(WStift, imtext - 4, GFoy + 37 + nfkcsvo, 8, 8)
                        End If
                    End If
                End If
                ' Third upper level t30, same layout.
                If t30 >= Glvar.GXdu And t30 <= Glvar.GXdo Then
                    amsp = ZflX(t30, Lgm, Lgux)
                    If amsp > GFlx And amsp < GFrx Then
                        deigr.DrawLine(WPen, amsp, GFuy, amsp, GFoy + 53 + nfkcsvo)
                        fmtynn = "Elng." & vbNewLine
                        fmtynn = fmtynn & Format(t20s, "0.00") & "%" & vbNewLine
                        fmtynn = fmtynn & KzTx(t30 - Glvar.GP9Udlb) & vbNewLine : fmtynn = fmtynn & KzTx(t30)
                        imtext = amsp : If imtext >= GFrx - 24 Then imtext = GFrx - 24
                        If imtext <= GFlx + 24 Then imtext = GFlx + 24
                        If anza > 20 Then
                            deigr.DrawString(fmtynn, FAslmk, WStift, imtext, GFoy + 3 + nfkcsvo, strfrmt)
                        Else
                            deigr.FillEllipse(WStift, imtext - 4, GFoy + 37 + nfkcsvo, 8, 8)
                        End If
                    End If
                End If
            End If
            'Undrl x
            chohz = 0
            ' From here on, chohz holds the pixel column of GP9Udlb, or stays 0 when GP9Udlb is
            ' outside the X range. The HDUl block compares against it to keep the two labels
            ' apart.
            If Glvar.GP9Udlb >= Glvar.GXdu And Glvar.GP9Udlb <= Glvar.GXdo Then
                chohz = ZflX(Glvar.GP9Udlb, Lgm, Lgux)
                If chohz > GFlx And chohz < GFrx Then
                    If Glvar.GP4linai = "i" Then WPen = SUdlmk : WStift = FSUdlmk Else WPen = SUdlmks : WStift = FSUdlmks
                    deigr.DrawLine(WPen, chohz, GFuy, chohz, GFoy + 40)
                    ' nfkcsvo holds only the label centre, clamped 24 pixels inside each edge; the
                    ' line keeps the true column.
                    Dim nfkcsvo As Int32 = chohz 'Option Udl Datumstext 5 Stellen kürzen
                    Dim fmtext As String = "Undrl." & vbNewLine & DItS(Glvar.GP9SSt, 5) & vbNewLine & KzTx(Glvar.GP9Udlb)
                    If nfkcsvo >= GFrx - 24 Then nfkcsvo = GFrx - 24
                    If nfkcsvo <= GFlx + 24 Then nfkcsvo = GFlx + 24
                    deigr.DrawString(fmtext, FUdlmk, WStift, nfkcsvo, GFoy + 3, strfrmt)
                    'Ctt&Bw
                    If Lod = 1 Then
                        ' With Lod = 1, a second line marks GP9Udlb shifted by ECoBw(9), from 16
                        ' pixels above the bottom edge to 50 below the top. Its label reads "Bw"
                        ' in FSUdlmks when the shift is negative and "Ct" in FSHdemk otherwise.
                        ' "0.00##" shows two to four decimals, and the column is used without an
                        ' edge test.
                        nnithr = ZflX(Glvar.GP9Udlb + Glvar.ECoBw(9), Lgm, Lgux)
                        deigr.DrawLine(SUdlmksCB, nnithr, GFuy - 16, nnithr, GFoy + 50)
                        If Glvar.ECoBw(9) < 0 Then fmtext = "Bw " : WStift = FSUdlmks Else fmtext = "Ct " : WStift = FSHdemk
                        fmtext = fmtext & Format(Glvar.ECoBw(9), "0.00##")
                        deigr.DrawString(fmtext, FUdlmk, WStift, nnithr, GFuy - 17, strfrmt)
                    End If
                End If
            End If
            'hdl x
            Dim dateBüb As Int32
            ' Everything here depends on a positive HDUl. dateBüb records the top of the HDUl
            ' label so the "T" panel box can sit below it, and stays 0 when no label is drawn.
            If Glvar.HDUl > 0 Then
                dateBüb = 0 : If Glvar.HDUl >= Glvar.GXdu And Glvar.HDUl <= Glvar.GXdo Then
                    anza = ZflX(Glvar.HDUl, Lgm, Lgux)
                    If anza > GFlx And anza < GFrx Then
                        If Glvar.GP4linai = "i" Then WPen = SHdemk : WStift = FSHdemk Else WPen = SHdemks : WStift = FSHdemks
                        Dim nfkcsvo, nfkcsvo1 As Int32
                        ' nfkcsvo1 shortens the line top by 40 pixels when GP9BFlArb is "a".
                        ' nfkcsvo drops the label 37 pixels when the GP9Udlb marker column is
                        ' within 48 pixels. If GP9Udlb was out of range, chohz is 0 and the
                        ' comparison is made against column 0.
                        If Glvar.GP9BFlArb = "a" Then nfkcsvo1 = 40 Else nfkcsvo1 = 0
                        If Abs(chohz - anza) < 48 Then nfkcsvo = 37 Else nfkcsvo = 0
                        Dim CBox As Int32
                        ' With Lod = 1 the line starts 56 pixels above the bottom edge, leaving
                        ' room for the Ct/Bw label drawn near the bottom.
                        If Lod = 0 Then CBox = 0 Else CBox = 56
                        deigr.DrawLine(WPen, anza, GFuy - CBox, anza, GFoy + 80 + nfkcsvo - nfkcsvo1)
                        imtext = anza
                        Dim mdt As String
                        ' IV values of 0.1 or less are shown as " - n.a" instead of a number.
                        If Glvar.GPXIVATM <= 0.1 Then mdt = " - n.a" Else mdt = " " & Format(Glvar.GPXIVATM, "0.00")
                        Dim fmtext As String = DItS(Glvar.GP9PD, 5) & vbNewLine & "U.   " & KzTx(Glvar.HDUl) & vbNewLine
                        ' Only without GP9BFlArb is the label extended with IV and profit lines.
                        ' DefUlwrtY is called with selectors 1 and 2 and element 0 of each result
                        ' is used. The values are stored in GrMHeGV and GrHeGV, so this drawing
                        ' step also updates shared state.
                        If Glvar.GP9BFlArb = "i" Then
                            Dim gXmiteg(2) As Single
                            Glvar.GrMHeGV = DefUlwrtY(Glvar.HDUl, 1, Glvar.GP9PD)(0)
                            Glvar.GrHeGV = DefUlwrtY(Glvar.HDUl, 2, Glvar.GP9PD)(0)
                            ' When GP9GSt equals GP9PD, both values become 0, or both become
                            ' EVortrag when GP9FlVtg is "a"; Mdif is then 0 either way.
                            If Glvar.GP9GSt = Glvar.GP9PD Then
                                Glvar.GrMHeGV = 0
                                Glvar.GrHeGV = 0
                                If Glvar.GP9FlVtg = "a" Then Glvar.GrMHeGV = Glvar.EVortrag : Glvar.GrHeGV = Glvar.EVortrag
                            End If
                            Dim Mdiff As Single = Glvar.GrHeGV - Glvar.GrMHeGV
                            fmtext = fmtext & "IV.a." & mdt & vbNewLine
                            fmtext = fmtext & "r.PL " & Format(Glvar.GrHeGV, "0.00") & vbNewLine
                            fmtext = fmtext & "M.PL " & Format(Glvar.GrMHeGV, "0.00") & vbNewLine
                            fmtext = fmtext & "Mdif " & Format(Mdiff, "0.00")
                        End If
                        If imtext >= GFrx - 24 Then imtext = GFrx - 24
                        If imtext <= GFlx + 24 Then imtext = GFlx + 24
                        deigr.DrawString(fmtext, FHdemk, WStift, imtext, GFoy + 3 + nfkcsvo, strfrmt)
                        ' The label top is kept for the "T" panel IV box, which is drawn 83 pixels
                        ' below it.
                        dateBüb = GFoy + 3 + nfkcsvo 'Höhe Text
                        'hdem Bw & Ct.
                        If Lod = 1 Then
                            ' ECoBw(10) is overwritten with GP9HCBGr on every pass before use. The
                            ' companion line runs from 36 pixels above the bottom edge to 90
                            ' pixels below the top, plus the same label offsets as the main line.
                            Glvar.ECoBw(10) = Glvar.GP9HCBGr
                            nnithr = ZflX(Glvar.HDUl + Glvar.ECoBw(10), Lgm, Lgux)
                            deigr.DrawLine(SHdemksCB, nnithr, GFuy - 36, nnithr, GFoy + 90 + nfkcsvo - nfkcsvo1)
                            If Glvar.ECoBw(10) < 0 Then fmtext = "Bw " : WStift = FSUdlmks Else fmtext = "Ct " : WStift = FSHdemk
                            fmtext = fmtext & Format(Glvar.ECoBw(10), "0.00##")
                            deigr.DrawString(fmtext, FUdlmk, WStift, nnithr, GFuy - 36, strfrmt)
                        End If
                    End If
                End If
                '
                'arb oder buy Wert drucken
                Dim ikof9 As Int32 = 1
                ' ikof9 becomes 0 when the "V" panel or the "H" Wb panel will draw its own IV box,
                ' so the bottom box below is not drawn twice.
                If Glvar.GP9BFlVtf = "a" And Glvar.GP9FlVT = "V" And Glvar.HDUl > 0 Then ikof9 = 0
                If Glvar.GP9BFlWb = "a" And Glvar.GP9LFlWb = "H" And Glvar.HDUl > 0 Then ikof9 = 0
                ' The bottom IV box requires the hedge option, GP9BphVAR "h", HDUl above 0.1, VAR
                ' markers enabled, no panel box pending and no positive GP9FkAps. It appears only
                ' when the HDUl column is at least 30 pixels inside both edges, as a 47 by 37 box
                ' around it, 38 pixels above the bottom edge.
                If Glvar.GP6Heai = "a" And Glvar.GP9BphVAR = "h" And Glvar.HDUl > 0.1 And Glvar.GP9BFlVAR <> "i" And ikof9 = 1 And Glvar.GP9FkAps <= 0 Then
                    Dim vza, mdt As String
                    ' "+" is prefixed only for a positive GVtIVv; a negative one carries its own
                    ' minus from Format. Example: GVtIV 22.5 and GVtIVv -1.2 print 21.30 % and
                    ' -1.20 c.
                    vza = "" : If Glvar.GVtIVv > 0 Then vza = "+"
                    mdt = "IV-ATM" & vbNewLine & " " & Format(Glvar.GVtIV + Glvar.GVtIVv, "#####0.00") & " %" & vbNewLine
                    mdt = mdt & " " & vza & Format(Glvar.GVtIVv, "0.00") & " c"
                    amsp = ZflX(Glvar.HDUl, Lgm, Lgux)
                    If amsp >= GFlx + 30 And amsp <= GFrx - 30 Then
                        deigr.FillRectangle(Fkgpinsels, amsp - 24, GFuy - 38, 47, 37) 'Fläche füllen
                        ' The outline switches from SFkrmks to SFkrmksw once the offset reaches
                        ' 0.1 in either direction.
                        If Abs(Glvar.GVtIVv) < 0.1 Then deigr.DrawRectangle(SFkrmks, amsp - 24, GFuy - 38, 47, 37) Else deigr.DrawRectangle(SFkrmksw, amsp - 24, GFuy - 38, 47, 37)
                        deigr.DrawString(mdt, FFkrmk, FSFkrmks, amsp, GFuy - 38, strfrmt)
                    End If
                End If
                ' The "T" panel variant places the same box 83 pixels below the HDUl label top. If
                ' no label was drawn, dateBüb is 0 and the box sits at row 83.
                If Glvar.GP6Heai = "a" And Glvar.GP9BFlVtf = "a" And Glvar.GP9FlVT = "T" And Glvar.HDUl > 0.1 And Glvar.GP9FkAps <= 0 Then
                    Dim vza, mdt As String 'Option Volatil text box
                    vza = "" : If Glvar.GVtIVv > 0 Then vza = "+"
                    mdt = "IV-ATM" & vbNewLine & " " & Format(Glvar.GVtIV + Glvar.GVtIVv, "#####0.00") & " %" & vbNewLine
                    mdt = mdt & " " & vza & Format(Glvar.GVtIVv, "0.00") & " c"
                    amsp = ZflX(Glvar.HDUl, Lgm, Lgux)
                    If amsp >= GFlx + 30 And amsp <= GFrx - 30 Then
                        deigr.FillRectangle(Fkgpinsels, amsp - 24, dateBüb + 83, 47, 37) 'Fläche füllen
                        If Abs(Glvar.GVtIVv) < 0.1 Then deigr.DrawRectangle(SFkrmks, amsp - 24, dateBüb + 83, 47, 37) Else deigr.DrawRectangle(SFkrmksw, amsp - 24, dateBüb + 83, 47, 37)
                        deigr.DrawString(mdt, FFkrmk, FSFkrmks, amsp, dateBüb + 83, strfrmt)
                    End If
                End If
            End If
            'BARRIER
            GSentwS.DtPeine(Glvar.HDUl, Glvar.GP9PD)
            If Glvar.GDhDfkt > 0 Then
                Dim dhFarbe As Char = "i"
                ' The "a" colour applies once GP9PD has reached GDhDat, or whenever GDhDfkt is 5;
                ' otherwise the "i" pen and brush are used.
                If Glvar.GP9PD >= Glvar.GDhDat Or Glvar.GDhDfkt = 5 Then dhFarbe = "a"
                Dim pdhkdga As String
                ' Magnitudes of 1000 or more print without decimals, smaller ones with two.
                If Abs(Glvar.GDhDfk) >= 1000 Then pdhkdga = Format(Glvar.GDhDfk, "0") Else pdhkdga = Format(Glvar.GDhDfk, "0.00")
                Dim fmtext As String = Txta.TGS_130a & " " & DItS(Glvar.GDhDat, 5) & " "
                fmtext = fmtext & Txta.TGS_130b & " " & Format(Glvar.GDhUdE, "0.00") & " "
                fmtext = fmtext & Txta.TGS_130c & " " & pdhkdga
                Dim dhzftstift As System.Drawing.SolidBrush
                If dhFarbe = "a" Then dhzftstift = DhaStift Else dhzftstift = DhiStift
                ' The summary text ends at the right frame edge, 20 pixels above the plot.
                deigr.DrawString(fmtext, DhSchft, dhzftstift, GFrx, GFoy - 20, strfrmtylf)
                amsp = ZflX(Glvar.GDhUdE, Lgm, Lgux)
                ' The barrier line needs GDhUdE strictly inside the frame and a plot taller than
                ' 180 pixels. Its label sits 114 pixels below the top, and its centre is pulled 20
                ' pixels inside each edge only after the line is drawn.
                If amsp > GFlx And amsp < GFrx And GFHoy > 180 Then
                    Dim dhlpen As Pen = DhiPen : If dhFarbe = "a" Then dhlpen = DhaPen
                    deigr.DrawLine(dhlpen, amsp, GFuy, amsp, GFoy + 143)
                    If amsp - GFlx < 20 Then amsp = GFlx + 20
                    If GFrx - amsp < 20 Then amsp = GFrx - 20
                    deigr.DrawString(Txta.TGS_130d, DhSchft, dhzftstift, amsp, GFoy + 114, strfrmt)
                End If
            End If
            'wie Csv lesen undrlx
            If Not Glvar.Updvbi Then 'Option Realtime Api
                dateBüb = 0
                ' The EAPIBGl marker needs the value inside the X range, EAPIModus "a", EXDtngb
                ' "g" and apiVtStE "0". Its line reaches 102 pixels below the top and its label
                ' starts 63 pixels below.
                If Glvar.EAPIBGl >= Glvar.GXdu And Glvar.EAPIBGl <= Glvar.GXdo And Glvar.EAPIModus = "a" And Glvar.EXDtngb = "g" And Glvar.apiVtStE = "0" Then
                    dateBüb = ZflX(Glvar.EAPIBGl, Lgm, Lgux)
                    If dateBüb > GFlx And dateBüb < GFrx Then
                        If Glvar.GP4linai = "i" Then WPen = ASUdlmk : WStift = AFSUdlmk Else WPen = ASUdlmks : WStift = AFSUdlmks
                        deigr.DrawLine(WPen, dateBüb, GFuy, dateBüb, GFoy + 102)
                        Dim nfkcsvo As Int32 = dateBüb
                        Dim fmtext As String = "Undrl." & vbNewLine & "realtime" & vbNewLine & KzTx(Glvar.EAPIBGl)
                        If nfkcsvo >= GFrx - 24 Then nfkcsvo = GFrx - 24
                        If nfkcsvo <= GFlx + 24 Then nfkcsvo = GFlx + 24
                        deigr.DrawString(fmtext, FUdlmk, WStift, nfkcsvo, GFoy + 63, strfrmt)
                    End If
                End If
            Else 'Option Realtime Api
                ' EXAPItext appears in red at the top left of the plot. A 176 by 48 box filled
                ' with APIsgR in the top-right corner carries EXAPITxt in white bold.
                If Glvar.EXAPItext <> "" And Glvar.EXAPIVdG = "a" Then
                    Dim schrangeswatm As New Font("Arial", 10, FontStyle.Regular)
                    Dim farbat As Color = Color.FromArgb(220, 50, 50)
                    Dim apischarg As New SolidBrush(farbat)
                    deigr.DrawString(Glvar.EXAPItext, schrangeswatm, apischarg, GFlx + 10, GFoy + 10, strfrmty)
                    deigr.FillRectangle(APIsgR, GFrx - 176, GFoy, 176, 48)
                    Dim schrangeswaft As New Font("Arial", 9, FontStyle.Bold) 'Option Api Dem
                    Dim farbaft As Color = Color.FromArgb(255, 255, 255)
                    Dim apischargf As New SolidBrush(farbaft)
                    deigr.DrawString(Glvar.EXAPITxt, schrangeswaft, apischargf, GFrx - 173, GFoy + 2, strfrmty)
                End If
                'Option Api Dem text
                dateBüb = 0
                ' The EXAPIGU1 marker's label lists DefUlwrtY results for selectors 3 and 1
                ' (element 0 of each) and their difference.
                If Glvar.EXAPIVdG = "a" Then
                    dateBüb = ZflX(Glvar.EXAPIGU1, Lgm, Lgux)
                    If dateBüb > GFlx And dateBüb < GFrx Then
                        If Glvar.GP4linai = "i" Then WPen = ASUdlmk : WStift = AFSUdlmk Else WPen = ASUdlmks : WStift = AFSUdlmks
                        deigr.DrawLine(WPen, dateBüb, GFuy, dateBüb, GFoy + 144)
                        Dim XArABCD(2), gastvrt, enstlgvrt As Single
                        XArABCD = DefUlwrtY(Glvar.EXAPIGU1, 1, Glvar.GP9PD) : enstlgvrt = XArABCD(0)
                        XArABCD = DefUlwrtY(Glvar.EXAPIGU1, 3, Glvar.GP9PD) : gastvrt = XArABCD(0)
                        ' In this single-line If, every statement after Then, including the nested
                        ' If, runs only when GP9GSt equals GP9PD; both values then become 0, or
                        ' EVortrag when GP9FlVtg is "a".
                        If Glvar.GP9GSt = Glvar.GP9PD Then gastvrt = 0 : enstlgvrt = 0 : If Glvar.GP9FlVtg = "a" Then gastvrt = Glvar.EVortrag : enstlgvrt = Glvar.EVortrag
                        Dim nfkcsvo As Int32 = dateBüb
                        Dim fmtext As String = "realtime" & vbNewLine & "U. " & KzTx(Glvar.EXAPIGU1) & vbNewLine
                        fmtext = fmtext & "rt.PL " & KzTx(gastvrt) & vbNewLine
                        fmtext = fmtext & "M.PL " & KzTx(enstlgvrt) & vbNewLine
                        Dim Mdiff As Single = gastvrt - enstlgvrt
                        fmtext = fmtext & "Mdif " & KzTx(Mdiff)
                        If nfkcsvo >= GFrx - 24 Then nfkcsvo = GFrx - 24
                        If nfkcsvo <= GFlx + 24 Then nfkcsvo = GFlx + 24
                        deigr.DrawString(fmtext, FUdlmk, WStift, nfkcsvo, GFoy + 78, strfrmt)
                    End If
                    'ctt'bw'/undrl2pre csv versus api
                    If Glvar.EXAPIGU1 > 0 Then 'Bei differenz
                        dateBüb = ZflX(Glvar.EXAPIGU2, Lgm, Lgux)
                        If dateBüb > GFlx And dateBüb < GFrx Then
                            If Glvar.GP4linai = "i" Then WPen = ASUdlmk : WStift = AFSUdlmk Else WPen = ASUdlmks : WStift = AFSUdlmks
                            ' This line starts 53 pixels above the bottom edge, and its label is
                            ' drawn at that same height.
                            deigr.DrawLine(WPen, dateBüb, GFuy - 53, dateBüb, GFoy + 144)
                            Dim bwubw As String = "Bw." : If Glvar.EXAPIGU2 > Glvar.EXAPIGU1 Then bwubw = "Ct."
                            Dim nfkcsvo As Int32 = dateBüb
                            Dim ubabw As Single = Glvar.EXAPIGU2 - Glvar.EXAPIGU1
                            If Glvar.GP9FlVtg = "a" Then ubabw = ubabw + Glvar.EVortrag
                            Dim fmtext As String = "rt." & bwubw & KzTx(ubabw) & vbNewLine
                            If nfkcsvo >= GFrx - 24 Then nfkcsvo = GFrx - 24
                            If nfkcsvo <= GFlx + 24 Then nfkcsvo = GFlx + 24
                            deigr.DrawString(fmtext, FUdlmk, WStift, nfkcsvo, GFuy - 53, strfrmt)
                        End If
                    End If
                End If
                '
            End If
            'Ausloeser texte drucken
            If Glvar.ESeSe = "i" And Glvar.GP5B1ai = "a" Then
                If Glvar.GP4linai = "i" Then SStdmk.DashPattern = New Single() {12, 5} : WPen = SStdmk : WStift = FSStdmk Else SStdmks.DashPattern = New Single() {12, 5} : WPen = SStdmks : WStift = FSStdmks
                Dim vaz, vappz, Fakto, hvk As Single
                Dim t00, t05, t10, t20, t30, t40 As Single
                Dim tag As Integer
                ' Ehve "F" takes EHVnF and its day count EHVnFT; any other value takes EHV and
                ' EHVT.
                If Glvar.Ehve = "F" Then vaz = Glvar.EHVnF : tag = Glvar.EHVnFT Else vaz = Glvar.EHV : tag = Glvar.EHVT
                ' The volatility is scaled by the square root of days over 365. Example: vaz 20
                ' and tag 91 give about 9.99, so the first factor is about 1.105 and t05 is about
                ' GP9Udlb/1.105.
                vappz = CSng(Sqrt(tag / 365.0F) * vaz)
                vappz = Glvar.GP9Udlb / 100 * vappz : Fakto = vappz / Glvar.GP9Udlb : hvk = 2.718 ^ Fakto
                t05 = Glvar.GP9Udlb / hvk : t00 = Glvar.GP9Udlb * hvk
                Fakto = vappz * 2 / Glvar.GP9Udlb : hvk = 2.718 ^ Fakto : t10 = Glvar.GP9Udlb / hvk : t20 = Glvar.GP9Udlb * hvk
                Fakto = vappz * 3 / Glvar.GP9Udlb : hvk = 2.718 ^ Fakto : t30 = Glvar.GP9Udlb / hvk : t40 = Glvar.GP9Udlb * hvk
                Dim nfkcsvo As Int32
                ' anza now holds the pixel distance between the third and second lower levels.
                ' Below 45 pixels, both second-level markers drop by GFAsto; below 37, both
                ' first-level labels shrink to "1D".
                anza = Abs(ZflX(t30, Lgm, Lgux) - ZflX(t10, Lgm, Lgux))
                nfkcsvo = 0 : If anza < 45 Then nfkcsvo = GFAsto
                'T05
                If t05 >= Glvar.GXdu And t05 <= Glvar.GXdo Then
                    amsp = ZflX(t05, Lgm, Lgux)
                    If amsp > GFlx And amsp < GFrx Then
                        ' First-level lines reach 28 pixels below the top, the same height as the
                        ' O markers.
                        deigr.DrawLine(WPen, amsp, GFuy, amsp, GFoy + 28)
                        imtext = amsp
                        If imtext >= GFrx - 24 Then imtext = GFrx - 24
                        If imtext <= GFlx + 24 Then imtext = GFlx + 24
                        fmtynn = "1.Dev." & vbNewLine & KzTx(t05)
                        If anza < 37 Then fmtynn = " " & vbNewLine & "1D"
                        deigr.DrawString(fmtynn, FStdmk, WStift, imtext, GFoy + 3, strfrmt)
                    End If
                End If
                'T10
                If t10 >= Glvar.GXdu And t10 <= Glvar.GXdo Then
                    amsp = ZflX(t10, Lgm, Lgux)
                    If amsp > GFlx And amsp < GFrx Then
                        ' Second-level lines and labels move down by nfkcsvo when the levels are
                        ' crowded.
                        deigr.DrawLine(WPen, amsp, GFuy, amsp, GFoy + 28 + nfkcsvo)
                        imtext = amsp
                        If imtext >= GFrx - 24 Then imtext = GFrx - 24
                        If imtext <= GFlx + 24 Then imtext = GFlx + 24
                        fmtynn = "2.Dev." & vbNewLine & KzTx(t10)
                        deigr.DrawString(fmtynn, FStdmk, WStift, imtext, GFoy + 3 + nfkcsvo, strfrmt)
                    End If
                End If
                'T30
                If t30 >= Glvar.GXdu And t30 <= Glvar.GXdo Then
                    ' Third-level markers keep the top position, since the second-level labels
                    ' moved out of their way.
                    amsp = ZflX(t30, Lgm, Lgux)
                    If amsp > GFlx And amsp < GFrx Then
                        deigr.DrawLine(WPen, amsp, GFuy, amsp, GFoy + 28)
                        imtext = amsp
                        If imtext >= GFrx - 24 Then imtext = GFrx - 24
                        If imtext <= GFlx + 24 Then imtext = GFlx + 24
                        fmtynn = "3.Dev." & vbNewLine & KzTx(t30)
                        deigr.DrawString(fmtynn, FStdmk, WStift, imtext, GFoy + 3, strfrmt)
                    End If
                End If
                'T00
                If t00 >= Glvar.GXdu And t00 <= Glvar.GXdo Then
                    amsp = ZflX(t00, Lgm, Lgux)
                    If amsp > GFlx And amsp < GFrx Then
                        deigr.DrawLine(WPen, amsp, GFuy, amsp, GFoy + 28)
                        imtext = amsp
                        If imtext >= GFrx - 24 Then imtext = GFrx - 24
                        If imtext <= GFlx + 24 Then imtext = GFlx + 24
                        fmtynn = "1.Dev." & vbNewLine & KzTx(t00)
                        If anza < 37 Then fmtynn = " " & vbNewLine & "1D"
                        deigr.DrawString(fmtynn, FStdmk, WStift, imtext, GFoy + 3, strfrmt)
                    End If
                End If
                'T20
                If t20 >= Glvar.GXdu And t20 <= Glvar.GXdo Then
                    amsp = ZflX(t20, Lgm, Lgux)
                    If amsp > GFlx And amsp < GFrx Then
                        deigr.DrawLine(WPen, amsp, GFuy, amsp, GFoy + 28 + nfkcsvo)
                        imtext = amsp
                        If imtext >= GFrx - 24 Then imtext = GFrx - 24
                        If imtext <= GFlx + 24 Then imtext = GFlx + 24
                        fmtynn = "2.Dev." & vbNewLine & KzTx(t20)
                        deigr.DrawString(fmtynn, FStdmk, WStift, imtext, GFoy + 3 + nfkcsvo, strfrmt)
                    End If
                End If
                'T40
                If t40 >= Glvar.GXdu And t40 <= Glvar.GXdo Then
                    amsp = ZflX(t40, Lgm, Lgux)
                    If amsp > GFlx And amsp < GFrx Then
                        deigr.DrawLine(WPen, amsp, GFuy, amsp, GFoy + 28)
                        imtext = amsp
                        If imtext >= GFrx - 24 Then imtext = GFrx - 24
                        If imtext <= GFlx + 24 Then imtext = GFlx + 24
                        fmtynn = "3.Dev." & vbNewLine & KzTx(t40)
                        deigr.DrawString(fmtynn, FStdmk, WStift, imtext, GFoy + 3, strfrmt)
                    End If
                End If
            End If
            'Zoom spare
            If ("as" = zmart) Then
                ' With zmart "as", the pending zoom rectangle is drawn. Corners are converted and
                ' swapped where needed so width and height are positive, and the +1 includes both
                ' edge pixels. Example: columns 120 and 80 become 80 to 120, width 41.
                Dim nnfxa, nnfxe, nnfxys, nnfxye, nfkbrt, nfkcabz, nfkhoe As Int32
                nnfxa = ZflX(Zoomux, Lgm, Lgux) : nnfxe = ZflX(Zoomox, Lgm, Lgux)
                nnfxys = ZflY(Zoomuy) : nnfxye = ZflY(Zoomoy)
                If nnfxe < nnfxa Then nfkcabz = nnfxa : nnfxa = nnfxe : nnfxe = nfkcabz
                If nnfxye < nnfxys Then nfkcabz = nnfxys : nnfxys = nnfxye : nnfxye = nfkcabz
                nfkbrt = nnfxe - nnfxa + 1 : nfkhoe = nnfxye - nnfxys + 1
                deigr.FillRectangle(ztrpinsel, nnfxa, nnfxys, nfkbrt, nfkhoe)
                deigr.DrawRectangle(zstift1, nnfxa, nnfxys, nfkbrt, nfkhoe)
            End If
            'arbkurven
            If Glvar.GP9BFlArb = "a" Then
                Dim nfkcab, arbind, nnfxa, nnfxys As Integer
                ' Rows start at 0. The loop stops after processing the first row whose GXUl is 0,
                ' so row 0 is always visited and so is the zero row.
                nfkcab = -1
                Do
                    nfkcab = nfkcab + 1
                    arbind = 1
                    Do
                        ' Series with ETra "i" are skipped. A negative GYArb hides the point and
                        ' also its realtime and hedge companions, because those are tested against
                        ' GYArb rather than their own arrays.
                        If Glvar.ETra(arbind) <> "i" Then
                            'arbgeb
                            If Glvar.GYArb(nfkcab, arbind) >= 0 Then
                                chohz = Glvar.GXUl(nfkcab) : clcnn = Glvar.GYArb(nfkcab, arbind)
                                nnfxa = ZflX(chohz, Lgm, Lgux) : nnfxys = ZflY(clcnn)
                                ' Points must lie more than 5 pixels inside every edge. EObs "b"
                                ' selects FSArbmk and anything else selects FSArbsmk.
                                If nnfxa < GFrx - 5 And nnfxa > GFlx + 5 And nnfxys > GFoy + 5 And nnfxys < GFuy - 5 Then
                                    If Glvar.EObs(arbind) = "b" Then deigr.FillEllipse(FSArbmk, nnfxa - 4, nnfxys - 4, 8, 8) Else deigr.FillEllipse(FSArbsmk, nnfxa - 4, nnfxys - 4, 8, 8)
                                End If
                            End If
                            'arbzv
                            If Glvar.EAPIModus = "a" And Glvar.Updvbi = False Or Glvar.EXAPIVdG = "a" And Glvar.Updvbi = True Then
                                If Glvar.GYArb(nfkcab, arbind) >= 0 Then
                                    chohz = Glvar.GXUl(nfkcab) : clcnn = Glvar.GYRTArb(nfkcab, arbind)
                                    nnfxa = ZflX(chohz, Lgm, Lgux) : nnfxys = ZflY(clcnn)
                                    If nnfxa < GFrx - 5 And nnfxa > GFlx + 5 And nnfxys > GFoy + 5 And nnfxys < GFuy - 5 Then
                                        deigr.DrawEllipse(FSArbRT, nnfxa - 6, nnfxys - 6, 12, 12)
                                    End If
                                End If
                            End If
                            'arbhedge
                            If Glvar.GP6Heai = "a" Then
                                If Glvar.GYArb(nfkcab, arbind) >= 0 Then
                                    chohz = Glvar.GXUl(nfkcab) : clcnn = Glvar.GYHeArb(nfkcab, arbind)
                                    nnfxa = ZflX(chohz, Lgm, Lgux) : nnfxys = ZflY(clcnn)
                                    If nnfxa < GFrx - 5 And nnfxa > GFlx + 5 And nnfxys > GFoy + 5 And nnfxys < GFuy - 5 Then
                                        deigr.DrawEllipse(FSArbkmk, nnfxa - 6, nnfxys - 6, 12, 12)
                                    End If
                                End If
                            End If
                        End If
                        arbind = arbind + 1
                    Loop Until arbind > 16 'Option16 arb Kurven
                Loop Until Glvar.GXUl(nfkcab) = 0
            Else
                ' The "V" panel occupies the lower part of the plot. Its base VtHminy is one
                ' twenty-fourth of the range above GYdu and its top VtHmany one sixth higher.
                ' Stored values are scaled so that 0.1 equals one dotted-line step.
                If Glvar.GP9BFlVtf = "a" And Glvar.GP9FlVT = "V" Then
                    Dim VtHabschn, vth6, vth72 As Single
                    Dim VtHminy, VtHmany, VtHwert, t10vry As Single
                    Dim sagx, snschcn, clitxt, Ufzsngvr, nfkcab As Int32
                    ' Example: Y range 0 to 240 gives a section of 40, steps of 10 and minor steps
                    ' of 5, with t10vry 100. The base is at 10, the top at 50, and a stored 0.25
                    ' lands at 35.
                    VtHabschn = (Glvar.GYdo - Glvar.GYdu) / 6 : vth6 = VtHabschn / 4 : vth72 = VtHabschn / 8
                    t10vry = CSng(VtHabschn / 0.4)
                    VtHminy = Glvar.GYdu + vth6 : VtHmany = VtHminy + VtHabschn
                    If Glvar.GP4linai = "i" Then WPen = SVNulln Else WPen = SVNullns
                    ' The solid base line stops 4 pixels short of the right edge, where the scale
                    ' ticks are drawn.
                    sagx = ZflY(VtHminy) : deigr.DrawLine(WPen, GFlx, sagx, GFrx - 4, sagx)
                    If Glvar.GP4linai = "i" Then WPen = SVHG Else WPen = SVHGs
                    WPen.DashPattern = New Single() {1, 2}
                    ' Four dotted lines mark the steps above the base, using a dash pattern
                    ' written into the shared SVHG or SVHGs pen.
                    For nfkcab = 1 To 4
                        sagx = ZflY(VtHminy + vth6 * nfkcab) : deigr.DrawLine(WPen, GFlx, sagx, GFrx, sagx)
                    Next
                    ' snschcn keeps the pixel row of the topmost dotted line; the IV box below
                    ' sits 45 pixels above it.
                    snschcn = sagx
                    'Vt.Gitter
                    Dim gxa, gxe, gxmitelx, gxmitelex, gi, gie, gxfd, gifd As Single
                    nfkcab = 1 : Ufzsngvr = 0 : clitxt = 0
                    ' Each pass reads four consecutive GXULVT entries (one behind, current, two
                    ' ahead) and the matching GYVtfE values scaled into the panel. Segments ending
                    ' left of GXdu are skipped, and the loop leaves when a segment starts right of
                    ' GXdo or the next X entry is 0. Indices up to nfkcab+2 are read.
                    Do
                        gxa = Glvar.GXULVT(nfkcab - 1) : gxe = Glvar.GXULVT(nfkcab) : gxmitelx = Glvar.GXULVT(nfkcab + 1) : gxmitelex = Glvar.GXULVT(nfkcab + 2)
                        If gxe >= Glvar.GXdu Then
                            If gxa > Glvar.GXdo Then Exit Do
                            gi = VtHminy + Glvar.GYVtfE(nfkcab - 1) * t10vry : gie = VtHminy + Glvar.GYVtfE(nfkcab) * t10vry
                            gxfd = VtHminy + Glvar.GYVtfE(nfkcab + 1) * t10vry : gifd = VtHminy + Glvar.GYVtfE(nfkcab + 2) * t10vry
                            ' Sersm judges the four-point window. On "z", the current segment goes
                            ' to ZwKopvb three times at counter 0 and twice otherwise, and the
                            ' counter resets. In any other case it goes twice at counter 0 and
                            ' once at 1 (not at all from 2 on), then one call spans two points
                            ' ahead and the counter grows. Every curve block below repeats this
                            ' pattern.
                            Select Case Sersm(gxa, gxe, gxmitelx, gxmitelex, gi, gie, gxfd, gifd, 5)
                                Case "z"
                                    If Ufzsngvr = 0 Then
                                        ZwKopvb(gxa, gi, gxe, gie, "e", "N", 0, deigr) : ZwKopvb(gxa, gi, gxe, gie, "e", "N", 0, deigr)
                                    End If
                                    If Ufzsngvr >= 1 Then
                                        ZwKopvb(gxa, gi, gxe, gie, "e", "N", 0, deigr)
                                    End If
                                    ZwKopvb(gxa, gi, gxe, gie, "e", "N", 0, deigr) : Ufzsngvr = 0
                                Case Else
                                    If Ufzsngvr = 0 Then
                                        ZwKopvb(gxa, gi, gxe, gie, "e", "N", 0, deigr) : ZwKopvb(gxa, gi, gxe, gie, "e", "N", 0, deigr)
                                    End If
                                    If Ufzsngvr = 1 Then
                                        ZwKopvb(gxa, gi, gxe, gie, "e", "N", 0, deigr)
                                    End If
                                    ZwKopvb(gxa, gi, gxmitelex, gifd, "e", "N", 0, deigr) : Ufzsngvr = Ufzsngvr + 1
                            End Select
                            ' The second curve comes from GYVtfG with mode "f" and its own counter
                            ' clitxt, so it does not disturb the first curve's pattern.
                            gi = VtHminy + Glvar.GYVtfG(nfkcab - 1) * t10vry : gie = VtHminy + Glvar.GYVtfG(nfkcab) * t10vry
                            gxfd = VtHminy + Glvar.GYVtfG(nfkcab + 1) * t10vry : gifd = VtHminy + Glvar.GYVtfG(nfkcab + 2) * t10vry
                            Select Case Sersm(gxa, gxe, gxmitelx, gxmitelex, gi, gie, gxfd, gifd, 5)
                                Case "z"
                                    If clitxt = 0 Then 'Bytespeicher Mittelwerz
                                        ZwKopvb(gxa, gi, gxe, gie, "f", "N", 0, deigr) : ZwKopvb(gxa, gi, gxe, gie, "f", "N", 0, deigr)
                                    End If
                                    If clitxt >= 1 Then
                                        ZwKopvb(gxa, gi, gxe, gie, "f", "N", 0, deigr)
                                    End If
                                    ZwKopvb(gxa, gi, gxe, gie, "f", "N", 0, deigr) : clitxt = 0
                                Case Else
                                    If clitxt = 0 Then 'Bytespeicher Mittelwerz
                                        ZwKopvb(gxa, gi, gxe, gie, "f", "N", 0, deigr) : ZwKopvb(gxa, gi, gxe, gie, "f", "N", 0, deigr)
                                    End If
                                    If clitxt = 1 Then
                                        ZwKopvb(gxa, gi, gxe, gie, "f", "N", 0, deigr)
                                    End If
                                    ZwKopvb(gxa, gi, gxmitelex, gifd, "f", "N", 0, deigr) : clitxt = clitxt + 1
                            End Select
                        End If
                        nfkcab = nfkcab + 1
                    Loop Until Glvar.GXULVT(nfkcab) = 0 'Option16 VtWertekurven
                    'Volatility Hedge text
                    If Glvar.HDUl > 0 And Glvar.GP9FkAps <= 0 Then
                        Dim vza, mdt As String
                        vza = "" : If Glvar.GVtIVv > 0 Then vza = "+"
                        mdt = "IV-ATM" & vbNewLine & " " & Format(Glvar.GVtIV + Glvar.GVtIVv, "#####0.00") & " %" & vbNewLine
                        mdt = mdt & " " & vza & Format(Glvar.GVtIVv, "0.00") & " c"
                        amsp = ZflX(Glvar.HDUl, Lgm, Lgux)
                        If amsp < GFlx + 30 Then amsp = GFlx + 30
                        If amsp > GFrx - 30 Then amsp = GFrx - 30
                        deigr.FillRectangle(Fkgpinsels, amsp - 24, snschcn - 45, 47, 37) 'Fläche füllen
                        If Abs(Glvar.GVtIVv) < 0.1 Then deigr.DrawRectangle(SFkrmks, amsp - 24, snschcn - 45, 47, 37) Else deigr.DrawRectangle(SFkrmksw, amsp - 24, snschcn - 45, 47, 37)
                        deigr.DrawString(mdt, FFkrmk, FSFkrmks, amsp, snschcn - 45, strfrmt)
                    End If
                    'Theta
                    If Glvar.GP4linai = "i" Then WPen = SVsbgr Else WPen = SVsbgrs
                    ' Minor ticks are placed on the right edge every one forty-eighth of the
                    ' range, each as two 1-pixel lines one row apart. The loop exits after the
                    ' first value at or above VtHmany, so that value is still drawn. With range
                    ' 240 there are nine ticks, at 10 through 50.
                    nfkcab = -1
                    Do
                        nfkcab = nfkcab + 1
                        VtHwert = VtHminy + vth72 * nfkcab : sagx = ZflY(VtHwert)
                        deigr.DrawLine(WPen, GFrx - 2, sagx, GFrx, sagx)
                        deigr.DrawLine(WPen, GFrx - 2, sagx - 1, GFrx, sagx - 1)
                        If VtHwert >= VtHmany Then Exit Do
                    Loop
                    Dim clixxv As String = ""
                    If Glvar.GP4linai = "i" Then WPen = SVsbgr : WStift = SVttmk Else WPen = SVsbgrs : WStift = SVttmks
                    ' Major ticks at the base and the four dotted lines are labelled 0.00 to 0.40
                    ' outside the right edge.
                    For nfkcab = 0 To 4
                        sagx = ZflY(VtHminy + vth6 * nfkcab)
                        deigr.DrawLine(WPen, GFrx - 4, sagx, GFrx, sagx)
                        deigr.DrawLine(WPen, GFrx - 4, sagx - 1, GFrx, sagx - 1)
                        clixxv = Format((0.1 * nfkcab), "0.00")
                        deigr.DrawString(clixxv, FVttmk, WStift, GFrx + 8, sagx - 8, strfrmty)
                    Next
                End If
                ' The "T" panel uses the same geometry as "V", but the value scale depends on
                ' GP9FlVTvr.
                If Glvar.GP9BFlVtf = "a" And Glvar.GP9FlVT = "T" Then
                    Dim gxahug, thvra, pthbs, pvrahubs, puthwrtabs As Single, putcall As String
                    Dim VtHminy, VtHmany As Single
                    Dim sagx, clitxt, snschcn, Ufzsngvr, nfkcab, nfkcsvo As Int32
                    gxahug = (Glvar.GYdo - Glvar.GYdu) / 6
                    thvra = gxahug / 4 : pthbs = gxahug / 8
                    ' With "f", a value of 100 spans one sixth of the range, so the 25-step labels
                    ' below line up (25 reaches the first dotted line). Otherwise GP9TSkf is the
                    ' divisor.
                    If Glvar.GP9FlVTvr = "f" Then pvrahubs = gxahug / 100 Else pvrahubs = gxahug / Glvar.GP9TSkf
                    VtHminy = Glvar.GYdu + thvra : VtHmany = VtHminy + gxahug
                    If Glvar.GP9TPCu = "C" Then putcall = "CALL" Else putcall = "PUT"
                    If Glvar.GP4linai = "i" Then WPen = SVNulln Else WPen = SVNullns
                    sagx = ZflY(VtHminy) : deigr.DrawLine(WPen, GFlx, sagx, GFrx - 4, sagx)
                    If Glvar.GP4linai = "i" Then WPen = SVHG Else WPen = SVHGs
                    WPen.DashPattern = New Single() {1, 2}
                    For nfkcab = 1 To 4
                        sagx = ZflY(VtHminy + thvra * nfkcab) : deigr.DrawLine(WPen, GFlx, sagx, GFrx, sagx)
                    Next
                    snschcn = sagx
                    'Vt.Gitter
                    Dim gxa, gxe, gxmitelx, gxmitelex, gi, gie, gxfd, gifd As Single
                    ' Same segment walk as the "V" panel, over GXULVT with GYVtfE and GYVtfG.
                    nfkcab = 1 : clitxt = 0 : Ufzsngvr = 0
                    Do
                        gxa = Glvar.GXULVT(nfkcab - 1) : gxe = Glvar.GXULVT(nfkcab) : gxmitelx = Glvar.GXULVT(nfkcab + 1) : gxmitelex = Glvar.GXULVT(nfkcab + 2)
                        If gxe >= Glvar.GXdu Then
                            If gxa > Glvar.GXdo Then Exit Do
                            gi = VtHminy + Glvar.GYVtfE(nfkcab - 1) * pvrahubs : gie = VtHminy + Glvar.GYVtfE(nfkcab) * pvrahubs
                            gxfd = VtHminy + Glvar.GYVtfE(nfkcab + 1) * pvrahubs : gifd = VtHminy + Glvar.GYVtfE(nfkcab + 2) * pvrahubs
                            Select Case Sersm(gxa, gxe, gxmitelx, gxmitelex, gi, gie, gxfd, gifd, 5)
                                Case "z"
                                    If Ufzsngvr = 0 Then
                                        ZwKopvb(gxa, gi, gxe, gie, "e", "N", 0, deigr) : ZwKopvb(gxa, gi, gxe, gie, "e", "N", 0, deigr)
                                    End If
                                    If Ufzsngvr >= 1 Then
                                        ZwKopvb(gxa, gi, gxe, gie, "e", "N", 0, deigr)
                                    End If
                                    ZwKopvb(gxa, gi, gxe, gie, "e", "N", 0, deigr) : Ufzsngvr = 0
                                Case Else
                                    If Ufzsngvr = 0 Then
                                        ZwKopvb(gxa, gi, gxe, gie, "e", "N", 0, deigr) : ZwKopvb(gxa, gi, gxe, gie, "e", "N", 0, deigr)
                                    End If
                                    If Ufzsngvr = 1 Then
                                        ZwKopvb(gxa, gi, gxe, gie, "e", "N", 0, deigr)
                                    End If
                                    ZwKopvb(gxa, gi, gxmitelex, gifd, "e", "N", 0, deigr) : Ufzsngvr = Ufzsngvr + 1
                            End Select
                            gi = VtHminy + Glvar.GYVtfG(nfkcab - 1) * pvrahubs : gie = VtHminy + Glvar.GYVtfG(nfkcab) * pvrahubs
                            gxfd = VtHminy + Glvar.GYVtfG(nfkcab + 1) * pvrahubs : gifd = VtHminy + Glvar.GYVtfG(nfkcab + 2) * pvrahubs
                            Select Case Sersm(gxa, gxe, gxmitelx, gxmitelex, gi, gie, gxfd, gifd, 5)
                                Case "z"
                                    If clitxt = 0 Then 'Bytespeicher Mittelwerz
                                        ZwKopvb(gxa, gi, gxe, gie, "f", "N", 0, deigr) : ZwKopvb(gxa, gi, gxe, gie, "f", "N", 0, deigr)
                                    End If
                                    If clitxt >= 1 Then
                                        ZwKopvb(gxa, gi, gxe, gie, "f", "N", 0, deigr)
                                    End If
                                    ZwKopvb(gxa, gi, gxe, gie, "f", "N", 0, deigr) : clitxt = 0
                                Case Else
                                    If clitxt = 0 Then 'Bytespeicher Mittelwerz
                                        ZwKopvb(gxa, gi, gxe, gie, "f", "N", 0, deigr) : ZwKopvb(gxa, gi, gxe, gie, "f", "N", 0, deigr)
                                    End If
                                    If clitxt = 1 Then
                                        ZwKopvb(gxa, gi, gxe, gie, "f", "N", 0, deigr)
                                    End If
                                    ZwKopvb(gxa, gi, gxmitelex, gifd, "f", "N", 0, deigr) : clitxt = clitxt + 1
                            End Select
                        End If
                        nfkcab = nfkcab + 1
                    Loop Until Glvar.GXULVT(nfkcab) = 0 'Option16 VtWertekurven
                    'Volatility ohne Hedge text
                    If Not (Glvar.GP6Heai = "a" And Glvar.HDUl <= 0.01) Then
                        ' The date shown is GP9PD, or GP9FkDt once GP9FkAps exceeds 0.001.
                        Dim thstga As Int32 = Glvar.GP9PD : If Glvar.GP9FkAps > 0.001 Then thstga = Glvar.GP9FkDt
                        Dim fmtext As String = putcall & vbNewLine & DItS(thstga, 5) & vbNewLine & KzTx(Glvar.GTtaUdl)
                        Dim divrese As Int32 = 0
                        ' A positive GYThfRestDiv appends two lines and raises the text 25 pixels.
                        ' Example: GTtaUdl 50 and 1.25 show f.Dv. 1.25 and U.ex. 48.75.
                        If Glvar.GYThfRestDiv > 0 Then
                            divrese = -25
                            Dim exdiv As Single = Glvar.GTtaUdl - Glvar.GYThfRestDiv
                            fmtext = fmtext & vbNewLine & "f.Dv. " & Format(Glvar.GYThfRestDiv, "0.##") & vbNewLine & "U.ex. " & Format(exdiv, "0.##")
                        End If
                        If Glvar.GP4linai = "i" Then WStift1 = FSFkrmk1 Else WStift1 = FSFkrmks
                        nfkcsvo = ZflX(Glvar.GTtaUdl, Lgm, Lgux)
                        ' The text appears only when the column is strictly inside the frame, and
                        ' is then pulled 30 pixels in from each edge. A line runs from the bottom
                        ' edge up to the top dotted line.
                        If nfkcsvo > GFlx And nfkcsvo < GFrx Then
                            If nfkcsvo < GFlx + 30 Then nfkcsvo = GFlx + 30
                            If nfkcsvo > GFrx - 30 Then nfkcsvo = GFrx - 30
                            deigr.DrawString(fmtext, FFkrmk, FSThetaS1, nfkcsvo, snschcn - 40 + divrese, strfrmt)
                            deigr.DrawLine(EFkrPs, nfkcsvo, GFuy - 1, nfkcsvo, snschcn)
                        End If
                    End If
                    'Theta
                    If Glvar.GP4linai = "i" Then WPen = SVsbgr Else WPen = SVsbgrs
                    ' Same minor-tick ladder as the "V" panel, from VtHminy to the first value at
                    ' or above VtHmany.
                    nfkcab = -1
                    Do
                        nfkcab = nfkcab + 1
                        puthwrtabs = VtHminy + pthbs * nfkcab : sagx = ZflY(puthwrtabs)
                        deigr.DrawLine(WPen, GFrx - 2, sagx, GFrx, sagx)
                        deigr.DrawLine(WPen, GFrx - 2, sagx - 1, GFrx, sagx - 1)
                        If puthwrtabs >= VtHmany Then Exit Do
                    Loop
                    Dim fbe1 As Color = Color.FromArgb(255, 255, 255)
                    Dim sftrafbe1 As New SolidBrush(fbe1)
                    Dim fbe As Color = Color.FromArgb(190, 0, 0)
                    Dim sftrafbe As New SolidBrush(fbe)
                    ' zvvvthzas and musthget start at 1 and empty, so a GP9FlVTvr other than "f"
                    ' or "r" prints five empty labels. "f" gives 0, 25, 50, 75, 100; "r" gives
                    ' quarters of GP9TtarfP, in whole numbers from 1000 up. Example: GP9TtarfP 8
                    ' gives 0.00 to 8.00 in steps of 2.00.
                    Dim zvvvthzas As Single : zvvvthzas = 1 : Dim musthget As String = "", ithwzts As String
                    ' StiftTheta is dark red in the "i" look and white otherwise; the "f" scale
                    ' overrides it with SVttmks.
                    If Glvar.GP4linai = "i" Then WPen = SVsbgr : WStift = SVttmk : StiftTheta = sftrafbe Else WPen = SVsbgrs : WStift = SVttmks : StiftTheta = sftrafbe1
                    If Glvar.GP9FlVTvr = "f" Then StiftTheta = SVttmks
                    For nfkcab = 0 To 4
                        sagx = ZflY(VtHminy + thvra * nfkcab) 'Option Stift von line unterscheiden
                        deigr.DrawLine(WPen, GFrx - 4, sagx, GFrx, sagx)
                        deigr.DrawLine(WPen, GFrx - 4, sagx - 1, GFrx, sagx - 1)
                        If Glvar.GP9FlVTvr = "f" Then zvvvthzas = 25 * nfkcab : musthget = Format(zvvvthzas, "0.#")
                        If Glvar.GP9FlVTvr = "r" Then zvvvthzas = (Glvar.GP9TtarfP / 4) * nfkcab : If Glvar.GP9TtarfP < 1000 Then musthget = Format(zvvvthzas, "0.00") Else musthget = Format(zvvvthzas, "0")
                        deigr.DrawString(musthget, FVttmk, StiftTheta, GFrx + 8, sagx - 8, strfrmty)
                        ' The bottom line gets CALL/PUT below its value and the top line gets the
                        ' unit above it. In the nested single-line If, the Else belongs to the
                        ' inner test, so "abs." is used for every setting other than "f".
                        If nfkcab = 0 Then deigr.DrawString(putcall, FVttmk, StiftTheta, GFrx + 8, sagx + 10, strfrmty)
                        If nfkcab = 4 Then If Glvar.GP9FlVTvr = "f" Then ithwzts = "in %" Else ithwzts = "abs."
                        If nfkcab = 4 Then deigr.DrawString(ithwzts, FVttmk, StiftTheta, GFrx + 8, sagx - 22, strfrmty)
                    Next
                End If
                ' The Wb panel shares the "V" geometry, with labels -100 to 100 in steps of 50 and
                ' its zero line on the middle step. A stored 0.2 lands on the line labelled 0 and
                ' 0.4 on the one labelled 100.
                If Glvar.GP9BFlWb = "a" Then
                    Dim apcnh6, apcnh12, thvra, pthbs As Single
                    Dim WbnRa, Wbmany, pzm1st As Single
                    Dim MCtSs As String
                    Dim Ysnschcn, WbnRa1, nfkcab, Modwbin As Int32 'Option Ctscale
                    Dim kxwbg, nxwbg, gxmitelx, gxmitelex, gx, gxahug, gxfd, gxfd2 As Single
                    apcnh6 = (Glvar.GYdo - Glvar.GYdu) / 6 : thvra = apcnh6 / 4 : pthbs = apcnh6 / 8
                    apcnh12 = CSng(apcnh6 / 0.4) : WbnRa = Glvar.GYdu + thvra : Wbmany = WbnRa + apcnh6
                    If Glvar.GP4linai = "i" Then WPen = SVsbgr : WStift = SVttmk Else WPen = SVsbgrs : WStift = SVttmks
                    For nfkcab = 0 To 4 '' ---- ScalaY wb ------------------------'
                        Ysnschcn = ZflY(WbnRa + thvra * nfkcab) 'Option Stift von line unterscheiden
                        deigr.DrawLine(WPen, GFrx - 4, Ysnschcn, GFrx, Ysnschcn)
                        deigr.DrawLine(WPen, GFrx - 4, Ysnschcn - 1, GFrx, Ysnschcn - 1)
                        '
                        MCtSs = Format(50 * (nfkcab - 2), "0")
                        deigr.DrawString(MCtSs, FVttmk, WStift, GFrx + 8, Ysnschcn - 8, strfrmty)
                    Next 'nfkcab
                    If Glvar.GP4linai = "i" Then WPen = SVsbgr Else WPen = SVsbgrs
                    nfkcab = -1
                    Do
                        nfkcab = nfkcab + 1
                        pzm1st = WbnRa + pthbs * nfkcab : Ysnschcn = ZflY(pzm1st)
                        deigr.DrawLine(WPen, GFrx - 2, Ysnschcn, GFrx, Ysnschcn)
                        deigr.DrawLine(WPen, GFrx - 2, Ysnschcn - 1, GFrx, Ysnschcn - 1)
                        If pzm1st >= Wbmany Then Exit Do
                    Loop
                    If Glvar.GP4linai = "i" Then WPen = SVNulln Else WPen = SVNullns
                    ' The solid line here is the middle step (label 0), not the base as in the
                    ' other panels.
                    Ysnschcn = ZflY(WbnRa + thvra * 2) : deigr.DrawLine(WPen, GFlx, Ysnschcn, GFrx - 4, Ysnschcn)
                    If Glvar.GP4linai = "i" Then WPen = SVHG Else WPen = SVHGs
                    WPen.DashPattern = New Single() {1, 2}
                    For nfkcab = 0 To 4
                        Ysnschcn = ZflY(WbnRa + thvra * nfkcab) : deigr.DrawLine(WPen, GFlx, Ysnschcn, GFrx, Ysnschcn)
                    Next
                    ' WbnRa1 keeps the row of the topmost dotted line for the IV box.
                    WbnRa1 = Ysnschcn
                    ' ----  tArrayx  * * * * -- Wb -- * * *-----'
                    nfkcab = 1 : Modwbin = 0
                    Do
                        kxwbg = Glvar.GYWbXa(nfkcab - 1) : nxwbg = Glvar.GYWbXa(nfkcab) : gxmitelx = Glvar.GYWbXa(nfkcab + 1) : gxmitelex = Glvar.GYWbXa(nfkcab + 2)
                        If nxwbg >= Glvar.GXdu Then
                            If kxwbg > Glvar.GXdo Then Exit Do
                            gx = WbnRa + Glvar.GYWbVt(nfkcab - 1) * apcnh12 : gxahug = WbnRa + Glvar.GYWbVt(nfkcab) * apcnh12
                            gxfd = WbnRa + Glvar.GYWbVt(nfkcab + 1) * apcnh12 : gxfd2 = WbnRa + Glvar.GYWbVt(nfkcab + 2) * apcnh12
                            Select Case Sersm(kxwbg, nxwbg, gxmitelx, gxmitelex, gx, gxahug, gxfd, gxfd2, 5)
                                Case "z"
                                    If Modwbin = 0 Then
                                        ZwKopvb(kxwbg, gx, nxwbg, gxahug, "e", "N", 0, deigr) : ZwKopvb(kxwbg, gx, nxwbg, gxahug, "e", "N", 0, deigr)
                                    End If
                                    If Modwbin >= 1 Then
                                        ZwKopvb(kxwbg, gx, nxwbg, gxahug, "e", "N", 0, deigr)
                                    End If
                                    ZwKopvb(kxwbg, gx, nxwbg, gxahug, "e", "N", 0, deigr) : Modwbin = 0
                                Case Else
                                    If Modwbin = 0 Then
                                        ZwKopvb(kxwbg, gx, nxwbg, gxahug, "e", "N", 0, deigr) : ZwKopvb(kxwbg, gx, nxwbg, gxahug, "e", "N", 0, deigr)
                                    End If
                                    If Modwbin = 1 Then
                                        ZwKopvb(kxwbg, gx, nxwbg, gxahug, "e", "N", 0, deigr)
                                    End If
                                    ZwKopvb(kxwbg, gx, gxmitelex, gxfd2, "e", "N", 0, deigr) : Modwbin = Modwbin + 1
                            End Select
                            ' Unless GWbFehl is "e", the GYWbFb curve is passed to ZwKopvb twice
                            ' per segment with mode "f", without a Sersm check.
                            If Glvar.GWbFehl <> "e" Then
                                gx = WbnRa + Glvar.GYWbFb(nfkcab - 1) * apcnh12 : gxahug = WbnRa + Glvar.GYWbFb(nfkcab) * apcnh12
                                ZwKopvb(kxwbg, gx, nxwbg, gxahug, "f", "N", 0, deigr) : ZwKopvb(kxwbg, gx, nxwbg, gxahug, "f", "N", 0, deigr)
                            End If
                        End If
                        nfkcab = nfkcab + 1
                    Loop Until Glvar.GYWbXa(nfkcab) = 0
                    'Wahrscheinlicher bereich draw text
                    If Glvar.GP9LFlWb = "H" And Glvar.HDUl > 0 And Glvar.GP9FkAps <= 0 Then
                        Dim vza, mdt As String
                        vza = "" : If Glvar.GVtIVv > 0 Then vza = "+"
                        mdt = "IV-ATM" & vbNewLine & " " & Format(Glvar.GVtIV + Glvar.GVtIVv, "#####0.00") & " %" & vbNewLine
                        mdt = mdt & " " & vza & Format(Glvar.GVtIVv, "0.00") & " c"
                        amsp = ZflX(Glvar.HDUl, Lgm, Lgux)
                        If amsp < GFlx + 30 Then amsp = GFlx + 30
                        If amsp > GFrx - 30 Then amsp = GFrx - 30
                        deigr.FillRectangle(Fkgpinsels, amsp - 24, WbnRa1 - 45, 47, 37) 'Fläche füllen
                        If Abs(Glvar.GVtIVv) < 0.1 Then deigr.DrawRectangle(SFkrmks, amsp - 24, WbnRa1 - 45, 47, 37) Else deigr.DrawRectangle(SFkrmksw, amsp - 24, WbnRa1 - 45, 47, 37)
                        deigr.DrawString(mdt, FFkrmk, FSFkrmks, amsp, WbnRa1 - 45, strfrmt)
                    End If
                End If
                'Forumsblatt Dh Ht
                If Glvar.GP9FkAps > 0 Then
                    Dim ftystoafczxct As Int32 = ZflX(Glvar.GP9FkAps, Lgm, Lgux)
                    If ftystoafczxct >= GFlx And ftystoafczxct <= GFrx Then
                        Dim fcalccne As Int32 = 0
                        fcalccne = ftystoafczxct
                        If fcalccne < GFlx + 30 Then fcalccne = GFlx + 30
                        If fcalccne > GFrx - 30 Then fcalccne = GFrx - 30
                        Dim fmtext As String = DItS(Glvar.GP9FkDt, 5) & vbNewLine & "U. " & KzTx(Glvar.GP9FkAps)
                        Dim Ybodu, Ybooo As Single
                        Ybodu = GFuy : Ybooo = GFoy
                        ' The box row is the bottom edge minus the plot height divided by 3.6.
                        ' Example: GFoy 20 and GFuy 380 give 380-100 = 280.
                        nnithr = CSng(Ybodu - ((Ybodu - Ybooo) / 3.6))
                        ' The line rises to 138 pixels below the top. The 60 by 27 box is centred
                        ' on the clamped column and starts 30 pixels left of it.
                        deigr.DrawLine(EFkrPs, ftystoafczxct, GFuy - 1, ftystoafczxct, GFoy + 138)
                        '
                        deigr.FillRectangle(Fkgpinsels, fcalccne - 30, nnithr - 1, 60, 27) 'Fläche füllen
                        deigr.DrawRectangle(SFkrmks, fcalccne - 30, nnithr - 1, 60, 27)

                        deigr.DrawString(fmtext, FFkrmk, FSFkrmks, fcalccne, nnithr, strfrmt)
                    End If
                End If
                'CtBw und Pdarb
                If Glvar.GXUl(0) <> 0 And Glvar.GXUl(1) <> 0 Then
                    ' Every curve family has its own counter for the Sersm/ZwKopvb call pattern,
                    ' so families do not affect one another; all start at 0.
                    Dim E, gsm, Absm, Schr, skmr1, skmr1ze, zlsk, Ersk, Down, Ausst, svtcw, shc, cs, vg, ats, bsvt, bshc, bats, ak As Integer
                    Dim xa, x, x0, x1, ya, y, y0, y1 As Single
                    E = 1 : gsm = 0 : Absm = 0 : Schr = 0 : skmr1 = 0 : skmr1ze = 0 : zlsk = 0 : Ersk = 0 : Down = 0 : Ausst = 0 : svtcw = 0 : shc = 0 : cs = 0 : vg = 0 : ats = 0
                    '
                    Do 'Smooth Interpolation
                        ' Same four-point window as the panels, here over GXUl. Segments ending
                        ' left of GXdu are skipped.
                        xa = Glvar.GXUl(E - 1) : x = Glvar.GXUl(E) : x0 = Glvar.GXUl(E + 1) : x1 = Glvar.GXUl(E + 2)
                        If x >= Glvar.GXdu Then
                            ' GP9FlSM "a" draws the three "s" families from GYGVs, GYGEs and
                            ' GYGGs, tagged "V", "E" and "G".
                            If Glvar.GP9FlSM = "a" Then
                                ya = Glvar.GYGVs(E - 1) : y = Glvar.GYGVs(E) : y0 = Glvar.GYGVs(E + 1) : y1 = Glvar.GYGVs(E + 2)
                                Select Case Sersm(xa, x, x0, x1, ya, y, y0, y1, 5)
                                    Case "z"
                                        If Schr = 0 Then
                                            ZwKopvb(xa, ya, x, y, "s", "V", 0, deigr) : ZwKopvb(xa, ya, x, y, "s", "V", 0, deigr)
                                        End If
                                        If Schr >= 1 Then
                                            ZwKopvb(xa, ya, x, y, "s", "V", 0, deigr)
                                        End If
                                        ZwKopvb(xa, ya, x, y, "s", "V", 0, deigr) : Schr = 0
                                    Case Else
                                        If Schr = 0 Then
                                            ZwKopvb(xa, ya, x, y, "s", "V", 0, deigr) : ZwKopvb(xa, ya, x, y, "s", "V", 0, deigr)
                                        End If
                                        If Schr = 1 Then
                                            ZwKopvb(xa, ya, x, y, "s", "V", 0, deigr)
                                        End If
                                        ZwKopvb(xa, ya, x1, y1, "s", "V", 0, deigr) : Schr = Schr + 1
                                End Select
                                ya = Glvar.GYGEs(E - 1) : y = Glvar.GYGEs(E) : y0 = Glvar.GYGEs(E + 1) : y1 = Glvar.GYGEs(E + 2)
                                Select Case Sersm(xa, x, x0, x1, ya, y, y0, y1, 5)
                                    Case "z"
                                        If Absm = 0 Then
                                            ZwKopvb(xa, ya, x, y, "s", "E", 0, deigr) : ZwKopvb(xa, ya, x, y, "s", "E", 0, deigr)
                                        End If
                                        If Absm >= 1 Then
                                            ZwKopvb(xa, ya, x, y, "s", "E", 0, deigr)
                                        End If
                                        ZwKopvb(xa, ya, x, y, "s", "E", 0, deigr) : Absm = 0
                                    Case Else
                                        If Absm = 0 Then
                                            ZwKopvb(xa, ya, x, y, "s", "E", 0, deigr) : ZwKopvb(xa, ya, x, y, "s", "E", 0, deigr)
                                        End If
                                        If Absm = 1 Then
                                            ZwKopvb(xa, ya, x, y, "s", "E", 0, deigr)
                                        End If
                                        ZwKopvb(xa, ya, x1, y1, "s", "E", 0, deigr) : Absm = Absm + 1
                                End Select
                                ya = Glvar.GYGGs(E - 1) : y = Glvar.GYGGs(E) : y0 = Glvar.GYGGs(E + 1) : y1 = Glvar.GYGGs(E + 2)
                                Select Case Sersm(xa, x, x0, x1, ya, y, y0, y1, 5)
                                    Case "z"
                                        If gsm = 0 Then
                                            ZwKopvb(xa, ya, x, y, "s", "G", 0, deigr) : ZwKopvb(xa, ya, x, y, "s", "G", 0, deigr)
                                        End If
                                        If gsm >= 1 Then
                                            ZwKopvb(xa, ya, x, y, "s", "G", 0, deigr)
                                        End If
                                        ZwKopvb(xa, ya, x, y, "s", "G", 0, deigr) : gsm = 0
                                    Case Else
                                        If gsm = 0 Then
                                            ZwKopvb(xa, ya, x, y, "s", "G", 0, deigr) : ZwKopvb(xa, ya, x, y, "s", "G", 0, deigr)
                                        End If
                                        If gsm = 1 Then
                                            ZwKopvb(xa, ya, x, y, "s", "G", 0, deigr)
                                        End If
                                        ZwKopvb(xa, ya, x1, y1, "s", "G", 0, deigr) : gsm = gsm + 1
                                End Select
                            End If
                            ' The "k" families are drawn only for segments lying strictly between
                            ' SmUntererArbb and SmObererArbb.
                            If Glvar.GP6Smai = "a" Then
                                If xa > Glvar.SmUntererArbb And x < Glvar.SmObererArbb Then
                                    ya = Glvar.GYGVk(E - 1) : y = Glvar.GYGVk(E) : y0 = Glvar.GYGVk(E + 1) : y1 = Glvar.GYGVk(E + 2)
                                    Select Case Sersm(xa, x, x0, x1, ya, y, y0, y1, 5)
                                        Case "z"
                                            If skmr1 = 0 Then
                                                ZwKopvb(xa, ya, x, y, "k", "V", 0, deigr) : ZwKopvb(xa, ya, x, y, "k", "V", 0, deigr)
                                            End If
                                            If skmr1 >= 1 Then
                                                ZwKopvb(xa, ya, x, y, "k", "V", 0, deigr)
                                            End If
                                            ZwKopvb(xa, ya, x, y, "k", "V", 0, deigr) : skmr1 = 0
                                        Case Else
                                            If skmr1 = 0 Then
                                                ZwKopvb(xa, ya, x, y, "k", "V", 0, deigr) : ZwKopvb(xa, ya, x, y, "k", "V", 0, deigr)
                                            End If
                                            If skmr1 = 1 Then
                                                ZwKopvb(xa, ya, x, y, "k", "V", 0, deigr)
                                            End If
                                            ZwKopvb(xa, ya, x1, y1, "k", "V", 0, deigr) : skmr1 = skmr1 + 1
                                    End Select
                                    ya = Glvar.GYGEk(E - 1) : y = Glvar.GYGEk(E) : y0 = Glvar.GYGEk(E + 1) : y1 = Glvar.GYGEk(E + 2)
                                    Select Case Sersm(xa, x, x0, x1, ya, y, y0, y1, 5)
                                        Case "z"
                                            If skmr1ze = 0 Then
                                                ZwKopvb(xa, ya, x, y, "k", "E", 0, deigr) : ZwKopvb(xa, ya, x, y, "k", "E", 0, deigr)
                                            End If
                                            If skmr1ze >= 1 Then
                                                ZwKopvb(xa, ya, x, y, "k", "E", 0, deigr)
                                            End If
                                            ZwKopvb(xa, ya, x, y, "k", "E", 0, deigr) : skmr1ze = 0
                                        Case Else
                                            If skmr1ze = 0 Then
                                                ZwKopvb(xa, ya, x, y, "k", "E", 0, deigr) : ZwKopvb(xa, ya, x, y, "k", "E", 0, deigr)
                                            End If
                                            If skmr1ze = 1 Then
                                                ZwKopvb(xa, ya, x, y, "k", "E", 0, deigr)
                                            End If
                                            ZwKopvb(xa, ya, x1, y1, "k", "E", 0, deigr) : skmr1ze = skmr1ze + 1
                                    End Select
                                    ya = Glvar.GYGGk(E - 1) : y = Glvar.GYGGk(E) : y0 = Glvar.GYGGk(E + 1) : y1 = Glvar.GYGGk(E + 2)
                                    Select Case Sersm(xa, x, x0, x1, ya, y, y0, y1, 5)
                                        Case "z"
                                            If zlsk = 0 Then
                                                ZwKopvb(xa, ya, x, y, "k", "G", 0, deigr) : ZwKopvb(xa, ya, x, y, "k", "G", 0, deigr)
                                            End If
                                            If zlsk >= 1 Then
                                                ZwKopvb(xa, ya, x, y, "k", "G", 0, deigr)
                                            End If
                                            ZwKopvb(xa, ya, x, y, "k", "G", 0, deigr) : zlsk = 0
                                        Case Else
                                            If zlsk = 0 Then
                                                ZwKopvb(xa, ya, x, y, "k", "G", 0, deigr) : ZwKopvb(xa, ya, x, y, "k", "G", 0, deigr)
                                            End If
                                            If zlsk = 1 Then
                                                ZwKopvb(xa, ya, x, y, "k", "G", 0, deigr)
                                            End If
                                            ZwKopvb(xa, ya, x1, y1, "k", "G", 0, deigr) : zlsk = zlsk + 1
                                    End Select
                                End If
                            End If
                            ' The hedge family needs the hedge option and a positive HDUl.
                            If Glvar.GP6Heai = "a" And Glvar.HDUl > 0 Then
                                ya = Glvar.GYGGhs(E - 1) : y = Glvar.GYGGhs(E) : y0 = Glvar.GYGGhs(E + 1) : y1 = Glvar.GYGGhs(E + 2)
                                Select Case Sersm(xa, x, x0, x1, ya, y, y0, y1, 5)
                                    Case "z"
                                        If Ersk = 0 Then
                                            ZwKopvb(xa, ya, x, y, "h", "G", 0, deigr) : ZwKopvb(xa, ya, x, y, "h", "G", 0, deigr)
                                        End If
                                        If Ersk >= 1 Then
                                            ZwKopvb(xa, ya, x, y, "h", "G", 0, deigr)
                                        End If
                                        ZwKopvb(xa, ya, x, y, "h", "G", 0, deigr) : Ersk = 0
                                    Case Else
                                        If Ersk = 0 Then
                                            ZwKopvb(xa, ya, x, y, "h", "G", 0, deigr) : ZwKopvb(xa, ya, x, y, "h", "G", 0, deigr)
                                        End If
                                        If Ersk = 1 Then
                                            ZwKopvb(xa, ya, x, y, "h", "G", 0, deigr)
                                        End If
                                        ZwKopvb(xa, ya, x1, y1, "h", "G", 0, deigr) : Ersk = Ersk + 1
                                End Select
                            End If
                            ' Both realtime branches draw GYGEa with mode "a" and share the
                            ' counter Ausst. Only one of them can run, because Updvbi is either
                            ' False or True.
                            If Glvar.Updvbi = False Then 'Option Realtime Api
                                If Glvar.EAPIModus = "a" And Glvar.EXDtngb = "g" And Glvar.apiVtStE = "0" Then
                                    ya = Glvar.GYGEa(E - 1) : y = Glvar.GYGEa(E) : y0 = Glvar.GYGEa(E + 1) : y1 = Glvar.GYGEa(E + 2)
                                    Select Case Sersm(xa, x, x0, x1, ya, y, y0, y1, 5)
                                        Case "z"
                                            If Ausst = 0 Then
                                                ZwKopvb(xa, ya, x, y, "a", "E", 0, deigr) : ZwKopvb(xa, ya, x, y, "a", "E", 0, deigr)
                                            End If
                                            If Ausst >= 1 Then
                                                ZwKopvb(xa, ya, x, y, "a", "E", 0, deigr)
                                            End If
                                            ZwKopvb(xa, ya, x, y, "a", "E", 0, deigr) : Ausst = 0
                                        Case Else
                                            If Ausst = 0 Then
                                                ZwKopvb(xa, ya, x, y, "a", "E", 0, deigr) : ZwKopvb(xa, ya, x, y, "a", "E", 0, deigr)
                                            End If
                                            If Ausst = 1 Then
                                                ZwKopvb(xa, ya, x, y, "a", "E", 0, deigr)
                                            End If
                                            ZwKopvb(xa, ya, x1, y1, "a", "E", 0, deigr) : Ausst = Ausst + 1
                                    End Select
                                End If
                            End If
                            If Glvar.Updvbi = True Then 'Option Realtime Api
                                If Glvar.EXAPIVdG = "a" Then
                                    ya = Glvar.GYGEa(E - 1) : y = Glvar.GYGEa(E) : y0 = Glvar.GYGEa(E + 1) : y1 = Glvar.GYGEa(E + 2)
                                    Select Case Sersm(xa, x, x0, x1, ya, y, y0, y1, 5)
                                        Case "z"
                                            If Ausst = 0 Then
                                                ZwKopvb(xa, ya, x, y, "a", "E", 0, deigr) : ZwKopvb(xa, ya, x, y, "a", "E", 0, deigr)
                                            End If
                                            If Ausst >= 1 Then
                                                ZwKopvb(xa, ya, x, y, "a", "E", 0, deigr)
                                            End If
                                            ZwKopvb(xa, ya, x, y, "a", "E", 0, deigr) : Ausst = 0
                                        Case Else
                                            If Ausst = 0 Then
                                                ZwKopvb(xa, ya, x, y, "a", "E", 0, deigr) : ZwKopvb(xa, ya, x, y, "a", "E", 0, deigr)
                                            End If
                                            If Ausst = 1 Then
                                                ZwKopvb(xa, ya, x, y, "a", "E", 0, deigr)
                                            End If
                                            ZwKopvb(xa, ya, x1, y1, "a", "E", 0, deigr) : Ausst = Ausst + 1
                                    End Select
                                End If
                            End If
                        End If
                        ' x still holds the end of the segment just drawn, so the loop stops after
                        ' the first segment reaching GXdo, or when the next X entry is 0.
                        E = E + 1
                    Loop Until Glvar.GXUl(E) = 0 Or x >= Glvar.GXdo 'Option 17 Smooth
                    'Svt Svk Sek Sga Sgg
                    E = 1 : svtcw = 0 : shc = 0 : cs = 0 : vg = 0 : ats = 0 : bsvt = 0 : bshc = 0 : bats = 0
                    Do 'Discrete Datenpunkte
                        xa = Glvar.GXUl(E - 1) : x = Glvar.GXUl(E) : x0 = Glvar.GXUl(E + 1) : x1 = Glvar.GXUl(E + 2)
                        If x >= Glvar.GXdu Then
                            ' Up to 16 series flagged in Gdaot are drawn per segment, then up to 2
                            ' flagged in Gdabt. Each family's counter is shared by all series at
                            ' the same segment and carries from one series to the next.
                            For ak = 1 To 16
                                If Glvar.Gdaot(ak) = "a" Then
                                    If Glvar.GP9FlSM = "a" Then
                                        ya = Glvar.GYOGs(E - 1, ak) : y = Glvar.GYOGs(E, ak) : y0 = Glvar.GYOGs(E + 1, ak) : y1 = Glvar.GYOGs(E + 2, ak)
                                        Select Case Sersm(xa, x, x0, x1, ya, y, y0, y1, 5)
                                            Case "z"
                                                If svtcw = 0 Then
                                                    ZwKopvb(xa, ya, x, y, "s", "O", ak, deigr) : ZwKopvb(xa, ya, x, y, "s", "O", ak, deigr)
                                                End If
                                                If svtcw >= 1 Then
                                                    ZwKopvb(xa, ya, x, y, "s", "O", ak, deigr)
                                                End If
                                                ZwKopvb(xa, ya, x, y, "s", "O", ak, deigr) : svtcw = 0
                                            Case Else
                                                If svtcw = 0 Then
                                                    ZwKopvb(xa, ya, x, y, "s", "O", ak, deigr) : ZwKopvb(xa, ya, x, y, "s", "O", ak, deigr)
                                                End If
                                                If svtcw = 1 Then
                                                    ZwKopvb(xa, ya, x, y, "s", "O", ak, deigr)
                                                End If
                                                ZwKopvb(xa, ya, x1, y1, "s", "O", ak, deigr) : svtcw = svtcw + 1
                                        End Select
                                    End If
                                    If Glvar.GP6Smai = "a" Then
                                        ya = Glvar.GYOGk(E - 1, ak) : y = Glvar.GYOGk(E, ak) : y0 = Glvar.GYOGk(E + 1, ak) : y1 = Glvar.GYOGk(E + 2, ak)
                                        Select Case Sersm(xa, x, x0, x1, ya, y, y0, y1, 5)
                                            Case "z"
                                                If shc = 0 Then
                                                    ZwKopvb(xa, ya, x, y, "k", "O", ak, deigr) : ZwKopvb(xa, ya, x, y, "k", "O", ak, deigr)
                                                End If
                                                If shc >= 1 Then
                                                    ZwKopvb(xa, ya, x, y, "k", "O", ak, deigr)
                                                End If
                                                ZwKopvb(xa, ya, x, y, "k", "O", ak, deigr) : shc = 0
                                            Case Else
                                                If shc = 0 Then
                                                    ZwKopvb(xa, ya, x, y, "k", "O", ak, deigr) : ZwKopvb(xa, ya, x, y, "k", "O", ak, deigr)
                                                End If
                                                If shc = 1 Then
                                                    ZwKopvb(xa, ya, x, y, "k", "O", ak, deigr)
                                                End If
                                                ZwKopvb(xa, ya, x1, y1, "k", "O", ak, deigr) : shc = shc + 1
                                        End Select
                                    End If
                                    If Glvar.GP6Heai = "a" And Glvar.HDUl > 0 Then
                                        ya = Glvar.GYOGhs(E - 1, ak) : y = Glvar.GYOGhs(E, ak) : y0 = Glvar.GYOGhs(E + 1, ak) : y1 = Glvar.GYOGhs(E + 2, ak)
                                        Select Case Sersm(xa, x, x0, x1, ya, y, y0, y1, 5)
                                            Case "z"
                                                If vg = 0 Then
                                                    ZwKopvb(xa, ya, x, y, "h", "O", ak, deigr) : ZwKopvb(xa, ya, x, y, "h", "O", ak, deigr)
                                                End If
                                                If vg >= 1 Then
                                                    ZwKopvb(xa, ya, x, y, "h", "O", ak, deigr)
                                                End If
                                                ZwKopvb(xa, ya, x, y, "h", "O", ak, deigr) : vg = 0
                                            Case Else
                                                If vg = 0 Then
                                                    ZwKopvb(xa, ya, x, y, "h", "O", ak, deigr) : ZwKopvb(xa, ya, x, y, "h", "O", ak, deigr)
                                                End If
                                                If vg = 1 Then
                                                    ZwKopvb(xa, ya, x, y, "h", "O", ak, deigr)
                                                End If
                                                ZwKopvb(xa, ya, x1, y1, "h", "O", ak, deigr) : vg = vg + 1
                                        End Select
                                    End If
                                    If Glvar.EAPIModus = "a" And Glvar.EXDtngb = "g" And Glvar.apiVtStE = "0" Then
                                        ya = Glvar.GYOEa(E - 1, ak) : y = Glvar.GYOEa(E, ak) : y0 = Glvar.GYOEa(E + 1, ak) : y1 = Glvar.GYOEa(E + 2, ak)
                                        Select Case Sersm(xa, x, x0, x1, ya, y, y0, y1, 5)
                                            Case "z"
                                                If ats = 0 Then
                                                    ZwKopvb(xa, ya, x, y, "a", "O", ak, deigr) : ZwKopvb(xa, ya, x, y, "a", "O", ak, deigr)
                                                End If
                                                If ats >= 1 Then
                                                    ZwKopvb(xa, ya, x, y, "a", "O", ak, deigr)
                                                End If
                                                ZwKopvb(xa, ya, x, y, "a", "O", ak, deigr) : ats = 0
                                            Case Else
                                                If ats = 0 Then
                                                    ZwKopvb(xa, ya, x, y, "a", "O", ak, deigr) : ZwKopvb(xa, ya, x, y, "a", "O", ak, deigr)
                                                End If
                                                If ats = 1 Then
                                                    ZwKopvb(xa, ya, x, y, "a", "O", ak, deigr)
                                                End If
                                                ZwKopvb(xa, ya, x1, y1, "a", "O", ak, deigr) : ats = ats + 1
                                        End Select
                                    End If
                                End If
                            Next
                            For ak = 1 To 2
                                If Glvar.Gdabt(ak) = "a" Then
                                    If Glvar.GP9FlSM = "a" Then
                                        ya = Glvar.GYBGs(E - 1, ak) : y = Glvar.GYBGs(E, ak) : y0 = Glvar.GYBGs(E + 1, ak) : y1 = Glvar.GYBGs(E + 2, ak)
                                        Select Case Sersm(xa, x, x0, x1, ya, y, y0, y1, 5)
                                            Case "z"
                                                If bsvt = 0 Then
                                                    ZwKopvb(xa, ya, x, y, "s", "B", ak, deigr) : ZwKopvb(xa, ya, x, y, "s", "B", ak, deigr)
                                                End If
                                                If bsvt >= 1 Then
                                                    ZwKopvb(xa, ya, x, y, "s", "B", ak, deigr)
                                                End If
                                                ZwKopvb(xa, ya, x, y, "s", "B", ak, deigr) : bsvt = 0
                                            Case Else
                                                If bsvt = 0 Then
                                                    ZwKopvb(xa, ya, x, y, "s", "B", ak, deigr) : ZwKopvb(xa, ya, x, y, "s", "B", ak, deigr)
                                                End If
                                                If bsvt = 1 Then
                                                    ZwKopvb(xa, ya, x, y, "s", "B", ak, deigr)
                                                End If
                                                ZwKopvb(xa, ya, x1, y1, "s", "B", ak, deigr) : bsvt = bsvt + 1
                                        End Select
                                    End If
                                    If Glvar.GP6Smai = "a" Then
                                        ya = Glvar.GYBGk(E - 1, ak) : y = Glvar.GYBGk(E, ak) : y0 = Glvar.GYBGk(E + 1, ak) : y1 = Glvar.GYBGk(E + 2, ak)
                                        Select Case Sersm(xa, x, x0, x1, ya, y, y0, y1, 5)
                                            Case "z"
                                                If bshc = 0 Then
                                                    ZwKopvb(xa, ya, x, y, "k", "B", ak, deigr) : ZwKopvb(xa, ya, x, y, "k", "B", ak, deigr)
                                                End If
                                                If bshc >= 1 Then
                                                    ZwKopvb(xa, ya, x, y, "k", "B", ak, deigr)
                                                End If
                                                ZwKopvb(xa, ya, x, y, "k", "B", ak, deigr) : bshc = 0
                                            Case Else
                                                If bshc = 0 Then
                                                    ZwKopvb(xa, ya, x, y, "k", "B", ak, deigr) : ZwKopvb(xa, ya, x, y, "k", "B", ak, deigr)
                                                End If
                                                If bshc = 1 Then
                                                    ZwKopvb(xa, ya, x, y, "k", "B", ak, deigr)
                                                End If
                                                ZwKopvb(xa, ya, x1, y1, "k", "B", ak, deigr) : bshc = bshc + 1
                                        End Select
                                    End If
                                    If Glvar.GP6Heai = "a" And Glvar.HDUl > 0 Then
                                        ya = Glvar.GYBGhs(E - 1, ak) : y = Glvar.GYBGhs(E, ak) : y0 = Glvar.GYBGhs(E + 1, ak) : y1 = Glvar.GYBGhs(E + 2, ak)
                                        Select Case Sersm(xa, x, x0, x1, ya, y, y0, y1, 5)
                                            Case "z"
                                                If cs = 0 Then
                                                    ZwKopvb(xa, ya, x, y, "h", "B", ak, deigr) : ZwKopvb(xa, ya, x, y, "h", "B", ak, deigr)
                                                End If
                                                If cs >= 1 Then
                                                    ZwKopvb(xa, ya, x, y, "h", "B", ak, deigr)
                                                End If
                                                ZwKopvb(xa, ya, x, y, "h", "B", ak, deigr) : cs = 0
                                            Case Else
                                                If cs = 0 Then
                                                    ZwKopvb(xa, ya, x, y, "h", "B", ak, deigr) : ZwKopvb(xa, ya, x, y, "h", "B", ak, deigr)
                                                End If
                                                If cs = 1 Then
                                                    ZwKopvb(xa, ya, x, y, "h", "B", ak, deigr)
                                                End If
                                                ZwKopvb(xa, ya, x1, y1, "h", "B", ak, deigr) : cs = cs + 1
                                        End Select
                                    End If
                                    If Glvar.EAPIModus = "a" And Glvar.EXDtngb = "g" And Glvar.apiVtStE = "0" Then
                                        ya = Glvar.GYBEa(E - 1, ak) : y = Glvar.GYBEa(E, ak) : y0 = Glvar.GYBEa(E + 1, ak) : y1 = Glvar.GYBEa(E + 2, ak)
                                        Select Case Sersm(xa, x, x0, x1, ya, y, y0, y1, 5)
                                            Case "z"
                                                If bats = 0 Then
                                                    ZwKopvb(xa, ya, x, y, "a", "B", ak, deigr) : ZwKopvb(xa, ya, x, y, "a", "B", ak, deigr)
                                                End If
                                                If bats >= 1 Then
                                                    ZwKopvb(xa, ya, x, y, "a", "B", ak, deigr)
                                                End If
                                                ZwKopvb(xa, ya, x, y, "a", "B", ak, deigr) : bats = 0
                                            Case Else
                                                If bats = 0 Then
                                                    ZwKopvb(xa, ya, x, y, "a", "B", ak, deigr) : ZwKopvb(xa, ya, x, y, "a", "B", ak, deigr)
                                                End If
                                                If bats = 1 Then
                                                    ZwKopvb(xa, ya, x, y, "a", "B", ak, deigr)
                                                End If
                                                ZwKopvb(xa, ya, x1, y1, "a", "B", ak, deigr) : bats = bats + 1
                                        End Select
                                    End If
                                End If
                            Next
                        End If
                        E = E + 1
                    Loop Until Glvar.GXUl(E) = 0 Or x >= Glvar.GXdo
                    ' farbar, farbano and abstf collect the pixel column, pixel row and data X of
                    ' each dot drawn below. A zero column marks the end of the list for the hover
                    ' search.
                    Dim farbar(17), farbano(17) As Int32, abstf(17) As Single
                    farbar(0) = 0 : farbano(0) = 0
                    ' Dots are drawn only outside the GP9BFlArb view and when at least one of the
                    ' two curve options is on. ekmixa picks the "s" values when only GP9FlSM is
                    ' on, and the "k" values otherwise.
                    If Glvar.GP9BFlArb = "i" Then
                        If Not (Glvar.GP6Smai = "i" And Glvar.GP9FlSM = "i") Then
                            Dim ekmixa As Char
                            If Glvar.GP6Smai = "i" And Glvar.GP9FlSM = "a" Then ekmixa = "s"
                            If Glvar.GP6Smai = "a" And Glvar.GP9FlSM = "i" Then ekmixa = "k"
                            If Glvar.GP6Smai = "a" And Glvar.GP9FlSM = "a" Then ekmixa = "k"
                            ' astca is the series number stored in GrTxtznr(0) and ststsx its ESt
                            ' value. ascw starts at 0 and counts the collected dots.
                            Dim astca As Integer = Glvar.GrTxtznr(0), ststsx As Single = Glvar.ESt(astca), ascw, ffffs, oooos As Int32
                            E = 0
                            Do
                                ' Only entries with a non-zero GrTxtm get a dot. The loop stops at
                                ' an X at or beyond GXdo or at the first zero X; an X equal to
                                ' GXdu is ignored by the strict test.
                                If Glvar.GrTxtm(E) <> 0 Then
                                    '
                                    x = Glvar.GXUl(E)
                                    If x > Glvar.GXdu Then 'Fortschaltung Auswahlarb
                                        If x >= Glvar.GXdo Then Exit Do
                                        Select Case ekmixa
                                            Case "s"
                                                y = Glvar.GYGGs(E)
                                            Case Else
                                                y = Glvar.GYGGk(E)
                                        End Select
                                        ' The Y value must lie strictly inside the Y range, and
                                        ' the pixel more than 5 pixels inside every edge.
                                        If y > Glvar.GYdu And y < Glvar.GYdo Then 'Option nulll bohne Buy
                                            ffffs = ZflX(x, Lgm, Lgux) : oooos = ZflY(y)
                                            If ffffs < GFrx - 5 And ffffs > GFlx + 5 And oooos > GFoy + 5 And oooos < GFuy - 5 Then
                                                ' GrTxtm values 1 to 3 select the dot colour. Other
                                                ' non-zero values draw no dot but are still
                                                ' collected for the hover search.
                                                Select Case Glvar.GrTxtm(E)
                                                    Case 1
                                                        deigr.FillEllipse(FSSteb, ffffs - 3, oooos - 3, 7, 7)
                                                    Case 2
                                                        deigr.FillEllipse(FSSter, ffffs - 3, oooos - 3, 7, 7)
                                                    Case 3
                                                        deigr.FillEllipse(FSSteg, ffffs - 3, oooos - 3, 7, 7)
                                                End Select
                                                '
                                                If Glvar.GrTxtm(E) > 0 And Glvar.GrFgb1 = "d" Then 'Selektierter Kreis
                                                    Dim stiftselct As Pen
                                                    If Glvar.GP4linai = "i" Then stiftselct = FSPkmk Else stiftselct = FSPkmks
                                                    If Abs(ststsx - x) < 0.001 Then
                                                        deigr.DrawEllipse(stiftselct, ffffs - 4, oooos - 4, 9, 9)
                                                        Glvar.GrSelX = ffffs : Glvar.GrSelY = oooos
                                                    End If
                                                End If
                                                ' Each accepted dot is appended and the next slot is
                                                ' zeroed as the terminator.
                                                farbar(ascw) = ffffs : farbano(ascw) = oooos : abstf(ascw) = x : ascw = ascw + 1 : farbar(ascw) = 0 : farbano(ascw) = 0 : abstf(ascw) = 0.0#
                                            End If
                                        End If
                                    End If
                                End If
                                E = E + 1
                            Loop Until Glvar.GXUl(E) = 0
                        End If
                    End If
                    ' GrFgb1 cycles through states. "b", set when hover text was shown, falls back
                    ' to "a" on the next pass, so the hover text is only redrawn while the pointer
                    ' stays near a dot.
                    If Glvar.GrFgb1 = "b" Then Glvar.GrFgb1 = "a"
                    'Seltext yfa Selektor suche arb kurven
                    If Glvar.GP9BFlArb = "i" And Glvar.GP4Detai = "a" And Glvar.GrFgb1 = "a" Then
                        If Glvar.GP4linai = "i" Then WStift = FSHPvmk Else WStift = FSHPvmks
                        Dim yufCwa(17), Abstryf, nfkcab, nfkcab1 As Integer, textyf As String : Abstryf = 100000 : textyf = ""
                        nfkcab = 0
                        Do While farbar(nfkcab) <> 0 'Mx wert und akrtf bestimmen
                            yufCwa(nfkcab) = (Abs(ZfMx - farbar(nfkcab)) + Abs(ZfMy - farbano(nfkcab)))
                            nfkcab = nfkcab + 1
                        Loop
                        'für spant akrez bestimmen
                        Dim stzf As Single = 0 : nfkcab1 = 0 : nfkcab = 0
                        Do While farbar(nfkcab) <> 0
                            ' The strict comparison keeps the first of several equally near dots.
                            If yufCwa(nfkcab) < Abstryf Then Abstryf = yufCwa(nfkcab) : stzf = abstf(nfkcab) : nfkcab1 = nfkcab
                            nfkcab = nfkcab + 1
                        Loop
                        If Abstryf < 15 Then 'x 15
                            ' For every series with ETraa "a" whose ESt equals the dot's X
                            ' exactly, its GrTxtO line is appended, its number is recorded in
                            ' GrTxtznr from index 1 (zero-terminated) and RtDtZn is called. boy
                            ' grows 11 pixels per line from 15 so the block sits above the dot.
                            Dim boy As Int32 = 15, txtznr As Int32 = 1
                            ' GrTxtznr(0), read as the selected series elsewhere, is cleared on
                            ' each hit.
                            Glvar.GrTxtznr(0) = 0 : Glvar.GrTxtznr(1) = 0
                            For ak = 1 To 16
                                If Glvar.ETraa(ak) = "a" Then
                                    If Glvar.ESt(ak) = stzf Then
                                        textyf = textyf & Glvar.GrTxtO(ak) & vbNewLine
                                        boy = boy + 11 'ak auf konstant
                                        Glvar.GrTxtznr(txtznr) = ak : txtznr = txtznr + 1 : Glvar.GrTxtznr(txtznr) = 0
                                        RtDtZn(deigr, ak)
                                    End If
                                End If
                            Next
                            Dim textzachoy, textzachox As Int32
                            ' The text block starts 150 pixels left of the dot and boy pixels
                            ' above it, kept at least 4 pixels inside the left edge, no further
                            ' right than 295 pixels before the right edge, and at least 5 pixels
                            ' below the top. Example: dot (300,100) with two lines gives (150,63).
                            textzachox = farbar(nfkcab1) - 150 : textzachoy = farbano(nfkcab1) - boy
                            If textzachox < GFlx + 4 Then textzachox = GFlx + 4
                            If textzachox > GFrx - 295 Then textzachox = GFrx - 295
                            If textzachoy < GFoy + 5 Then textzachoy = GFoy + 5
                            deigr.DrawString(textyf, FHPvmk, WStift, textzachox, textzachoy, strfrmty)
                            ' Position and text are stored for state "c", and GrFgb1 becomes "b".
                            Glvar.GrTxtX = textzachox : Glvar.GrTxtY = textzachoy : Glvar.GrTxtg = textyf : Glvar.GrFgb1 = "b"
                        End If
                    End If
                    'Seltext yfa Selektor suche arb kurven
                    If Glvar.GP9BFlArb = "i" And Glvar.GP4Detai = "a" And Glvar.GrFgb1 = "d" Then
                        If Glvar.GP4linai = "i" Then WStift = FSHPgmk Else WStift = FSHPgmks
                        Dim yufCwa(17), Abstryf, nfkcab, nfkcab1 As Integer, textyf As String : Abstryf = 100000 : textyf = ""
                        nfkcab = 0
                        Do While farbar(nfkcab) <> 0 'Mx wert und akrtf bestimmen
                            yufCwa(nfkcab) = (Abs(ZfMx - farbar(nfkcab)) + Abs(ZfMy - farbano(nfkcab)))
                            nfkcab = nfkcab + 1
                        Loop
                        'für spant akrez bestimmen
                        Dim stzf As Single = 0 : nfkcab1 = 0 : nfkcab = 0
                        Do While farbar(nfkcab) <> 0
                            If yufCwa(nfkcab) < Abstryf Then Abstryf = yufCwa(nfkcab) : stzf = abstf(nfkcab) : nfkcab1 = nfkcab
                            nfkcab = nfkcab + 1
                        Loop
                        If Abstryf < 15 Then 'x 15
                            Dim boy As Int32 = 15
                            For ak = 1 To 16
                                If Glvar.ETraa(ak) = "a" And Glvar.ESt(ak) = stzf Then
                                    textyf = textyf & Glvar.GrTxtO(ak) & vbNewLine
                                    boy = boy + 11 'ak auf konstant
                                End If
                            Next
                            Dim textzachoy, textzachox As Int32
                            textzachox = farbar(nfkcab1) - 150 : textzachoy = farbano(nfkcab1) - boy
                            If textzachox < GFlx + 4 Then textzachox = GFlx + 4
                            If textzachox > GFrx - 295 Then textzachox = GFrx - 295
                            If textzachoy < GFoy + 5 Then textzachoy = GFoy + 5
                            deigr.DrawString(textyf, FHPvmk, WStift, textzachox, textzachoy, strfrmty)
                        End If
                    End If
                    'arbfertig
                    If Glvar.GrFgb1 = "c" Then
                        Dim zpefarb As Color
                        If Glvar.GP4linai = "i" Then WStift = FSHPvmk : zpefarb = zpefra Else WStift = FSHPvmks : zpefarb = zpefrs
                        If Glvar.GrSelF <> -1 Then
                            Dim ejfdus As New SolidBrush(zpefarb), orjmf As Int32 = 11 : If Glvar.GrSelF >= 1 And Glvar.GrSelF <= 16 Then orjmf = (Glvar.GrSelF - 1) * 12
                            deigr.FillRectangle(ejfdus, Glvar.GrTxtX, Glvar.GrTxtY + 1 + orjmf, 310, 11)
                            Glvar.GrSelF = -1
                        End If
                        deigr.DrawString(Glvar.GrTxtg, FHPvmk, WStift, Glvar.GrTxtX, Glvar.GrTxtY, strfrmty)
                    End If
                    'Seltext yfa selektierten Kreis
                    If Glvar.GrFgb1 = "d" Then
                        If Glvar.GP4linai = "i" Then WStift = FSHPvmk Else WStift = FSHPvmks
                        Dim gfixnnu As Integer = Glvar.GrTxtznr(0), Text1 As String = Glvar.GrTxtO(gfixnnu)
                        deigr.DrawString(Text1, FHPvmk, WStift, GFlx - 2, GFoy - 20, strfrmty)
                    End If
                    'Systemfarben einsetzen
                    If Glvar.GP6SDai = "a" Then GSSerzn.Legendeaus(deigr)
                End If
            End If
            'Forumblatt fkas
            If Glvar.GP4Fkai = "a" Then 'Option16 Forumkreuzfadenblatt
                ' Pens and brushes for the crosshair readout come in two sets chosen by GP4linai.
                If Glvar.GP4linai = "i" Then
                    WPen = SFkrmk : WPen1 = FkSdra : WStift = Fkgpinsel : WStift1 = FSFkrmk
                Else
                    WPen = SFkrmks : WPen1 = FkSdras : WStift = Fkgpinsels : WStift1 = FSFkrmks
                End If
                Dim ksrx, ksry As Integer, ksxy(3) As Single, ksryrz As String
                ' Umkxy receives the pointer's pixel position. Elements 0 and 1 of its result are
                ' printed as the X and Y values, and element 2 equal to 0 is the condition for
                ' drawing the crosshair.
                ksrx = ZfMx : ksry = ZfMy
                ksxy = Umkxy(ksrx, ksry)
                If ksxy(2) = 0 Then
                    ' The Y text uses the whole-number choice axpn(2) from the axis setup, without
                    ' division by axpn(3), and zero again prints as "0".
                    If axpn(2) = 0 Then ksryrz = Format(ksxy(1), "0.00") Else ksryrz = Format(ksxy(1), "######")
                    If axpn(2) > 0 And ksxy(1) = 0 Then ksryrz = "0"
                    deigr.DrawLine(WPen, GFlx, ksry, GFrx, ksry)
                    deigr.DrawLine(WPen, ksrx, GFuy, ksrx, GFoy)
                    ' The right box starts 4 pixels right of the frame with its text centred 23
                    ' pixels out. The left box starts GFAstx-3 pixels left of the frame with its
                    ' text centred 23 pixels left of GFlx.
                    deigr.FillRectangle(WStift, GFrx + 4, ksry - 7, 38, 13) 'x Achse rechte seite
                    deigr.DrawRectangle(WPen1, GFrx + 4, ksry - 7, 38, 13) 'x Achse rechte seite
                    deigr.DrawString(ksryrz, FFkrmk, WStift1, GFrx + 23, ksry - 7, strfrmt) 'x Achse rechte seite
                    deigr.FillRectangle(WStift, GFlx - GFAstx + 3, ksry - 7, 39, 13) 'y Achse links
                    deigr.DrawRectangle(WPen1, GFlx - GFAstx + 3, ksry - 7, 39, 13) 'y Achse links
                    deigr.DrawString(ksryrz, FFkrmk, WStift1, GFlx - 23, ksry - 7, strfrmt)  'y Achse links
                    Dim ksrxrz As String
                    ' Example X texts: 1234.4 prints "1234", 12.3 prints "12.30" and 0.125 prints
                    ' "0.125".
                    If ksxy(0) >= 1000 Then
                        ksrxrz = Format(ksxy(0), "0")
                    ElseIf ksxy(0) >= 10 Then
                        ksrxrz = Format(ksxy(0), "0.00")
                    Else
                        ksrxrz = Format(ksxy(0), "0.00##")
                    End If
                    ' The 40-pixel X box spans from 20 pixels left of the pointer column, and its
                    ' text is centred on that column.
                    Dim ksrxk As Int32 = ksrx - 23 + 3
                    deigr.FillRectangle(WStift, ksrxk, GFuy + 5, 40, 13)
                    deigr.DrawRectangle(WPen1, ksrxk, GFuy + 5, 40, 13)
                    deigr.DrawString(ksrxrz, FFkrmk, WStift1, ksrx, GFuy + 5, strfrmt)
                    DatFkasrb(ksxy(0), ksxy(1), deigr)
                Else
                    ' Without a crosshair, DatFkasrb still runs when Lod is 1.
                    If Lod = 1 Then DatFkasrb(ksxy(0), ksxy(1), deigr)
                End If
            End If
            'Datumsszähler mittels variabler
            Dim sdtex As New Font("Arial", 10, FontStyle.Bold)
            Dim farbafinan As Color = Color.FromArgb(200, 0, 0)
            Dim spamnafz As New SolidBrush(farbafinan)
            ' Runs only with the hedge option on, a positive HDUl and BUlBrse "B3". BovNsyAnzg
            ' fills BovDivAG for GP9PD, and element 0 above 0.5 enables the text.
            If Glvar.GP6Heai = "a" And Glvar.HDUl > 0 And Glvar.BUlBrse = "B3" Then
                Glvar.BovDivAG = NeusynchrBovespa.BovNsyAnzg(Glvar.GP9PD)
                If Glvar.BovDivAG(0) > 0.5 Then

                    Dim fmtxt As String = "Strike-Move:" & vbNewLine
                    fmtxt = fmtxt & "Payed Dividends:" & vbNewLine
                    fmtxt = fmtxt & "P/L Underlying:"
                    deigr.DrawString(fmtxt, sdtex, spamnafz, GFlx + 10, GFuy - 57, strfrmty)
                    ' The right-aligned column ending 200 pixels in shows element 3 with a minus,
                    ' then elements 2 and 1, matching the three captions to its left.
                    fmtxt = "-" & Format(Glvar.BovDivAG(3), "0.00") & vbNewLine
                    fmtxt = fmtxt & Format(Glvar.BovDivAG(2), "0.00") & vbNewLine
                    fmtxt = fmtxt & Format(Glvar.BovDivAG(1), "0.00")
                    deigr.DrawString(fmtxt, sdtex, spamnafz, GFlx + 200, GFuy - 57, strfrmtylf)
                    ' When element 3 exceeds the stored BovVgDiv by more than 0.0001 and GP9FlMov
                    ' is "a", BovVgDiv is raised and an entry is appended to BovVgDivT.
                    If Glvar.BovDivAG(3) > Glvar.BovVgDiv + 0.0001 And Glvar.GP9FlMov = "a" Then
                        Glvar.BovVgDiv = Glvar.BovDivAG(3)
                        Dim texdonna As String = Hex(Glvar.GP9PD)
                        ' The entry reorders the hex text of GP9PD: characters 7 to 8, then 5 to
                        ' 6, then 1 to 4, dot-separated, followed by the new value.
                        texdonna = "  -  " & Mid(texdonna, 7, 2) & "." & Mid(texdonna, 5, 2) & "." & Mid(texdonna, 1, 4) & "  " & Format(Glvar.BovVgDiv, "0.00")
                        Glvar.BovVgDivT = Glvar.BovVgDivT & texdonna
                        ' Decimal commas, which Format produces under cultures that use them,
                        ' become periods throughout the accumulated text.
                        Glvar.BovVgDivT = Replace(Glvar.BovVgDivT, ",", ".")
                    End If
                End If
            End If
            ' BovVgDivT is printed on every pass whatever the block above decided, so earlier
            ' entries stay visible.
            deigr.DrawString(Glvar.BovVgDivT, sdtex, spamnafz, GFlx + 220, GFuy - 26, strfrmty)
            ' The font and brush created in this section are released. GrPrZtp then runs when
            ' GP4Fkai is "i", MBfw.Render shows the finished buffer, and Grakti returns to "i".
            sdtex.Dispose() : spamnafz.Dispose()
            'Rückprojektion
            If Glvar.GP4Fkai = "i" Then GrPrZtp(Glvar.GP9PD, 0)
            'aktualisieren
            GSentw.MBfw.Render()
            '
            Glvar.Grakti = "i"
        End If 'draw ein aus glvar.grakti
        '
    End Sub

End Module
