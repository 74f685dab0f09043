''' <summary>
''' A borderless window that the user drags by its client area, fades in when it loads, and shows
''' load and save paths plus an editable note, all taken from the shared Glvar module. Load reads
''' position, colors, paths and note from Glvar, marks the window open in Frm8an and starts the fade
''' timer. FormClosed writes the note back and marks the window closed again.
''' </summary>
Public Class Form8
    ''' <summary>
    ''' Fade progress: opacity is einbl minus 1, and any value at or above 2.9 means the fade is
    ''' done.
    ''' </summary>
    Dim einbl! = 0
    Dim FensterBewegen As Boolean = False
    Dim differencePoint As Point = Nothing

    Private Sub Me_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        FensterBewegen = True
        differencePoint = e.Location
    End Sub

    Private Sub Me_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If FensterBewegen Then
            ' Keeps the grab point under the cursor: form at X 100, grabbed at 20, mouse now at 30
            ' gives 110.
            Dim neuX As Integer = Location.X - differencePoint.X + e.X
            Dim neuY As Integer = Location.Y - differencePoint.Y + e.Y
            Location = New Point(neuX, neuY)
        End If
    End Sub

    Private Sub Me_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        FensterBewegen = False
    End Sub

    Private Sub THFSt8_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles THFSt8.Tick
        ' Each tick raises einbl by 5 percent, so opacity runs 0.05, 0.1025 and so on; on the tick
        ' after einbl reaches 2, opacity is fixed at 1 and einbl set to 3.5, so later ticks change
        ' nothing.
        If Not (einbl >= 2.9) Then
            If einbl >= 2 And einbl < 2.9 Then
                Opacity = 1
                einbl = 3.5
                THFSt8.Interval = 10000
                THFSt8.Stop()
                Exit Sub
            End If
            einbl = einbl * 1.05
            Opacity = einbl - 1
            THFSt8.Interval = 5
        End If
    End Sub

    Private Sub Form8_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Zllbl.Text = CStr(Glvar.AnzOTs)
        Text = CStr(Glvar.AnzOTs) & "  " & Text
        Me.Left = Glvar.XForm1 + 9
        Me.Top = Glvar.YForm1 + 90
        ' Stays "a" while this window is open; FormClosed sets it back to "n".
        Glvar.Frm8an = "a"c
        NLadepfad.BackColor = Glvar.Bgc
        NSpeicherpfad.BackColor = Glvar.Bgc
        NLadepfad.Text = Glvar.BPfadld
        NSpeicherpfad.Text = Glvar.BPfadsp
        Dim notiz As String = Glvar.BNotiztext
        ' Each stored "|" becomes a CR LF line break.
        notiz = notiz.Replace("|", vbCrLf)
        notiz = notiz.Replace("|", vbLf)
        Notizentext.Text = notiz
        Me.Refresh()
        ' Starting at 1 gives opacity 0.05 on the first tick.
        einbl = 1
        THFSt8.Interval = 5
        THFSt8.Start()
        Opacity = 0
    End Sub

    Private Sub Form8_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Each line break (CR LF, or a lone CR or LF) becomes one "|"; Load turns them back into breaks.
        Glvar.BNotiztext = Notizentext.Text.Replace(vbCrLf, "|").Replace(vbCr, "|").Replace(vbLf, "|")
        Glvar.Frm8an = "n"c
    End Sub

    Private Sub CKSchliessen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CKSchliessen.Click
        Close()
    End Sub

    Private Sub CKSchliessen_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CKSchliessen.MouseEnter
        CKSchliessen.BackgroundImage = My.Resources.Resources.C2F5
    End Sub

    Private Sub CKSchliessen_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CKSchliessen.MouseLeave
        CKSchliessen.BackgroundImage = My.Resources.Resources.C1F5
    End Sub

    Private Sub fmStrategie_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        ' Restoring or maximizing both end in Normal with no border, so the form never stays
        ' maximized.
        If WindowState = FormWindowState.Minimized Then
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
            Exit Sub
        End If
        If WindowState = FormWindowState.Normal Or WindowState = FormWindowState.Maximized Then
            WindowState = FormWindowState.Normal
            FormBorderStyle = Windows.Forms.FormBorderStyle.None
        End If
    End Sub
End Class
