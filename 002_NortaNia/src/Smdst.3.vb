' Builds its output panel and ABC panel into off-screen buffers while the form is fully
' transparent, then fades it in with a fast timer. A second timer polls the shared flag word
' GrSmARef and, by its request bits, either reruns Smersthlp or reinitializes everything, then
' marks the request as handled. Load coordinates with other routines through the shared Grakt
' value, spinning until it equals "i". Closing disposes the two panel Graphics objects created in
' Load.
Partial Public Class Smdst
    Inherits System.Windows.Forms.Form

    Private grAusgabe As Graphics
    Private grABC As Graphics

    Private Sub Smdst_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Zllbl.Text = AnzOTs
        Text = AnzOTs & "  " & Text
        ' Opacity stays 0 so the window is not seen while its content is being built.
        Opacity = 0


        Smmdlng = "a"
        Grakt = "i"


        Call DHlpMwFa()

        ESmotm = "R"  'Auslösung der Refresh dieser Form durch Smerst

        ' double buff.
        BCc = BufferedGraphicsManager.Current
        grAusgabe = paAusgabe.CreateGraphics
        MBf = BCc.Allocate(grAusgabe, paAusgabe.ClientRectangle)
        MBf.Graphics.PageScale = DPISkF
        MBf.Graphics.PageUnit = GraphicsUnit.Pixel

        BCcx = BufferedGraphicsManager.Current
        grABC = SmABCaus.CreateGraphics
        MBfx = BCcx.Allocate(grABC, SmABCaus.ClientRectangle)

        ' Only on the first start is the form placed 40/20 pixels from XForm1/YForm1; later starts
        ' reuse the stored XSmdst/YSmdst.
        If SmdstAz = 0 Then         '1.Start der Smdst Form
            XSmdst = XForm1 + 40
            YSmdst = YForm1 + 20
        End If

        Left = XSmdst
        Top = YSmdst


        Call SmStinit()
        ' If Smersthlp returns "e", the form closes before anything is drawn or any timer is
        ' started.
        If Smersthlp() = "e" Then
            Close()
            Exit Sub
        End If
        Call SmSerErst()                              'lokale Variablen
        Esmasm = SmarT(Esmasm)
        SmGFarbe = SmarR()

        Call SmdAusg()                                  'Produktion auf Benutzeroberfläche ausgeben
        Me.Refresh()
        ' These empty loops run on the UI thread and never exit unless Grakt equals "i".
        Do
        Loop Until Grakt = "i"
        Do
        Loop Until Grakt = "i"  'bis paAusgabe_Paint durchgelaufen ist
        Call Grag()
        Call SmZa()


        Do
        Loop Until Grakt = "i"      'bis SmZw den Grakt gesetzt hat
        Dim eka = KdspzfL()
        If eka.KdNrBand = 0 Then
            KdSpLg.Visible = False
        Else
            KdSpLg.Image = eka.Bildd
        End If
        SmAutorefresh.Start()              'Abnehmen der Fremd-und-Obä-Meldewerte

        Me.Refresh()


        ' einbl starts at 1 so that Opacity = einbl - 1 starts at 0.
        einbl = 1
        THFSt.Interval = 5
        THFSt.Start()              'Einblendeneffekt der Smdst-Form
        Opacity = 0
    End Sub

    Private Sub THFSt_Tick(sender As Object, e As EventArgs) Handles THFSt.Tick
        If einbl >= 2.9 Then Exit Sub
        MBf.Render()
        SmABCaus.Refresh()

        ' Multiplying by 1.02 per tick passes 2 after 36 ticks (1.02^35 ≈ 1.9999). Opacity is then
        ' set to 1 and einbl to 3.5, so the guard above ignores later ticks.
        If einbl >= 2 And einbl < 2.9 Then
            Opacity = 1
            einbl = 3.5
            THFSt.Interval = 10000
            THFSt.Stop()
            Exit Sub
        End If

        einbl *= 1.02
        Opacity = einbl - 1
        THFSt.Interval = 5
    End Sub

    Private Sub SmAutorefresh_Tick(sender As Object, e As EventArgs) Handles SmAutorefresh.Tick
        'Nach Abnahme der Ereignisflags auf "n" gesetzt

        If EkOa = "e" Then        ' Programmende wurde beschlossen

            Close()
            Exit Sub
        End If

        If GrSmARef = 0 Then Exit Sub
        'FlagBelegung: 
        ' Bit  Nutzung
        '  7
        '  4-6 Anforderungsart (4 : Reset Grdst-Ereignisse / 16 : Refresh / 17 Resetsmdst+Refresh)
        '  3
        '  0-2 anderes

        Dim Anfa As Integer
        ' The mask keeps bits 4-7: for example, 19 (&H13) gives 16, so only Smersthlp runs. A
        ' value of 128 means the request was already handled.
        Anfa = GrSmARef And (&HF0)

        If Anfa = 128 Then Exit Sub
        If Anfa <= 0 Then Exit Sub

        ' The timer is paused while the request is handled and restarted only if the form stays
        ' open.
        SmAutorefresh.Stop()

        If AktDivTerm() = "e" Then      'alle Programmteile :aus
            Close()
            Exit Sub
        End If

        If Anfa = 16 Then    'nur zuviele externe Ereignisse q löschen
            'markieren
            Smersthlp()
        Else                'Alle Meldeereignisse q löschen
            Call SmStinit()
            Call Smalldefault1()
        End If

        ' This keeps bits 0-3 and sets bit 7: for example, 19 becomes 131, so the next tick leaves
        ' at the 128 check.
        GrSmARef = (GrSmARef And (15))
        GrSmARef = GrSmARef Or 128

        If GSentwFl = "n" Then GrSmARef = 0
        SmAutorefresh.Start()
    End Sub

    Private Sub Smdst_GrafikFreigeben(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If grAusgabe IsNot Nothing Then grAusgabe.Dispose()
        If grABC IsNot Nothing Then grABC.Dispose()
    End Sub
End Class
