' Gives a borderless form its own window behaviour: mouse dragging, close and minimise buttons
' that swap images on hover, and border changes as the window state changes. Mouse down sets
' FensterBewegen and stores the grab offset, mouse move repositions while it is set, and mouse up
' clears it and saves the position.
Imports OTDatabaseModuleT
Imports OptBrchngn

Partial Public Class Smdst
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every close path runs through here, including CKClose, so the disposals, resets and
    ''' SmAutorefresh stop happen in one place.
    ''' </summary>
    Private Sub Smdst_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        MBf.Dispose()
        BCc.Dispose()
        MBfx.Dispose()
        BCcx.Dispose()
        SmABCaus.Dispose()
        Grakt = "a"
        ESmSKE = "a"
        SmAutorefresh.Stop()
        GrSmARef = 2
        Smmdlng = "n"
    End Sub

    Private Sub Me_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        FensterBewegen = True
        ' e.Location is in client coordinates, so this is the grab offset inside the form.
        differencePoint = e.Location
    End Sub

    Private Sub Me_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' The position is saved only when the form is not minimised.
        If Me.WindowState <> FormWindowState.Minimized Then
            SmdstAz = 1
            XSmdst = Me.Left
            YSmdst = Me.Top
        End If

        FensterBewegen = False
    End Sub

    Private Sub Me_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If FensterBewegen Then
            ' Example: the form is at X 100 and was grabbed at client X 10; with the mouse at
            ' client X 15 this gives 105, so the grab point stays under the cursor.
            Dim newX As Integer = Me.Location.X - differencePoint.X + e.X
            Dim newY As Integer = Me.Location.Y - differencePoint.Y + e.Y

            Me.Location = New Point(newX, newY)
        End If
    End Sub

    Private Sub CKClose_Click(sender As Object, e As EventArgs) Handles CKClose.Click
        Me.Close()
    End Sub

    Private Sub CKClose_MouseEnter(sender As Object, e As EventArgs) Handles CKClose.MouseEnter
        CKClose.BackgroundImage = My.Resources.C2
    End Sub

    Private Sub CKClose_MouseLeave(sender As Object, e As EventArgs) Handles CKClose.MouseLeave
        CKClose.BackgroundImage = My.Resources.C1
    End Sub

    Private Sub CKMiniM_Click(sender As Object, e As EventArgs) Handles CKMiniM.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub CKMiniM_MouseEnter(sender As Object, e As EventArgs) Handles CKMiniM.MouseEnter
        CKMiniM.BackgroundImage = My.Resources.M2
    End Sub

    Private Sub CKMiniM_MouseLeave(sender As Object, e As EventArgs) Handles CKMiniM.MouseLeave
        CKMiniM.BackgroundImage = My.Resources.M1
    End Sub

    Private Sub fmStrategie_SizeChanged(sender As Object, e As System.EventArgs) Handles Me.SizeChanged
        If WindowState = FormWindowState.Minimized Then
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        ElseIf WindowState = FormWindowState.Normal Or _
            WindowState = FormWindowState.Maximized Then
            ' A maximised form is forced back to Normal and borderless, so it never stays
            ' maximised.
            WindowState = FormWindowState.Normal
            FormBorderStyle = Windows.Forms.FormBorderStyle.None
        End If

    End Sub

End Class
