''' <summary>
''' Shows a borderless, always-on-top window that reports counts and percentages from module-level
''' values, placed below frmHistVola and faded in after loading. Load sets the captions, positions
''' the window, fills the labels through F4Bausg, and starts the THFSt4B timer with the window fully
''' transparent; the timer's Tick then raises opacity until the window is opaque. The shared flag
''' frm4Ban is "a" while the window is open and "n" once it is closed. Dragging anywhere on the
''' form's own surface moves the window, and the close and minimize images swap on hover.
''' </summary>
Public Class Form4B

    Private Sub Form4B_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Zllbl.Text = AnzOTs
        Text = AnzOTs & "  " & Text
        frm4Ban = "a"
        Dim Nx As Integer = frmHistVola.Left
        Dim Ny As Integer = frmHistVola.Top
        ' The window keeps frmHistVola's left edge and sits below its top by 222 multiplied by
        ' DPISkF.
        Location = New Point(Nx + 0, Ny + CInt(222 * DPISkF))
        F4Bausg()
        Refresh()
        einbl = 1
        THFSt4B.Interval = 5
        THFSt4B.Start()
        ' Opacity is set to zero here and ticks run only after Load returns, so the window starts
        ' invisible.
        Opacity = 0
        TopMost = True
    End Sub

    Private Sub THFSt4B_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles THFSt4B.Tick

        ' Starting at einbl 1, each 5 ms tick multiplies it by 1.05 and uses einbl minus 1 as
        ' opacity (0.05 first). After fifteen ticks einbl is about 2.08, so the next tick pins
        ' opacity at 1, sets einbl to 3.5 so this test fails, and stops the timer.
        If einbl < 2.9 Then
            If (einbl >= 2 And einbl < 2.9) Then
                Opacity = 1
                einbl = 3.5
                THFSt4B.Interval = 10000
                THFSt4B.Stop()
            Else
                einbl = einbl * 1.05
                Opacity = einbl - 1
                THFSt4B.Interval = 5
            End If
        End If

    End Sub

    Sub F4Bausg()
        ' Sample is one percent of AAzs, so each count divided by it is a share of AAzs; with AAzs
        ' 400 and A1a 30, 30 / 4 shows "7.50 %". When AAzs is 0, Single division gives infinity or
        ' NaN rather than an exception.
        Dim Sample As Single = AAzs / 100.0F
        F4B1.Text = TVoa_50
        F4B2.Text = TVoa_51
        F4B3.Text = TVoa_52
        F4B4.Text = TVoa_53
        F4B5.Text = TVoa_54
        F4B6.Text = TVoa_55
        F4B7a.Text = TVoa_56
        F4B7b.Text = TVoa_57
        F4B7c.Text = TVoa_58
        F4B7d.Text = TVoa_59
        F4B2a.Text = Format(VauslT, "####")
        F4B3a.Text = Format(AAzs, "####")
        F4B4a.Text = Format(A1a / Sample, "##0.00") + " %"
        F4B4b.Text = Format(A1ao / Sample, "##0.00") + " %"
        F4B4c.Text = Format(A1au / Sample, "##0.00") + " %"
        F4B4d.Text = Format(A1aou / Sample, "##0.00") + " %"
        F4B5a.Text = Format(A2a / Sample, "##0.00") + " %"
        F4B5b.Text = Format(A2ao / Sample, "##0.00") + " %"
        F4B5c.Text = Format(A2au / Sample, "##0.00") + " %"
        F4B5d.Text = Format(A2aou / Sample, "##0.00") + " %"
        F4B6a.Text = Format(A3a / Sample, "##0.00") + " %"
        F4B6b.Text = Format(A3ao / Sample, "##0.00") + " %"
        F4B6c.Text = Format(A3au / Sample, "##0.00") + " %"
        F4B6d.Text = Format(A3aou / Sample, "##0.00") + " %"
    End Sub

    Private Sub Form4B_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        frm4Ban = "n"
    End Sub

    Private Sub CKClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F4BClose.Click
        frm4Ban = "n"
        Close()
    End Sub

    Private Sub CKClose_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F4BClose.MouseEnter
        F4BClose.BackgroundImage = My.Resources.C2
    End Sub

    Private Sub CKClose_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F4BClose.MouseLeave
        F4BClose.BackgroundImage = My.Resources.C1
    End Sub

    Private Sub CKMiniM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F4BMiniM.Click
        WindowState = FormWindowState.Minimized
    End Sub

    Private Sub CKMiniM_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F4BMiniM.MouseEnter
        F4BMiniM.BackgroundImage = My.Resources.M2
    End Sub

    Private Sub CKMiniM_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F4BMiniM.MouseLeave
        F4BMiniM.BackgroundImage = My.Resources.M1
    End Sub

    ''' <summary>
    ''' Minimizing gives the window a tool-window border; restoring or maximizing forces Normal size
    ''' with no border, so maximizing is undone.
    ''' </summary>
    Private Sub fmStrategie_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If WindowState = FormWindowState.Minimized Then
            FormBorderStyle = FormBorderStyle.FixedToolWindow
            Return
        End If

        If WindowState = FormWindowState.Normal Or WindowState = FormWindowState.Maximized Then
            WindowState = FormWindowState.Normal
            FormBorderStyle = FormBorderStyle.None
        End If
    End Sub
    Private FensterBewegen As Boolean = False
    ''' <summary>
    ''' This is the mouse position inside the form, in client coordinates, at the moment the drag
    ''' began.
    ''' </summary>
    Private differencePoint As Point = New Point()
    Private einbl As Single = 0.0
#Region "Bewegen des Formulars"
    Private Sub Me_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        FensterBewegen = True

        differencePoint = e.Location

    End Sub

    Private Sub Me_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        If FensterBewegen Then
            ' The window moves by how far the cursor has shifted from the grab point; grabbing at
            ' (10,5) and moving to (13,9) shifts it by (3,4).
            Dim X As Integer = Location.X - differencePoint.X + e.X
            Dim Y As Integer = Location.Y - differencePoint.Y + e.Y
            Location = New Point(X, Y)
        End If

    End Sub

    Private Sub Me_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        FensterBewegen = False
    End Sub

#End Region

End Class
