' Sets up per-slot state arrays, shows the cursor again when the pointer leaves paAusgabe, and
' makes KdSpLg swap images on hover and open a link on click, using settings from KdspzfL.
Imports OptBrchngn
Partial Public Class Smdst
    Inherits System.Windows.Forms.Form

    Private Sub SmStinit()
        For i As Integer = 0 To 16
            GzbS(i) = "i"
        Next
        ' Esmasm(0) is left unchanged, and any ETra value other than "a" maps to "u".
        For i As Integer = 1 To 16
            If Glvar.ETra(i) = "a" Then
                Glvar.Esmasm(i) = "a"
            Else
                Glvar.Esmasm(i) = "u"
            End If
        Next
    End Sub
    Private Sub paAusgabe_MouseLeave(sender As Object, e As EventArgs) Handles paAusgabe.MouseLeave
        ' Setting the flag to "s" stops later leaves from calling Cursor.Show again until it is
        ' "n".
        If CuFl3D = "n" Then
            CuFl3D = "s"
            Cursor.Show()
        End If
    End Sub

    Private Sub KdSpLg_MouseEnter(sender As Object, e As EventArgs) Handles KdSpLg.MouseEnter
        Dim Jetzt As KundenspezEinstlngn.KdNrSpz = KundenspezEinstlngn.KdspzfL()
        KdSpLg.Image = Jetzt.Bildh
    End Sub

    Private Sub KdSpLg_MouseLeave(sender As Object, e As EventArgs) Handles KdSpLg.MouseLeave
        Dim Jetzt As KundenspezEinstlngn.KdNrSpz = KundenspezEinstlngn.KdspzfL()
        KdSpLg.Image = Jetzt.Bildd
    End Sub

    Private Sub KdSpLg_Click(sender As Object, e As EventArgs) Handles KdSpLg.Click
        Dim Jetzt As KundenspezEinstlngn.KdNrSpz = KundenspezEinstlngn.KdspzfL()
        ' An empty Link1 makes the click do nothing.
        If Jetzt.Link1 <> "" Then Diagnostics.Process.Start(Jetzt.Link1)
    End Sub

End Class
