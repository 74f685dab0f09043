''' <summary>
''' Shows a hint for the evaluation view in the same way as the strategy hint, but places it
''' relative to BtVerlf. TTa maps codes 109–129 to texts and anchors in Auswertung.html. Hints
''' appear only when Glvar.F9hlpm is set, and the close routine does nothing while it is unset.
''' FormToolTipClAusw closes the hint at once or, in mode "a", through the SxwtA timer, which mouse
''' entry stops. Text is centred exactly with a StringFormat.
''' </summary>
Public Class FormToolTipAusw
    Dim Hli As String = ""
    Dim Hre As String = ""
    Dim Ftx As Integer
    Dim Fty As Integer
    Dim TAsgbtxt As String
    Sub FormToolTipClAusw()
        ' With help mode off this returns without closing, so an open hint stays open.
        If Not Glvar.F9hlpm Then Exit Sub
        If Glvar.F9HlpUst = "a" Then
            SxwtA.Start()
        Else
            Me.Close()
        End If
    End Sub
    Private Sub SxwtA_Tick(sender As Object, e As EventArgs) Handles SxwtA.Tick
        Me.Close()
    End Sub

    Private Sub FormToolTipAusw_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        SxwtA.Stop()
    End Sub

    Private Sub FormToolTipAusw_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Me.Close()
    End Sub
    Private Sub FormToolTipAusw_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        If Hre = "" Then Hre = Hli
        If Hli = "" Then Hli = Hre
        If e.Button = MouseButtons.Left Then
            DirectHelpX.DirectHelpstX(Hli)
        ElseIf e.Button = MouseButtons.Right Then
            DirectHelpX.DirectHelpstX(Hre)
        End If
    End Sub

    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean   ' Deactivates window focus and prevents form switching to it
        Get
            Return True
        End Get
    End Property
    Private Sub FormToolTipAusw_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

        If Glvar.DPISkF <> 1 Then       ' nur wenn vorher Maßstabskorrektur) Then
            e.Graphics.PageScale = Glvar.DPISkF
            e.Graphics.PageUnit = GraphicsUnit.Pixel
        End If

        Dim fnt As New Font("Arial", 8, FontStyle.Regular)
        Dim txc As Color = Color.FromArgb(12, 9, 157)
        Dim txb As New SolidBrush(txc)
        ' Center alignment puts the text's middle exactly at x = 80, with no estimate of its
        ' width.
        Dim sf As New StringFormat
        sf.Alignment = StringAlignment.Center
        e.Graphics.DrawString(TAsgbtxt, fnt, txb, 80, 1, sf)
        fnt.Dispose() : txb.Dispose() : sf.Dispose()
    End Sub
    Private Sub FormToolTipAusw_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Left = Ftx
        Me.Top = Fty
    End Sub
    ''' <summary>
    ''' xy is relative to BtVerlf; codes outside 109–129 keep the previous text with no help page.
    ''' </summary>
    Sub TTa(xy As Point, Sn As Integer)
        Dim Pux, Puy As Integer
        Pux = BtVerlf.Location.X
        Puy = BtVerlf.Location.Y
        Dim xa = xy.X
        Dim ya = xy.Y
        ' Largest x offset that still leaves 160 scaled pixels for the hint, e.g. width 1000 with
        ' DPISkF 1 gives 840.
        Dim wb = BtVerlf.Width - CInt(160 * Glvar.DPISkF)
        If Glvar.F9hlpm Then
            ' Places the hint 8 pixels below and 130 pixels left of the point, then clamps it to
            ' the right edge.
            ya = ya + 8 : xa = xa - 130
            If xa > wb Then xa = wb
            xa = Pux + xa
            ya = Puy + ya
            Hli = ""
            Hre = ""
            If Sn = 109 Then TAsgbtxt = Txta.AwT_A1 : Hli = "Auswertung.html#A_XY"
            If Sn = 110 Then TAsgbtxt = Txta.AwT_B : Hli = "Auswertung.html#B_XY"
            If Sn = 111 Then TAsgbtxt = Txta.AwT_C : Hli = "Auswertung.html#C_XY"
            If Sn = 112 Then TAsgbtxt = Txta.AwT_DB : Hli = "Auswertung.html#D_XY"
            If Sn = 113 Then TAsgbtxt = Txta.AwT_DOP1 : Hli = "Auswertung.html#D_XY"
            If Sn = 114 Then TAsgbtxt = Txta.AwT_DOP1St : Hli = "Auswertung.html#D_XY"
            If Sn = 115 Then TAsgbtxt = Txta.AwT_DOP1Tl : Hli = "Auswertung.html#D_XY"
            If Sn = 116 Then TAsgbtxt = Txta.AwT_DOP2 : Hli = "Auswertung.html#D_XY"
            If Sn = 117 Then TAsgbtxt = Txta.AwT_DOP2St : Hli = "Auswertung.html#D_XY"
            If Sn = 118 Then TAsgbtxt = Txta.AwT_DOP2Tl : Hli = "Auswertung.html#D_XY"
            If Sn = 119 Then TAsgbtxt = Txta.AwT_AMl1 : Hli = "Auswertung.html#D_XY"
            If Sn = 120 Then TAsgbtxt = Txta.AwT_AmAw : Hli = "Auswertung.html#D_XY"
            If Sn = 121 Then TAsgbtxt = Txta.AwT_CF : Hli = "Auswertung.html#D_XY"
            If Sn = 122 Then TAsgbtxt = Txta.AwT_Ocrf : Hli = "Auswertung.html#F_XY"
            If Sn = 123 Then TAsgbtxt = Txta.AwT_Fk : Hli = "Auswertung.html#F_XY"
            If Sn = 124 Then TAsgbtxt = Txta.AwT_Det : Hli = "Auswertung.html#F_XY"
            If Sn = 125 Then TAsgbtxt = Txta.AwT_blgH : Hli = "Auswertung.html#F_XY"
            If Sn = 126 Then TAsgbtxt = Txta.AwT_lgz : Hli = "Auswertung.html#F_XY"
            If Sn = 127 Then TAsgbtxt = Txta.AwT_E : Hli = "Auswertung.html#E_XY"
            If Sn = 128 Then TAsgbtxt = Txta.AwT_E1 : Hli = "Auswertung.html#E_XY"
            If Sn = 129 Then TAsgbtxt = Txta.AwT_E2 : Hli = "Auswertung.html#E_XY"
            Ftx = xa : Fty = ya
            ' Stops a pending close from an earlier call, so the new hint is not closed by a stale
            ' tick.
            Me.SxwtA.Stop()
            Me.Left = xa : Me.Top = ya
            Me.Show()
            Me.Refresh()
        End If
    End Sub

End Class
