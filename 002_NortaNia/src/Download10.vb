''' <summary>
''' Shows a window of ten labelled rows with a begin value and an end value each, fading in from
''' transparent on open. Load places the form at XHFStart/YHFStart, sets the shared Downlaktiv flag
''' to "a", fills the rows through DLtxta and shows an optional customer logo. It then closes again
''' with a message unless RegKfA is K, P, T or D. Every way of closing resets Downlaktiv to "n". The
''' mouse handlers let the user drag the window by its client area.
''' </summary>
Public Class Download10

    ''' <summary>
    ''' Drag state: true only between MouseDown and MouseUp on the form itself.
    ''' </summary>
    Private FensterBewegen As Boolean = False
    ''' <summary>
    ''' Cursor position inside the form at the moment of pressing, kept so the grabbed point stays
    ''' under the cursor while dragging.
    ''' </summary>
    Private differencePoint As Point = Nothing

    ''' <summary>
    ''' Fade counter: opacity is shown as einbl - 1, so 1.0 is transparent and 2.0 is fully visible.
    ''' </summary>
    Private einbl As Single = 0.0

    Private Sub Me_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseDown
        FensterBewegen = True
        differencePoint = e.Location
    End Sub

    Private Sub Me_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseMove
        If FensterBewegen Then
            ' Moves the form by how far the cursor has left the press point. Example: pressed at
            ' (10,20), cursor now at (15,22), so the form shifts by (5,2).
            Me.Location = New Point(Me.Location.X - differencePoint.X + e.X, Me.Location.Y - differencePoint.Y + e.Y)
        End If
    End Sub

    Private Sub Me_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseUp
        FensterBewegen = False
    End Sub

    Private Sub Download10_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' FormClosing runs for every close, including the one from Load, so settings are stored
        ' and the flag is reset on each path.
        HFStart.settingsstore()
        Downlaktiv = "n"
    End Sub

    Private Sub LDlClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LDlClose.Click
        Downlaktiv = "n"
        Me.Close()
    End Sub

    Private Sub LDlClose_MouseEnter(sender As Object, e As EventArgs) Handles LDlClose.MouseEnter
        ' Hover swaps the close image between C1R and C2R; DLtxta sets the C2R default.
        LDlClose.Image = HFStart.C1R
    End Sub

    Private Sub LDlClose_MouseLeave(sender As Object, e As EventArgs) Handles LDlClose.MouseLeave
        LDlClose.Image = HFStart.C2R
    End Sub

    Private Sub MinMax_SizeChanged(sender As System.Object, e As EventArgs) Handles Me.SizeChanged
    End Sub

    Private Sub Download10_Load(sender As System.Object, e As EventArgs) Handles MyBase.Load
        Zllbl.Text = AnzOTs
        Text = AnzOTs & "  " & Text

        ' Marks the window as open in the shared flag until a close resets it to "n".
        Downlaktiv = "a"

        Refresh()

        ' Starting point for the fade: THFSt_Tick raises einbl from 1.0 every 5 ms while opacity
        ' begins at 0.
        einbl = 1.0
        THFSt.Interval = 5
        THFSt.Start()
        Opacity = 0

        Me.Left = XHFStart
        Me.Top = YHFStart

        DLtxta()

        Dim KdNrSpz As New KundenspezEinstlngn.KdNrSpz      'Kundenlogo
        KdNrSpz = KundenspezEinstlngn.KdspzfL()
        ' A KdNrBand of 0 means no customer logo is shown.
        If KdNrSpz.KdNrBand = 0 Then
            KdSpLg.Visible = False
        Else
            KdSpLg.Image = KdNrSpz.Bildd
        End If

        ' "A" and any value other than K, P, T or D show a message and close from inside Load.
        ' Only the four listed values keep the window open, with the rows refilled.
        If RegKfA = "A" Then                     'Anfrage ob Registriert
            Msgbtxt = Txta.TDl_31
            StepMsg.StepMsgT()
            Downlaktiv = "n"
            Me.Close()
        ElseIf RegKfA = "K" Or RegKfA = "P" Or RegKfA = "T" Or RegKfA = "D" Then
            DLtxta()
            Refresh()
        Else
            Msgbtxt = Txta.TDl_30
            StepMsg.StepMsgT()
            Downlaktiv = "n"
            Me.Close()
        End If

    End Sub

    Private Sub THFSt_Tick(ByVal sender As System.Object, ByVal e As EventArgs) Handles THFSt.Tick
        ' Each tick multiplies einbl by 1.02. It reaches 2.0 after roughly 35 ticks, when opacity
        ' is forced to 1. Setting einbl to 3.5 keeps later ticks from doing anything.
        If einbl < 2.9 Then
            If einbl >= 2.0 And einbl < 2.9 Then
                Me.Opacity = 1.0
                einbl = 3.5
                THFSt.Interval = 10000
                THFSt.Stop()
            Else
                einbl = 1.02F * einbl

                Me.Opacity = einbl - 1

                THFSt.Interval = 5
            End If
        End If
    End Sub

    Private Sub DLtxta()

        ' Each entry is expected to be a hex string, or empty or "No Data" when there is no value.
        Dim Asw() As String = UpdBdt(TEPfDb, EFxq)

        Dim Anz As Integer = Asw.Length

        Dim ESt(Anz) As String

        For i = 0 To Anz - 1
            If Asw(i) = "" Or Asw(i) = "No Data" Then
                ESt(i) = "- - -"
            Else
                ' Empty and "No Data" entries show as "- - -". Other entries are parsed as hex,
                ' e.g. "1F" gives 31, then passed to DItS with 7.
                ESt(i) = DItS(Val("&H" & Asw(i)), 7)
            End If
        Next i

        LDlB1.BackColor = Bgc                           'Labels geben
        LDlB2.BackColor = Bgc
        LDlB3.BackColor = Bgc
        LDlB4.BackColor = Bgc
        LDlB5.BackColor = Bgc
        LDlB6.BackColor = Bgc
        LDlB7.BackColor = Bgc
        LDlB8.BackColor = Bgc
        LDlB9.BackColor = Bgc
        LDlB10.BackColor = Bgc

        LDbC1.BackColor = Bgc
        LDbC2.BackColor = Bgc
        LDbC3.BackColor = Bgc
        LDbC4.BackColor = Bgc
        LDbC5.BackColor = Bgc
        LDbC6.BackColor = Bgc
        LDbC7.BackColor = Bgc
        LDbC8.BackColor = Bgc
        LDbC9.BackColor = Bgc
        LDbC10.BackColor = Bgc

        LDeC1.BackColor = Bgc
        LDeC2.BackColor = Bgc
        LDeC3.BackColor = Bgc
        LDeC4.BackColor = Bgc
        LDeC5.BackColor = Bgc
        LDeC6.BackColor = Bgc
        LDeC7.BackColor = Bgc
        LDeC8.BackColor = Bgc
        LDeC9.BackColor = Bgc
        LDeC10.BackColor = Bgc

        LDlClose.Image = HFStart.C2R                                'Schliessen

        LDlUeb.Text = Txta.TDl_10a                                  'Überschrift

        LDlB0.Text = Txta.TDl_21                                    'Börse
        LDbC0.Text = Txta.TDl_22                                    'Beginn des
        LDeC0.Text = Txta.TDl_23                                    'Ende des

        LDlB1.Text = Txta.TDl_11                                    'Börsen
        LDlB2.Text = Txta.TDl_12
        LDlB3.Text = Txta.TDl_13
        LDlB4.Text = Txta.TDl_14
        LDlB5.Text = Txta.TDl_15
        LDlB6.Text = Txta.TDl_16
        LDlB7.Text = Txta.TDl_17
        LDlB8.Text = Txta.TDl_18
        LDlB9.Text = Txta.TDl_19
        LDlB10.Text = Txta.TDl_20

        ' Row n takes entry 2n as its begin value and 2n+1 as its end value. Entries 0 and 1 are
        ' never shown.
        LDbC1.Text = ESt(2)
        LDeC1.Text = ESt(3)
        LDbC2.Text = ESt(4)
        LDeC2.Text = ESt(5)
        LDbC3.Text = ESt(6)
        LDeC3.Text = ESt(7)
        LDbC4.Text = ESt(8)
        LDeC4.Text = ESt(9)
        LDbC5.Text = ESt(10)
        LDeC5.Text = ESt(11)
        LDbC6.Text = ESt(12)
        LDeC6.Text = ESt(13)
        LDbC7.Text = ESt(14)
        LDeC7.Text = ESt(15)
        LDbC8.Text = ESt(16)
        LDeC8.Text = ESt(17)
        LDbC9.Text = ESt(18)
        LDeC9.Text = ESt(19)
        LDbC10.Text = ESt(20)
        LDeC10.Text = ESt(21)

        Refresh()

    End Sub

    ''' <summary>
    ''' The logo record is fetched again on each event; hover shows Bildh and leaving restores
    ''' Bildd.
    ''' </summary>
    Private Sub KdSpLg_MouseEnter(sender As Object, e As EventArgs) Handles KdSpLg.MouseEnter
        Dim KdSpz As New KundenspezEinstlngn.KdNrSpz      'Kundenlogo
        KdSpz = KundenspezEinstlngn.KdspzfL()
        KdSpLg.Image = KdSpz.Bildh
    End Sub

    Private Sub KdSpLg_MouseLeave(sender As Object, e As EventArgs) Handles KdSpLg.MouseLeave
        Dim KdSpz As New KundenspezEinstlngn.KdNrSpz      'Kundenlogo
        KdSpz = KundenspezEinstlngn.KdspzfL()
        KdSpLg.Image = KdSpz.Bildd
    End Sub
    Private Sub KdSpLg_Click(sender As System.Object, e As EventArgs) Handles KdSpLg.Click
        Dim KdSpz As New KundenspezEinstlngn.KdNrSpz      'Kundenlogo
        KdSpz = KundenspezEinstlngn.KdspzfL()
        ' The logo opens Link1 through the shell only when a link is set.
        If KdSpz.Link1 <> "" Then
            Process.Start(KdSpz.Link1)
        End If
    End Sub

End Class
