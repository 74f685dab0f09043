''' <summary>
''' Shows a borderless, draggable window where the user assigns a letter to each of 16 numbered
''' entries (DG1–DG16) and two further entries (DGB1, DGB2), storing each choice in the shared
''' arrays EGO and EGB. Frm3grcl rebuilds every selector from that shared state: position, colour,
''' label and visibility. Each selection handler writes one array slot, calls Frm3grcl and then
''' Ausg. The shared flag ignor gates these handlers: the form sets it to "i" whenever it rewrites
''' its controls, and only a user click on a selector sets it to "a", so programmatic updates are
''' not taken as choices. On load the window fades in through a timer and sets Frm3an to "a";
''' closing it resets Frm3an to "n".
''' </summary>
Public Class frmGruppieren
    ''' <summary>
    ''' Fade-in counter that runs from 1 up to 2 while the tick handler shows it as Opacity = einbl
    ''' - 1; the value 3.5 marks the fade as finished.
    ''' </summary>
    Private einbl As Single = 0
    ''' <summary>
    ''' True between MouseDown and MouseUp on the form surface; MouseMove only drags while it is
    ''' set.
    ''' </summary>
    Private FensterBewegen As Boolean = False
    ''' <summary>
    ''' Cursor position inside the form at MouseDown, kept so the same point stays under the cursor
    ''' while dragging.
    ''' </summary>
    Private differencePoint As Point = New Point()

    ''' <summary>
    ''' Toggle button colours: fgakt/fgsakt go on the button whose action is not in force yet, and
    ''' fginakt/fgsinakt go on the one whose state is already in effect.
    ''' </summary>
    Private fginakt As Color = Color.FromArgb(147, 175, 225)
    Private fgakt As Color = Color.FromArgb(255, 228, 225)
    Private fgsinakt As Color = Color.FromArgb(116, 151, 216)
    Private fgsakt As Color = Color.FromArgb(72, 63, 180)

    Private Sub Me_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        FensterBewegen = True
        differencePoint = e.Location
    End Sub

    Private Sub Me_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If FensterBewegen Then
            ' New location = old location - grab offset + current cursor position. Example: form
            ' at (100,100) grabbed at (10,5), cursor moves to (15,8), so the form goes to
            ' (105,103) and the grab point follows the cursor.
            Dim x As Integer = Me.Location.X - differencePoint.X + e.X
            Dim y As Integer = Me.Location.Y - differencePoint.Y + e.Y
            Me.Location = New Point(x, y)
        End If
    End Sub

    Private Sub Me_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        FensterBewegen = False
    End Sub

    ''' <summary>
    ''' Rebuilds all 18 selectors from shared state. Every selection and toggle handler calls it
    ''' after changing EGO, EGB or EGai, so the display reflects the values just written.
    ''' </summary>
    Public Sub Frm3grcl()  'Schriftgknäule für Frm3 erstellen 

        ' Layout in unscaled pixels: left margin o_, top of the first row u_ and row pitch dt;
        ' every coordinate is multiplied by DPISkF.
        Dim o_ As Integer = 24
        Dim u_ As Integer = 44
        Dim dt As Integer = 27
        Dim i As Integer

        ' Set before any control is touched, so the SelectedIndexChanged handlers return at once
        ' while Text and other properties are rewritten.
        Glvar.ignor = "i"

        i = 0
        ' Row i sits at y = (44 + 27·i)·DPISkF. For example, DG3 (i = 2) sits at y = 98·DPISkF,
        ' which is 147 at DPISkF = 1.5.
        DG1.Location = New Point(o_ * DPISkF, (u_ + dt * i) * DPISkF)
        i = 1
        DG2.Location = New Point(o_ * DPISkF, (u_ + dt * i) * DPISkF)
        i = 2
        DG3.Location = New Point(o_ * DPISkF, (u_ + dt * i) * DPISkF)
        i = 3
        DG4.Location = New Point(o_ * DPISkF, (u_ + dt * i) * DPISkF)
        i = 4
        DG5.Location = New Point(o_ * DPISkF, (u_ + dt * i) * DPISkF)
        i = 5
        DG6.Location = New Point(o_ * DPISkF, (u_ + dt * i) * DPISkF)
        i = 6
        DG7.Location = New Point(o_ * DPISkF, (u_ + dt * i) * DPISkF)
        i = 7
        DG8.Location = New Point(o_ * DPISkF, (u_ + dt * i) * DPISkF)
        i = 8
        DG9.Location = New Point(o_ * DPISkF, (u_ + dt * i) * DPISkF)
        i = 9
        DG10.Location = New Point(o_ * DPISkF, (u_ + dt * i) * DPISkF)
        i = 10
        DG11.Location = New Point(o_ * DPISkF, (u_ + dt * i) * DPISkF)
        i = 11
        DG12.Location = New Point(o_ * DPISkF, (u_ + dt * i) * DPISkF)
        i = 12
        DG13.Location = New Point(o_ * DPISkF, (u_ + dt * i) * DPISkF)
        i = 13
        DG14.Location = New Point(o_ * DPISkF, (u_ + dt * i) * DPISkF)
        i = 14
        DG15.Location = New Point(o_ * DPISkF, (u_ + dt * i) * DPISkF)
        i = 15
        DG16.Location = New Point(o_ * DPISkF, (u_ + dt * i) * DPISkF)

        i = 16
        ' The two B entries continue the row count at 16 and 17, with an extra 15-pixel gap. DGB1
        ' lands at y = (44 + 15 + 27·16)·DPISkF = 491·DPISkF.
        DGB1.Location = New Point(o_ * DPISkF, (u_ + 15 + dt * i) * DPISkF)
        i = 17
        DGB2.Location = New Point(o_ * DPISkF, (u_ + 15 + dt * i) * DPISkF)

        ' EGai = "a" means grouping is on. In that case DGaufheben gets the active colours as the
        ' button that switches grouping off, and DGZG gets the inactive ones; otherwise the
        ' colours are swapped.
        If EGai = "a" Then
            DGaufheben.BackColor = fgakt
            DGaufheben.ForeColor = fgsakt
            DGZG.BackColor = fginakt
            DGZG.ForeColor = fgsinakt
        Else
            DGaufheben.BackColor = fginakt
            DGaufheben.ForeColor = fgsinakt
            DGZG.BackColor = fgakt
            DGZG.ForeColor = fgsakt
        End If

        ' Backgrounds come from panfb indices 1–16 and panfbb indices 1–2; index 0 of either array
        ' is not read here.
        DG1.BackColor = panfb(1)
        DG2.BackColor = panfb(2)
        DG3.BackColor = panfb(3)
        DG4.BackColor = panfb(4)
        DG5.BackColor = panfb(5)
        DG6.BackColor = panfb(6)
        DG7.BackColor = panfb(7)
        DG8.BackColor = panfb(8)
        DG9.BackColor = panfb(9)
        DG10.BackColor = panfb(10)
        DG11.BackColor = panfb(11)
        DG12.BackColor = panfb(12)
        DG13.BackColor = panfb(13)
        DG14.BackColor = panfb(14)
        DG15.BackColor = panfb(15)
        DG16.BackColor = panfb(16)

        DGB1.BackColor = panfbb(1)
        DGB2.BackColor = panfbb(2)

        ' Each label is the entry number followed by a letter from EGO: a value of 1 gives Chr(65)
        ' = "A" and 3 gives "C". EGO therefore holds 1-based letter positions, written by the
        ' handlers as SelectedIndex + 1.
        DG1.Text = "  1   " & Chr(EGO(1) + 64)
        DG2.Text = "  2   " & Chr(EGO(2) + 64)
        DG3.Text = "  3   " & Chr(EGO(3) + 64)
        DG4.Text = "  4   " & Chr(EGO(4) + 64)
        DG5.Text = "  5   " & Chr(EGO(5) + 64)
        DG6.Text = "  6   " & Chr(EGO(6) + 64)
        DG7.Text = "  7   " & Chr(EGO(7) + 64)
        DG8.Text = "  8   " & Chr(EGO(8) + 64)
        DG9.Text = "  9   " & Chr(EGO(9) + 64)
        DG10.Text = " 10   " & Chr(EGO(10) + 64)
        DG11.Text = "  11   " & Chr(EGO(11) + 64)
        DG12.Text = " 12   " & Chr(EGO(12) + 64)
        DG13.Text = "  13   " & Chr(EGO(13) + 64)
        DG14.Text = " 14   " & Chr(EGO(14) + 64)
        DG15.Text = "  15   " & Chr(EGO(15) + 64)
        DG16.Text = " 16   " & Chr(EGO(16) + 64)

        DGB1.Text = "  1   " & Chr(EGB(1) + 64)
        DGB2.Text = "  2   " & Chr(EGB(2) + 64)

        ' An entry is shown only when its own ETra/EBTra flag is "a" and grouping is on; with EGai
        ' = "i" all 18 selectors are hidden.
        If ETra(1) = "a" And EGai = "a" Then DG1.Visible = True Else DG1.Visible = False
        If ETra(2) = "a" And EGai = "a" Then DG2.Visible = True Else DG2.Visible = False
        If ETra(3) = "a" And EGai = "a" Then DG3.Visible = True Else DG3.Visible = False
        If ETra(4) = "a" And EGai = "a" Then DG4.Visible = True Else DG4.Visible = False
        If ETra(5) = "a" And EGai = "a" Then DG5.Visible = True Else DG5.Visible = False
        If ETra(6) = "a" And EGai = "a" Then DG6.Visible = True Else DG6.Visible = False
        If ETra(7) = "a" And EGai = "a" Then DG7.Visible = True Else DG7.Visible = False
        If ETra(8) = "a" And EGai = "a" Then DG8.Visible = True Else DG8.Visible = False
        If ETra(9) = "a" And EGai = "a" Then DG9.Visible = True Else DG9.Visible = False
        If ETra(10) = "a" And EGai = "a" Then DG10.Visible = True Else DG10.Visible = False
        If ETra(11) = "a" And EGai = "a" Then DG11.Visible = True Else DG11.Visible = False
        If ETra(12) = "a" And EGai = "a" Then DG12.Visible = True Else DG12.Visible = False
        If ETra(13) = "a" And EGai = "a" Then DG13.Visible = True Else DG13.Visible = False
        If ETra(14) = "a" And EGai = "a" Then DG14.Visible = True Else DG14.Visible = False
        If ETra(15) = "a" And EGai = "a" Then DG15.Visible = True Else DG15.Visible = False
        If ETra(16) = "a" And EGai = "a" Then DG16.Visible = True Else DG16.Visible = False

        If EBTra(1) = "a" And EGai = "a" Then DGB1.Visible = True Else DGB1.Visible = False
        If EBTra(2) = "a" And EGai = "a" Then DGB2.Visible = True Else DGB2.Visible = False

        ' Or keeps any other bits already set in GrSmARef, so calls after the first leave it
        ' unchanged.
        GrSmARef = GrSmARef Or 18 'binär 10010 =18   2^1 Ausgabe 2^4 SmStartFrm3

    End Sub

    ''' <summary>
    ''' Turns grouping off: EGai = "i" makes Frm3grcl hide every selector, and then Ausg runs with
    ''' the new state.
    ''' </summary>
    Private Sub DGaufheben_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DGaufheben.Click
        EGai = "i"
        Frm3grcl()
        Ausg()
        DGaufheben.BackColor = fginakt
        DGaufheben.ForeColor = fgsinakt
        DGZG.BackColor = fgakt
        DGZG.ForeColor = fgsakt

    End Sub

    ''' <summary>
    ''' Turns grouping on: with EGai = "a", Frm3grcl shows every entry whose ETra/EBTra flag is "a"
    ''' before Ausg runs.
    ''' </summary>
    Private Sub DGZG_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DGZG.Click
        EGai = "a"
        Frm3grcl()
        Ausg()
        DGaufheben.BackColor = fgakt
        DGaufheben.ForeColor = fgsakt
        DGZG.BackColor = fginakt
        DGZG.ForeColor = fgsinakt
    End Sub

    ''' <summary>
    ''' Shared by all 18 selectors. A user click is the only place in this form that sets ignor to
    ''' "a", which arms the SelectedIndexChanged handlers for the next selection.
    ''' </summary>
    Private Sub DG1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles _
        DG1.Click, DG2.Click, DG3.Click, DG4.Click, DG5.Click, DG6.Click, DG7.Click, DG8.Click, DG9.Click, DG10.Click,
        DG11.Click, DG12.Click, DG13.Click, DG14.Click, DG15.Click, DG16.Click, DGB1.Click, DGB2.Click

        ignor = "a"
    End Sub

    ''' <summary>
    ''' Pattern for the 18 handlers that follow, which differ only in the control and the slot
    ''' written (EGO(1)–EGO(16), EGB(1)–EGB(2)). The slot is written before Frm3grcl so the redraw
    ''' shows the new letter. Frm3grcl then sets ignor back to "i", so a further choice needs
    ''' another click.
    ''' </summary>
    Private Sub DG1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DG1.SelectedIndexChanged
        Dim ai As Integer
        If ignor = "i" Then Exit Sub

        ai = DG1.SelectedIndex
        ' SelectedIndex -1 means nothing is selected, and the stored letter is then left as it
        ' was.
        If ai <> -1 Then
            ' Converts the zero-based index to a 1-based letter: picking the third item (index 2)
            ' stores 3, which is shown as "C".
            EGO(1) = ai + 1
            Frm3grcl()
            Ausg()
        End If
    End Sub
    Private Sub DG2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DG2.SelectedIndexChanged
        Dim ai As Integer
        If ignor = "i" Then Exit Sub
        ai = DG2.SelectedIndex
        If ai <> -1 Then
            EGO(2) = ai + 1
            Frm3grcl()
            Ausg()
        End If
    End Sub
    Private Sub DG3_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DG3.SelectedIndexChanged
        Dim ai As Integer
        If ignor = "i" Then Exit Sub
        ai = DG3.SelectedIndex
        If ai <> -1 Then
            EGO(3) = ai + 1
            Frm3grcl()
            Ausg()
        End If
    End Sub
    Private Sub DG4_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DG4.SelectedIndexChanged
        Dim ai As Integer
        If ignor = "i" Then Exit Sub
        ai = DG4.SelectedIndex
        If ai <> -1 Then
            EGO(4) = ai + 1
            Frm3grcl()
            Ausg()
        End If
    End Sub
    Private Sub DG5_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DG5.SelectedIndexChanged
        Dim ai As Integer
        If ignor = "i" Then Exit Sub
        ai = DG5.SelectedIndex
        If ai <> -1 Then
            EGO(5) = ai + 1
            Frm3grcl()
            Ausg()
        End If
    End Sub
    Private Sub DG6_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DG6.SelectedIndexChanged
        Dim ai As Integer
        If ignor = "i" Then Exit Sub
        ai = DG6.SelectedIndex
        If ai <> -1 Then
            EGO(6) = ai + 1
            Frm3grcl()
            Ausg()
        End If
    End Sub
    Private Sub DG7_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DG7.SelectedIndexChanged
        Dim ai As Integer
        If ignor = "i" Then Exit Sub
        ai = DG7.SelectedIndex
        If ai <> -1 Then
            EGO(7) = ai + 1
            Frm3grcl()
            Ausg()
        End If
    End Sub

    Private Sub DG8_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DG8.SelectedIndexChanged
        Dim ai As Integer
        If ignor = "i" Then Exit Sub
        ai = DG8.SelectedIndex
        If ai <> -1 Then
            EGO(8) = ai + 1
            Frm3grcl()
            Ausg()
        End If
    End Sub

    Private Sub DG9_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DG9.SelectedIndexChanged
        Dim ai As Integer
        If ignor = "i" Then Exit Sub
        ai = DG9.SelectedIndex
        If ai <> -1 Then
            EGO(9) = ai + 1
            Frm3grcl()
            Ausg()
        End If
    End Sub
    Private Sub DG10_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DG10.SelectedIndexChanged
        Dim ai As Integer
        If ignor = "i" Then Exit Sub
        ai = DG10.SelectedIndex
        If ai <> -1 Then
            EGO(10) = ai + 1
            Frm3grcl()
            Ausg()
        End If
    End Sub

    Private Sub DG11_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DG11.SelectedIndexChanged
        Dim ai As Integer
        If ignor = "i" Then Exit Sub
        ai = DG11.SelectedIndex
        If ai <> -1 Then
            EGO(11) = ai + 1
            Frm3grcl()
            Ausg()
        End If
    End Sub

    Private Sub DG12_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DG12.SelectedIndexChanged
        Dim ai As Integer
        If ignor = "i" Then Exit Sub
        ai = DG12.SelectedIndex
        If ai <> -1 Then
            EGO(12) = ai + 1
            Frm3grcl()
            Ausg()
        End If
    End Sub
    Private Sub DG13_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DG13.SelectedIndexChanged
        Dim ai As Integer
        If ignor = "i" Then Exit Sub
        ai = DG13.SelectedIndex
        If ai <> -1 Then
            EGO(13) = ai + 1
            Frm3grcl()
            Ausg()
        End If
    End Sub

    Private Sub DG14_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DG14.SelectedIndexChanged
        Dim ai As Integer
        If ignor = "i" Then Exit Sub
        ai = DG14.SelectedIndex
        If ai <> -1 Then
            EGO(14) = ai + 1
            Frm3grcl()
            Ausg()
        End If
    End Sub

    Private Sub DG15_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DG15.SelectedIndexChanged
        Dim ai As Integer
        If ignor = "i" Then Exit Sub
        ai = DG15.SelectedIndex
        If ai <> -1 Then
            EGO(15) = ai + 1
            Frm3grcl()
            Ausg()
        End If
    End Sub
    Private Sub DG16_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DG16.SelectedIndexChanged
        Dim ai As Integer
        If ignor = "i" Then Exit Sub
        ai = DG16.SelectedIndex
        If ai <> -1 Then
            EGO(16) = ai + 1
            Frm3grcl()
            Ausg()
        End If
    End Sub
    ''' <summary>
    ''' Same pattern for the B entries, writing EGB instead of EGO.
    ''' </summary>
    Private Sub DGB1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DGB1.SelectedIndexChanged
        Dim ai As Integer
        If ignor = "i" Then Exit Sub
        ai = DGB1.SelectedIndex
        If ai <> -1 Then
            EGB(1) = ai + 1
            Frm3grcl()
            Ausg()
        End If
    End Sub

    Private Sub DGB2_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles DGB2.SelectedIndexChanged
        Dim ai As Integer
        If ignor = "i" Then Exit Sub
        ai = DGB2.SelectedIndex
        If ai <> -1 Then
            EGB(2) = ai + 1
            Frm3grcl()
            Ausg()
        End If
    End Sub

    ''' <summary>
    ''' Frm3an is reset here and again in FormClosed, so it reads "n" however the window is closed.
    ''' </summary>
    Private Sub CKSchliessen_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CKSchliessen.Click
        Frm3an = "n"
        Me.Close()
    End Sub

    Private Sub CKSchliessen_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles CKSchliessen.MouseEnter
        ' Swaps the close button image while the cursor is over it; MouseLeave restores the other
        ' resource.
        CKSchliessen.BackgroundImage = My.Resources.C2F5
    End Sub

    Private Sub CKSchliessen_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles CKSchliessen.MouseLeave
        CKSchliessen.BackgroundImage = My.Resources.C1F5
    End Sub

    Private Sub frmGruppieren_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Frm3an = "n"
    End Sub

    ''' <summary>
    ''' Keeps the window borderless and never maximized: minimizing gives it a tool-window border,
    ''' and any Normal or Maximized state is forced back to Normal without a border.
    ''' </summary>
    Private Sub fmStrategie_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
            Exit Sub
        End If

        If Me.WindowState = FormWindowState.Normal Or Me.WindowState = FormWindowState.Maximized Then
            ' Setting WindowState here can raise SizeChanged again; that pass finds Normal and
            ' sets the same values, so it stops there.
            Me.WindowState = FormWindowState.Normal
            Me.FormBorderStyle = FormBorderStyle.None
        End If
    End Sub

    Private Sub frmGruppieren_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Blocks the selection handlers while the form is being filled.
        Glvar.ignor = "i"

        Zllbl.Text = AnzOTs
        Me.Text = AnzOTs & "  " & Me.Text

        ' Places the form at a fixed offset of (815, 70) unscaled pixels from XForm1/YForm1,
        ' scaled by DPISkF.
        Me.Left = XForm1 + CInt(815 * DPISkF)
        Me.Top = YForm1 + CInt(70 * DPISkF)

        Me.Refresh()

        ' The fade starts at einbl = 1, which means Opacity 0. Opacity is set after Start because
        ' the Windows Forms timer raises Tick on the UI thread, so Tick cannot run before Load
        ' returns.
        einbl = 1
        THFSt3.Interval = 5
        THFSt3.Start()               'Schleierfenster, Start Timer
        Me.Opacity = 0
        ' Marks the window as open; CKSchliessen and FormClosed set it back to "n".
        Frm3an = "a"
    End Sub

    Private Sub THFSt_Tick(sender As Object, e As EventArgs) Handles THFSt3.Tick
        ' Each tick keeps ignor at "i", so selections stay blocked until the user clicks a
        ' selector.
        Glvar.ignor = "i"

        'Schleierfenster
        'Formular einblenden
        If einbl < 2.9 Then
            ' Grows einbl by 2% per tick and shows it as Opacity einbl - 1. Starting from 1, it
            ' reaches 2 after about 35 ticks (1.02^35 ≈ 2.0), which is roughly 0.18 s at 5 ms, or
            ' longer if the timer cannot fire that often.
            If einbl < 2 Then
                einbl *= 1.02
                Me.Opacity = einbl - 1
                THFSt3.Interval = 5
            Else
                ' Once einbl reaches 2, Opacity is pinned at 1 and einbl jumps to 3.5, which fails
                ' the outer < 2.9 test, so any later tick does nothing; the timer is also stopped.
                If einbl >= 2 And einbl < 2.9 Then
                    Me.Opacity = 1
                    einbl = 3.5
                    THFSt3.Interval = 10000
                    THFSt3.Stop()
                End If
            End If
        End If

    End Sub

End Class
