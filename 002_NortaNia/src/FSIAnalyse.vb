''' <summary>
''' Shows a window that draws a table of up to 16 positions held in the shared Glvar state, with a
''' summary block and a track bar for moving through a range of days. Load places the form, sets the
''' track bar through FSIADafn, fades the window in with THFStAe and starts TFSIAnalyse, which
''' repaints every three seconds. The Paint handler fills the fields Schtp, Schf and TFHgf (font,
''' text brush, cell background) before each call to Zafld, which reads them to draw one cell.
''' Refakt is "a" while Load, FSIADafn, the track-bar handler or Paint run, and the timed repaint
''' and the hover tracking skip their work while it is set. Moving the pointer over an active row
''' highlights that row and shows its detail line, and a click freezes or releases that highlight.
''' </summary>
Public Class FSIAnalyse
    ''' <summary>
    ''' Busy flag: "a" while the form is loading, updating or painting. TFSIAnalyse_Tick and OPzaz
    ''' do nothing while it is "a", so a repaint never starts inside another update.
    ''' </summary>
    Dim Refakt As Char = "i"c
    ''' <summary>
    ''' "a" while the pointer is over an active row. Paint then fills row Kzlr with GrRf and shows
    ''' its detail line, and skips the per-row panfb backgrounds.
    ''' </summary>
    Dim Oazg As Char = "i"c
    ''' <summary>
    ''' Row number under the pointer, set by OPzaz. Only values from 1 to 16 are used for
    ''' highlighting.
    ''' </summary>
    Dim Kzlr As Int32 = 0
    ''' <summary>
    ''' Toggled by clicks while a row is highlighted. While it is "a", MouseMove no longer calls
    ''' OPzaz, so the highlighted row stays fixed until the next click.
    ''' </summary>
    Dim zefr As Char = "i"c 'links/rechts Eingabe
    ''' <summary>
    ''' Fade-in counter for THFStAe_Tick; the opacity is einbl - 1, so the starting value 1 means
    ''' fully transparent.
    ''' </summary>
    Dim einbl As Single = 0
    ''' <summary>
    ''' True between MouseDown and MouseUp; MouseMove then moves the form instead of tracking rows.
    ''' </summary>
    Dim FensterBewegen As Boolean = False
    ''' <summary>
    ''' Client point where the mouse button went down, kept so the form moves with the pointer and
    ''' does not jump.
    ''' </summary>
    Dim differencePoint As Point = New Point
    ''' <summary>
    ''' Fill for the highlighted row.
    ''' </summary>
    Dim GrRf As Color = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(104, Byte), Integer), CType(CType(107, Byte), Integer))
    ''' <summary>
    ''' Top, bottom, left and right border colours of the boxed cells that Zafld draws for Typ 2, 3
    ''' and 4.
    ''' </summary>
    Dim HoRa1 As Color = Color.FromArgb(CType(CType(175, Byte), Integer), CType(CType(175, Byte), Integer), CType(CType(175, Byte), Integer))
    Dim HuRa1 As Color = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    Dim VlRa1 As Color = Color.FromArgb(CType(CType(172, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(153, Byte), Integer))
    Dim VrRa1 As Color = Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
    ''' <summary>
    ''' Hgf1 is the normal cell background. For the row named by GrgrOPSystabw or GrgrIPSystabw,
    ''' Hgfgr marks a value of zero or more and Hgfrt a negative value.
    ''' </summary>
    Dim Hgf1 As Color = Color.FromArgb(CType(CType(236, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(255, Byte), Integer))
    Dim Hgfgr As Color = Color.FromArgb(CType(CType(183, Byte), Integer), CType(CType(247, Byte), Integer), CType(CType(155, Byte), Integer))
    Dim Hgfrt As Color = Color.FromArgb(CType(CType(248, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(170, Byte), Integer))
    ''' <summary>
    ''' Background that Zafld uses for the next boxed cell; Paint sets it before each call.
    ''' </summary>
    Dim TFHgf As Color
    Dim Scht1a As Font = New Font("Arial", 8, FontStyle.Regular)
    Dim Scht1b As Font = New Font("Arial", 12, FontStyle.Regular)
    ''' <summary>
    ''' Current font for Zafld. Scht1b is used for the title and Scht1a for everything else.
    ''' </summary>
    Dim Schtp As Font = Scht1a
    Dim Sfarbe1a As Color = Color.FromArgb(CType(CType(12, Byte), Integer), CType(CType(9, Byte), Integer), CType(CType(157, Byte), Integer))
    Dim SfarbeForm As Color = Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(213, Byte), Integer), CType(CType(217, Byte), Integer))
    Dim Schf1a As SolidBrush = New SolidBrush(SfarbeForm)
    Dim Schf2a As SolidBrush = New SolidBrush(SfarbeForm)
    ''' <summary>
    ''' Schf3a is the normal text brush. Schf4a is used for negative values and for SELL rows.
    ''' </summary>
    Dim Schf3a As SolidBrush = New SolidBrush(Glvar.Vsf)
    Dim Schf4a As SolidBrush = New SolidBrush(Glvar.Vfbr)
    ''' <summary>
    ''' Text brush that Zafld uses for the next cell. Paint sets it before each call, and Zafld may
    ''' overwrite it.
    ''' </summary>
    Dim Schf As SolidBrush
    ''' <summary>
    ''' Colour of the divider lines under the column group headings.
    ''' </summary>
    Dim Hblau1 As Color = Color.FromArgb(CType(CType(188, Byte), Integer), CType(CType(203, Byte), Integer), CType(CType(230, Byte), Integer))
    Dim Hblau2 As Color = Color.FromArgb(CType(CType(116, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(212, Byte), Integer))
    ''' <summary>
    ''' Per-row fill taken from Ausgabe.panfb while no row is highlighted.
    ''' </summary>
    Dim Grfb As Color
    ''' <summary>
    ''' Refakt stays "a" for the whole setup so the timers and the hover code cannot repaint
    ''' half-built state. Glvar.FrmFSIAnalyse is marked "a" here and reset to "n" on closing, and
    ''' the refresh timer checks that flag.
    ''' </summary>
    Private Sub FSIAnalyse_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Zllbl.Text = CStr(Glvar.AnzOTs)
        Me.Text = CStr(Glvar.AnzOTs) & "  " & Me.Text
        Refakt = "a"c

        Glvar.FrmFSIAnalyse = "a"c

        ' Sets the track bar and its date label from the current value Glvar.GP9Rz before the form
        ' is shown.
        FSIADafn(Glvar.GP9Rz)

        ' FSIAnalyseAz stays 0 until the user first releases the mouse over this form. Until then
        ' the form opens 8 and 40 pixels right of and below Form1, and afterwards it reuses the
        ' stored position.
        If Glvar.FSIAnalyseAz = 0 Then 'Historie ist leer
            Glvar.XFSIAnalyse = Glvar.XForm1 + 8
            Glvar.YFSIAnalyse = Glvar.YForm1 + 40
        End If
        Me.Left = Glvar.XFSIAnalyse
        Me.Top = Glvar.YFSIAnalyse

        ' The customer logo is hidden when KdNrBand is 0; otherwise its normal image Bildd is
        ' shown.
        Dim KundSpez As KundenspezEinstlngn.KdNrSpz = KundenspezEinstlngn.KdspzfL()
        If KundSpez.KdNrBand = 0 Then 'alle anderen Kunden
            KdSpLg.Visible = False
        Else
            KdSpLg.Image = KundSpez.Bildd
        End If

        Me.Refresh()
        ' With einbl at 1, the first fade tick gives an opacity of 0.05. Opacity is set to 0 right
        ' after the timer starts, which is before the first tick can run, so the form starts
        ' invisible.
        einbl = 1
        THFStAe.Interval = 5
        THFStAe.Start()

        Me.Opacity = 0
        ' Periodic repaint every 3000 ms; see TFSIAnalyse_Tick.
        TFSIAnalyse.Interval = 3000
        TFSIAnalyse.Start()
        Refakt = "i"c
    End Sub
    ''' <summary>
    ''' Stops and disposes both timers and resets the shared flags, so a later TFSIAnalyse tick or
    ''' other code sees the form as closed ("n"). GSentw.GSeagb is called only when Glvar.GSentwFl
    ''' is "a".
    ''' </summary>
    Private Sub FSIAnalyse_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing
        Refakt = "i"c
        zefr = "i"c
        TFSIAnalyse.Stop()
        TFSIAnalyse.Dispose()
        THFStAe.Dispose()
        Glvar.GP9FlDAe = "i"c
        Glvar.FrmFSIAnalyse = "n"c
        If Glvar.GSentwFl = "a"c Then
            GSentw.GSeagb()
        End If
    End Sub
    ''' <summary>
    ''' Each 5 ms tick multiplies einbl by 1.05 and sets the opacity to einbl - 1. Traced: tick 1
    ''' gives 1.05 (opacity 0.05) and tick 14 gives about 1.98 (opacity 0.98). Tick 15 gives about
    ''' 2.08, and tick 16 then finds einbl &gt;= 2, sets opacity 1, parks einbl at 3.5 and stops the
    ''' timer. The first branch does nothing for any later tick.
    ''' </summary>
    Private Sub THFStAe_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles THFStAe.Tick
        If einbl >= 2.9 Then
        ElseIf einbl >= 2 And einbl < 2.9 Then
            Me.Opacity = 1
            einbl = 3.5
            THFStAe.Interval = 10000
            THFStAe.Stop()
            Exit Sub
        Else
            einbl = CType((einbl * 1.05), Single)
            Me.Opacity = einbl - 1
            THFStAe.Interval = 5
        End If
    End Sub
    ''' <summary>
    ''' Does nothing while Refakt is "a". The timer is stopped while DoEvents and Refresh run, so a
    ''' tick cannot re-enter during that time, and it is started again afterwards. Once
    ''' FrmFSIAnalyse is "n", the timer stops for good.
    ''' </summary>
    Private Sub TFSIAnalyse_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles TFSIAnalyse.Tick
        If Glvar.FrmFSIAnalyse = "n"c Then
            TFSIAnalyse.Stop()
        ElseIf Refakt <> "a"c Then
            TFSIAnalyse.Stop()
            Application.DoEvents()
            Me.Refresh()
            Application.DoEvents()
            TFSIAnalyse.Start()
        End If
    End Sub
    Private Sub FSIAnalyse_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown
        FensterBewegen = True
        differencePoint = e.Location
    End Sub
    ''' <summary>
    ''' The form moves by the pointer's offset from the grabbed point. Example: grabbed at client
    ''' point (10,5) and the pointer now at client (15,8), so the form moves 5 right and 3 down, and
    ''' the grabbed point is back under the pointer.
    ''' </summary>
    Private Sub FSIAnalyse_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseMove
        If FensterBewegen Then
            Dim newX As Integer = Me.Location.X - differencePoint.X + e.X
            Dim newY As Integer = Me.Location.Y - differencePoint.Y + e.Y
            Me.Location = New Point(newX, newY)
        Else
            ' Hover tracking runs only while no drag is active and the highlight is not frozen by
            ' zefr.
            If zefr <> "a"c Then
                OPzaz()
            End If
        End If
    End Sub
    Private Sub FSIAnalyse_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseUp
        ' A minimized form does not report its normal Left and Top, so the position is saved only
        ' when the form is not minimized. Load reads these values the next time it opens the form.
        If Me.WindowState <> FormWindowState.Minimized Then
            Glvar.FSIAnalyseAz = 1
            Glvar.XFSIAnalyse = Me.Left
            Glvar.YFSIAnalyse = Me.Top
        End If
        FensterBewegen = False
    End Sub
    Private Sub CKClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CKClose.Click
        Me.Close()
    End Sub
    Private Sub CKClose_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles CKClose.MouseEnter
        Me.CKClose.BackgroundImage = My.Resources.C2
    End Sub
    Private Sub CKClose_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles CKClose.MouseLeave
        Me.CKClose.BackgroundImage = My.Resources.C1
    End Sub
    ''' <summary>
    ''' When minimized, the form gets a tool-window border so it has a title bar. Restoring or
    ''' maximizing forces Normal with no border, so maximizing is undone at once.
    ''' </summary>
    Private Sub FSIAnalyse_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        ElseIf Me.WindowState = Windows.Forms.FormWindowState.Normal Or Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = Windows.Forms.FormWindowState.Normal
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        End If
    End Sub
    Private Sub CKMiniM_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CKMiniM.Click
        Me.WindowState = Windows.Forms.FormWindowState.Minimized
    End Sub
    Private Sub CKMiniM_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles CKMiniM.MouseEnter
        Me.CKMiniM.BackgroundImage = My.Resources.M2
    End Sub
    Private Sub CKMiniM_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles CKMiniM.MouseLeave
        Me.CKMiniM.BackgroundImage = My.Resources.M1
    End Sub
    ''' <summary>
    ''' The track-bar value is passed to GSentw.GP9S1Al as it stands. FSIADafn sets that value to
    ''' GP9Sysl - Rlz, so it runs opposite to Rlz.
    ''' </summary>
    Private Sub DAeTr1_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DAeTr1.ValueChanged
        Dim AktRlz As Int32
        Refakt = "a"c
        AktRlz = Me.DAeTr1.Value
        GSentw.GP9S1Al(AktRlz)
        Refakt = "i"c
    End Sub
    ''' <summary>
    ''' Sets the track bar to GP9Sysl - Rlz, clamped to 0..GP9Sysl. Assigning Value raises
    ''' ValueChanged when the value changes, which calls GSentw.GP9S1Al again. It then moves the
    ''' label DAeTr1D above the matching thumb position and colours it against the thresholds in
    ''' GVflist.
    ''' </summary>
    Public Sub FSIADafn(ByVal Rlz As Int32)
        'Aktulistdatei ist geöffnet

        Dim Ausgbrlz As Int32
        Refakt = "a"c
        Ausgbrlz = Glvar.GP9Sysl - Rlz
        If Ausgbrlz < 0 Then Ausgbrlz = 0
        If Ausgbrlz > Glvar.GP9Sysl Then Ausgbrlz = Glvar.GP9Sysl
        Me.DAeTr1.Minimum = 0
        Me.DAeTr1.Maximum = Glvar.GP9Sysl
        Me.DAeTr1.Value = Ausgbrlz
        Dim deX, deY, deBt As Integer
        deX = Me.DAeTr1.Location.X
        deY = Me.DAeTr1.Location.Y
        deBt = Me.DAeTr1.Size.Width
        Dim rx0tr As Int32
        Dim raddif As Single
        Dim chrx0D As Int32
        ' The usable track runs from 50 pixels inside the left edge to 50 pixels inside the right
        ' edge, and raddif is pixels per step. Example: deX=100, deBt=600, GP9Sysl=100, Rlz=30
        ' gives rx0tr=150 and raddif=5.01. chrx0D is then CInt(150 + 5.01*70 - 48) = 453; the 48
        ' moves the label left so it sits roughly centred over the thumb.
        rx0tr = deX + 50 'Startpunkt 0 Rlz ( Nullpunktverschiebung
        raddif = (deX + deBt - 50 - rx0tr + 1) / (Glvar.GP9Sysl) 'Laufvariable
        chrx0D = CInt(rx0tr + raddif * (Glvar.GP9Sysl - Rlz) - 48)
        ' The label sits 16 scaled pixels above the track bar.
        Me.DAeTr1D.Location = New Point(chrx0D, deY - CInt(16 * Glvar.DPISkF))
        Me.DAeTr1D.Text = IORtn.DItS(Glvar.GP9PD, 7) & " - " & Format(Rlz, "##0")
        ' The thresholds are tested in ascending order, and the first one that GP9PD does not
        ' exceed picks the colour. Above all three, the label keeps its previous colour.
        If Glvar.GP9PD <= Glvar.GVflist(0) Then
            Me.DAeTr1D.ForeColor = Glvar.Bgw
        ElseIf Glvar.GP9PD <= Glvar.GVflist(1) Then
            Me.DAeTr1D.ForeColor = Glvar.Vhgn
        ElseIf Glvar.GP9PD <= Glvar.GVflist(2) Then
            Me.DAeTr1D.ForeColor = Glvar.Vhgb
        End If
        Me.Refresh()
        Refakt = "i"c
    End Sub
    ''' <summary>
    ''' Jumps to the nearer end of the range. Example: with GP9Sysl=100 and GP9Rz=40, 40 &lt;= 50,
    ''' so 0 is passed; with GP9Rz=60, 100 is passed.
    ''' </summary>
    Private Sub DAeTr1D_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DAeTr1D.Click
        If Glvar.GP9Rz <= (Glvar.GP9Sysl / 2) Then
            GSentw.GP9S1Al(0)
        Else
            GSentw.GP9S1Al(Glvar.GP9Sysl)
        End If
    End Sub
    ''' <summary>
    ''' Finds which table row is under the pointer and sets Oazg and Kzlr. Pointer coordinates are
    ''' divided by DPISkF so they match the unscaled coordinates used in Paint. Leaving the area or
    ''' moving onto an inactive row repaints only when a highlight was actually shown, while each
    ''' move over an active row repaints.
    ''' </summary>
    Private Sub OPzaz()
        If Refakt = "a"c Then Exit Sub
        Dim MPosx As Int32 = CInt((Control.MousePosition.X - Me.Location.X) / Glvar.DPISkF)
        Dim MPosy As Int32 = CInt((Control.MousePosition.Y - Me.Location.Y) / Glvar.DPISkF)
        ' Hit area: x from 1 to 135 (the number and first value columns) and y from 129 to 544
        ' (the row block).
        If MPosy < 129 Or MPosy > 544 Or MPosx < 1 Or MPosx > 135 Then
            If Oazg = "a"c Then
                Oazg = "i"c
                Me.Refresh()
            End If
            Exit Sub
        End If
        ' Rows are 25 units high, and row 1 is centred near y=149. Example: y=200 gives 1 + 51/25
        ' = 3.04, so row 3, which Paint fills from y 187 to 212. CInt rounds to the nearest even
        ' number on .5, and results of 0 or 17 at the edges leave Oazg unchanged.
        Kzlr = CInt(1 + (MPosy - 149) / 25)
        If Kzlr < 1 Or Kzlr > 16 Then Exit Sub
        If Glvar.ETraa(Kzlr) <> "a"c Then
            If Oazg = "a"c Then
                Oazg = "i"c
                Me.Refresh()
            End If
            Exit Sub
        End If
        Oazg = "a"c
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' A click changes zefr only while a row is highlighted, so clicking empty space never freezes
    ''' the view.
    ''' </summary>
    Private Sub FSIAnalyse_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Click
        If Oazg <> "i"c Then
            If zefr = "i"c Then
                zefr = "a"c
            Else
                zefr = "i"c
            End If
        End If
    End Sub
    ''' <summary>
    ''' Draws the whole table on every repaint. Once DPISkF is applied as PageScale, all coordinates
    ''' below are unscaled design units. Each Zafld call reads the Schtp, Schf and TFHgf values set
    ''' just before it, so these assignments must stay in front of their call.
    ''' </summary>
    Private Sub FSIAnalyse_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        Refakt = "a"c
        If Glvar.DPISkF <> 1 Then
            e.Graphics.PageScale = Glvar.DPISkF
            e.Graphics.PageUnit = GraphicsUnit.Pixel
        End If
        Dim xst As Int32 = 0
        Dim yst As Int32 = 0
        Dim Typ As Int32
        Dim lrm As Char
        Dim Atxt As String
        Dim i As Int32
        Dim Zwrt As String
        Dim Zwdbl As Double
        Dim Zwsgl, Zwsgl2, Zwsgl3, Zwsgl4 As Single

        ' The title is chosen from three texts: GP6Smai first, then GP9FlSml, otherwise TSA_12.
        ' All three are centred at x=505.
        If Glvar.GP6Smai = "a"c Then
            Typ = 1
            Schtp = Scht1b
            Schf = Schf3a
            TFHgf = Hgf1
            Atxt = Txta.TSA_10
            lrm = "m"c
            Zafld(xst + 505, yst + 25, Typ, Atxt, lrm, i, e)
        ElseIf Glvar.GP9FlSml = "a"c Then
            Typ = 1
            Schtp = Scht1b
            Schf = Schf3a
            TFHgf = Hgf1
            Atxt = Txta.TSA_11
            lrm = "m"c
            Zafld(xst + 505, yst + 25, Typ, Atxt, lrm, i, e)
        Else
            Typ = 1
            Schtp = Scht1b
            Schf = Schf3a
            TFHgf = Hgf1
            Atxt = Txta.TSA_12
            lrm = "m"c
            Zafld(xst + 505, yst + 25, Typ, Atxt, lrm, i, e)
        End If
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Txta.TSA_20
        lrm = "l"c
        Zafld(xst + 120, yst + 65, Typ, Atxt, lrm, i, e)
        ' One pen draws the four divider lines under the column group headings at y=90; each line
        ' spans its group's columns.
        Dim hbp As New Pen(Hblau1, 1)
        e.Graphics.DrawLine(hbp, xst + 30, yst + 90, xst + 485, yst + 90)

        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Txta.TSA_21
        lrm = "l"c
        Zafld(xst + 540, yst + 65, Typ, Atxt, lrm, i, e)
        e.Graphics.DrawLine(hbp, xst + 500, yst + 90, xst + 662, yst + 90)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Txta.TSA_22
        lrm = "l"c
        Zafld(xst + 760, yst + 65, Typ, Atxt, lrm, i, e)
        e.Graphics.DrawLine(hbp, xst + 677, yst + 90, xst + 926, yst + 90)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Txta.TSA_23
        lrm = "l"c
        Zafld(xst + 939, yst + 65, Typ, Atxt, lrm, i, e)
        e.Graphics.DrawLine(hbp, xst + 941, yst + 90, xst + 984, yst + 90)
        hbp.Dispose()

        ' Column headings at y=100; each x is the centre of the column below it.
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Txta.TSA_24
        lrm = "m"c
        Zafld(xst + 67, yst + 100, Typ, Atxt, lrm, i, e)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Txta.TSA_25
        lrm = "m"c
        Zafld(xst + 155, yst + 100, Typ, Atxt, lrm, i, e)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Txta.TSA_26
        lrm = "m"c
        Zafld(xst + 244, yst + 100, Typ, Atxt, lrm, i, e)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Txta.TSA_27
        lrm = "m"c
        Zafld(xst + 333, yst + 100, Typ, Atxt, lrm, i, e)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Txta.TSA_28
        lrm = "m"c
        Zafld(xst + 406, yst + 100, Typ, Atxt, lrm, i, e)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Txta.TSA_29
        lrm = "m"c
        Zafld(xst + 464, yst + 100, Typ, Atxt, lrm, i, e)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Txta.TSA_30
        lrm = "m"c
        Zafld(xst + 523, yst + 100, Typ, Atxt, lrm, i, e)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Txta.TSA_31
        lrm = "m"c
        Zafld(xst + 582, yst + 100, Typ, Atxt, lrm, i, e)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Txta.TSA_32
        lrm = "m"c
        Zafld(xst + 641, yst + 100, Typ, Atxt, lrm, i, e)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Txta.TSA_33
        lrm = "m"c
        Zafld(xst + 713, yst + 100, Typ, Atxt, lrm, i, e)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Txta.TSA_34
        lrm = "m"c
        Zafld(xst + 802, yst + 100, Typ, Atxt, lrm, i, e)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Txta.TSA_35
        lrm = "m"c
        Zafld(xst + 890, yst + 100, Typ, Atxt, lrm, i, e)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Txta.TSA_36
        lrm = "m"c
        Zafld(xst + 964, yst + 100, Typ, Atxt, lrm, i, e)

        ' Summary block under the table: labels at x=56 and x=270, values at x=165 (left aligned)
        ' and x=415 (right aligned), on rows 15 units apart from y=560.
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Txta.TSA_50
        lrm = "l"c
        Zafld(xst + 56, yst + 560, Typ, Atxt, lrm, i, e)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = IORtn.DItS(Glvar.GP9PD, 7)
        lrm = "l"c
        Zafld(xst + 165, yst + 560, Typ, Atxt, lrm, i, e)

        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Txta.TSA_51
        lrm = "l"c
        Zafld(xst + 56, yst + 575, Typ, Atxt, lrm, i, e)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = IORtn.STSk(Glvar.EBrse, 1)
        lrm = "l"c
        Zafld(xst + 165, yst + 575, Typ, Atxt, lrm, i, e)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Txta.TSA_52
        lrm = "l"c
        Zafld(xst + 56, yst + 590, Typ, Atxt, lrm, i, e)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = IORtn.STSk(Glvar.EMarkt, 1)
        lrm = "l"c
        Zafld(xst + 165, yst + 590, Typ, Atxt, lrm, i, e)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Txta.TSA_53
        lrm = "l"c
        Zafld(xst + 56, yst + 605, Typ, Atxt, lrm, i, e)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Format(Glvar.HDUl, "0.00")
        ' An HDUl of 0 replaces this value and the next three with "- - -".
        If Glvar.HDUl = 0 Then Atxt = "- - -"
        lrm = "l"c
        Zafld(xst + 165, yst + 605, Typ, Atxt, lrm, i, e)

        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Txta.TSA_60
        lrm = "l"c
        Zafld(xst + 270, yst + 560, Typ, Atxt, lrm, i, e)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Format(Glvar.GrHeGV, "0.00")
        If Glvar.HDUl = 0 Then Atxt = "- - -"
        lrm = "r"c
        Zafld(xst + 415, yst + 560, Typ, Atxt, lrm, i, e)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Txta.TSA_61
        lrm = "l"c
        Zafld(xst + 270, yst + 575, Typ, Atxt, lrm, i, e)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Format(Glvar.GrMHeGV, "0.00")
        If Glvar.HDUl = 0 Then Atxt = "- - -"
        lrm = "r"c
        Zafld(xst + 415, yst + 575, Typ, Atxt, lrm, i, e)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Txta.TSA_62
        lrm = "l"c
        Zafld(xst + 270, yst + 590, Typ, Atxt, lrm, i, e)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Format(Glvar.GrMHegpr, "0.00")
        ' A negative value is drawn with Schf4a, but not when HDUl is 0 and the value is replaced
        ' by dashes.
        If Glvar.GrMHegpr < 0 Then
            Schf = Schf4a
        Else
            Schf = Schf3a
        End If
        If Glvar.HDUl = 0 Then
            Atxt = "- - -"
            Schf = Schf3a
        End If
        lrm = "r"c
        Zafld(xst + 415, yst + 590, Typ, Atxt, lrm, i, e)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Txta.TSA_63
        lrm = "l"c
        Zafld(xst + 270, yst + 605, Typ, Atxt, lrm, i, e)
        Typ = 1
        Schtp = Scht1a
        Schf = Schf3a
        TFHgf = Hgf1
        Atxt = Format(Glvar.GrSuaAbw, "0.00")
        If Glvar.HDUl = 0 Then
            Atxt = "- - -"
            Schf = Schf3a
        End If
        lrm = "r"c
        Zafld(xst + 415, yst + 605, Typ, Atxt, lrm, i, e)
        ' Rows are 25 units apart: row i's text starts at y = 115 + 25*i, so row 1 sits at 140,
        ' and its fill starts 3 units higher.
        Dim Poszei As Int32 = 115
        Dim ggDHE As Char = "i"c
        ' The row values are shown only when GP6Heai is "a" and HDUl > 0. Otherwise every value
        ' cell below gets empty text, which Zafld draws as "- - -".
        If Glvar.GP6Heai = "a"c And Glvar.HDUl > 0 Then
            ggDHE = "a"c
        Else
            ggDHE = "i"c
        End If

        For i = 1 To 16
            ' Only rows whose ETraa entry is "a" are drawn; the others stay blank, and OPzaz will
            ' not highlight them.
            If Glvar.ETraa(i) = "a"c Then
                ' Per-row background from Ausgabe.panfb, used only when GSeGtgai is "a" and no row
                ' is highlighted.
                If Glvar.ETraa(i) = "a"c And Glvar.GSeGtgai = "a"c And Oazg = "i"c Then
                    Grfb = Ausgabe.panfb(i)
                    Using rb As New SolidBrush(Grfb)
                        e.Graphics.FillRectangle(rb, 24, Poszei + yst - 3 + i * 25, 968, 25)
                    End Using
                End If
                ' The highlighted row gets the GrRf fill and a detail line in a Typ 2 box at
                ' (441,559), which covers the summary block. Example: EObs "b", EKA 2, EOPC "C",
                ' ESt 105.5 builds "  BUY   2   x   CALL   105.5   Exp. " followed by the EVT
                ' date. SELL lines use Schf4a.
                If Glvar.ETraa(i) = "a"c And Oazg = "a"c And i = Kzlr Then
                    Using rb As New SolidBrush(GrRf)
                        e.Graphics.FillRectangle(rb, 24, Poszei + yst - 3 + i * 25, 968, 25)
                    End Using
                    If Glvar.EObs(i) = "b"c Then
                        Zwrt = "  BUY   "
                    Else
                        Zwrt = "  SELL   "
                    End If
                    Atxt = Zwrt
                    Zwrt = Format(Glvar.EKA(i), "####")
                    Atxt = Atxt & Zwrt & "   x   "
                    If Glvar.EOPC(i) = "C"c Then
                        Zwrt = "CALL   "
                    Else
                        Zwrt = "PUT   "
                    End If
                    Atxt = Atxt & Zwrt

                    Zwrt = Format(Glvar.ESt(i), "####0.##")
                    Atxt = Atxt & Zwrt
                    Zwrt = "   Exp. " & IORtn.DItS(Glvar.EVT(i), 7)
                    Atxt = Atxt & Zwrt
                    Typ = 2
                    TFHgf = Hgf1
                    Schtp = Scht1a
                    Schf = Schf3a
                    If Glvar.EObs(i) = "b"c Then
                        Schf = Schf3a
                    Else
                        Schf = Schf4a
                    End If
                    Zafld(441, 559, Typ, Atxt, "m"c, i, e)
                End If
                TFHgf = Hgf1
                Schf = Schf3a
                Schtp = Scht1a
                Atxt = Format(i, "0")
                Typ = 1
                Zafld(xst + 20, Poszei + yst + i * 25, Typ, Atxt, "r"c, i, e) 'Nummer
                Typ = 3
                ' Column 1 shows ESH. The value is kept as a Single in Zwsgl because the next two
                ' columns are computed from it.
                Zwdbl = Glvar.ESH(i)
                Zwsgl = CSng(Zwdbl)
                Atxt = Format(Zwsgl, "0.00")
                TFHgf = Hgf1
                Schtp = Scht1a
                Schf = Schf3a
                If ggDHE = "i"c Then
                    Atxt = ""
                    Schf = Schf3a
                End If
                Zafld(xst + 30, Poszei + yst + i * 25, Typ, Atxt, "r"c, i, e) 'Haltedauer bis
                ' Zwsgl2 and Zwsgl3 are differences from ESH. They must be computed before Zwsgl
                ' is reused at the percentage step. Example: ESH 10, GrMHeOPr 4, GrHeOPr 7 gives 6
                ' and 3.
                Zwsgl2 = Zwsgl - Glvar.GrMHeOPr(i) 'Gewinn/Verlust
                Typ = 3
                Atxt = Format(Zwsgl2, "0.00")
                TFHgf = Hgf1
                Schtp = Scht1a
                Schf = Schf3a
                If ggDHE = "i"c Then
                    Atxt = ""
                    Schf = Schf3a
                End If
                Zafld(xst + 30 + 73 + 15, Poszei + yst + i * 25, Typ, Atxt, "r"c, i, e)
                Zwsgl3 = Zwsgl - Glvar.GrHeOPr(i) 'Gewinn/Verlust
                Typ = 3
                Atxt = Format(Zwsgl3, "0.00")
                TFHgf = Hgf1
                Schtp = Scht1a
                Schf = Schf3a
                If ggDHE = "i"c Then
                    Atxt = ""
                    Schf = Schf3a
                End If
                Zafld(xst + 30 + 176, Poszei + yst + i * 25, Typ, Atxt, "r"c, i, e)
                ' Zwsgl2 - Zwsgl3 equals GrHeOPr - GrMHeOPr; with the example above it is 3. It is
                ' drawn in Schf4a when negative, and on a tinted background in the row named by
                ' GrgrOPSystabw.
                Zwsgl4 = Zwsgl2 - Zwsgl3 'Gewinn/Verlust
                Typ = 3
                Atxt = Format(Zwsgl4, "0.00")
                TFHgf = Hgf1
                Schtp = Scht1a
                Schf = Schf3a
                If Glvar.GrgrOPSystabw = i Then
                    If Zwsgl4 >= 0 Then
                        TFHgf = Hgfgr
                    Else
                        TFHgf = Hgfrt
                    End If
                End If
                If Zwsgl4 < 0 Then
                    Schf = Schf4a
                Else
                    Schf = Schf3a
                End If
                If ggDHE = "i"c Then
                    Atxt = ""
                    Schf = Schf3a
                    TFHgf = Hgf1
                End If
                Zafld(xst + 30 + 264, Poszei + yst + i * 25, Typ, Atxt, "r"c, i, e)
                ' Zwsgl4 as a percentage of |ESH|. Example: 100*3/10 = 30.00. A |ESH| of 0.01 or
                ' less shows 0, which avoids dividing by zero or by a tiny number.
                If Math.Abs(Zwsgl) > 0.01 Then
                    Zwsgl = 100 * Zwsgl4 / Math.Abs(Zwsgl)
                Else
                    Zwsgl = 0
                End If
                Typ = 4
                Atxt = Format(Zwsgl, "0.00")
                TFHgf = Hgf1
                Schtp = Scht1a
                Schf = Schf3a
                If Zwsgl4 < 0 Then
                    Schf = Schf4a
                Else
                    Schf = Schf3a
                End If
                If ggDHE = "i"c Then
                    Atxt = ""
                    Schf = Schf3a
                End If
                Zafld(xst + 30 + 352, Poszei + yst + i * 25, Typ, Atxt, "r"c, i, e)
                ' First the per-unit size |Zwsgl3/EKA|, then |Zwsgl4| divided by it. Example: EKA
                ' 2, Zwsgl3 3 gives 1.5, and Zwsgl4 3 gives 2.00. When EKA or Zwsgl3 is zero the
                ' result is 0, so no division by zero occurs.
                If Glvar.EKA(i) <> 0 AndAlso Zwsgl3 <> 0 Then
                    Zwsgl = CSng(Math.Abs(Zwsgl3 / Glvar.EKA(i)))
                    Zwsgl = CSng(Math.Abs(Zwsgl4 / Zwsgl))
                Else
                    Zwsgl = 0
                End If
                Typ = 4
                Atxt = Format(Zwsgl, "0.00")
                TFHgf = Hgf1
                Schtp = Scht1a
                Schf = Schf3a
                If ggDHE = "i"c Then
                    Atxt = ""
                    Schf = Schf3a
                End If
                Zafld(xst + 30 + 352 + 59, Poszei + yst + i * 25, Typ, Atxt, "r"c, i, e)

                ' The next three Typ 4 columns are spaced 59 units apart: GrMHeIV, GrHeIV and
                ' their difference GrHeIV - GrMHeIV. Zwsgl4 is reused here, so the earlier Zwsgl4
                ' results must already be drawn.
                Zwsgl = Glvar.GrMHeIV(i)
                Typ = 4
                Atxt = Format(Zwsgl, "0.00")
                TFHgf = Hgf1
                Schtp = Scht1a
                Schf = Schf3a
                If ggDHE = "i"c Then
                    Atxt = ""
                    Schf = Schf3a
                End If
                Zafld(xst + 30 + 352 + 118, Poszei + yst + i * 25, Typ, Atxt, "r"c, i, e)

                Zwsgl4 = Glvar.GrHeIV(i)
                Typ = 4
                Atxt = Format(Zwsgl4, "0.00")
                TFHgf = Hgf1
                Schtp = Scht1a
                Schf = Schf3a
                If ggDHE = "i"c Then
                    Atxt = ""
                    Schf = Schf3a
                End If
                Zafld(xst + 30 + 352 + 177, Poszei + yst + i * 25, Typ, Atxt, "r"c, i, e)
                Zwsgl4 = Zwsgl4 - Zwsgl 'Gewinn/Verlust
                Typ = 4
                Atxt = Format(Zwsgl4, "0.00")
                TFHgf = Hgf1
                Schtp = Scht1a
                ' The tint for this difference uses GrgrIPSystabw, not GrgrOPSystabw.
                If Glvar.GrgrIPSystabw = i Then
                    If Zwsgl4 >= 0 Then
                        TFHgf = Hgfgr
                    Else
                        TFHgf = Hgfrt
                    End If
                End If
                If Zwsgl4 < 0 Then
                    Schf = Schf4a
                Else
                    Schf = Schf3a
                End If
                If ggDHE = "i"c Then
                    Atxt = ""
                    Schf = Schf3a
                    TFHgf = Hgf1
                End If
                Zafld(xst + 30 + 352 + 236, Poszei + yst + i * 25, Typ, Atxt, "r"c, i, e)

                ' The last four columns: |EPr| and the two per-unit values Zwsgl2 and Zwsgl3
                ' divided by EKA and EBzvO, 88 units apart, then GrHeMOPrd at x=941.
                Zwsgl = Math.Abs(Glvar.EPr(i))
                Typ = 3
                Atxt = Format(Zwsgl, "0.00")
                TFHgf = Hgf1
                Schtp = Scht1a
                Schf = Schf3a
                If ggDHE = "i"c Then
                    Atxt = ""
                    Schf = Schf3a
                End If
                Zafld(xst + 30 + 647, Poszei + yst + i * 25, Typ, Atxt, "r"c, i, e)
                Zwsgl = CSng(Math.Abs(Zwsgl2 / Glvar.EKA(i) / Glvar.EBzvO))
                Typ = 3
                Atxt = Format(Zwsgl, "0.00")
                TFHgf = Hgf1
                Schtp = Scht1a
                Schf = Schf3a
                If ggDHE = "i"c Then
                    Atxt = ""
                    Schf = Schf3a
                End If
                Zafld(xst + 30 + 647 + 88, Poszei + yst + i * 25, Typ, Atxt, "r"c, i, e)

                Zwsgl = CSng(Math.Abs(Zwsgl3 / Glvar.EKA(i) / Glvar.EBzvO))
                Typ = 3
                Atxt = Format(Zwsgl, "0.00")
                TFHgf = Hgf1
                Schtp = Scht1a
                Schf = Schf3a
                If ggDHE = "i"c Then
                    Atxt = ""
                    Schf = Schf3a
                End If
                Zafld(xst + 30 + 647 + 176, Poszei + yst + i * 25, Typ, Atxt, "r"c, i, e)

                Zwsgl2 = Glvar.GrHeMOPrd(i)
                Typ = 4
                Atxt = Format(Zwsgl2, "0.00")
                TFHgf = Hgf1
                Schtp = Scht1a
                ' GrHeMOPrd is tinted in the same row as the Zwsgl4 column, the row named by
                ' GrgrOPSystabw.
                If Glvar.GrgrOPSystabw = i Then
                    If Zwsgl2 >= 0 Then
                        TFHgf = Hgfgr
                    Else
                        TFHgf = Hgfrt
                    End If
                End If
                If Zwsgl2 < 0 Then
                    Schf = Schf4a
                Else
                    Schf = Schf3a
                End If
                If ggDHE = "i"c Then
                    Atxt = ""
                    Schf = Schf3a
                    TFHgf = Hgf1
                End If

                Zafld(xst + 30 + 911, Poszei + yst + i * 25, Typ, Atxt, "r"c, i, e)

            End If
        Next
        Refakt = "i"c
    End Sub
    ''' <summary>
    ''' The hover image Bildh and the normal image Bildd are swapped on enter and leave.
    ''' </summary>
    Private Sub KdSpLg_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles KdSpLg.MouseEnter
        Dim KundSpez As KundenspezEinstlngn.KdNrSpz = KundenspezEinstlngn.KdspzfL()
        KdSpLg.Image = KundSpez.Bildh
    End Sub
    Private Sub KdSpLg_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles KdSpLg.MouseLeave
        Dim KundSpez As KundenspezEinstlngn.KdNrSpz = KundenspezEinstlngn.KdspzfL()
        KdSpLg.Image = KundSpez.Bildd
    End Sub
    Private Sub KdSpLg_Click(ByVal sender As Object, ByVal e As EventArgs) Handles KdSpLg.Click
        Dim KundSpez As KundenspezEinstlngn.KdNrSpz = KundenspezEinstlngn.KdspzfL()
        ' Opens Link1 through the shell only when it is not empty.
        If KundSpez.Link1 <> "" Then
            System.Diagnostics.Process.Start(KundSpez.Link1)
        End If
    End Sub
    ''' <summary>
    ''' Draws one cell at (xst,yst) in unscaled units. Typ 1 is plain text, Typ 2 the 309x18 detail
    ''' box, Typ 3 a 73x18 value box and Typ 4 a 44x18 value box. Font, brush and background come
    ''' from the fields Schtp, Schf and TFHgf, not from parameters. lrm picks the alignment: "l"
    ''' left, "r" right, "m" centred.
    ''' </summary>
    Public Sub Zafld(ByVal xst As Int32, ByVal yst As Int32, ByVal Typ As Int32, ByVal Atxt As String, ByVal lrm As Char, ByVal i As Int32, e As PaintEventArgs)

        '        Typ = 1-4 
        '        Schtp = Scht1 Schrifttyp Kennzeichnung kleine Feldzeile oder große Feldzeile
        '        Schf = Schriftfarbe1-... (Schf = SolidBrush definieren vorher)
        '        TFHgf = Background1-.... (                       Typ = 2)
        '        xst = xStartpunkt
        '        yst = yStartpunkt

        If Glvar.GP9PD < Glvar.EOHdt(i) And (Typ = 3 Or Typ = 4) Then
            ' For Typ 3 and 4, a row whose EOHdt(i) is later than GP9PD shows dashes. This also
            ' resets the shared Schf and TFHgf fields, and those changed values stay in place for
            ' the caller after the call.
            Atxt = ""
            Schf = Schf3a
            TFHgf = Hgf1
        End If

        ' Alignment is relative to the x passed to DrawString: with "r" that x is the right edge
        ' of the text, with "m" its centre.
        Dim FormatLinksNN As New StringFormat()
        ' Format links ist Default
        FormatLinksNN.Alignment = StringAlignment.Near
        If lrm = "r"c Then
            FormatLinksNN.Alignment = StringAlignment.Far
        End If
        If lrm = "l"c Then
            FormatLinksNN.Alignment = StringAlignment.Near
        End If
        If lrm = "m"c Then
            FormatLinksNN.Alignment = StringAlignment.Center
        End If
        Dim wx, hy As Int32
        Dim chf As Int32 = 0
        ' Typ 1 draws text only, 2 units below yst, with no box or background.
        If Typ = 1 Then
            ' 4 normal Beschriftung links Teil der Seite
            e.Graphics.DrawString(Atxt, Schtp, Schf, xst, yst + 2, FormatLinksNN)
        End If
        If Typ = 2 Then
            ' 4 normal Beschriftung bei Laufzeitänderung
            wx = 309 'gegenüber Abl wx um 15 größer
            ' The text is drawn centred at xst + 155, about the middle of the 309-wide box.
            hy = 18
            Using Hgb As New SolidBrush(TFHgf), PHo As New Pen(HoRa1, 1), PVr As New Pen(VrRa1, 1), PHu As New Pen(HuRa1, 1), PVl As New Pen(VlRa1, 1)
                e.Graphics.FillRectangle(Hgb, xst, yst, wx, hy)
                e.Graphics.DrawLine(PHo, xst, yst, xst + wx, yst)
                e.Graphics.DrawLine(PVr, xst + wx, yst, xst + wx, yst + hy)
                e.Graphics.DrawLine(PHu, xst, yst + hy, xst + wx, yst + hy)
                e.Graphics.DrawLine(PVl, xst, yst, xst, yst + hy)
            End Using
            e.Graphics.DrawString(Atxt, Schtp, Schf, xst + 155, yst + 3, FormatLinksNN)
        End If
        If Typ = 3 Then
            ' 6 mit Raster kurz und 2 stellig
            wx = 73
            ' The box is filled first, then its four borders are drawn in separate colours. With
            ' right alignment the text ends at xst + 72, one unit inside the right border.
            hy = 18
            Using Hgb As New SolidBrush(TFHgf), PHo As New Pen(HoRa1, 1), PVr As New Pen(VrRa1, 1), PHu As New Pen(HuRa1, 1), PVl As New Pen(VlRa1, 1)
                e.Graphics.FillRectangle(Hgb, xst, yst, wx, hy)
                e.Graphics.DrawLine(PHo, xst, yst, xst + wx, yst)
                e.Graphics.DrawLine(PVr, xst + wx, yst, xst + wx, yst + hy)
                e.Graphics.DrawLine(PHu, xst, yst + hy, xst + wx, yst + hy)
                e.Graphics.DrawLine(PVl, xst, yst, xst, yst + hy)
            End Using
            ' Empty text becomes "- - -" and is moved 25 units to the left, which places it
            ' roughly mid-box.
            If Atxt = "" Then
                Atxt = "- - -"
                chf = 25
            End If
            e.Graphics.DrawString(Atxt, Schtp, Schf, xst + wx - 1 - chf, yst + 3, FormatLinksNN)
        End If
        If Typ = 4 Then
            ' 6 mit Raster kurz und 3 stellig
            wx = 44
            ' Same as Typ 3, but the box is 44 wide and the dashes are moved only 10 units left.
            hy = 18
            Using Hgb As New SolidBrush(TFHgf), PHo As New Pen(HoRa1, 1), PVr As New Pen(VrRa1, 1), PHu As New Pen(HuRa1, 1), PVl As New Pen(VlRa1, 1)
                e.Graphics.FillRectangle(Hgb, xst, yst, wx, hy)
                e.Graphics.DrawLine(PHo, xst, yst, xst + wx, yst)
                e.Graphics.DrawLine(PVr, xst + wx, yst, xst + wx, yst + hy)
                e.Graphics.DrawLine(PHu, xst, yst + hy, xst + wx, yst + hy)
                e.Graphics.DrawLine(PVl, xst, yst, xst, yst + hy)
            End Using
            If Atxt = "" Then
                Atxt = "- - -"
                chf = 10
            End If
            e.Graphics.DrawString(Atxt, Schtp, Schf, xst + wx - 1 - chf, yst + 3, FormatLinksNN)
        End If
        FormatLinksNN.Dispose()
    End Sub

End Class
