' Shows a help tip beside controls of the GSentw window. TTa maps the number Sn to a tip text and
' one or two help page names. It then positions the form relative to GSentw, within the window's
' width, and shows it, while Paint draws the text centred on x = 80. A mouse click passes the left
' or right page name to DirectHelpstX. FormToolTipCl closes the tip at once or, when F9HlpUst is
' "a", through the Sxwt timer; mouse entry stops that timer and leaving the tip closes it. Ftx and
' Fty carry the position from TTa to the Load handler.
Imports System.Drawing.Drawing2D
Imports System.Math

Public Class FormToolTipGSentw

    ''' <summary>
    ''' Page for the left button; TTa clears it and then sets it for each known Sn.
    ''' </summary>
    Dim Hli As String = ""  'Verknüpfte Help-Datei
    ''' <summary>
    ''' Page for the right button. Only Sn 71 sets it; in every other case MouseDown copies Hli into
    ''' it.
    ''' </summary>
    Dim Hre As String = ""  'für rechten Button
    ''' <summary>
    ''' Screen position from TTa, applied again when the form loads.
    ''' </summary>
    Dim Ftx As Integer      'für Form
    Dim Fty As Integer
    Dim TAsgbtxt As String  'Text der zur Anzeige kommen soll

    '-------------------------------------------------------------
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    '-------------------------------------------------------------------------------------------------------------
    Public Sub FormToolTipCl()

        ' When F9hlpm is False nothing happens; TTa also shows nothing in that case.
        If F9hlpm = False Then Exit Sub

        ' Delayed close: the timer's Tick closes the form, unless the mouse enters the tip first
        ' and stops it.
        If F9HlpUst = "a" Then Sxwt.Start() : Exit Sub

        Me.Close()

    End Sub

    '-------------------------------------------------------------
    Private Sub Sxwt_Tick(sender As Object, e As EventArgs) Handles Sxwt.Tick

        Me.Close()

    End Sub

    '-------------------------------------------------------------
    Private Sub FormToolTipGSentw_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter

        ' Keeps the tip open while hovered by cancelling a pending delayed close.
        Sxwt.Stop()

    End Sub

    '-------------------------------------------------------------
    Private Sub FormToolTipGSentw_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave

        ' Leaving the tip closes it, whether or not a delayed close was pending.
        Me.Close()

    End Sub

    '-------------------------------------------------------------
    Private Sub FormToolTipGSentw_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown

        ' Each button falls back to the other's page, so either button opens a page when only one
        ' is set. For Sn 71 both pages are set and stay different.
        If Hre = "" Then Hre = Hli
        If Hli = "" Then Hli = Hre

        If e.Button = MouseButtons.Left Then DirectHelpstX(Hli)
        If e.Button = MouseButtons.Right Then DirectHelpstX(Hre)

    End Sub

    '-------------------------------------------------------------
    Protected Overrides ReadOnly Property ShowWithoutActivation() As Boolean
        Get
            ' The tip appears without taking focus from the active window.
            Return True
        End Get
    End Property

    '-------------------------------------------------------------
    Private Sub FormToolTipSmd_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

        ' A scale other than 1 enlarges all coordinates and the font by DPISkF, in pixel units.
        If DPISkF <> 1 Then
            e.Graphics.PageScale = DPISkF
            e.Graphics.PageUnit = GraphicsUnit.Pixel
        End If

        Dim drawFont As New Font("Arial", 8, FontStyle.Regular)
        Dim messageColor As Color = Color.FromArgb(12, 9, 157)
        Dim drawBrush As New SolidBrush(messageColor)
        Dim drawFormat As New StringFormat
        ' Centre alignment makes x = 80 the middle of the text, so text of any length is centred
        ' without measuring it.
        drawFormat.Alignment = StringAlignment.Center

        e.Graphics.DrawString(TAsgbtxt, drawFont, drawBrush, 80, 1, drawFormat)
        drawFormat.Dispose()
        drawBrush.Dispose()
        drawFont.Dispose()

    End Sub

    '-------------------------------------------------------------
    Private Sub FormToolTipGSentw_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Applies the position stored by TTa when the form loads on its first Show.
        Me.Left = Ftx
        Me.Top = Fty

    End Sub

    '-------------------------------------------------------------
    Public Sub TTa(xy As Point, Sn As Integer)

        ' Offsets arrive relative to GSentw and are turned into screen coordinates after clamping.
        Dim ox As Integer = GSentw.Location.X
        Dim oy As Integer = GSentw.Location.Y
        Dim x As Integer = xy.X
        Dim y As Integer = xy.Y
        ' The right limit leaves room for the tip and is scaled by DPISkF. For example, a Width of
        ' 1000 and a DPISkF of 1.25 give 1000 - 200 = 800.
        Dim xMax As Integer = GSentw.Width - CInt(160 * DPISkF)

        If F9hlpm = False Then Exit Sub

        y += 8          '6 default
        x += 25         ' 25 default
        ' The clamp acts on the offset only. For example, xy.X = 790 becomes 815, is cut to 800,
        ' and with GSentw at 50 the tip lands at 850. There is no lower limit, and y is not
        ' clamped.
        If x > xMax Then x = xMax

        x = ox + x
        y = oy + y

        ' Cleared so no page from the previous tip carries over. An Sn with no matching line keeps
        ' the old text but has no page.
        Hli = ""
        Hre = ""

        ' Every Sn value appears on at most one line, and each If is tested separately. So the
        ' order of the lines, such as 82 placed among 67 to 72, does not change the result.
        If Sn = 47 Then TAsgbtxt = Txta.TGSentw_GP4XI : Hli = "GrafikEinst.html"
        If Sn = 48 Then TAsgbtxt = Txta.TGSentw_GP4Ske : Hli = "GrafikEinst.html"
        If Sn = 49 Then TAsgbtxt = Txta.TGSentw_GP4Fk : Hli = "Fadenkreuz.html"
        If Sn = 50 Then TAsgbtxt = Txta.TGSentw_GP4Det : Hli = "GrafikEinst.html"
        If Sn = 51 Then TAsgbtxt = Txta.TGSentw_GP4res : Hli = "GrafikEinst.html"
        If Sn = 52 Then TAsgbtxt = Txta.TGSentw_GP4Lin : Hli = "GrafikEinst.html"         'in TS gl.: Txta.TGSentw_GP4Lin
        If Sn = 53 Then TAsgbtxt = Txta.TGSentw_GSeGtg : Hli = "Gruppierung.html"          'in TS gl.: Txta.TGSentw_GSeGtg
        If Sn = 54 Then TAsgbtxt = Txta.TGSentw_GSeTscl : Hli = "Projektion.html"          'in TS gl.: Txta.TGSentw_GSeTscl

        If Sn = 55 Then TAsgbtxt = Txta.TGSentw_GP2BPIVD : Hli = "HistDaten.html"          'rtx
        If Sn = 56 Then TAsgbtxt = Txta.TGSentw_GP9BLE : Hli = "SystemLfzt.html"          'rtx
        If Sn = 57 Then TAsgbtxt = Txta.TGSentw_GP9BEE : Hli = "SystemLfzt.html"          'rtx
        If Sn = 58 Then TAsgbtxt = Txta.TGSentw_GP9BEVf : Hli = "SystemLfzt.html"          'rtx
        If Sn = 59 Then TAsgbtxt = Txta.TGSentw_GP9BLVf : Hli = "SystemLfzt.html"          'rtx
        If Sn = 60 Then TAsgbtxt = Txta.TGSentw_GP9BGd : Hli = "SupportF.html"          'rtx
        If Sn = 61 Then TAsgbtxt = Txta.TGSentw_GP9BSM : Hli = "Projektion.html"          'rtx
        If Sn = 62 Then TAsgbtxt = Txta.TGSentw_GP9BArb : Hli = "Arbitrage.html"          'rtx
        If Sn = 63 Then TAsgbtxt = Txta.TGSentw_GP9BSml : Hli = "SmileE.html"          'rtx
        If Sn = 64 Then TAsgbtxt = Txta.TGSentw_GP9BGZg : Hli = "SupportF.html"          'rtx
        If Sn = 65 Then TAsgbtxt = Txta.TGSentw_GP9BAPI : Hli = "Realtime.html"          'rtx
        If Sn = 66 Then TAsgbtxt = Txta.TGSentw_GP9BAS : Hli = "Arbitrage.html"          'rtx
        If Sn = 82 Then TAsgbtxt = Txta.TGSentw_GP9BAW : Hli = "Auswertung.html"          'rtx
        If Sn = 67 Then TAsgbtxt = Txta.TGSentw_GP9BGZk : Hli = "SupportF.html"          'rtx
        If Sn = 68 Then TAsgbtxt = Txta.TGSentw_GP9BMov : Hli = "SupportF.html"          'rtx
        If Sn = 69 Then TAsgbtxt = Txta.TGSentw_GP9BSns : Hli = "SupportF.html"          'rtx
        If Sn = 70 Then TAsgbtxt = Txta.TGSentw_GP9BBer : Hli = "Marktmodell.html"         'rtx
        ' The only case with two pages: the left button opens VerteilF.html and the right button
        ' opens Thetaf.html.
        If Sn = 71 Then TAsgbtxt = Txta.TGSentw_GP9BVtf : Hli = "VerteilF.html" : Hre = "Thetaf.html" 'rtx
        If Sn = 72 Then TAsgbtxt = Txta.TGSentw_GP9BSnl : Hli = "SupportF.html"          'rtx
        If Sn = 73 Then TAsgbtxt = Txta.TGSentw_GP5B1 : Hli = "VolaAusl.html"          'rtx
        If Sn = 74 Then TAsgbtxt = Txta.TGSentw_GP5B2 : Hli = "VolaAusl.html"          'rtx
        If Sn = 75 Then TAsgbtxt = Txta.TGSentw_GP5B3 : Hli = "VolaAusl.html"          'rtx
        If Sn = 76 Then TAsgbtxt = Txta.TGSentw_GP6B1 : Hli = "SmileE.html"          'rtx
        If Sn = 77 Then TAsgbtxt = Txta.TGSentw_GP6B2 : Hli = "Projektion.html"          'rtx
        If Sn = 78 Then TAsgbtxt = Txta.TGSentw_GP6B3 : Hli = "Projektion.html"          'rtx
        If Sn = 79 Then TAsgbtxt = Txta.TGSentw_GP6B4 : Hli = "HistDaten.html"          'rtx
        If Sn = 80 Then TAsgbtxt = Txta.TGSentw_GP7L14 : Hli = "HistDaten.html"          'rtx
        If Sn = 81 Then TAsgbtxt = Txta.TGSentw_GP7L15 : Hli = "HistDaten.html"          'rtx

        If Sn = 83 Then TAsgbtxt = Txta.TGSentw_SaveImageButton : Hli = "SupportF.html" 'von Tabseite
        If Sn = 84 Then TAsgbtxt = Txta.TGSentw_CopyButton : Hli = "Kommunikation.html" 'von Tabseite
        If Sn = 85 Then TAsgbtxt = Txta.TGSentw_IVSmileglaetten : Hli = "SmileE.html" 'von Tabseite
        If Sn = 86 Then TAsgbtxt = Txta.TGSentw_HTTPButton : Hli = "Kommunikation.html" 'von Tabseite

        If Sn = 87 Then TAsgbtxt = Txta.TGSentw_GP9A1 : Hli = "StratSteppen.html" 'in TS: GP9A1 
        If Sn = 88 Then TAsgbtxt = Txta.TGSentw_GP9A2 : Hli = "StratSteppen.html" 'in TS: GP9A2
        If Sn = 89 Then TAsgbtxt = Txta.TGSentw_GP9A3 : Hli = "StratSteppen.html" 'in TS: GP9A3
        If Sn = 90 Then TAsgbtxt = Txta.TGSentw_GP9A4 : Hli = "StratSteppen.html" 'in TS: GP9A4
        If Sn = 91 Then TAsgbtxt = Txta.TGSentw_GP9B1 : Hli = "Systanalyse.html" 'in TS: GP9B1
        If Sn = 92 Then TAsgbtxt = Txta.TGSentw_GP9B2 : Hli = "Projektion.html" 'in TS: GP9B2
        If Sn = 93 Then TAsgbtxt = Txta.TGSentw_GP9L1 : Hli = "Projektion.html" 'in TS: GP9L1

        If Sn = 94 Then TAsgbtxt = Txta.TGSentw_GP9BDh : Hli = "DeltaHedge.html"
        If Sn = 95 Then TAsgbtxt = Txta.TGSentw_GP9LDh : Hli = "DeltaHedge.html"
        If Sn = 96 Then TAsgbtxt = Txta.TGSentw_GP9Hiup : Hli = "SnpsStep.html"
        If Sn = 97 Then TAsgbtxt = Txta.TGSentw_GP9Hidn : Hli = "SnpsStep.html"
        If Sn = 98 Then TAsgbtxt = Txta.TGSentw_GP9HiDU : Hli = "SnpsStep.html"

        ' This case reads its text from a TF1 entry rather than a TGSentw one.
        If Sn = 99 Then TAsgbtxt = Txta.TF1_Advisormodul : Hli = "Advmodul.html"

        If Sn = 100 Then TAsgbtxt = Txta.TGSentw_GP3Tst : Hli = "TeilStrat.html"

        If Sn = 101 Then TAsgbtxt = Txta.TGSentw_GP9BDiv : Hli = "Dividenden.html"
        If Sn = 102 Then TAsgbtxt = Txta.TGSentw_GP9LDiv : Hli = "Dividenden.html"
        If Sn = 103 Then TAsgbtxt = Txta.TGSentw_GP9LDivV : Hli = "Dividenden.html"
        If Sn = 104 Then TAsgbtxt = Txta.TGSentw_GP9LNDivT : Hli = "Dividenden.html"

        If Sn = 105 Then TAsgbtxt = Txta.TGSentw_GP9BGr : Hli = "GriechenZmPz.html"
        If Sn = 106 Then TAsgbtxt = Txta.TGSentw_GP9BWb : Hli = "Erwartungswert.html"
        If Sn = 107 Then TAsgbtxt = Txta.TGSentw_GP9BVR : Hli = "ValueAtRisk.html"
        If Sn = 108 Then TAsgbtxt = Txta.TGSentw_GP9BHS : Hli = "HedgeSim.html"

        Ftx = x
        Fty = y
        ' Stops a delayed close left by FormToolTipCl, so the repositioned tip stays open. Refresh
        ' then repaints the new text at once.
        Sxwt.Stop()
        Me.Left = x
        Me.Top = y
        Me.Show()
        Me.Refresh()

    End Sub

End Class
