''' <summary>
''' Shows a small window with up to 16 rows of four values each, plus a header and footer labels,
''' drawn straight onto the form in its Paint handler. Load places the window relative to
''' XForm1/YForm1, scaled by DPISkF. If the shared flag Frm4Aan is "n", Load sets it to "a" and
''' starts a fade-in timer; closing the window puts the flag back to "n". Paint stores its event
''' args in a field, applies the DPI scale, then lets Aeuse lay out every cell through Zafld1. Mouse
''' down, move and up on the form body drag the window, and the custom close and minimise buttons
''' swap their images on hover.
''' </summary>
Public Class Form4A

    Dim Hgf1 As Color = Color.FromArgb(236, 248, 255)
    Dim HoRa1 As Color = Color.FromArgb(175, 175, 175)
    Dim HuRa1 As Color = Color.FromArgb(255, 255, 255)
    Dim VlRa1 As Color = Color.FromArgb(172, 168, 153)
    Dim VrRa1 As Color = Color.FromArgb(255, 255, 255)
    Dim Scht1a As New Font("Arial", 8, FontStyle.Regular)
    Dim Sfarbe1a As Color = Color.FromArgb(12, 9, 157)
    Dim SfarbeForm As Color = Color.FromArgb(211, 213, 217)
    Dim Sbfirebr As Color = Color.FromArgb(182, 34, 122)
    Dim Schf1a As SolidBrush = New SolidBrush(Sbfirebr)
    Dim Schf2a As SolidBrush = New SolidBrush(SfarbeForm)
    Dim Schf3a As SolidBrush = New SolidBrush(Sfarbe1a)
    Dim Hblau1 As Color = Color.FromArgb(188, 203, 230)
    Dim Hblau2 As Color = Color.FromArgb(116, 153, 212)
    Dim FensterBewegen As Boolean = False
    ''' <summary>
    ''' Cursor position inside the form at mouse-down; MouseMove subtracts it to keep the grabbed
    ''' point under the cursor.
    ''' </summary>
    Dim differencePoint As Point = Nothing
    ''' <summary>
    ''' Fade counter: Opacity is einbl - 1, so 1 means transparent and 2 or more means fully opaque.
    ''' </summary>
    Dim einbl As Single = 0
    ''' <summary>
    ''' Paint args of the current Paint call; Aeuse and Zafld1 draw through it, so it is only
    ''' meaningful while a Paint is running.
    ''' </summary>
    Dim es As PaintEventArgs

    Private Sub Form4A_Load(sender As Object, e As EventArgs) _
               Handles Me.Load
        Zllbl.Text = AnzOTs
        Me.Text = AnzOTs & "  " & Me.Text
        Me.Left = XForm1 + CInt(694 * DPISkF)
        Me.Top = YForm1 + CInt(94 * DPISkF)
        ' Fade in only when the shared flag says no instance is marked open; the flag also stops a
        ' second fade from starting.
        If Frm4Aan = "n" Then
            Frm4Aan = "a"
            einbl = 1
            THFSt4A.Interval = 5
            THFSt4A.Start()
            Me.Opacity = 0
        End If
        Me.TopMost = True

    End Sub

    Private Sub THFSt_Tick(sender As Object, e As EventArgs) _
                Handles THFSt4A.Tick
        ' einbl grows by 2% per tick: 1.02^35 is just under 2, so after 36 ticks it is about 2.04.
        ' On the next tick the inner test sets Opacity to exactly 1 and parks einbl at 3.5, so the
        ' outer test fails from then on.
        If einbl < 2.9 Then
            If einbl >= 2 And einbl < 2.9 Then
                Opacity = 1
                einbl = 3.5
                THFSt4A.Interval = 10000
                THFSt4A.Stop()
                Exit Sub
            End If

            einbl = einbl * 1.02
            Opacity = einbl - 1
            THFSt4A.Interval = 5
        End If
    End Sub

    Private Sub Form4A_FormClosing(sender As Object, e As FormClosingEventArgs) _
                Handles Me.FormClosing
        ' Resetting the flag here lets the next Load fade in again.
        Frm4Aan = "n"
    End Sub

    Private Sub Form4A_Paint(sender As Object, e As PaintEventArgs) _
                Handles Me.Paint
        es = e
        ' PageScale multiplies every drawing coordinate below, so the layout numbers stay in
        ' unscaled units and grow with DPISkF.
        If DPISkF <> 1 Then
            es.Graphics.PageScale = DPISkF
            es.Graphics.PageUnit = GraphicsUnit.Pixel
        End If
        Aeuse()
    End Sub

    Private Sub Aeuse()
        Dim xst, yst, Typ As Integer
        Dim Atxt As String
        xst = 10 : yst = 2 : Typ = 1
        If Ehve = "F" Then
            Atxt = TVoa_1
        Else
            Atxt = TVoa_1a
        End If
        Call Zafld1(xst, yst, Typ, Atxt, es)

        xst = 0 : yst = -5 : Atxt = "1234567,78"
        Dim x4 As String
        Dim w As Integer
        ' Row w is drawn at y = -5 + 27*w, so row 1 sits at 22 and row 16 at 427. Its 18-high box
        ' ends at 445, above the separator at 455. Rows whose ETra entry is not "a" are skipped
        ' and leave a gap.
        For w = 1 To 16
            If ETra(w) = "a" Then
                ' With ELz below 3, each of the four cells shows a "n.a." placeholder instead of a
                ' number.
                If ELz(w) >= 3 Then
                    ' The four columns start at x 10, 86, 162 and 238, 76 apart, each holding a
                    ' 60-wide box.
                    x4 = Format(VFAl(w), "###.##") & " % "
                    Typ = 3
                    Call Zafld1(xst + 10, yst + w * 27, Typ, x4, es)
                    x4 = Format(VFWb(w), "#####.##") & " "
                    Typ = 3
                    Call Zafld1(xst + 86, yst + w * 27, Typ, x4, es)
                    x4 = Format(VDevh(w), "#####.##") & " "
                    Typ = 3
                    Call Zafld1(xst + 162, yst + w * 27, Typ, x4, es)
                    x4 = Format(VDevl(w), "#####.##") & " "
                    Typ = 3
                    Call Zafld1(xst + 238, yst + w * 27, Typ, x4, es)

                Else
                    Typ = 3
                    Call Zafld1(xst + 10, yst + w * 27, Typ, " - n.a.-", es)
                    Typ = 3
                    Call Zafld1(xst + 86, yst + w * 27, Typ, " - n.a.-", es)
                    Typ = 3
                    Call Zafld1(xst + 162, yst + w * 27, Typ, " - n.a.-", es)
                    Typ = 3
                    Call Zafld1(xst + 238, yst + w * 27, Typ, " - n.a.-", es)

                End If
            End If
        Next

        xst = 11 : yst = 455
        Using linePen As New Pen(Sbfirebr, 1)
            es.Graphics.DrawLine(linePen, xst, yst, xst + 287, yst)
        End Using

        ' Footer labels use type 4: right-aligned like the cells but without a box, roughly under
        ' the four columns.
        xst = 15 : yst = 458 : Typ = 4 : Atxt = TVoa_2
        Call Zafld1(xst, yst, Typ, Atxt, es)
        xst = 93 : yst = 458 : Typ = 4 : Atxt = TVoa_3
        Call Zafld1(xst, yst, Typ, Atxt, es)
        xst = 164 : yst = 458 : Typ = 4 : Atxt = TVoa_4
        Call Zafld1(xst, yst, Typ, Atxt, es)
        xst = 244 : yst = 458 : Typ = 4 : Atxt = TVoa_5
        Call Zafld1(xst, yst, Typ, Atxt, es)
    End Sub

    ''' <summary>
    ''' Draws one text cell at (xst, yst). Type 1 is left-aligned firebrick text, and type 3 is
    ''' right-aligned text in a filled box. Right alignment assumes 6 units per character: for "12.5
    ''' % " (7 chars), x = xst + 60 - 2 - 42 = xst + 16.
    ''' </summary>
    Private Sub Zafld1(ByVal xst As Integer, ByVal yst As Integer, ByVal Typ As Integer,
                       ByVal Atxt As String, ByVal e As PaintEventArgs)
        Dim w, w1 As Integer
        Dim hm As Integer
        w1 = Len(Atxt)
        If Typ = 1 Then
            e.Graphics.DrawString(Atxt, Scht1a, Schf1a, xst, yst + 2)
        ElseIf Typ = 2 Then
            e.Graphics.DrawString(Atxt, Scht1a, Schf2a, xst + w - 2 - (w1 * 6), yst + 2)
        ElseIf Typ = 3 Then
            w = 60 : hm = 18
            ' Grey top and left edges with white right and bottom edges give the box a sunken
            ' look. The Using block disposes the brush and pens on every call.
            Using boxBrush As New SolidBrush(Hgf1), penO As New Pen(HoRa1, 1), penR As New Pen(VrRa1, 1),
                  penU As New Pen(HuRa1, 1), penL As New Pen(VlRa1, 1)
                e.Graphics.FillRectangle(boxBrush, xst, yst, w, hm)
                e.Graphics.DrawLine(penO, xst, yst, xst + w, yst)
                e.Graphics.DrawLine(penR, xst + w, yst, xst + w, yst + hm)
                e.Graphics.DrawLine(penU, xst, yst + hm, xst + w, yst + hm)
                e.Graphics.DrawLine(penL, xst, yst, xst, yst + hm)
            End Using
            e.Graphics.DrawString(Atxt, Scht1a, Schf3a, xst + w - 2 - (w1 * 6), yst + 3)
        ElseIf Typ = 4 Then
            w = 60
            e.Graphics.DrawString(Atxt, Scht1a, Schf3a, xst + w - 2 - (w1 * 6), yst + 2)
        End If
    End Sub

    Private Sub CKClose_Click(sender As Object, e As EventArgs) _
                        Handles F4AClose.Click
        Frm4Aan = "n"
        Me.Close()
    End Sub

    Private Sub CKClose_MouseEnter(sender As Object, e As EventArgs) _
                           Handles F4AClose.MouseEnter
        F4AClose.BackgroundImage = My.Resources.C2
    End Sub

    Private Sub CKClose_MouseLeave(sender As Object, e As EventArgs) _
                               Handles F4AClose.MouseLeave
        F4AClose.BackgroundImage = My.Resources.C1
    End Sub

    Private Sub CKMiniM_Click(sender As Object, e As EventArgs) _
                                         Handles F4AMiniM.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub CKMiniM_MouseEnter(sender As Object, e As EventArgs) _
                           Handles F4AMiniM.MouseEnter
        F4AMiniM.BackgroundImage = My.Resources.M2
    End Sub

    Private Sub CKMiniM_MouseLeave(sender As Object, e As EventArgs) _
                               Handles F4AMiniM.MouseLeave
        F4AMiniM.BackgroundImage = My.Resources.M1
    End Sub

    ''' <summary>
    ''' A minimised window gets a tool-window border. Restoring or maximising forces the normal
    ''' state with no border, so a maximise is undone.
    ''' </summary>
    Private Sub fmStrategie_SizeChanged(sender As Object, e As EventArgs) _
                                    Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
        Else
            If Me.WindowState = FormWindowState.Normal Or Me.WindowState = FormWindowState.Maximized Then
                Me.WindowState = FormWindowState.Normal
                Me.FormBorderStyle = FormBorderStyle.None
            End If
        End If
    End Sub

    Private Sub Me_MouseDown(sender As Object, e As MouseEventArgs) _
                         Handles Me.MouseDown
        FensterBewegen = True
        differencePoint = e.Location
    End Sub

    Private Sub Me_MouseMove(sender As Object, e As MouseEventArgs) _
                         Handles Me.MouseMove
        If FensterBewegen = True Then
            ' Adds the cursor's move since mouse-down to the form position. For example, grabbed
            ' at (40,10) and now at (45,12), the form moves by (5,2).
            Dim newX As Integer = Me.Location.X - differencePoint.X + e.X
            Dim newY As Integer = Me.Location.Y - differencePoint.Y + e.Y
            Me.Location = New Point(newX, newY)
        End If
    End Sub

    Private Sub Me_MouseUp(sender As Object, e As MouseEventArgs) _
                       Handles Me.MouseUp
        ' Ends dragging, so later mouse moves no longer reposition the form.
        FensterBewegen = False
    End Sub

End Class
