''' <summary>
''' A borderless message dialog that the user drags with the mouse, fades in from transparent, and
''' can play an alert sound. Glvar.FrmMBn acts as a shared open flag: Load sets it to "a", and
''' closing sets it back to "n". StepMsgT checks this flag so only one modal copy is shown at a
''' time. The text, the background colour and the counter label all come from Glvar when the form
''' loads.
''' </summary>
Public Class StepMsg


    Dim einbl As Single = 0.0
    Dim FensterBewegen As Boolean = False
    ''' <summary>
    ''' This is the cursor offset inside the form at mouse-down, so the grabbed point stays under
    ''' the cursor while dragging.
    ''' </summary>
    Dim differencePoint As New Point
    Private Sub Me_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        FensterBewegen = True
        differencePoint = e.Location
    End Sub

    Private Sub Me_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If FensterBewegen = True Then
            Dim pos As New Point
            ' Example: with offset (10,5), the form at (100,100) and the cursor at client (15,5),
            ' the new location is (105,100).
            pos.X = Me.Location.X - differencePoint.X + e.X
            pos.Y = Me.Location.Y - differencePoint.Y + e.Y
            Me.Location = pos
        End If
    End Sub

    Private Sub Me_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        FensterBewegen = False
    End Sub
    Private Sub CKSchliessen_Click(sender As Object, e As EventArgs) Handles CKSchliessen.Click
        Me.Close()
        ' FormClosed also resets the flag, so every way of closing the form clears it.
        Glvar.FrmMBn = "n"
    End Sub

    Private Sub CKSchliessen_MouseEnter(sender As Object, e As EventArgs) Handles CKSchliessen.MouseEnter
        CKSchliessen.BackgroundImage = My.Resources.Weiter_Button_h
    End Sub
    Private Sub CKSchliessen_MouseLeave(sender As Object, e As EventArgs) Handles CKSchliessen.MouseLeave
        CKSchliessen.BackgroundImage = My.Resources.Weiter_Button
    End Sub

    Private Sub StepMsg_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Glvar.FrmMBn = "n"
    End Sub
    Private Sub fmStrategie_SizeChanged(sender As Object, e As System.EventArgs) Handles Me.SizeChanged
        ' Restoring or maximizing always ends as a borderless Normal window, so the form never
        ' stays maximized.
        If WindowState = FormWindowState.Minimized Then
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        ElseIf WindowState = FormWindowState.Normal Or WindowState = FormWindowState.Maximized Then
            WindowState = FormWindowState.Normal
            FormBorderStyle = Windows.Forms.FormBorderStyle.None
        End If
    End Sub
    Sub StepMsgT()
        If Glvar.FrmMBn <> "a" Then
            Me.ShowDialog()
        End If
    End Sub
    Private Sub StepMsg_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Zllbl.Text = Glvar.AnzOTs


        Dim System As New Media.SoundPlayer
        ' The form is placed up and left of the cursor, with Y clamped to 0..572; an X beyond
        ' 30000 centers the form instead.
        Dim pX As Integer = MousePosition.X - 150
        Dim pY As Integer = MousePosition.Y - 190

        If pY < 0 Then pY = 0
        If pY > 572 Then pY = 572
        If pX < 0 Then pX = 0
        If pX > 30000 Then
            Me.CenterToScreen()
        Else
            Me.Location = New Point(pX, pY)
        End If

        Me.TopMost = True
        Glvar.FrmMBn = "a"
        Me.Msgtext.BackColor = Glvar.Bgc
        Me.Refresh()
        ' The fade counter starts at 1, so the opacity (counter minus 1) begins at 0.
        Me.einbl = 1

        Me.THFStMB.Interval = 10           ' Zeit in Millisekunden zwischen Zeitimpulsen. 
        Me.THFStMB.Start()              ' Starte den Zeitmechanismus.
        Me.Opacity = 0.0
        If Glvar.F9Akustm = True Then
            System.Stream = My.Resources.Alert
            System.Play()
        End If
        CKSchliessen.Text = Txta.TMB_01
        Msgtext.TextAlign = ContentAlignment.MiddleCenter
        Msgtext.Text = Glvar.Msgbtxt
    End Sub

    Private Sub THFSt_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles THFStMB.Tick

        ' Each tick multiplies the counter by 1.08; 1.08^10 ≈ 2.16 ends growth, and the next tick
        ' fixes opacity at 1 and stops the timer.
        If Me.einbl < 2.9 Then
            If Me.einbl >= 2 And Me.einbl < 2.9 Then
                Me.Opacity = 1.0
                Me.einbl = 3.5
                Me.THFStMB.Interval = 10000
                Me.THFStMB.Stop()
            Else
                Me.einbl = Me.einbl * 1.08
                Me.Opacity = Me.einbl - 1
                Me.THFStMB.Interval = 5           ' Zeit in Millisekunden zwischen Zeitimpulsen. 
            End If

        End If
    End Sub
End Class
