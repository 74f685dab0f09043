' Handles the chart panel of this form: mouse input pans and zooms the shared view bounds, series
' tables are built for lookup, and side panels show the values read off those tables. The view
' bounds ZlX/ZrX/ZgX and ZuY/ZoY/ZgY are shared state. Each mouse handler changes them and then
' calls VDMChartf, which hands them to VDMChart1. MouseDown must run before MouseMove and MouseUp,
' because it sets the press point MDX/MDY, the Md* snapshot of the view and the gesture code
' Zoomf. SmSerErst must fill the ESmS* tables, ending each series with its -1000000 marker, before
' nnn scans them to print the interpolated values in the SmABCaus panel.
Imports OTDatabaseModuleT
Imports System.Drawing.Drawing2D
Partial Public Class Smdst
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets GzbS(j) to "a" for every series that shares its EVT value with a series whose Esmasm is
    ''' "a", skipping series marked "u". All other entries stay "i". An active series marks itself
    ''' as well, since j also runs over i.
    ''' </summary>
    Private Sub GzbSdo()
        For i = 1 To 16
            GzbS(i) = "i"
        Next
        For i = 1 To 16
            If Esmasm(i) = "a" Then
                Dim gesEVT As Integer = EVT(i)
                For j = 1 To 16
                    If gesEVT = EVT(j) And Esmasm(j) <> "u" Then
                        GzbS(j) = "a"
                    End If
                Next
            End If
        Next
    End Sub

    Private Sub paAusgabe_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles paAusgabe.Paint
        ' Painting is skipped while Grakt is "a" or Dktpchk is "i". Otherwise the buffered chart
        ' is rendered and both side panels are redrawn.
        If Grakt <> "a" Then
            If Dktpchk <> "i" Then
                MBf.Render()
                SmABCaus.Refresh()
                SmZa()
            End If
        End If
    End Sub

    Private Sub VDMChartf()
        If Grakt <> "a" Then
            ' Slots 0–5 hold the A extents, which MouseMove also uses as the full range for its
            ' zoom limits. Slots 6–11 hold the current view and slot 16 holds the chart count, 1
            ' or 3. The remaining slots stay zero.
            Dim werte(20) As Single
            werte(0) = AlX
            werte(1) = ArX
            werte(2) = AgX
            werte(3) = AuY
            werte(4) = AoY
            werte(5) = AgY
            werte(6) = ZlX
            werte(7) = ZrX
            werte(8) = ZgX
            werte(9) = ZuY
            werte(10) = ZoY
            werte(11) = ZgY
            If ESm1F3F = "1" Then
                werte(16) = 1
            Else
                werte(16) = 3
            End If
            VDMChart1(werte)
        End If
    End Sub

    ''' <summary>
    ''' Builds the plot tables ESmSAX/BX/CX (X) and ESmSAY/BY/CY (Y) for each series not marked "u".
    ''' It reads entries until the A value is zero, or until 999 entries have been read.
    ''' </summary>
    Sub SmSerErst()
        Dim NSLfg As Integer
        Dim NStUST As Integer
        Dim AKTW As Single
        Dim stwrt As Single
        Dim NNwwwww As Single = -1000000
        For NSLfg = 1 To 16
            If Esmasm(NSLfg) <> "u" Then
                NStUST = 0
                ' The end is detected only from the A column, so B and C entries at the same
                ' position are taken even when they are zero.
                Do Until ESmStA(NSLfg, NStUST) = 0 Or NStUST >= 999
                    AKTW = EKU(NSLfg)
                    stwrt = ESmStA(NSLfg, NStUST)
                    If ESmabPr = "p" Then
                        ' In "p" mode a value becomes its percent distance from EKU, floored to
                        ' two decimals. For example, 105 against 100 gives 5, and 99.555 against
                        ' 100 gives Int(-44.5)/100 = -0.45.
                        stwrt = Int(((stwrt - AKTW) * 100 / AKTW) * 100) / 100
                    End If
                    ESmSAX(NSLfg, NStUST) = stwrt
                    stwrt = ESmStB(NSLfg, NStUST)
                    If ESmabPr = "p" Then
                        stwrt = Int(((stwrt - AKTW) * 100 / AKTW) * 100) / 100
                    End If
                    ESmSBX(NSLfg, NStUST) = stwrt
                    stwrt = ESmStC(NSLfg, NStUST)
                    If ESmabPr = "p" Then
                        stwrt = Int(((stwrt - AKTW) * 100 / AKTW) * 100) / 100
                    End If
                    ESmSCX(NSLfg, NStUST) = stwrt
                    ' The Y columns come from the IV arrays when ESmTgIVPr is "I" and from the Pr
                    ' arrays otherwise. They are copied unchanged.
                    If ESmTgIVPr = "I" Then
                        ESmSAY(NSLfg, NStUST) = ESmIVA(NSLfg, NStUST)
                        ESmSBY(NSLfg, NStUST) = ESmIVB(NSLfg, NStUST)
                        ESmSCY(NSLfg, NStUST) = ESmIVC(NSLfg, NStUST)
                    Else
                        ESmSAY(NSLfg, NStUST) = ESmPrA(NSLfg, NStUST)
                        ESmSBY(NSLfg, NStUST) = ESmPrB(NSLfg, NStUST)
                        ESmSCY(NSLfg, NStUST) = ESmPrC(NSLfg, NStUST)
                    End If
                    NStUST += 1
                Loop
                ' The -1000000 marker after the last entry is the end sign nnn looks for, since
                ' its -999999 comparisons treat anything lower as past the end.
                ESmSAX(NSLfg, NStUST) = NNwwwww
                ESmSBX(NSLfg, NStUST) = NNwwwww
                ESmSCX(NSLfg, NStUST) = NNwwwww
                ESmSAY(NSLfg, NStUST) = NNwwwww
                ESmSBY(NSLfg, NStUST) = NNwwwww
                ESmSCY(NSLfg, NStUST) = NNwwwww
            End If
        Next
    End Sub

    Private Sub paAusgabe_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles paAusgabe.MouseDown
        ' Snapshots the view at press time. Zoom gestures in MouseMove scale from this snapshot
        ' instead of compounding on each move event.
        MdZlX = ZlX
        MdZrX = ZrX
        MdZgX = ZgX
        MdZoY = ZoY
        MdZuY = ZuY
        MdZgY = ZgY
        ' Screen position minus the form and panel offsets, divided by DPISkF, gives the panel
        ' coordinates in the same unscaled units the layout constants use.
        MDX = Control.MousePosition.X - Me.Location.X - paAusgabe.Location.X
        MDY = Control.MousePosition.Y - Me.Location.Y - paAusgabe.Location.Y
        MDX = MDX / DPISkF
        MDY = MDY / DPISkF
        Zoomf = 0
        If e.Button = MouseButtons.Left Then
            MTlr = "l"
        Else
            MTlr = "r"
        End If
        ' ClAk records which chart band was pressed: "g" for the single chart, 1–3 for the stacked
        ' charts. A press outside every band leaves the previous ClAk in place.
        If ESm1F3F = "1" And MDY > 37 And MDY < 536 Then
            ClAk = "g"
        End If
        If ESm1F3F = "3" And MDY > 11 And MDY < 210 Then
            ClAk = "1"
        End If
        If ESm1F3F = "3" And MDY > 244 And MDY < 443 Then
            ClAk = "2"
        End If
        If ESm1F3F = "3" And MDY > 477 And MDY < 676 Then
            ClAk = "3"
        End If
        ' Zones are tested in order. Left margin under 50 gives 4 (zoom both axes), right margin
        ' over 570 gives 2 (Y zoom), and the gaps above or below chart bands give 1 (X zoom).
        ' Inside a band, the left button gives 3 (pan) and the right button gives 5 (rectangle
        ' zoom).
        If MDX < 50 Then
            Zoomf = 4
        ElseIf MDX > 570 Then
            Zoomf = 2
        ElseIf ESm1F3F = "1" And (MDY < 37 Or MDY > 536) Then
            Zoomf = 1
        ElseIf ESm1F3F = "3" And ((MDY > 0 And MDY < 11) Or (MDY > 210 And MDY < 244) Or (MDY > 443 And MDY < 477) Or (MDY > 676 And MDY < 700)) Then
            Zoomf = 1
        ElseIf MTlr = "l" Then
            Zoomf = 3
        ElseIf MTlr = "r" Then
            Zoomf = 5
        Else
            Zoomf = 0
        End If
    End Sub

    Private Sub paAusgabe_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles paAusgabe.MouseUp
        Dim MupX As Integer = Control.MousePosition.X - Me.Location.X - paAusgabe.Location.X
        Dim MupY As Integer = Control.MousePosition.Y - Me.Location.Y - paAusgabe.Location.Y
        MupX = MupX / DPISkF
        MupY = MupY / DPISkF
        ' A right press and release that moved less than 10 units on both axes counts as a click,
        ' not a drag.
        If ESmFk = "i" And MTlr = "r" _
            AndAlso Math.Abs(MDX - MupX) < 10 And Math.Abs(MDY - MupY) < 10 Then
            Zoomf = 0
            Exit Sub
        ElseIf ESmFk = "a" And MTlr = "r" _
            AndAlso Math.Abs(MDX - MupX) < 10 And Math.Abs(MDY - MupY) < 10 Then
            ' In ESmFk "a" mode a right click toggles Fkeg between "e" and "n", clearing FkDeX
            ' when it switches to "n". It then stores the pick values and click point before
            ' SmdAusg redraws.
            If Fkeg = "e" Then
                Fkeg = "n"
                FkDeX = 0
            Else
                Fkeg = "e"
            End If
            FkXWerte = FkXWert
            FkYWerte = FkYWert
            FkPiX = MupX
            FkPiY = MupY
            SmdAusg()
            Zoomf = 0
            Exit Sub
        ElseIf Zoomf = 5 Then
            ' Rectangles narrower or shorter than 7 units are ignored, so a tiny drag does not
            ' zoom.
            If Zbaxl < 7 Or Zbayl < 7 Then
                Zoomf = 0
                Exit Sub
            End If
            ' Saves the view before zooming so a double click can bring it back.
            zoominzwb()
            Dim ugzY As Integer
            ' ugzY is the top pixel of the pressed band, so the rectangle's Y start is measured
            ' from that chart's own top edge.
            If ClAk = "g" Then
                ugzY = 37
            End If
            If ClAk = "1" Then
                ugzY = 11
            End If
            If ClAk = "2" Then
                ugzY = 244
            End If
            If ClAk = "3" Then
                ugzY = 477
            End If
            Dim Fakx As Single
            Dim Faky As Single
            ' Faky converts pixels to data units. A single chart spans 499 pixels (37 to 536) and
            ' each stacked chart spans 199 (11 to 210).
            If ESm1F3F = "1" Then
                Faky = (ZoY - ZuY) / 499
            Else
                Faky = (ZoY - ZuY) / 199
            End If
            ' The plot area is 515 pixels wide and starts at x = 50. For example, with ZlX 0, ZrX
            ' 515, Zbaxst 150 and Zbaxl 100, Fakx is 1 and the new view is 100 to 200. Fakx is
            ' computed first because ZlX is overwritten before ZrX uses it.
            Fakx = (ZrX - ZlX) / 515
            ZlX = ZlX + (Zbaxst - 50) * Fakx
            ZrX = ZlX + Zbaxl * Fakx
            ZoY = ZoY - ((Zbayst - ugzY) * Faky)
            ZuY = ZoY - (Zbayl * Faky)
            Zoomf = 0
            ' zoomrst "a" enables the one-step undo in paAusgabe_DoubleClick. neusk then rounds
            ' the new bounds and redraws.
            zoomrst = "a"
            neusk()

        End If
        Zoomf = 0
    End Sub

    Private Sub paAusgabe_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles paAusgabe.MouseMove
        Dim MvX As Integer
        Dim MvY As Integer
        Dim MvYn As Integer
        Dim Fakw As Single
        Dim Faky As Single
        Dim MousOk As Char
        MousOk = "a"
        If Grakt <> "a" Then

            ' CuFl3D is set to "s" so Cursor.Show runs only once while pick mode is active.
            If ESmFk = "a" And Fkeg = "e" And CuFl3D = "n" Then
                CuFl3D = "s"
                Cursor.Show()
            End If
            MvX = Control.MousePosition.X - Me.Location.X - paAusgabe.Location.X
            MvY = Control.MousePosition.Y - Me.Location.Y - paAusgabe.Location.Y
            MvX = MvX / DPISkF
            MvY = MvY / DPISkF
            Dim MvXn As Integer
            ' Both deltas are press point minus current point, so dragging left or up gives
            ' positive values. Vertical movement is amplified by 3.5 in the stacked layout, where
            ' each chart is shorter, and by 1.2 otherwise.
            MvXn = (MDX - MvX) * 1.2
            MvYn = MDY - MvY
            If ESm1F3F = "3" Then
                MvYn = MvYn * 3.5
            Else
                MvYn = MvYn * 1.2
            End If
            ' Movement outside the 620-wide panel, or below 590 (single) or 700 (stacked), still
            ' updates the factors but changes nothing in the view.
            If MvX < 0 Or MvX >= 620 Then
                MousOk = "i"
            End If
            If MvY < 0 Then MousOk = "i"
            If ESm1F3F = "1" And MvY > 590 Then MousOk = "i"
            If ESm1F3F = "3" And MvY > 700 Then MousOk = "i"

            ' Fakw and Faky turn the amplified drag into a fraction of the panel's width or
            ' height.
            Fakw = MvXn / 620
            If ESm1F3F = "1" Then
                Faky = MvYn / 590
            Else
                Faky = MvYn / 700
            End If
            If MousOk <> "i" Then
                ' With no gesture active, the move only redraws. In pick mode KuSmSim also runs,
                ' and the chart is drawn again when it returns "o".
                If Zoomf = 0 And ESmFk = "i" Then
                    VDMChartf()
                    Exit Sub
                ElseIf Zoomf = 0 And ESmFk = "a" Then
                    VDMChartf()
                    If KuSmSim() = "o" Then
                        VDMChartf()
                    End If
                    Exit Sub
                ElseIf Zoomf = 1 Or Zoomf = 4 Then
                    ' The left-margin gesture drives the X zoom from vertical movement, so one
                    ' drag zooms both axes together.
                    If Zoomf = 4 Then
                        Fakw = -Faky
                    End If
                    Dim FakX As Single
                    ' Both edges move out by FakX. For example, a view of 0–100 dragged 100 units
                    ' left gives Fakw = 120/620 ≈ 0.19 and a new view of about −19.4 to 119.4.
                    FakX = (MdZrX - MdZlX) * Fakw
                    Dim nZlX As Single
                    Dim nZrX As Single
                    nZlX = MdZlX - FakX
                    nZrX = MdZrX + FakX
                    ' Rejects a zoom that would make the view narrower than 1/20 of the full A
                    ' range, or that would invert the bounds.
                    If (nZrX - nZlX) * 20 < ArX - AlX Then
                        Exit Sub
                    End If
                    If nZlX < nZrX Then
                        Dim nZgX As Single
                        ' The grid step scales by 1 + 2·Fakw, the same factor as the width, so the
                        ' number of grid lines stays about the same.
                        nZgX = MdZgX + MdZgX * Fakw * 2
                        ZgX = nZgX
                        ZlX = nZlX
                        ZrX = nZrX
                    Else
                        Exit Sub
                    End If
                End If
                If Zoomf = 2 Or Zoomf = 4 Then
                    Dim DeltaY As Single
                    ' Dragging up makes Faky positive and DeltaY negative, which pulls both Y
                    ' bounds inward and zooms in. The limit is 1/30 of the full A range.
                    DeltaY = (MdZoY - MdZuY) * Faky * -1
                    Dim nZuY As Single
                    Dim nZoY As Single
                    nZuY = MdZuY - DeltaY
                    nZoY = MdZoY + DeltaY
                    If (nZoY - nZuY) * 30 < AoY - AuY Then
                        Exit Sub
                    End If
                    If nZuY < nZoY Then
                        Dim nZgY As Single
                        ' The Y grid step scales by 1 − 2·Faky, matching the change in height.
                        nZgY = MdZgY - MdZgY * Faky * 2
                        ZgY = nZgY
                        ZoY = nZoY
                        ZuY = nZuY
                    Else
                        Exit Sub
                    End If
                End If
                ' Panning shifts both bounds of each axis by the same amount from the press
                ' snapshot, so the view keeps its size. Dragging left moves the view to higher X,
                ' and dragging up moves it to lower Y.
                If Zoomf = 3 Then
                    Dim FakX As Single
                    FakX = (ZrX - ZlX) * Fakw
                    ZlX = MdZlX + FakX
                    ZrX = MdZrX + FakX
                    Dim DeltaY As Single
                    DeltaY = (ZoY - ZuY) * Faky
                    ZuY = MdZuY - DeltaY
                    ZoY = MdZoY - DeltaY
                End If
                ' During a rectangle zoom, only the current corner MUX/MUY is stored for drawing.
                ' The view itself changes on MouseUp.
                If Zoomf = 5 Then
                    MUX = Control.MousePosition.X - Me.Location.X - paAusgabe.Location.X
                    MUY = Control.MousePosition.Y - Me.Location.Y - paAusgabe.Location.Y
                    MUX = MUX / DPISkF
                    MUY = MUY / DPISkF
                End If
                VDMChartf()
            End If
        End If
    End Sub
    Private Sub paAusgabe_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles paAusgabe.DoubleClick
        ' Restores the view saved before the last rectangle zoom. Only one level is kept, and
        ' zoomrst "i" blocks a second restore.
        If zoomrst = "a" Then
            zwbinzoom()
            zoomrst = "i"
            VDMChartf()
        End If
    End Sub
    Private Sub neusk()
        ' skalier takes a minimum and maximum in slots 0 and 1. Its slots 2, 3 and 4 become the
        ' new lower bound, upper bound and grid step, first for X and then for Y.
        Dim werts(10) As Single
        werts(0) = ZlX
        werts(1) = ZrX
        werts(2) = 0
        werts(3) = 0
        werts(4) = 0
        werts = skalier(werts)
        ZlX = werts(2)
        ZrX = werts(3)
        ZgX = werts(4)
        werts(0) = ZuY
        werts(1) = ZoY
        werts(2) = 0
        werts(3) = 0
        werts(4) = 0
        werts = skalier(werts)
        ZuY = werts(2)
        ZoY = werts(3)
        ZgY = werts(4)
        VDMChartf()
    End Sub
    Private Sub zoominzwb()
        BZlX = ZlX
        BZrX = ZrX
        BZgX = ZgX
        BZoY = ZoY
        BZuY = ZuY
        BZgY = ZgY
    End Sub
    Private Sub zwbinzoom()
        ZlX = BZlX
        ZrX = BZrX
        ZgX = BZgX
        ZoY = BZoY
        ZuY = BZuY
        ZgY = BZgY
    End Sub

    ''' <summary>
    ''' Builds the colour bytes for series zlnr from SmGFarbe. Codes 1–8 pick fixed components and
    ''' any other code keeps 100/100/100. Fzuo_Paint passes slots 1–3 to Color.FromArgb in the order
    ''' red, green, blue, whatever the variable names say.
    ''' </summary>
    Private Function Farbaufbereitung(ByVal zlnr As Integer) As Byte()
        Dim abyte(20) As Byte
        Dim SmGFa As Byte
        Dim Gelb As Byte = 100
        Dim Blau As Byte = 100
        Dim Grün As Byte = 100
        SmGFa = SmGFarbe(zlnr)
        Select Case SmGFa
            Case 1
                Gelb = 255
                Blau = 0
                Grün = 0
            Case 2
                Gelb = 0
                Blau = 0
                Grün = 255
            Case 3
                Gelb = 0
                Blau = 255
                Grün = 0
            Case 4
                Gelb = 180
                Blau = 180
                Grün = 0
            Case 5
                Gelb = 0
                Blau = 180
                Grün = 180
            Case 6
                Gelb = 180
                Blau = 0
                Grün = 180
            Case 7
                Gelb = 80
                Blau = 80
                Grün = 160
            Case 8
                Gelb = 160
                Blau = 80
                Grün = 80
        End Select
        ' Returns three groups of alpha plus three components: full strength in slots 0–3, two
        ' thirds in 4–7 and one third in 8–11. Conversion to Byte rounds, so 255 gives 170 and 85,
        ' and 80/3 gives 27.
        abyte(0) = 255
        abyte(1) = Gelb
        abyte(2) = Blau
        abyte(3) = Grün
        abyte(4) = 255
        abyte(5) = Gelb * 2 / 3
        abyte(6) = Blau * 2 / 3
        abyte(7) = Grün * 2 / 3
        abyte(8) = 255
        abyte(9) = Gelb / 3
        abyte(10) = Blau / 3
        abyte(11) = Grün / 3
        Return abyte
    End Function
    ''' <summary>
    ''' The flag lets nnn draw only when called from here. DoEvents first handles pending window
    ''' messages.
    ''' </summary>
    Private Sub AusgABC()
        ZchnABCaus = 1
        Application.DoEvents()
        nnn()
        ZchnABCaus = 0
    End Sub


    Private Sub SmABCaus_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles SmABCaus.Paint

    End Sub

    ''' <summary>
    ''' Writes the three interpolated values for each active series into the MBfx buffer, one row
    ''' per series, and then renders it.
    ''' </summary>
    Private Sub nnn()
        If ZchnABCaus = 0 Then
            Exit Sub
        End If
        Dim localg As Graphics
        localg = MBfx.Graphics
        localg.PageUnit = Drawing.GraphicsUnit.Pixel
        localg.PageScale = DPISkF
        MBfx.Graphics.PageUnit = Drawing.GraphicsUnit.Pixel
        MBfx.Graphics.PageScale = DPISkF
        localg.SmoothingMode = Drawing.Drawing2D.SmoothingMode.AntiAlias
        Dim R As Rectangle = Me.SmABCaus.ClientRectangle
        Dim C1 As Color = System.Drawing.Color.FromArgb(186, 208, 248)
        Dim C2 As Color = System.Drawing.Color.FromArgb(209, 227, 255)
        Dim Brush As New LinearGradientBrush(R, C1, C2, LinearGradientMode.Vertical)
        localg.FillRectangle(Brush, R)
        ' Columns end at x = 43, 86 and 129. Text is right-aligned (StringAlignment.Far) just left
        ' of each edge.
        Dim SmABCX As Integer = 43
        Dim SmABCA As Integer = 86
        Dim SmABCI As Integer = 129
        Dim abStA As Integer = 490
        Dim ii As Integer
        Dim Kgr As Single
        Dim Kgy As Integer
        Dim w1 As Single
        Dim pX1 As Single
        Dim pX2 As Single
        Dim Zbf As Font
        Dim SFSA As Single

        Dim wrt1 As String
        Dim wrt2 As String
        Dim wrt3 As String
        Dim sprMrk As Char = "i"
        Dim uSmWrt As Single
        Dim oSmWrt As Single
        Dim AKTW As Integer = -999999
        Dim NStR As Single = FkXWert
        Dim AaX As Single
        Dim AaY As Single
        Dim AbX As Single
        Dim AbY As Single
        Dim AcX As Single
        Dim AcY As Single
        Dim A1X As Single
        Dim A1Y As Single
        Dim A2X As Single
        Dim A2Y As Single
        Dim A3X As Single
        Dim A3Y As Single
        Zbf = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
        Dim rgb1 As Color = System.Drawing.Color.FromArgb(12, 9, 157)
        Dim rgb2 As Color = System.Drawing.Color.FromArgb(202, 52, 232)
        Dim rgb3 As Color = System.Drawing.Color.FromArgb(255, 13, 13)
        Dim brushb As New SolidBrush(rgb1)
        Dim brushc As New SolidBrush(rgb2)
        Dim brushk As New SolidBrush(rgb3)
        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Far
        Dim rgb As Color = System.Drawing.Color.FromArgb(12, 0, 0, 255)
        Dim blaf As Pen = New Pen(rgb, 1.0F)
        localg.DrawLine(blaf, SmABCX, 0, SmABCX, abStA)
        localg.DrawLine(blaf, SmABCA, 0, SmABCA, abStA)
        ' In pick mode, nothing but the background and separator lines is drawn unless Fkag123 is
        ' "1", "2", "3" or "g".
        If ESmFk = "a" AndAlso Fkag123 <> "1" And Fkag123 <> "2" And Fkag123 <> "3" And Fkag123 <> "g" Then
        Else

            For i = 1 To 16
                If Esmasm(i) <> "u" Then
                    ' The lookup point is FkXWert in pick mode. Otherwise it is the series'
                    ' current value ESt, either absolute or as a percent from EKU, matching the X
                    ' units chosen in SmSerErst.
                    If ESmFk = "i" Then
                        If ESmabPr = "a" Then
                            NStR = ESt(i)
                        Else
                            NStR = ((ESt(i) - EKU(i)) * 100 / EKU(i))
                        End If
                    End If
                    ' Rows are 31 units apart, so series 2 is drawn at y = 34. Fzuo_Paint uses the
                    ' same spacing for its dots.
                    Kgy = ((i - 1) * 31) + 3
                    ' A first X below −999999 is the end marker, meaning the series has no
                    ' entries.
                    If ESmSAX(i, 0) < AKTW Then
                        Continue For
                    End If
                    ii = 0

                    ' Walks consecutive entries ii and ii+1 as segments. AaX/AaY are the segment's
                    ' X start and end, and the A1/A2/A3 pairs are the matching Y values of the
                    ' three columns.
                    Do
                        AaX = ESmSAX(i, ii)
                        AaY = ESmSAX(i, ii + 1)
                        AbX = ESmSBX(i, ii)
                        AbY = ESmSBX(i, ii + 1)
                        AcX = ESmSCX(i, ii)
                        AcY = ESmSCX(i, ii + 1)
                        A1X = ESmSAY(i, ii)
                        A1Y = ESmSAY(i, ii + 1)
                        A2X = ESmSBY(i, ii)
                        A2Y = ESmSBY(i, ii + 1)
                        A3X = ESmSCY(i, ii)
                        A3Y = ESmSCY(i, ii + 1)

                        ' Only a segment with AaX ≤ NStR < AaY is used. Segments shorter than
                        ' 0.001 are skipped to avoid dividing by nearly zero.
                        If NStR >= AaX And NStR < AaY Then
                            Kgr = Math.Abs(AaY - AaX)
                            If Kgr >= 0.001 Then
                                ' Linear interpolation: with AaX 100, AaY 110 and NStR 104, w1 is
                                ' 0.4. A1 values of 2 and 7 then give pX1 = 4.
                                w1 = (NStR - AaX) / Kgr
                                pX1 = A1X + ((A1Y - A1X) * w1)
                                pX2 = A2X + ((A2Y - A2X) * w1)
                                SFSA = A3X + ((A3Y - A3X) * w1)
                                ' Values of magnitude 1000 or more are shown without decimals, and
                                ' smaller ones with two.
                                If pX1 >= 1000 Or pX1 <= -1000 Then
                                    wrt1 = Format(pX1, "######")
                                Else
                                    wrt1 = Format(pX1, "0.00")
                                End If
                                If pX2 >= 1000 Or pX2 <= -1000 Then
                                    wrt2 = Format(pX2, "######")
                                Else
                                    wrt2 = Format(pX2, "0.00")
                                End If
                                If SFSA >= 1000 Or SFSA <= -1000 Then
                                    wrt3 = Format(SFSA, "######")
                                Else
                                    wrt3 = Format(SFSA, "0.00")
                                End If
                                ' The band around the current value is ±0.25 % in absolute mode
                                ' and ±0.25 percentage points in percent mode. A lookup point
                                ' inside the band is drawn in red.
                                If ESmabPr = "a" Then
                                    uSmWrt = ESt(i)
                                    oSmWrt = uSmWrt / 1.0025
                                    uSmWrt = uSmWrt * 1.0025
                                Else
                                    uSmWrt = ((ESt(i) - EKU(i)) * 100 / EKU(i))
                                    oSmWrt = uSmWrt - 0.25
                                    uSmWrt = uSmWrt + 0.25
                                End If
                                If uSmWrt > NStR And oSmWrt < NStR Then
                                    sprMrk = "a"
                                Else
                                    sprMrk = "i"
                                End If
                                ' In pick mode the column named by Fkag123 is drawn in the second
                                ' brush colour and the others in the first. Outside pick mode,
                                ' every value uses the first brush colour.
                                If ESmFk = "a" Then
                                    If sprMrk = "a" Then
                                        localg.DrawString(wrt1, Zbf, brushk, SmABCX - 4, Kgy, sf)
                                        localg.DrawString(wrt2, Zbf, brushk, SmABCA - 4, Kgy, sf)
                                        localg.DrawString(wrt3, Zbf, brushk, SmABCI - 6, Kgy, sf)
                                    Else
                                        If Fkag123 = "1" Then
                                            localg.DrawString(wrt1, Zbf, brushc, SmABCX - 4, Kgy, sf)
                                        Else
                                            localg.DrawString(wrt1, Zbf, brushb, SmABCX - 4, Kgy, sf)
                                        End If
                                        If Fkag123 = "2" Then
                                            localg.DrawString(wrt2, Zbf, brushc, SmABCA - 4, Kgy, sf)
                                        Else
                                            localg.DrawString(wrt2, Zbf, brushb, SmABCA - 4, Kgy, sf)
                                        End If
                                        If Fkag123 = "3" Then
                                            localg.DrawString(wrt3, Zbf, brushc, SmABCI - 6, Kgy, sf)
                                        Else
                                            localg.DrawString(wrt3, Zbf, brushb, SmABCI - 6, Kgy, sf)
                                        End If
                                    End If
                                Else
                                    localg.DrawString(wrt1, Zbf, brushb, SmABCX - 4, Kgy, sf)
                                    localg.DrawString(wrt2, Zbf, brushb, SmABCA - 4, Kgy, sf)
                                    localg.DrawString(wrt3, Zbf, brushb, SmABCI - 6, Kgy, sf)

                                End If
                            End If
                        End If
                        ' The walk stops when the next X is the end marker, or after 999 steps.
                        ii += 1
                    Loop While AaY >= AKTW And ii < 999
                End If
            Next
            MBfx.Render()
        End If
        Brush.Dispose()
        Zbf.Dispose()
        brushb.Dispose()
        brushc.Dispose()
        brushk.Dispose()
        sf.Dispose()
        blaf.Dispose()
    End Sub
    Private Sub SmZa()
        If Grakt = "a" Then
            Exit Sub
        End If
        ' The flag lets Fzuo_Paint draw only during this synchronous Refresh. Paints triggered at
        ' other times exit at once.
        ZchnLzp = 1
        Application.DoEvents()
        Fzuo.Refresh()
        ZchnLzp = 0
    End Sub
    Private Sub Fzuo_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Fzuo.Paint
        If ZchnLzp = 0 Then
            Exit Sub
        End If
        Dim abytef(20) As Byte
        Dim i As Integer
        Dim y As Integer
        e.Graphics.PageScale = DPISkF
        e.Graphics.PageUnit = System.Drawing.GraphicsUnit.Pixel
        e.Graphics.SmoothingMode = Drawing.Drawing2D.SmoothingMode.AntiAlias
        For i = 1 To 16
            If Esmasm(i) <> "u" Then
                abytef = Farbaufbereitung(i)
                Dim myColor As Color = Color.FromArgb(abytef(1), abytef(2), abytef(3))
                Dim kPen As New Pen(myColor, 2.0F)
                ' Each active series gets a small dot in its full colour at (i−1)·31+10, level
                ' with its text row in nnn.
                y = ((i - 1) * 31) + 10
                e.Graphics.DrawEllipse(kPen, 0, y, 2, 2)
                kPen.Dispose()
            End If
        Next
    End Sub
End Class
