' Builds two 16-line text columns of per-slot values, passes mouse actions over the GrFld panel to
' GSentwG as panel-relative coordinates, and turns a click on GP5L5 into a scaled amount in Vausl.
' The handlers share form-level state held as single-letter strings such as "a", "n", "i" and "o"
' (GBbrt, FlP5b3, GP4Fkef). The move, down and up handlers all convert the screen position the
' same way before calling GSentwG.
Partial Public Class GSentw
    Inherits System.Windows.Forms.Form

    Public Sub IVWIAsg(ByVal n As Integer)
        Dim GP9Lo0 As String
        Dim I As Integer
        Dim GPWIVEAF As String = ""
        Dim GPWIVEAH As String = ""
        Dim GrENcn As String
        Dim lenn As Integer

        ' A slot is shown only if ETra(I) is "a" and GP9PD has reached EOHdt(I). A line break is
        ' still added after slots 1 to 15 when a slot is skipped, so the text always keeps 16
        ' lines and its rows stay aligned with the second column.
        For I = 1 To 16
            If ETra(I) = "a" And GP9PD >= EOHdt(I) Then
                GPWIVEAF = GPWIVEAF & Format(I, "0")
                If I < 10 Then
                    GPWIVEAF = GPWIVEAF & " "
                End If
                If GIVE(I) < 100 Then
                    GP9Lo0 = Format(GIVE(I), "0.00")
                Else
                    GP9Lo0 = Format(GIVE(I), "0.0")
                End If
                ' The padding right-aligns the values, so 5.3 gives "5.30" (length 4, three
                ' spaces) and 123.4 gives "123.4" (length 5, two spaces). A length of 6 or any
                ' other length gets one space.
                lenn = Len(GP9Lo0)
                GrENcn = " "
                If lenn = 4 Then GrENcn = "   "
                If lenn = 5 Then GrENcn = "  "
                If lenn = 6 Then GrENcn = " "
                GPWIVEAF = GPWIVEAF & GrENcn & GP9Lo0
            End If
            If I < 16 Then
                GPWIVEAF = GPWIVEAF & vbCrLf
            End If
        Next I
        For I = 1 To 16
            If ETra(I) = "a" And GP9PD >= EOHdt(I) Then
                If GWIVE(I) < 100 Then
                    GP9Lo0 = Format(GWIVE(I), "0.00")
                Else
                    GP9Lo0 = Format(GWIVE(I), "0.0")
                End If
                GPWIVEAH = GPWIVEAH & GP9Lo0
            End If
            If I < 16 Then
                GPWIVEAH = GPWIVEAH & vbCrLf
            End If
        Next I
        GP8LF1.Text = GPWIVEAF
        GP8LF2.Text = GPWIVEAH
        'Ausgaben oberhalb der Zeile
        GP7L6.Text = Format(GP7IVAk, "##0.00") + TGS_60fa
        GP7L7.Text = Format(GP7IVAl, "##0.00") + TGS_60fa
        ' GrSerber is called only when the caller passes n = 1 and GBbrt is not "n".
        If GBbrt <> "n" Then
            If n = 1 Then GSentwS.GrSerber("a")
        End If

    End Sub


    Private Sub GSentw_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' FlP5b3 is cleared before calling GSeagb, so GSeagb runs only once per armed start.
        If Vlnstlng = "n" And FlP5b3 = "a" Then                                         'Va nur bei Start Drag Modus
            FlP5b3 = "n"
            GSeagb()
        End If
    End Sub

    Private Sub GrFld_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrFld.MouseMove
        Dim Axi As Integer
        Dim Ayi As Integer
        ' Screen coordinates minus the form and panel positions, plus the abzx/abzy offsets, give
        ' the point inside GrFld that GSentwG expects.
        Axi = MousePosition.X - Location.X - GrFld.Location.X + abzx
        Ayi = MousePosition.Y - Location.Y - GrFld.Location.Y + abzy
        GSentwG.Mausbewegen(Axi, Ayi, "m")                                    'Mausbewegung provozieren
    End Sub

    Private Sub GrFld_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrFld.MouseLeave
        GSentwG.MausausZfld("o")
    End Sub

    Private Sub GrFld_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrFld.MouseEnter
        GSentwG.MausausZfld("i")
    End Sub

    Private Sub GrFld_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrFld.MouseDown
        Dim Axi As Integer
        Dim Ayi As Integer
        Axi = MousePosition.X - Location.X - GrFld.Location.X + abzx
        Ayi = MousePosition.Y - Location.Y - GrFld.Location.Y + abzy
        If e.Button = Windows.Forms.MouseButtons.Left Then
            GSentwG.Mauslinksdruecken(Axi, Ayi, "l")
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            GSentwG.Mausrechtsdruecken(Axi, Ayi, "r")
        ElseIf e.Button = Windows.Forms.MouseButtons.Middle Then
            ' The middle button toggles GP4Fkef between "i" and "a", but sets it to "i" whenever
            ' GP4Fkai is "i".
            If GP4Fkai = "i" Then
                GP4Fkef = "i"
            ElseIf GP4Fkef = "i" Then
                GP4Fkef = "a"
            Else
                GP4Fkef = "i"
            End If
        End If
    End Sub

    Private Sub GrFld_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GrFld.MouseUp
        Dim Axi As Integer
        Dim Ayi As Integer
        Axi = MousePosition.X - Location.X - GrFld.Location.X + abzx
        Ayi = MousePosition.Y - Location.Y - GrFld.Location.Y + abzy
        GSentwG.Mausloslassen(Axi, Ayi, "i")
    End Sub

    Private Sub GrFld_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles GrFld.DoubleClick
        GSentwG.Grflddplcl()
    End Sub

    Private Sub GrFld_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles GrFld.Paint
        ' Painting is skipped entirely while GBbrt is "n".
        If GBbrt <> "n" Then
            GSentwG.GeGraus()
        End If
    End Sub


    Private Sub WheelScroll(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseWheel
        ' Only the sign of the wheel delta is passed on, so a delta of 240 still moves one step.
        If e.Delta <= -1 Then
            GSentwG.Mausrad(-1)
        ElseIf e.Delta >= 1 Then
            GSentwG.Mausrad(1)
        End If
    End Sub

    Private Sub GP5L5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP5L5.Click
        Dim MLzeit As Single
        Dim Lziel As Single
        Dim Zinsbetrag As Single
        VauslT = GP7klO                                                                     'Bedingt festgelegt nun wieder setzen: Zeit in Tagen seit Zeiteinzahlung
        MLzeit = GP7IVAk
        Lziel = GP9Udlb / 100 * GP7IVAk
        Zinsbetrag = 365 / VauslT                                                           'Erg Tage je Jahr teilen durch Besitzzeit in Tagen  
        Zinsbetrag = Math.Sqrt(Zinsbetrag)
        Zinsbetrag = Lziel / Zinsbetrag                                                     'Lokales Ziel des Zinsbetrags für diese Dauer der Messung  

        Zinsbetrag = Zinsbetrag / 2.5
        Zinsbetrag = Zinsbetrag * 1.2

        ' Dividing by GP9Udlb/100 cancels that factor from Lziel, so the result is GP7IVAk *
        ' sqrt(VauslT/365) * 0.48. For example, GP7IVAk = 200 and VauslT = 73 give 200 * 0.447 *
        ' 0.48 ≈ 42.9.
        Zinsbetrag = Zinsbetrag / (GP9Udlb / 100)
        Vausl = Zinsbetrag
        ' After Vausl is set, the flag is raised and GSeagb runs before the panel is redrawn, so
        ' the redraw shows the new amount.
        GP5B2ai = "a"
        GSeagb()
        GSentwG.GeGraus()
    End Sub
End Class
