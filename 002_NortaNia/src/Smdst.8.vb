' Draws the chart view of the Smdst form into the buffered graphics MBf and shows it on the panel
' paAusgabe, as either one large plot field or three stacked fields A, B and C. Each field gets an
' adaptive grid, axis labels, reference lines and up to 16 curves from the Glvar arrays. VDMChart1
' does all of this in three passes j = 1..3 linked by GoTo labels: in three-field mode each pass
' draws its own field, while in one-field mode all passes paint into one field and only pass 1
' draws the grid. Data coordinates become pixels through the zoom window ZlX..ZrX / ZuY..ZoY, and
' the same scale factors turn the mouse position back into data values for the crosshair readout.
' Trade points found while drawing the curves are collected first and drawn as markers with
' optional hover text after all passes; the flag Grakt keeps a call from drawing while another
' drawing is still in progress.
Option Explicit On
Imports System.Drawing.Drawing2D
Imports OTDatabaseModuleT
Imports System.Drawing

Partial Public Class Smdst
    Inherits System.Windows.Forms.Form

#Region "Chart"
    ''' <summary>
    ''' CFd is read by index: element 16 selects one or three fields, 6 and 7 serve as lower and
    ''' upper X bounds for reference lines and the pinned crosshair, and 9 and 10 as Y bounds for
    ''' the horizontal zero line.
    ''' </summary>
    Private Sub VDMChart1(ByVal CFd() As Single)
        '                       es wird das Chartformular angezeigt
        Dim Mapx, Mapy, Mapw, Maph As Integer
        ' Red, green and blue of the current curve colour, taken per pass from the colour table of
        ' the curve.
        Dim Lsmtr, Lsmtg, Lsmtb As Byte
        ' Segment endpoints: lswx and lwx1 are X and Y of the start point, lpbr and lwy1 are X and
        ' Y of the end point, so the names do not follow the axes.
        Dim lswx, lpbr, lwx1, lwy1 As Single
        ' Bottom edge of the field under the pointer, below which the X readout box is placed.
        Dim Fkay As Integer
        ' Grakt acts as a busy flag: it is set here and cleared only after rendering, so a call
        ' made while it is "a" does nothing.
        If Grakt <> "a" Then
            Grakt = "a"
            ' Unscaled panel width, panel heights for three fields (700) and one field (590), and
            ' panel left and top; all are multiplied by Glvar.DPISkF below.
            Dim Vekab As Integer = 620
            Dim Vexab As Integer = 590
            Dim HajtB As Integer = 700
            Dim Vlks As Integer = 274
            Dim Vobn As Integer = 18
            '=========================================================
            Dim Xae As Integer = 516 : Dim Xaw As Integer = 200
            Dim Xbe As Integer = 516 : Dim Xbw As Integer = 500
            ' Koordinaten der Grafikfelder A, B, C und des Gesamtfelds
            Dim VAlx As Integer = 50 : Dim VArx As Integer = VAlx + Xae - 1
            Dim VAuy As Integer = 210 : Dim VAoy As Integer = VAuy - Xaw + 1
            Dim VBlx As Integer = 50 : Dim VBrx As Integer = VBlx + Xae - 1
            Dim VBuy As Integer = 443 : Dim VBoy As Integer = VBuy - Xaw + 1
            Dim VClx As Integer = 50 : Dim VCrx As Integer = VClx + Xae - 1
            Dim VCuy As Integer = 676 : Dim VCoy As Integer = VCuy - Xaw + 1
            Dim VGlx As Integer = 50 : Dim VGrx As Integer = VGlx + Xbe - 1
            Dim VGuy As Integer = 536 : Dim VGoy As Integer = VGuy - Xbw + 1
            ' Tick lengths in pixels: ViL1 for major and ViL2 for minor ticks on the X axis, the b
            ' variants for the Y axis.
            Dim ViL1 As Integer = 3 : Dim ViL2 As Integer = 2
            Dim ViL1b As Integer = 3 : Dim ViL2b As Integer = 2
            ' GFS is the field count (1 or 3), lfaktx and lfakty are pixels per data unit, ygbre
            ' is the base Y grid step.
            Dim GFS As Integer : Dim lfaktx, lfakty, ygbre As Single

            '    FARBE DE GRID
            Dim colorhell As Color = Color.FromArgb(168, 111, 151) : Dim colo As Color = Color.FromArgb(192, 135, 175)
            Dim colbg As Color = Color.FromArgb(255, 237, 249)
            Dim penhw As Pen = New Pen(colorhell, 1)
            Dim penbb As Pen = New Pen(colo, 1)
            Dim penhax As Pen = New Pen(colorhell, 2)
            Dim Brushhcp As SolidBrush = New SolidBrush(colbg)
            ' Sub -Gridfarben
            Dim colo2, Colo3 As Color
            ' Dashed pens for the grid lines of passes 1, 2 and 3; the pens for passes 2 and 3
            ' share colo2.
            colo = Color.FromArgb(178, 205, 247)
            colo2 = Color.FromArgb(193, 215, 249) : Colo3 = Color.FromArgb(208, 225, 251)
            Dim penhaxl As Pen = New Pen(colo, 1)
            Dim penhbxl As Pen = New Pen(colo2, 1)
            Dim penhsxl As Pen = New Pen(colo2, 1)
            penhaxl.DashPattern = New Single() {8, 2}
            penhbxl.DashPattern = New Single() {8, 2}
            penhsxl.DashPattern = New Single() {8, 2}
            Dim FFGRNA As Font = New Font("Arial", 8, FontStyle.Regular)
            Dim Lsmyc1 As Color = Color.FromArgb(12, 9, 157)
            Dim Lsmyc2 As Color = Color.FromArgb(0, 0, 0)
            Dim Lsmyc As Color
            ' GP4linai = "a" gives dark blue axis labels and, further down, the blue gradient
            ' background; any other value gives black labels on white.
            If Glvar.GP4linai = "a"c Then
                Lsmyc = Lsmyc1
            Else
                Lsmyc = Lsmyc2
            End If
            Dim Bprsh As SolidBrush = New SolidBrush(Lsmyc)
            Dim BGSBr As SolidBrush = New SolidBrush(Glvar.Vfbr)
            Dim colorg As Color = Color.FromArgb(115, 115, 115)
            Dim penwyxl As Pen = New Pen(colorg, 1)
            Dim collinidl As Color = Color.FromArgb(89, 119, 217)
            Dim penryxl As Pen = New Pen(collinidl, 1)

            ' Green pen for the ESmKsA line and the EsmWingref tick; the blue and red brushes fill
            ' the markers of "b" trades and of all others.
            Dim VJOTK As Color = Color.FromArgb(11, 167, 22)
            Dim penKTF As Pen = New Pen(VJOTK, 1)
            Dim VJOTK1 As Color = Color.FromArgb(0, 0, 255)
            Dim penbhk As Pen = New Pen(VJOTK1, 2)
            Dim ChText1 As SolidBrush = New SolidBrush(VJOTK1)
            Dim VJOTK2 As Color = Color.FromArgb(180, 0, 0)
            Dim penrhk As Pen = New Pen(VJOTK2, 2)
            Dim ChText2 As SolidBrush = New SolidBrush(VJOTK2)
            ' Marker buffers filled during the curve pass, indexed 0..Tkzp: pixel X, pixel Y, the
            ' EObs code and the curve number of each point to mark; pktn counts the entries.
            Dim Tkzp% = 68, AitK(Tkzp) As Integer, ajTK(Tkzp) As Integer
            Dim SmAbFi(Tkzp) As Char, ktci(Tkzp) As Integer
            Dim pktn As Integer = 0
            ' Set to "a" when the start point of the current segment is to get a marker.
            Dim smidsv As Char = "i"
            ' GzbSdo runs before the curve loop reads the GzbS(lk) flags that decide which curves
            ' are drawn.
            Dktpchk = "a" : GzbSdo()
            Dim j, wij As Integer
            ' Far alignment ends text at the given X (Y labels left of a field), Near starts it
            ' there (labels right of a field), Center is used for X labels.
            Dim Fmzt As StringFormat = New StringFormat()
            Dim Fmzl As StringFormat = New StringFormat()
            Dim Fmzz As StringFormat = New StringFormat()
            Fmzt.Alignment = StringAlignment.Far
            Fmzl.Alignment = StringAlignment.Near
            Fmzz.Alignment = StringAlignment.Center
            paAusgabe.Cursor = System.Windows.Forms.Cursors.Arrow

            '=========================================================
            If Glvar.ESm1F3F = "1" Then ygbre = AgY / 2 Else ygbre = AgY
            ' CFd(16) above 2 selects three stacked fields on the 700-pixel panel, otherwise one
            ' field on the 590-pixel panel; with DPISkF = 1.25 the width 620 becomes 775 pixels.
            If CFd(16) > 2 Then
                GFS = 3
                paAusgabe.Height = CInt(HajtB * Glvar.DPISkF)
            Else
                GFS = 1
                paAusgabe.Height = CInt(Vexab * Glvar.DPISkF)
            End If
            paAusgabe.Width = CInt(Vekab * Glvar.DPISkF) : paAusgabe.Left = CInt(Vlks * Glvar.DPISkF)
            paAusgabe.Top = CInt(Vobn * Glvar.DPISkF)

            Me.AutoScaleMode = AutoScaleMode.Dpi
            ' Everything is drawn into MBf.Graphics and becomes visible only with MBf.Render() at
            ' the end.
            Dim grafics As System.Drawing.Graphics = MBf.Graphics
            grafics.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            Dim rect As Rectangle = paAusgabe.ClientRectangle
            Dim Couf As Color = Color.FromArgb(192, 214, 249) : Dim Couf2 As Color = Color.FromArgb(238, 247, 255)
            Dim Couw As Color = Color.FromArgb(255, 255, 255) : Dim Couw2 As Color = Color.FromArgb(255, 255, 255)
            Dim Couwb As Color = Color.FromArgb(216, 228, 248)
            Dim LBF As LinearGradientBrush = New LinearGradientBrush(rect, Couf, Couf2, LinearGradientMode.Vertical)
            Dim LBw As LinearGradientBrush = New LinearGradientBrush(rect, Couw, Couw2, LinearGradientMode.Vertical)
            ' The second gradient runs from white to white, so it is a plain white fill.
            If Glvar.GP4linai = "a"c Then grafics.FillRectangle(LBF, rect) Else grafics.FillRectangle(LBw, rect)
            If GFS = 1 Then
                ' Pixels per data unit for the zoom window; for example the single field 516 wide
                ' with ZlX = 0 and ZrX = 100 gives lfaktx = 5.16.
                lfaktx = Xbe / (ZrX - ZlX) : lfakty = Xbw / (ZoY - ZuY)
            Else
                lfaktx = Xae / (ZrX - ZlX) : lfakty = Xaw / (ZoY - ZuY)
            End If

            Dim WiCw, WiCh As Integer

            ' -------------------------  Begindes Chartink
            j = 1
' Start of one pass: the frame and grid are drawn in every pass in three-field mode but only in
' pass 1 in one-field mode, where passes 2 and 3 paint their curves over the same field.
CHI:        If j = 1 Or GFS = 3 Then
                If GFS = 1 Then
                    Mapx = VGlx : Mapw = VGrx : Maph = VGuy : Mapy = VGoy
                    WiCw = Xbe : WiCh = Xbw
                Else
                    Mapx = VAlx : Mapw = VArx : Maph = VAuy : Mapy = VAoy
                    WiCw = Xae : WiCh = Xaw
                End If
                ' Passes 2 and 3 move to fields B and C; this only happens in three-field mode,
                ' because otherwise the block is skipped for j > 1.
                If j = 2 Then Mapx = VBlx : Mapw = VBrx : Maph = VBuy : Mapy = VBoy : WiCw = Xae : WiCh = Xaw
                If j = 3 Then Mapx = VClx : Mapw = VCrx : Maph = VCuy : Mapy = VCoy : WiCw = Xae : WiCh = Xaw
                ' Double frame: an outer lighter rectangle one pixel outside the field and an
                ' inner one on the field edge.
                grafics.DrawRectangle(penhw, Mapx - 1, Mapy - 1, WiCw + 2, WiCh + 2)
                grafics.DrawRectangle(penbb, Mapx, Mapy, WiCw, WiCh)
                ' -------------------------- Bezeichnung der X-Achse
                Dim lxwr, lywa, lywr, wzx As Single
                ' wfaktx is the zoom factor, the full X range ArX - AlX over the visible range;
                ' the X grid step wsg starts at AgX and is divided while zoomed in and multiplied
                ' while zoomed out.
                Dim wfaktx As Single = (ArX - AlX) / (ZrX - ZlX)
                Dim wsg As Single = AgX : Dim wsgk As Integer = 2
                ' Zoomed in: wsgk doubles from 2 until it reaches wfaktx, then the step becomes
                ' AgX*2/wsgk; wfaktx = 5 gives wsgk 4, then 8, so wsg = AgX/4.
                If wfaktx > 2 Then
GroC:               wsgk = 2 * wsgk
                    If wsgk < wfaktx Then GoTo GroC
                    wsg = AgX * 2 / wsgk
                End If
                ' Zoomed out: wsgk doubles until it is at least 0.7/wfaktx, then the step becomes
                ' AgX*wsgk/2; wfaktx = 0.1 needs 7, wsgk goes 4, 8, so wsg = 4*AgX. The first
                ' doubling always happens, so here the step is at least 2*AgX.
                If wfaktx < 0.7 Then
Klc:                wsgk = 2 * wsgk : If wsgk < 1 / wfaktx * 0.7 Then GoTo Klc
                    wsg = AgX * (wsgk / 2)
                End If
                ' The start value lies on the AgX grid anchored at AlX, less than one AgX below
                ' ZlX: AlX = 0, ZlX = 25, AgX = 10 gives lxwr = Int(-2.5) = -3 and lywa = 0 - 10 +
                ' 30 = 20, so the first line tried is 20 + wsg.
                lxwr = Int((AlX - ZlX) / AgX) : lywa = AlX - AgX - lxwr * AgX
                Dim x As Integer
                Dim AusX As String
                lywr = lywa
' Major X loop: a label is drawn for each position inside the field, with one pixel of slack on
' the right; grid lines and ticks need 2 pixels of clearance from both edges so they do not cover
' the frame. The loop stops after the first position at or beyond Mapw.
Lyu1:           lywr = lywr + wsg
                wzx = (lywr - ZlX) * lfaktx : x = CInt(Mapx + wzx)
                If x >= Mapx And x <= Mapw + 1 Then
                    If x >= Mapx + 2 And x <= Mapw - 2 Then
                        If j = 1 Then grafics.DrawLine(penhaxl, x, Maph - 1, x, Mapy + 1)
                        If j = 2 Then grafics.DrawLine(penhbxl, x, Maph - 1, x, Mapy + 1)
                        If j = 3 Then grafics.DrawLine(penhsxl, x, Maph - 1, x, Mapy + 1)
                        grafics.DrawLine(penhax, x, Maph + 2, x, Maph - ViL1)
                    End If
                    AusX = CStr(lywr)
                    ' Values of 1000 and above or below -1000 are shown without decimals, all
                    ' others with two; values within 0.0001 of zero print as "0", so rounding from
                    ' the repeated additions to lywr does not show up as a tiny non-zero label.
                    If lywr >= 1000 Or lywr < -1000 Then AusX = Format(lywr, "######") Else AusX = Format(lywr, "0.00")
                    If lywr < 0.0001 And lywr > -0.0001 Then AusX = "0"
                    grafics.DrawString(AusX, FFGRNA, Bprsh, x, Maph + 5, Fmzz)
                End If
                If x < Mapw Then GoTo Lyu1
                lywr = lywa
' Minor ticks every quarter of the major step, drawn only inside the field.
Lxu:            lywr = lywr + (wsg / 4) : wzx = (lywr - ZlX) * lfaktx : x = CInt(Mapx + wzx)
                If x >= Mapx And x <= Mapw Then grafics.DrawLine(penbb, x, Maph + 2, x, Maph - ViL2)
                If x < Mapw Then GoTo Lxu
                ' The Y step follows the same halving and doubling rule as X, with zoom factor wy
                ' and base step ygbre.
                Dim wy As Single = (AoY - AuY) / (ZoY - ZuY) ' Zuweisung des aktuellen Y-Faktors
                wsg = ygbre : wsgk = 2
                If wy > 2 Then
GroCy:              wsgk = 2 * wsgk : If wsgk < wy Then GoTo GroCy
                    wsg = ygbre * 2 / wsgk
                End If
                If wy < 0.7 Then
Klcy:               wsgk = 2 * wsgk : If wsgk < 1 / wy * 0.7 Then GoTo Klcy
                    wsg = ygbre * (wsgk / 2)
                End If
                ' Same start rule as for X: lywa lies less than one ygbre below ZuY on the grid
                ' anchored at AuY.
                lxwr = Int((AuY - ZuY) / ygbre) : lywa = AuY - ygbre - lxwr * ygbre
                lywr = lywa
Lowu1:          lywr = lywr + wsg
                ' Y is inverted: a value wzx pixels above the bottom maps to row Maph - wzx.
                wzx = (lywr - ZuY) * lfakty : x = CInt(Maph - wzx)
                If x <= Maph And x >= Mapy - 1 Then
                    If x <= Maph - 2 And x >= Mapy + 2 Then
                        If j = 1 Then grafics.DrawLine(penhaxl, (Mapx + 4), x, Mapw - 3, x)
                        If j = 2 Then grafics.DrawLine(penhbxl, (Mapx + 4), x, Mapw - 3, x)
                        If j = 3 Then grafics.DrawLine(penhsxl, (Mapx + 4), x, Mapw - 3, x)
                        grafics.DrawLine(penhax, Mapx, x, Mapx + ViL1b + 1, x)
                        grafics.DrawLine(penhax, Mapx + WiCw + 1, x, Mapx + WiCw - ViL1b, x)
                    End If
                    AusX = CStr(lywr)
                    If lywr >= 1000 Or lywr < -1000 Then AusX = Format(lywr, "######") Else AusX = Format(lywr, "0.00")
                    If lywr < 0.0001 And lywr > -0.0001 Then AusX = "0"
                    ' The label is drawn on both sides, right-aligned 5 pixels left of the frame
                    ' and left-aligned 5 pixels right of it, raised 8 pixels to sit beside the
                    ' line.
                    grafics.DrawString(AusX, FFGRNA, Bprsh, Mapx - 5, x - 8, Fmzt)
                    grafics.DrawString(AusX, FFGRNA, Bprsh, Mapw + 5, x - 8, Fmzl)
                End If
                ' Runs until the position passes above the top edge; the minor ticks below stay
                ' strictly inside the field.
                If x >= Mapy Then GoTo Lowu1
                lywr = lywa
Lowu:           lywr = lywr + (wsg / 4) : wzx = (lywr - ZuY) * lfakty : x = CInt(Maph - wzx)
                If x < Maph And x > Mapy Then
                    grafics.DrawLine(penbb, Mapx, x, Mapx + ViL2b, x)
                    grafics.DrawLine(penbb, Mapx + WiCw, x, Mapx + WiCw - ViL2b, x)
                End If
                If x > Mapy Then GoTo Lowu
            End If
            ' VB ranks And above Or, so this reads GFS = 3 Or (GFS = 1 And j = 1): reference lines
            ' go into every field in three-field mode and only once in one-field mode.
            If GFS = 3 Or GFS = 1 And j = 1 Then
                Dim wixtr As Integer = 0
                Dim wx1, wxe1 As Integer
                ' Grey zero lines: vertical at X = 0 when CFd(6)..CFd(7) spans zero, horizontal at
                ' Y = 0 when CFd(9)..CFd(10) does, each kept a few pixels away from the frame.
                If CFd(6) < 0 And CFd(7) > 0 Then
                    wxe1 = CInt(-CFd(6) * lfaktx)
                    If Mapx + wxe1 > Mapx + 3 And Mapx + wxe1 < Mapw - 3 Then grafics.DrawLine(penwyxl, Mapx + wxe1, Maph - ViL1, Mapx + wxe1, Mapy + 1)
                End If
                If CFd(9) < 0 And CFd(10) > 0 Then
                    wxe1 = CInt(-(CFd(9) * lfakty))
                    If Maph - wxe1 < Maph - 3 Then grafics.DrawLine(penwyxl, Mapx + ViL1 + 1, Maph - wxe1, Mapw - ViL1, Maph - wxe1)
                End If
' Entries 1 to 16 are scanned and a blue vertical line is drawn at the EKU value of the first
' active entry (Esmasm = "a") inside CFd(6)..CFd(7); setting wixtr to -10 ends the scan, so only
' that first entry gets a line.
ALInei:
                wixtr = wixtr + 1
                If Glvar.Esmasm(wixtr) = "a" And Glvar.EKU(wixtr) > CFd(6) And Glvar.EKU(wixtr) < CFd(7) Then
                    wx1 = CInt((Glvar.EKU(wixtr) - CFd(6)) * lfaktx)
                    wixtr = -10
                    grafics.DrawLine(penryxl, Mapx + wx1, Maph, Mapx + wx1, Mapy + 1)
                End If
                If wixtr = 16 Or wixtr < 0 Then GoTo ALEne
                GoTo ALInei
ALEne:
                ' Green vertical line at ESmKsA when it is positive, ESmKS is "i" and the value
                ' lies inside CFd(6)..CFd(7).
                If Glvar.ESmKsA > 0 And Glvar.ESmKS = "i" And Glvar.ESmKsA > CFd(6) And Glvar.ESmKsA < CFd(7) Then
                    wx1 = CInt((Glvar.ESmKsA - CFd(6)) * lfaktx)
                    wixtr = -10
                    grafics.DrawLine(penKTF, Mapx + wx1, Maph, Mapx + wx1, Mapy + 1)
                End If
            End If
            ' Short 6-pixel green tick at the bottom for EsmWingref, drawn in every pass, so in
            ' one-field mode it lands on the same spot three times.
            If Glvar.EsmWingref > CFd(6) And Glvar.EsmWingref < CFd(7) And Glvar.EsmWingref > 0 Then
                Dim lpbo As Integer = CInt((Glvar.EsmWingref - CFd(6)) * lfaktx)
                grafics.DrawLine(penKTF, Mapx + lpbo, Maph, Mapx + lpbo, Maph - 6)
            End If

            Dim Fkag123igu As Char = "i"
            ' In one-field mode data set A, B or C is drawn only when its switch ESmDA, ESmDB or
            ' ESmDC is "a"; three-field mode always draws all three.
            If GFS = 1 Then
                Fkag123igu = "i"
                If j = 1 And Glvar.ESmDA = "a" Then Fkag123igu = "a"
                If j = 2 And Glvar.ESmDB = "a" Then Fkag123igu = "a"
                If j = 3 And Glvar.ESmDC = "a" Then Fkag123igu = "a"
            Else
                Fkag123igu = "a"
            End If
            '---------------------------------------------------------------------------------------------------------
            '     Einzeichnen der VDL´s
            If Fkag123igu = "a" Then
                ' End-of-curve sentinel: a segment whose end X is below -999999 stops the segment
                ' loop.
                Dim Gpl1 As Single = -999999
                Dim lk, cfzm As Integer
                Dim wx2, wzy As Single
                Dim fzx1, fzx2, fzy1, fzy2 As Integer
                Dim Lfrbg(20) As Byte
                lk = 1
' Curves 1..16, drawn only when flagged in GzbS; Farbaufbereitung returns a byte table with one
' RGB triple per pass at indices 1-3, 5-7 and 9-11.
CL1:            If GzbS(lk) = "a" Then
                    Lfrbg = Farbaufbereitung(lk)
                    Select Case j
                        Case 1 : Lsmtr = Lfrbg(1) : Lsmtg = Lfrbg(2) : Lsmtb = Lfrbg(3)
                        Case 2 : Lsmtr = Lfrbg(5) : Lsmtg = Lfrbg(6) : Lsmtb = Lfrbg(7)
                        Case 3 : Lsmtr = Lfrbg(9) : Lsmtg = Lfrbg(10) : Lsmtb = Lfrbg(11)
                    End Select
                    Dim aFarbe As Color = Color.FromArgb(CInt(Lsmtr), CInt(Lsmtg), CInt(Lsmtb))
                    ' Lighter shade: each channel mixed 4:1 with 200, so 0 becomes 160 and 255
                    ' becomes 211.
                    Dim aFarbe1 As Color = Color.FromArgb(CInt((800 + Lsmtr) / 5), _
                    CInt((800 + Lsmtg) / 5), CInt((800 + Lsmtb) / 5))
                    Dim penPen As Pen = New Pen(aFarbe, 1)
                    Dim penPen3 As Pen = New Pen(aFarbe, 2)
                    Dim penPen2 As Pen = New Pen(aFarbe1, 2)
                    Dim aFarr1 As Color = Color.FromArgb(200, 200, 200)
                    Dim penPenS As Pen = New Pen(aFarr1, 2)
                    wij = 0
' Each VD2 step takes segment wij, from point wij to wij+1 of the data set for the current pass:
' SAX/SAY for A, SBX/SBY for B, SCX/SCY for C.
VD2:                Select Case j
                        Case 1 : lswx = Glvar.ESmSAX(lk, wij) : lpbr = Glvar.ESmSAX(lk, wij + 1)
                            lwx1 = Glvar.ESmSAY(lk, wij) : lwy1 = Glvar.ESmSAY(lk, wij + 1)
                        Case 2 : lswx = Glvar.ESmSBX(lk, wij) : lpbr = Glvar.ESmSBX(lk, wij + 1)
                            lwx1 = Glvar.ESmSBY(lk, wij) : lwy1 = Glvar.ESmSBY(lk, wij + 1)
                        Case 3 : lswx = Glvar.ESmSCX(lk, wij) : lpbr = Glvar.ESmSCX(lk, wij + 1)
                            lwx1 = Glvar.ESmSCY(lk, wij) : lwy1 = Glvar.ESmSCY(lk, wij + 1)
                    End Select
                    ' cfzm bits: 1 means the start point is strictly inside the zoom window, 2
                    ' means the end point is; 3 is drawn as is, 1 or 2 is clipped, and 0 is
                    ' skipped even if the segment crosses the window.
                    If lswx > Gpl1 And lpbr > Gpl1 Then
                        If lswx > ZlX And lswx < ZrX And lwx1 > ZuY And lwx1 < ZoY Then
                            cfzm = 1
                        Else
                            cfzm = 0
                        End If
                        If lpbr > ZlX And lpbr < ZrX And lwy1 > ZuY And lwy1 < ZoY _
                        Then cfzm = cfzm + 2
                        ' A marker is asked for at an inside start point that matches ESt of curve
                        ' lk, either exactly (ESmabPr = "a") or within 0.01 of its percent change
                        ' from EKU (ESmabPr = "p"); EKU = 50 and ESt = 55 give smgk = 10, so a
                        ' start X of 10.005 is marked.
                        If (cfzm = 1 Or cfzm = 3) And GzbS(lk) = "a" Then
                            Dim smgk As Single = (Glvar.ESt(lk) - Glvar.EKU(lk)) * 100 / Glvar.EKU(lk)
                            Dim smgb As Single = lswx - smgk
                            If smgb < 0 Then smgb = -smgb
                            smidsv = "i"
                            If Glvar.ESmabPr = "a" And Glvar.ESt(lk) - lswx = 0 Then smidsv = "a"
                            If Glvar.ESmabPr = "p" And smgb < 0.01 Then smidsv = "a"
                        Else
                            smidsv = "i"
                        End If
                        ' Only the end point is inside: the ends are swapped so the inside point
                        ' becomes the start, then the segment is clipped as in case 1.
                        If cfzm = 2 Then
                            wx2 = lswx : Dim wy2 As Single = lwx1 : lswx = lpbr : lwx1 = lwy1 : lpbr = wx2
                            lwy1 = wy2 : cfzm = 1
                        End If
                        If cfzm = 1 Then
                            cfzm = 3
                            ' wzy is the inverse slope dX/dY; a vertical segment (dX = 0) gets
                            ' 1E-08 so the later divisions by wzy stay finite.
                            wzy = (lpbr - lswx) / (lwy1 - lwx1) '  Berechnung von (x )
                            If wzy = 0 Then wzy = 1.0E-08
                            ' The outside end is moved to the edge it crosses: top when Y rises
                            ' through ZoY, bottom when it falls through ZuY, left or right when X
                            ' passes ZlX or ZrX, switching to the side edge if a top or bottom hit
                            ' lies beside the window. For (5,5) to (15,25) in a 0..20 window, wzy
                            ' = 0.5 and the end becomes (12.5, 20).
                            If ZoY >= lwx1 And ZoY <= lwy1 Then
                                lpbr = lswx + ((ZoY - lwx1) * (wzy))
                                lwy1 = ZoY
                                If lpbr > ZrX Then lwy1 = lwx1 + ((ZrX - lswx) / wzy) : lpbr = ZrX
                                If lpbr < ZlX Then lwy1 = lwx1 + ((ZlX - lswx) / wzy) : lpbr = ZlX
                            End If
                            If ZuY <= lwx1 And ZuY >= lwy1 Then
                                lpbr = lswx + ((ZuY - lwx1) * (wzy))
                                lwy1 = ZuY : cfzm = 3
                                If lpbr > ZrX Then lwy1 = lwx1 + ((ZrX - lswx) / wzy) : lpbr = ZrX
                                If lpbr < ZlX Then lwy1 = lwx1 + ((ZlX - lswx) / wzy) : lpbr = ZlX
                            End If
                            If ZlX <= lswx And ZlX >= lpbr Then
                                lwy1 = lwx1 + ((ZlX - lswx) / wzy) : lpbr = ZlX : cfzm = 3
                                If lwy1 > ZoY Then lpbr = lswx + ((ZoY - lwx1) * (wzy)) : lwy1 = ZoY
                                If lwy1 < ZuY Then lpbr = lswx + ((ZuY - lwx1) * (wzy)) : lwy1 = ZuY
                            End If
                            If ZrX >= lswx And ZrX <= lpbr Then
                                lwy1 = lwx1 + ((ZrX - lswx) / wzy) : lpbr = ZrX : cfzm = 3
                                If lwy1 > ZoY Then lpbr = lswx + ((ZoY - lwx1) * (wzy)) : lwy1 = ZoY
                                If lwy1 < ZuY Then lpbr = lswx + ((ZuY - lwx1) * (wzy)) : lwy1 = ZuY
                            End If
                        End If
                        If cfzm = 3 Then
                            ' Data to pixels: X measured from the field's left edge, Y upward from
                            ' its bottom edge Maph.
                            fzx1 = CInt(Mapx + ((lswx - ZlX) * lfaktx))
                            fzx2 = CInt(Mapx + ((lpbr - ZlX) * lfaktx))
                            fzy1 = CInt(Maph - ((lwx1 - ZuY) * lfakty))
                            fzy2 = CInt(Maph - ((lwy1 - ZuY) * lfakty))
                            ' Only curves with Esmasm(lk) = "a" are drawn: ESm3D = "a" draws a
                            ' grey copy 1 pixel right and 2 down as a shadow under a 2-pixel line,
                            ' "i" draws a 1-pixel line, and ESmSaz = "a" adds a small circle at
                            ' each segment start.
                            If Glvar.ESm3D = "a" And Glvar.Esmasm(lk) = "a" Then
                                grafics.DrawLine(penPenS, fzx1 + 1, fzy1 + 2, fzx2 + 1, fzy2 + 2)
                                grafics.DrawLine(penPen3, fzx1, fzy1, fzx2, fzy2)
                                If Glvar.ESmSaz = "a" Then
                                    grafics.DrawEllipse(penPen3, fzx1 - 1, fzy1 - 1, 2, 2)
                                End If
                            End If
                            If Glvar.ESm3D = "i" And Glvar.Esmasm(lk) = "a" Then
                                grafics.DrawLine(penPen, fzx1, fzy1, fzx2, fzy2)
                                If Glvar.ESmSaz = "a" Then
                                    grafics.DrawEllipse(penPen, fzx1 - 1, fzy1 - 1, 2, 2)
                                End If
                            End If
                            ' The marker uses the segment's start pixel and is drawn only after
                            ' all passes, so markers lie above every curve.
                            If smidsv = "a" Then
                                AitK(pktn) = fzx1 : ajTK(pktn) = fzy1 : SmAbFi(pktn) = Glvar.EObs(lk)
                                ktci(pktn) = lk : pktn = pktn + 1 : smidsv = "i"
                            End If
                        End If
                        wij = wij + 1
                    End If
                    ' The curve ends at the sentinel or after segment 990, whichever comes first.
                    If Not (lpbr < Gpl1 Or wij >= 990) Then GoTo VD2
                    penPen.Dispose() : penPen3.Dispose() : penPen2.Dispose() : penPenS.Dispose()
                End If
                lk = lk + 1
                If lk <= 16 Then GoTo CL1
            End If
            ' Three passes always run, whatever GFS is; the number of fields only decides where
            ' each pass draws.
            j = j + 1
            If j <= 3 Then GoTo CHI

            Dim scHstr As String
            ' Field captions at the top right inside each field, reading "IV" when ESmTgIVPr is
            ' "I" and "Pr." otherwise.
            If GFS = 3 Then
                If Glvar.ESmTgIVPr = "I" Then scHstr = "IV - A" Else scHstr = "Pr. A"
                grafics.DrawString(scHstr, FFGRNA, BGSBr, VArx - 2, VAoy + 2, Fmzt)
                If Glvar.ESmTgIVPr = "I" Then scHstr = "IV - B" Else scHstr = "Pr. B"
                grafics.DrawString(scHstr, FFGRNA, BGSBr, VBrx - 2, VBoy + 2, Fmzt)
                If Glvar.ESmTgIVPr = "I" Then scHstr = "IV - C" Else scHstr = "Pr. C"
                grafics.DrawString(scHstr, FFGRNA, BGSBr, VCrx - 2, VCoy + 2, Fmzt)
            Else
                If Glvar.ESmTgIVPr = "I" Then scHstr = "IV-A,B,C" Else scHstr = "Pr.A,B,C"
                grafics.DrawString(scHstr, FFGRNA, BGSBr, VGrx - 2, VGoy + 2, Fmzt)
            End If
            Dim Jnn, xPi, jzv As Integer
            Dim lx1, ly1, wfx, wfy, ktnr As Integer
            Dim resk, Lsmb As Char
            Dim AuPu As String
            ' Pointer position in panel pixels: screen position minus form and panel offsets and 2
            ' more pixels, compared below with each marker within 3 pixels.
            xPi = MousePosition.X - Location.X - paAusgabe.Location.X - 2
            jzv = MousePosition.Y - Location.Y - paAusgabe.Location.Y - 2
            Jnn = 0
            Dim L23f As Font = New Font("MS Serif", 6.5, FontStyle.Regular)
            Dim LKFM As Color = Color.FromArgb(9, 9, 240)
            Dim LKFM1 As Color = Color.FromArgb(240, 9, 9)
            Dim lBrush As System.Drawing.SolidBrush = New SolidBrush(LKFM)
            Dim lBrush1 As System.Drawing.SolidBrush = New SolidBrush(LKFM1)
            Dim SmFm1 As StringFormat = New StringFormat()
            SmFm1.Alignment = StringAlignment.Near
            ' Each marker is a filled 4-pixel dot, blue for EObs code "b" and red otherwise; for
            ' "b" a minus sign also goes before price and sum in the hover text.
            Do While Jnn <> pktn
                lx1 = AitK(Jnn) : ly1 = ajTK(Jnn) : resk = SmAbFi(Jnn) : ktnr = ktci(Jnn)
                If resk = "b" Then Lsmb = "-" : grafics.FillEllipse(ChText1, lx1 - 2, ly1 - 2, 4, 4) _
            Else Lsmb = " " : grafics.FillEllipse(ChText2, lx1 - 2, ly1 - 2, 4, 4)
                ' With ESmDaz = "a" each marker within 3 pixels of the pointer gets a text block:
                ' trade number, code and EKA, EOPC and ESt, the IORtn.DItS text of EVT, price, and
                ' sum EPr*EKA*EBzvO (2.5, 100 and 1 give a sum of 250).
                If Glvar.ESmDaz = "a" And lx1 <= xPi + 3 And lx1 >= xPi - 3 And ly1 <= jzv + 3 And ly1 >= jzv - 3 Then
                    AuPu = CStr(ktnr) + ". Trade" + vbCrLf : AuPu = AuPu + CStr(resk) + "   x   " + CStr(Glvar.EKA(ktnr)) + vbCrLf
                    AuPu = AuPu + CStr(Glvar.EOPC(ktnr)) + "   " + Format(Glvar.ESt(ktnr), "#.##") + vbCrLf
                    AuPu = AuPu + "E. " + IORtn.DItS(Glvar.EVT(ktnr), 5) + vbCrLf
                    AuPu = AuPu + "Price   " + CStr(Lsmb) + Format(Glvar.EPr(ktnr), "#.##") + vbCrLf
                    AuPu = AuPu + "Sum.   " + CStr(Lsmb) + Format(Glvar.EPr(ktnr) * Glvar.EKA(ktnr) * Glvar.EBzvO, "#.##")
                    ' The text starts 7 pixels right of and 67 above the marker, at least 60
                    ' pixels left of the right edge and not above the topmost field's top (11 for
                    ' three fields, 37 for one).
                    wfx = lx1 + 7
                    If wfx > Mapw - 60 Then wfx = Mapw - 60
                    wfy = ly1 - 67
                    If Glvar.ESm1F3F = "3" And wfy <= 11 Then wfy = 11
                    If Glvar.ESm1F3F = "1" And wfy <= 37 Then wfy = 37
                    If resk = "b" Then
                        grafics.DrawString(AuPu, L23f, lBrush, wfx, wfy, SmFm1)
                    Else
                        grafics.DrawString(AuPu, L23f, lBrush1, wfx, wfy, SmFm1)
                    End If
                End If
                Jnn = Jnn + 1
            Loop
            '....ZOOM
            If Zoomf = 5 Then
                ' The zoom selection between MDX/MDY and MUX/MUY is put in order so a drag in any
                ' direction works: MDX = 100 and MUX = 40 give start 38 and width 62; it is filled
                ' with translucent yellow (alpha 70) and outlined in red.
                If MDX < MUX Then
                    Zbaxst = MDX : Zbaxl = MUX - MDX - 2
                Else
                    Zbaxst = MUX - 2 : Zbaxl = MDX - MUX + 2
                End If
                If MDY < MUY Then
                    Zbayst = MDY : Zbayl = MUY - MDY - 2
                Else
                    Zbayst = MUY - 2 : Zbayl = MDY - MUY + 2
                End If
                Dim LZZ As Color = Color.FromArgb(70, 249, 242, 163) : Dim LZZbr As SolidBrush = New SolidBrush(LZZ)
                grafics.FillRectangle(LZZbr, Zbaxst, Zbayst, Zbaxl, Zbayl)
                Dim LZR As Color = Color.FromArgb(255, 0, 0) : Dim penZA As Pen = New Pen(LZR, 1)
                grafics.DrawRectangle(penZA, Zbaxst, Zbayst, Zbaxl, Zbayl)
                LZZbr.Dispose() : penZA.Dispose()
            End If

            ' Crosshair with value readouts, only when ESmFk is "a" and Zoomf is 0 or 3.
            If Glvar.ESmFk = "a" And (Zoomf = 0 Or Zoomf = 3) Then
                Dim mousex, mousey As Integer
                Dim AusX As String
                Dim Fkftl, Fkfta As Integer
                Dim LpgB As Color = Color.FromArgb(249, 242, 163)
                Dim LpbFr As SolidBrush = New SolidBrush(LpgB)
                Dim penlr As Color = Color.FromArgb(0, 0, 200)
                Dim penFk As Pen = New Pen(penlr, 1)
                Dim FFL As Font = New Font("MS Serif", 7.5, FontStyle.Regular)
                Dim Le As Color = Color.FromArgb(240, 9, 9)
                Dim LeBrush As SolidBrush = New SolidBrush(Le)
                Dim pnFc As Color = Color.FromArgb(188, 0, 0)
                Dim pFcP As Pen = New Pen(pnFc, 1)

                mousex = (MousePosition.X - Location.X) - paAusgabe.Location.X
                mousey = (MousePosition.Y - Location.Y) - paAusgabe.Location.Y
                ' Fkeg = "e" pins the crosshair to the stored FkPiX and FkPiY, with X taken from
                ' FkXWerte; if FkXWerte lies outside CFd(6)..CFd(7), the resources are freed and
                ' control jumps straight to rendering.
                If Fkeg = "e" Then
                    mousex = FkPiX : mousey = FkPiY
                    If FkXWerte > CFd(6) And FkXWerte < CFd(7) Then
                        mousex = CInt(Mapx + ((FkXWerte - CFd(6)) * lfaktx))
                    Else
                        LpbFr.Dispose() : penFk.Dispose() : FFL.Dispose() : LeBrush.Dispose() : pFcP.Dispose()
                        GoTo FktAus
                    End If
                End If
                ' Fkag123 names the field under the pointer: "1", "2" or "3" when ESm1F3F is "3",
                ' "g" when it is "1", blank otherwise; the X limits come from the last pass and
                ' are the same for every field.
                Fkag123 = " "
                If mousex > Mapx And mousex < Mapw And mousey > VAoy And mousey < VAuy And Glvar.ESm1F3F = "3" _
                Then Fkag123 = "1"
                If mousex > Mapx And mousex < Mapw And mousey > VBoy And mousey < VBuy And Glvar.ESm1F3F = "3" _
                Then Fkag123 = "2"
                If mousex > Mapx And mousex < Mapw And mousey > VCoy And mousey < VCuy And Glvar.ESm1F3F = "3" _
                Then Fkag123 = "3"
                If mousex > Mapx And mousex < Mapw And mousey < Maph And mousey > Mapy And Glvar.ESm1F3F = "1" _
                Then Fkag123 = "g"
                ' CuFl3D records whether the system cursor is shown ("s") or hidden ("n"), so Hide
                ' and Show are called only when the state changes: the cursor disappears over a
                ' field and stays visible while the crosshair is pinned.
                If Fkeg = "e" Then
                    If CuFl3D = "n" Then CuFl3D = "s" : Cursor.Show()
                Else
                    If Fkag123 <> " " Then
                        If CuFl3D = "s" Then CuFl3D = "n" : Cursor.Hide()
                    Else
                        If CuFl3D = "n" Then CuFl3D = "s" : Cursor.Show()
                    End If
                End If
                ' Inverse of the X mapping: ZlX = 0, lfaktx = 5.16, Mapx = 50 and mousex = 308
                ' give 258 / 5.16 = 50; the value is passed on through Glvar.ESmFXW.
                FkXWert = ZlX + (mousex - Mapx) / lfaktx
                If Fkeg = "e" Then FkXWert = FkXWerte
                Glvar.ESmFXW = FkXWert
                If FkXWert >= 1000 Or FkXWert <= -1000 Then AusX = Format(FkXWert, "######") Else AusX = Format(FkXWert, "0.00")
                ' The box is 6 pixels per character plus 6, which is always even, so Fkfta is
                ' exactly half and the box is centred under the pointer below the field's bottom
                ' edge.
                Fkftl = 6 + (Len(AusX) * 6) : Fkfta = Fkftl / 2

                If Fkag123 = "g" Then Fkay = Maph
                If Fkag123 = "1" Then Fkay = VAuy
                If Fkag123 = "2" Then Fkay = VBuy
                If Fkag123 = "3" Then Fkay = VCuy
                If Fkag123 <> " " Then
                    grafics.FillRectangle(LpbFr, (mousex - Fkfta), (Fkay + 6), Fkftl, 12)
                    grafics.DrawRectangle(penFk, (mousex - Fkfta) - 1, (Fkay + 5), Fkftl + 1, 14)
                    grafics.DrawString(AusX, FFL, LeBrush, mousex, Fkay + 6, Fmzz)
                End If
                ' Y is measured up from the bottom edge of the field under the pointer, since all
                ' fields share ZuY and lfakty; outside every field FkYWert keeps its old value.
                If Fkag123 = "g" Then FkYWert = ZuY + (Maph - mousey) / lfakty
                If Fkag123 = "1" Then FkYWert = ZuY + (VAuy - mousey) / lfakty
                If Fkag123 = "2" Then FkYWert = ZuY + (VBuy - mousey) / lfakty
                If Fkag123 = "3" Then FkYWert = ZuY + (VCuy - mousey) / lfakty
                If FkYWert >= 1000 Or FkYWert <= -1000 Then AusX = Format(FkYWert, "######") Else AusX = Format(FkYWert, "0.00")
                Fkftl = 6 + (Len(AusX) * 6)
                If Fkag123 <> " " Then
                    ' The Y readout box is a fixed 41 pixels wide, right of the frame at pointer
                    ' height, with text centred at Mapw + 26.
                    grafics.FillRectangle(LpbFr, Mapw + 6, mousey - 7, 41, 14)
                    grafics.DrawRectangle(penFk, Mapw + 6, mousey - 7, 41, 14)
                    grafics.DrawString(AusX, FFL, LeBrush, Mapw + 26, mousey - 6, Fmzz)
                End If
                ' One field: both crosshair lines stay inside it; three fields: the vertical line
                ' runs through all three fields and the horizontal line across the field width.
                If Fkag123 = "g" Then
                    grafics.DrawLine(pFcP, mousex, Maph - 3, mousex, Mapy + 3)
                    grafics.DrawLine(pFcP, Mapx + 3, mousey, Mapw - 3, mousey)
                End If
                If Fkag123 = "1" Or Fkag123 = "2" Or Fkag123 = "3" Then
                    grafics.DrawLine(pFcP, mousex, VAuy, mousex, VAoy + 1)
                    grafics.DrawLine(pFcP, mousex, VBuy, mousex, VBoy + 1)
                    grafics.DrawLine(pFcP, mousex, VCuy, mousex, VCoy + 1)
                    grafics.DrawLine(pFcP, Mapx, mousey, Mapw, mousey)
                End If
                LpbFr.Dispose() : penFk.Dispose() : FFL.Dispose() : LeBrush.Dispose() : pFcP.Dispose()
            End If

' Shared exit, also reached from the pinned-crosshair check: the buffered image is shown, the
' drawing resources are freed, AusgABC runs and the busy flag is cleared for the next call.
FktAus:
            MBf.Render()
            penhw.Dispose() : penbb.Dispose() : penhax.Dispose() : Brushhcp.Dispose()
            penhaxl.Dispose() : penhbxl.Dispose() : penhsxl.Dispose() : FFGRNA.Dispose()
            Bprsh.Dispose() : BGSBr.Dispose() : penwyxl.Dispose() : penryxl.Dispose()
            penKTF.Dispose() : penbhk.Dispose() : ChText1.Dispose() : penrhk.Dispose() : ChText2.Dispose()
            Fmzt.Dispose() : Fmzl.Dispose() : Fmzz.Dispose() : LBF.Dispose() : LBw.Dispose()
            L23f.Dispose() : lBrush.Dispose() : lBrush1.Dispose() : SmFm1.Dispose()
            AusgABC()
            Grakt = "i"
        End If
    End Sub  '....Ende der Sub VDMChart1()

#End Region
End Class
