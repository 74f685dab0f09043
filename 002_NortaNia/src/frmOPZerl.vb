''' <summary>
''' Shows a borderless window that fades in, can be dragged by its body, and paints a two-block
''' table. For each of slots 1 to 16 whose Glvar.ETra entry is "a", the left block shows per-unit
''' values from GSentwS.OPZerlegung plus Glvar.EPr, negated when Glvar.EObs is "b". The right block
''' shows the same values scaled by EKA times EBzvO, followed by column totals. The window's
''' position is shared through Glvar.XForm6, YForm6 and Form6Az, and Glvar.Frm6an is "a" while the
''' window is open and "n" after it closes. All text and cells go through Zafld, which picks a style
''' from a type code.
''' </summary>
Public Class frmOPZerl
    ''' <summary>
    ''' Fade counter for THFSt8_Tick. Load sets it to 1, each tick multiplies it by 1.05, and
    ''' opacity is einbl minus 1. The value 3.5 marks the fade as finished.
    ''' </summary>
    Dim einbl As Single = 0
    '______________________FensterBewegen______
    Dim FensterBewegen As Boolean = False
    ''' <summary>
    ''' Offset of the cursor inside the form at mouse-down. MouseMove uses it so the grabbed point
    ''' stays under the cursor.
    ''' </summary>
    Dim differencePoint As Point
    '___________________Schriftfarben und Strichfarben gofld____________
    Dim Hgf1 As Color = Color.FromArgb(236, 248, 255)
    Dim HoRa1 As Color = Color.FromArgb(175, 175, 175)
    Dim HuRa1 As Color = Color.FromArgb(255, 255, 255)
    Dim VlRa1 As Color = Color.FromArgb(172, 168, 153)
    Dim VrRa1 As Color = Color.FromArgb(255, 255, 255)
    Dim Scht1a As Font = New Font("Arial", 8, FontStyle.Regular)
    Dim Sfarbe1a As Color = Color.FromArgb(12, 9, 157)
    Dim SfarbeForm As Color = Color.FromArgb(211, 213, 217)
    ''' <summary>
    ''' Schf1a and Schf2a both use the form colour and paint Typ 1 and Typ 2 text. Schf3a paints the
    ''' values inside Typ 3 cells.
    ''' </summary>
    Dim Schf1a As New SolidBrush(SfarbeForm)
    Dim Schf2a As New SolidBrush(SfarbeForm)
    Dim Schf3a As New SolidBrush(Sfarbe1a)
    ''' <summary>
    ''' Hblau1 colours the two header rules. Hblau2 colours the rule above the totals.
    ''' </summary>
    Dim Hblau1 As Color = Color.FromArgb(188, 203, 230)
    Dim Hblau2 As Color = Color.FromArgb(116, 153, 212)
    ''' <summary>
    ''' Places the window and starts the fade-in. Opacity is set to 0 here; the timer's first tick
    ''' runs only after Load returns, so the window starts invisible.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Zllbl.Text = (Glvar.AnzOTs)
        Me.Text = Glvar.AnzOTs & "  " & Me.Text

        Glvar.Frm6an = "a"c
        Dim KdspzL As KundenspezEinstlngn.KdNrSpz
        KdspzL = KundenspezEinstlngn.KdspzfL()
        ' A KdNrBand of 0 hides the logo. Otherwise the logo shows the Bildd image, and the hover
        ' handlers below swap it.
        If KdspzL.KdNrBand = 0 Then KdSpLg.Visible = False Else KdSpLg.Image = KdspzL.Bildd



        ' Form6Az stays 0 until MouseUp records a position. Until then, the window opens offset 7
        ' right and 90 down from the main form's saved position.
        If Glvar.Form6Az = 0 Then
            Glvar.XForm6 = Glvar.XForm1 + 7
            Glvar.YForm6 = Glvar.YForm1 + 90
        End If
        Me.Left = Glvar.XForm6
        Me.Top = Glvar.YForm6

        Me.Refresh()

        einbl = 1

        THFSt8.Interval = 5
        THFSt8.Start()
        Me.Opacity = 0
  End Sub
    ''' <summary>
    ''' Fade trace: einbl goes from 1 to about 1.05, 1.10 and so on, with opacity following at 0.05,
    ''' 0.10 and so on. After 14 ticks einbl is about 1.98; the 15th tick raises it to about 2.08.
    ''' The 16th tick sees a value of at least 2, so it sets full opacity, parks einbl at 3.5 and
    ''' stops the timer. The outer test makes any later tick do nothing.
    ''' </summary>
    Private Sub THFSt8_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles THFSt8.Tick
        If einbl < 2.9 Then
            If einbl >= 2 And einbl < 2.9 Then
                Me.Opacity = 1
                einbl = 3.5
                THFSt8.Interval = 10000
                THFSt8.Stop()
            Else

                einbl = einbl * 1.05
                Me.Opacity = einbl - 1
                THFSt8.Interval = 5
            End If

        End If
    End Sub
    Private Sub Me_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        FensterBewegen = True
        differencePoint = e.Location
    End Sub
    Private Sub Me_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If FensterBewegen Then
            ' The new location is the old location minus the grab offset plus the cursor position.
            ' For example, grabbing at (10,5) and moving to (14,5) moves the window 4 pixels
            ' right.
            Dim NeuerPunkt As New Point(Me.Location.X - differencePoint.X + e.X, Me.Location.Y - differencePoint.Y + e.Y)
            Me.Location = NeuerPunkt
        End If
    End Sub
    Private Sub Me_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' Saves the position only when the window is not minimized, so the next Load reopens the
        ' window here instead of using the default offset.
        If WindowState <> FormWindowState.Minimized Then
            Glvar.Form6Az = 1
            Glvar.XForm6 = Me.Left
            Glvar.YForm6 = Me.Top
        End If
        FensterBewegen = False
    End Sub
    Private Sub CKClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CKClose.Click
        Me.Close()
    End Sub
    Private Sub CKClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CKClose.MouseEnter
        CKClose.BackgroundImage = My.Resources.C2
    End Sub

    Private Sub CKClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CKClose.MouseLeave
        CKClose.BackgroundImage = My.Resources.C1
    End Sub
    Private Sub fmStrategie_SizeChanged(sender As System.Object, e As System.EventArgs) Handles MyBase.SizeChanged
        ' Minimizing gives the window a tool-window border. Restoring or maximizing sets it back
        ' to Normal with no border, so the window can never stay maximized.
        If WindowState = FormWindowState.Minimized Then
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        Else
            If WindowState = FormWindowState.Normal Or WindowState = FormWindowState.Maximized Then
                WindowState = FormWindowState.Normal
                FormBorderStyle = Windows.Forms.FormBorderStyle.None
            End If
        End If
    End Sub
    Private Sub frmOPZerl_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Glvar.Frm6an = "n"c
    End Sub
    Private Sub CKMiniM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CKMiniM.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub CKMiniM_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CKMiniM.MouseEnter
        CKMiniM.BackgroundImage = My.Resources.M2
    End Sub

    Private Sub CKMiniM_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CKMiniM.MouseLeave
        CKMiniM.BackgroundImage = My.Resources.M1
    End Sub
    Private Sub frmOPZerl_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' When DPISkF is not 1, every hard-coded coordinate below is scaled through PageScale in
        ' pixel units.
        If Glvar.DPISkF <> 1 Then
            e.Graphics.PageScale = Glvar.DPISkF
            e.Graphics.PageUnit = GraphicsUnit.Pixel
        End If


        Dim xxx As Integer = 0
        Dim yyy As Integer = 0
        Dim Typ As Integer = 0
        Dim Atxt As String

        Dim zl As Integer

        Dim OW As Single
        Dim Delta As Single
        Dim Gamma As Single
        Dim Vega As Single
        Dim Theta As Single
        Dim vorzeichen As Single
        Dim Bz As Single

        Dim OWs, Deltas, Gammas, Vegas, Thetas As Single

        xxx = 67
        yyy = 37

        Typ = 1
        'Bezeichnungstext

        Call Zafld(xxx + 130, yyy, Typ, Txta.T_70f, e)

        Call Zafld(xxx + 575, yyy, Typ, Txta.T_70g, e)
        '__________________________________________________________________________________
        xxx = 62
        yyy = 62

        Using HPen As New Pen(Hblau1, 1)
            e.Graphics.DrawLine(HPen, xxx, yyy, xxx + 410, yyy)

            xxx = 540
            yyy = 62
            e.Graphics.DrawLine(HPen, xxx, yyy, xxx + 410, yyy)
        End Using
        '_________________________________________________________________________________
        xxx = 67
        yyy = 70
        Typ = 1

        'Bezeichnungstext 'griechische Buchstaben
        Call Zafld(xxx - 11, yyy, Typ, Txta.T_70a, e)
        Call Zafld(xxx + 90, yyy, Typ, Txta.T_70b, e)
        Call Zafld(xxx + 185, yyy, Typ, Txta.T_70c, e)
        Call Zafld(xxx + 288, yyy, Typ, Txta.T_70d, e)
        Call Zafld(xxx + 383, yyy, Typ, Txta.T_70e, e)

        xxx = 550
        yyy = 70
        Typ = 1

        'Bezeichnungstext 'griechische Buchstaben
        Call Zafld(xxx - 11, yyy, Typ, Txta.T_70a, e)
        Call Zafld(xxx + 90, yyy, Typ, Txta.T_70b, e)
        Call Zafld(xxx + 185, yyy, Typ, Txta.T_70c, e)
        Call Zafld(xxx + 288, yyy, Typ, Txta.T_70d, e)
        Call Zafld(xxx + 383, yyy, Typ, Txta.T_70e, e)

        OWs = 0
        Deltas = 0
        Gammas = 0
        Vegas = 0
        Thetas = 0

        xxx = 52
        yyy = 75
        zl = 1

        ' Visits slots 1 to 16. Row y is 75 plus slot times 25, so slot 1 is drawn at 100 and slot
        ' 16 at 475, above the totals rule at 505.
        Do
            If Glvar.ETra(zl) = "a" Then

                Dim Is1 As Single()
                ' Only indexes 1 to 4 of the result are read. Index 1 goes to dd, 2 to tt, 3 to vv
                ' and 4 to gg, which differs from the column order dd, gg, vv, tt used for
                ' display.
                Is1 = GSentwS.OPZerlegung(zl, Glvar.EOHdt(zl), Glvar.EOHdt(zl), Glvar.EIV(zl), Glvar.EOPC(zl), Glvar.EKU(zl), Glvar.ESt(zl))
                Dim ww, dd, gg, vv, tt As Single
                ' The first column comes from EPr, not from the OPZerlegung result.
                ww = Glvar.EPr(zl)
                dd = Is1(1)
                tt = Is1(2)
                vv = Is1(3)
                gg = Is1(4)

                ' A "b" in EObs negates every value in the row, including the scaled values and
                ' their share of the totals.
                If Glvar.EObs(zl) = "b" Then vorzeichen = -1 Else vorzeichen = 1
                dd = dd * vorzeichen
                ww = ww * vorzeichen
                gg = gg * vorzeichen
                vv = vv * vorzeichen
                tt = tt * vorzeichen

                ' Row number as Typ 2 text. Zafld right-aligns it so it ends about 2 pixels left
                ' of x 32. A one-digit number is drawn at x 24.
                Typ = 2
                Atxt = Format(zl, "0")
                Call Zafld(xxx - 20, yyy + zl * 25, Typ, Atxt, e)

                Typ = 3
                Atxt = Format(ww, "0.00")
                Call Zafld(xxx, yyy + zl * 25, Typ, Atxt, e)

                Atxt = Format(dd, "0.00")
                Call Zafld(xxx + 95, yyy + zl * 25, Typ, Atxt, e)

                Atxt = Format(gg, "0.00")
                Call Zafld(xxx + 190, yyy + zl * 25, Typ, Atxt, e)

                Atxt = Format(vv, "0.00")
                Call Zafld(xxx + 285, yyy + zl * 25, Typ, Atxt, e)

                Atxt = Format(tt, "0.00")
                Call Zafld(xxx + 380, yyy + zl * 25, Typ, Atxt, e)

                'Bezugsposition Kurs * deltar, gammar, vegar, thetar
                Bz = Glvar.EKA(zl) * Glvar.EBzvO

                OW = ww * Bz
                Delta = dd * Bz
                Gamma = gg * Bz
                Vega = vv * Bz
                Theta = tt * Bz

                Atxt = Format(OW, "0.00")
                Call Zafld(xxx + 485, yyy + zl * 25, Typ, Atxt, e)

                Atxt = Format(Delta, "0.00")
                Call Zafld(xxx + 580, yyy + zl * 25, Typ, Atxt, e)

                Atxt = Format(Gamma, "0.00")
                Call Zafld(xxx + 675, yyy + zl * 25, Typ, Atxt, e)

                Atxt = Format(Vega, "0.00")
                Call Zafld(xxx + 770, yyy + zl * 25, Typ, Atxt, e)

                Atxt = Format(Theta, "0.00")
                Call Zafld(xxx + 865, yyy + zl * 25, Typ, Atxt, e)

                ' Only the scaled right-block values are totalled. The left block has no totals
                ' row.
                OWs = OWs + OW
                Deltas = Deltas + Delta
                Gammas = Gammas + Gamma
                Vegas = Vegas + Vega
                Thetas = Thetas + Theta

            End If
            zl = zl + 1
        Loop Until zl = 17

        ' Totals line up under the right block's columns, since 52 + 485 = 537. If no slot was
        ' flagged, Typ is still 1 from the header code, so the zero totals are drawn as plain
        ' labels without cells.
        xxx = 537
        yyy = 515

        Atxt = Format(OWs, "0.00")
        Call Zafld(xxx, yyy, Typ, Atxt, e)

        Atxt = Format(Deltas, "0.00")
        Call Zafld(xxx + 95, yyy, Typ, Atxt, e)

        Atxt = Format(Gammas, "0.00")
        Call Zafld(xxx + 190, yyy, Typ, Atxt, e)

        Atxt = Format(Vegas, "0.00")
        Call Zafld(xxx + 285, yyy, Typ, Atxt, e)

        Atxt = Format(Thetas, "0.00")
        Call Zafld(xxx + 380, yyy, Typ, Atxt, e)

        xxx = 537
        yyy = 505
        Using HPen2 As New Pen(Hblau2, 1)
            e.Graphics.DrawLine(HPen2, xxx, yyy, xxx + 440, yyy)
        End Using

    End Sub
    Private Sub KdSpLg_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles KdSpLg.MouseEnter
        ' Re-reads the customer settings on every hover and shows the Bildh image. MouseLeave
        ' restores Bildd.
        Dim KdspzL As KundenspezEinstlngn.KdNrSpz
        KdspzL = KundenspezEinstlngn.KdspzfL()
        KdSpLg.Image = KdspzL.Bildh
    End Sub
    Private Sub KdSpLg_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles KdSpLg.MouseLeave
        Dim KdspzL As KundenspezEinstlngn.KdNrSpz
        KdspzL = KundenspezEinstlngn.KdspzfL()
        KdSpLg.Image = KdspzL.Bildd
    End Sub
    Private Sub KdSpLg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles KdSpLg.Click
        Dim KdspzL As KundenspezEinstlngn.KdNrSpz
        KdspzL = KundenspezEinstlngn.KdspzfL()
        ' An empty Link1 makes the logo click do nothing. Otherwise Process.Start opens the link.
        If KdspzL.Link1 <> "" Then
            System.Diagnostics.Process.Start(KdspzL.Link1)
        End If
    End Sub
    ''' <summary>
    ''' Draws one text element in the style chosen by Typ. Typ 1 is a left-aligned label at (xst,
    ''' yst+2). Typ 2 is text right-aligned to end near xst, because xxx is still 0 there. Typ 3 is
    ''' a framed 63 by 18 cell with right-aligned text inside. Any other Typ draws nothing.
    ''' </summary>
    Public Sub Zafld(ByVal xst As Integer, ByVal yst As Integer, ByVal Typ As Integer, ByVal Atxt As String, ByVal e As System.Windows.Forms.PaintEventArgs)


        Dim xxx, yyy As Integer

        ' Right alignment estimates 6 pixels per character from this length, not from a measured
        ' text width.
        Dim Leng As Integer = Len(Atxt)


        If Typ = 1 Then
            e.Graphics.DrawString(Atxt, Scht1a, Schf1a, xst, yst + 2)
        End If

        If Typ = 2 Then
            e.Graphics.DrawString(Atxt, Scht1a, Schf2a, xst + xxx - 2 - Leng * 6, yst + 2)
        End If

        If Typ = 3 Then
            xxx = 63
            yyy = 18

            Using HgBr As New SolidBrush(Hgf1), PHo As New Pen(HoRa1, 1), PVr As New Pen(VrRa1, 1), PHu As New Pen(HuRa1, 1), PVl As New Pen(VlRa1, 1)
                e.Graphics.FillRectangle(HgBr, xst, yst, xxx, yyy)
                e.Graphics.DrawLine(PHo, xst, yst, xst + xxx, yst)
                e.Graphics.DrawLine(PVr, xst + xxx, yst, xst + xxx, yst + yyy)
                e.Graphics.DrawLine(PHu, xst, yst + yyy, xst + xxx, yst + yyy)
                e.Graphics.DrawLine(PVl, xst, yst, xst, yst + yyy)
            End Using
            ' Example: "12.34" in a cell at xst 52 starts at 52 + 63 − 2 − 5×6 = 83, so the text
            ' ends near the cell's right edge.
            e.Graphics.DrawString(Atxt, Scht1a, Schf3a, xst + xxx - 2 - Leng * 6, yst + 2)
        End If
    End Sub

End Class
