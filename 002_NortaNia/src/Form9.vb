''' <summary>
''' Settings window that mirrors shared module-level variables. Form9Tbld copies them, and the
''' current language's texts, into the controls. Each control handler writes its change straight
''' back, except the three checkboxes that only the close button stores. On load the window is
''' placed relative to XForm1 and YForm1, filled, and faded in by the THFSt timer, and the mouse
''' drags the borderless window. Choosing another language reloads the texts through MLPA and
''' rebuilds this window, Form12 and HFStart, while typing in the HTTP file name box can also start
''' a re-indexing run over a directory's files.
''' </summary>
Public Class Form9
    ''' <summary>
    ''' Is "a" while Form1_Load runs, so Sprawcb_SelectedIndexChanged ignores the changes Form9Tbld
    ''' makes while filling the controls; it becomes "n" afterwards.
    ''' </summary>
    Dim ldakt As Char = "a"
    ''' <summary>
    ''' Fade factor for THFSt_Tick: 1 when the fade starts, and 5 once it has finished so that later
    ''' ticks do nothing.
    ''' </summary>
    Dim einbl As Single = 0
    Private FensterBewegen As Boolean = False
    ''' <summary>
    ''' Cursor position inside the form at mouse-down, kept so the same point stays under the cursor
    ''' while dragging.
    ''' </summary>
    Private differencePoint As New Point
    ''' <summary>
    ''' Non-zero while Neuindizierung runs, blocking nested runs started by key events that DoEvents
    ''' processes inside its loop.
    ''' </summary>
    Dim Neuind As Integer = 0

    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles Me.Load
        Zllbl.Text = AnzOTs
        Me.Text = AnzOTs & "  " & Me.Text
        ldakt = "a"
        ' Places this window 413 pixels right of and 90 pixels below the XForm1/YForm1 position.
        Me.Left = (XForm1) + 463 - 50
        Me.Top = (YForm1) + 90
        Frm9an = "a"
        ' Runs while ldakt is still "a", so setting Sprawcb here does not count as a language
        ' choice.
        Call Form9Tbld()
        Dim khd As KundenspezEinstlngn.KdNrSpz
        khd = KundenspezEinstlngn.KdspzfL()
        ' A KdNrBand of 0 hides the logo; otherwise it shows Bildd, the image KdSpLg_MouseLeave
        ' also restores.
        If khd.KdNrBand = 0 Then
            KdSpLg.Visible = False
        Else
            KdSpLg.Image = khd.Bildd
        End If

        Me.Refresh()
        ' Opacity starts at 0 and THFSt raises it in 5 ms steps until einbl passes 2.
        einbl = 1
        Me.THFSt.Interval = 5
        THFSt.Start()
        Me.Opacity = 0
        ldakt = "n"
    End Sub

    ''' <summary>
    ''' KeyUp stores the text as typed. Here all spaces are stripped before the six FTP and HTTP
    ''' values are kept.
    ''' </summary>
    Private Sub Form9_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' This handler runs inside Me.Close() from CKSchliessen_Click, so these stripped values
        ' are stored before Ausg is called.
        FTPUsernamem = FTPUsername.Text
        FTPUsernamem = FTPUsernamem.Replace(" ", "")
        FTPPasswordm = FTPPassword.Text
        FTPPasswordm = FTPPasswordm.Replace(" ", "")
        FTPAdressem = FTPAdresse.Text
        FTPAdressem = FTPAdressem.Replace(" ", "")
        FTPFilenamem = FTPFilename.Text
        FTPFilenamem = FTPFilenamem.Replace(" ", "")
        HTTPAdressem = HTTPAdresse.Text
        HTTPAdressem = HTTPAdressem.Replace(" ", "")
        HTTPFilenamem = HTTPFilename.Text
        HTTPFilenamem = HTTPFilenamem.Replace(" ", "")
        Frm9an = "n"
    End Sub


    Private Sub THFSt_Tick(sender As Object, e As EventArgs) Handles THFSt.Tick
        ' einbl grows by 4 % per tick and opacity follows as einbl - 1. After 18 ticks einbl is
        ' about 2.026, so the 19th tick sets full opacity, sets einbl to 5 and stops the timer.
        If einbl < 2.9 Then
            If einbl >= 2 And einbl < 2.9 Then
                Me.Opacity = 1.0
                einbl = 5
                THFSt.Interval = 10000
                THFSt.Stop()
            Else
                einbl = einbl * 1.04
                Me.Opacity = einbl - 1
                THFSt.Interval = 5
            End If
        End If
    End Sub

    Private Sub Me_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        FensterBewegen = True
        ' e.Location is relative to the form, not the screen.
        differencePoint = e.Location
    End Sub
    Private Sub Me_MouseMove(sender As Object, e As MouseEventArgs) Handles MyBase.MouseMove
        If FensterBewegen Then
            Dim absolutPoint As New Point
            ' Example: form at (100,100), press at (10,10), mouse now at (15,12) inside the form,
            ' so the form moves to (105,102).
            absolutPoint.X = Me.Location.X - differencePoint.X + e.X
            absolutPoint.Y = Me.Location.Y - differencePoint.Y + e.Y
            Me.Location = absolutPoint
        End If
    End Sub
    Private Sub Me_MouseUp(sender As Object, e As MouseEventArgs) Handles MyBase.MouseUp
        FensterBewegen = False

    End Sub

    Private Sub CKSchliessen_Click(sender As Object, e As EventArgs) Handles CKSchliessen.Click
        ' These three checkboxes are stored only here, so closing the window any other way leaves
        ' their shared values unchanged.
        F9hlpm = F9hlp.Checked
        F9Akustm = F9Akust.Checked
        F9Dokm = F9Dok.Checked
        Me.Close()
        Call Ausg()
    End Sub

    Private Sub CKSchliessen_MouseEnter(sender As Object, e As EventArgs) Handles CKSchliessen.MouseEnter
        CKSchliessen.BackgroundImage = My.Resources.C2F5
    End Sub

    Private Sub CKSchliessen_MouseLeave(sender As Object, e As EventArgs) Handles CKSchliessen.MouseLeave
        CKSchliessen.BackgroundImage = My.Resources.C1F5
    End Sub

    Private Sub fmStrategie_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Minimizing gives the window a tool-window border; normal or maximized goes back to
        ' Normal without a border, so maximizing has no lasting effect.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Or Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        End If
    End Sub

    Private Sub Form9Tbld()
        ' Also called after a language change and by CbAuslSpeed_Click to redraw every control
        ' from the shared variables.
        F9hlp.Checked = F9hlpm
        F9Akust.Checked = F9Akustm
        F9Dok.Checked = F9Dokm
        F9hlp.Text = TF9_hlp
        F9Akust.Text = TF9_Akust
        F9Dok.Text = TF9_Dok
        ' Any separator other than apostrophe, period, space or empty becomes an apostrophe. For
        ' example, "," turns into "'" and the sample then reads "1'" followed by TF9_Trnze.
        If F9Trnzi = "'" Or F9Trnzi = "." Or F9Trnzi = " " Or F9Trnzi = "" Then
        Else
            F9Trnzi = "'"
        End If
        F9Trnz.Text = F9Trnzi
        ' A space would look blank in the box, so "_" is shown while F9Trnzi keeps the space.
        If F9Trnzi = " " Then
            F9Trnz.Text = "_"
        End If

        F9Trnz_Erkl.Text = "1" & F9Trnzi & TF9_Trnze
        If Updvbi = False Then
            CBUpdvbi.Checked = False
        Else
            CBUpdvbi.Checked = True
        End If
        CBUpdvbi.Text = TF9_API
        APIUES.Text = TF9_API
        Marktkurs.Text = TF9_m
        Mittelkurs.Text = TF9_ba
        InOpZllad.Text = TF9_Iol
        ' CbAuslSpeed shows the same text, TF9_ba, as Mittelkurs, and its check mark follows
        ' EAPIMi.
        CbAuslSpeed.Text = TF9_ba


        If EAPIMi = "a" Then
            CbAuslSpeed.Checked = True
        Else
            CbAuslSpeed.Checked = False
        End If

        If EAPIOZl = "a" Then
            InOpZllad.Checked = True
        Else
            InOpZllad.Checked = False
        End If
        F9ESprache.Text = TF9_11

        ' A value of F9ESprI outside 1 to 6 leaves Sprawcb's text as it was.
        If F9ESprI = 1 Then Sprawcb.Text = TF9_11a
        If F9ESprI = 2 Then Sprawcb.Text = TF9_11b
        If F9ESprI = 3 Then Sprawcb.Text = TF9_11c
        If F9ESprI = 4 Then Sprawcb.Text = TF9_11d
        If F9ESprI = 5 Then Sprawcb.Text = TF9_11e
        If F9ESprI = 6 Then Sprawcb.Text = TF9_11f

        LBAibi1.Text = BAiBi
        LBAiBi.Text = TF9_25

        LFTPUsername.Text = TF9_20a
        LFTPPassword.Text = TF9_20b
        LFTPAdresse.Text = TF9_20c
        LFTPStoS.Text = TF9_20d
        LFTPFilename.Text = TF9_20e
        LFTPSstoS.Text = TF9_20f
        LFTPSfitS.Text = TF9_20g
        LFTPSfitS.Checked = FTPSfitsm
        FTPUsername.Text = FTPUsernamem
        FTPPassword.Text = FTPPasswordm
        FTPAdresse.Text = FTPAdressem
        LFTPStoS.Checked = FTPStoSm
        FTPFilename.Text = FTPFilenamem
        LFTPSstoS.Checked = FTPSstoSm

        LHTTPAdresse.Text = TF9_21a
        LHTTPFilename.Text = TF9_21b
        HTTPAdresse.Text = HTTPAdressem
        HTTPFilename.Text = HTTPFilenamem
        LHTTPUpld.Text = TF9_20h
        If HTTPUpldm = True Then
            LHTTPUpld.Checked = True
        Else
            LHTTPUpld.Checked = False
        End If
        ' Shows or hides the FTP fields to match HTTPUpldm.
        Call F9Tviunvi()
    End Sub
    Private Sub FTPUsername_Keyup(sender As Object, e As KeyEventArgs) Handles FTPUsername.KeyUp, FTPPassword.KeyUp, FTPAdresse.KeyUp, FTPFilename.KeyUp, HTTPAdresse.KeyUp, HTTPFilename.KeyUp
        ' A late-bound Name lookup on sender tells which of the six boxes raised KeyUp.
        Dim fh1 As String = sender.name.ToString
        If fh1 = "FTPUsername" Then FTPUsernamem = FTPUsername.Text
        If fh1 = "FTPPassword" Then FTPPasswordm = FTPPassword.Text
        If fh1 = "FTPAdresse" Then FTPAdressem = FTPAdresse.Text
        If fh1 = "FTPFilename" Then FTPFilenamem = FTPFilename.Text
        If fh1 = "HTTPAdresse" Then HTTPAdressem = HTTPAdresse.Text
        If fh1 = "HTTPFilename" Then HTTPFilenamem = HTTPFilename.Text
    End Sub
    Private Sub LFTPStoS_Click(sender As Object, e As EventArgs) Handles LFTPStoS.Click
        ' CheckBox toggles Checked before Click fires, so the new state is what gets stored.
        FTPStoSm = LFTPStoS.Checked
    End Sub
    Private Sub LFTPSstoS_Click(sender As Object, e As EventArgs) Handles LFTPSstoS.Click
        FTPSstoSm = LFTPSstoS.Checked
    End Sub
    Private Sub LFTPSfitS_Click(sender As Object, e As EventArgs) Handles LFTPSfitS.Click
        FTPSfitsm = LFTPSfitS.Checked
    End Sub
    Private Sub LHTTPUpld_Click(sender As Object, e As EventArgs) Handles LHTTPUpld.Click
        HTTPUpldm = LHTTPUpld.Checked
        Call F9Tviunvi()
    End Sub
    Private Sub F9Tviunvi()
        ' Only the four FTP labels and boxes are switched; the FTP checkboxes stay visible either
        ' way.
        If HTTPUpldm = False Then
            LFTPUsername.Visible = True
            FTPUsername.Visible = True
            LFTPPassword.Visible = True
            FTPPassword.Visible = True
            LFTPFilename.Visible = True
            FTPFilename.Visible = True
            LFTPAdresse.Visible = True
            FTPAdresse.Visible = True
        Else
            LFTPUsername.Visible = False
            FTPUsername.Visible = False
            LFTPPassword.Visible = False
            FTPPassword.Visible = False
            LFTPFilename.Visible = False
            FTPFilename.Visible = False
            LFTPAdresse.Visible = False
            FTPAdresse.Visible = False
        End If
    End Sub
    Private Sub CBUpdvbi_Click(sender As Object, e As EventArgs) Handles CBUpdvbi.Click
        Updvbi = CBUpdvbi.Checked
    End Sub
    Private Sub F9Trnz_KeyDown(sender As Object, e As KeyEventArgs) Handles F9Trnz.KeyDown
        Dim fh1 As String = F9Trnz.Text
        ' Only Enter commits, and only ".", "'", " " or "" are accepted. Any other text stays in
        ' the box while F9Trnzi keeps its old value, including the "_" shown for a space.
        If e.KeyCode = Keys.Enter Then
            If fh1 = "." Or fh1 = "'" Or fh1 = " " Or fh1 = "" Then
                F9Trnzi = fh1
                F9Trnz_Erkl.Text = "1" & fh1 & TF9_Trnze
                If fh1 = " " Then F9Trnz.Text = "_"
            End If
        End If
    End Sub
    Private Sub Marktkurs_Click(sender As Object, e As EventArgs) Handles Marktkurs.Click
        ' Marktkurs and Mittelkurs set EAPIMi directly; Form9Tbld treats "a" as checked for
        ' CbAuslSpeed.
        EAPIMi = "i"
    End Sub
    Private Sub Mittelkurs_Click(sender As Object, e As EventArgs) Handles Mittelkurs.Click
        EAPIMi = "a"
    End Sub
    Private Sub CbAuslSpeed_Click(sender As Object, e As EventArgs) Handles CbAuslSpeed.Click
        ' Toggles EAPIMi and lets Form9Tbld set CbAuslSpeed.Checked from it, so the box always
        ' shows the variable's state.
        If EAPIMi = "i" Then
            EAPIMi = "a"
        Else
            EAPIMi = "i"
        End If
        Call Form9Tbld()
    End Sub
    Private Sub InOpZllad_Click(sender As Object, e As EventArgs) Handles InOpZllad.Click
        If InOpZllad.Checked = True Then
            EAPIOZl = "a"
        Else
            EAPIOZl = "i"
        End If
    End Sub
    Private Sub Sprawcb_SelectedIndexChanged(sender As Object, e As EventArgs) Handles Sprawcb.SelectedIndexChanged
        ' Nothing happens during load, on index -1, or when the chosen language is already
        ' current.
        If ldakt <> "a" Then
            Dim fh1 As Integer
            fh1 = Sprawcb.SelectedIndex
            If fh1 <> -1 Then
                ' SelectedIndex starts at 0 while languages are numbered 1 to 6, so item 2 becomes
                ' language 3.
                fh1 = fh1 + 1
                If fh1 >= 1 And fh1 <= 6 Then
                    If fh1 <> F9ESprI Then
                        ' FrmCMBO is closed before the texts are reloaded whenever COMBOFl is "a".
                        If COMBOFl = "a" Then
                            FrmCMBO.Close()
                            COMBOFl = "n"
                        End If
                        F9ESprI = fh1
                        ' MLPA loads the texts for the new number first; this window, Form12 and
                        ' HFStart then rebuild from them.
                        Call MLPA(F9ESprI)
                        Call Form9Tbld()
                        Form12.HTMLumlad()
                        HFStart.HFStartButtonsinit()
                    End If
                End If
            End If

        End If
    End Sub
    Private Sub LBAibi1_Click(sender As Object, e As EventArgs) Handles LBAibi1.Click
        ' Any value other than "A", including empty, becomes "A".
        If BAiBi = "A" Then
            BAiBi = "B"
        Else
            BAiBi = "A"
        End If
        LBAibi1.Text = BAiBi
    End Sub
    Private Sub KdSpLg_MouseEnter(sender As Object, e As EventArgs) Handles KdSpLg.MouseEnter
        Dim khd As KundenspezEinstlngn.KdNrSpz
        ' KdspzfL is called anew on each hover, click and load rather than kept in a field.
        khd = KundenspezEinstlngn.KdspzfL()
        KdSpLg.Image = khd.Bildh
    End Sub

    Private Sub KdSpLg_MouseLeave(sender As Object, e As EventArgs) Handles KdSpLg.MouseLeave
        Dim khd As KundenspezEinstlngn.KdNrSpz
        khd = KundenspezEinstlngn.KdspzfL()
        KdSpLg.Image = khd.Bildd
    End Sub
    Private Sub KdSpLg_Click(sender As Object, e As EventArgs) Handles KdSpLg.Click
        Dim khd As KundenspezEinstlngn.KdNrSpz
        khd = KundenspezEinstlngn.KdspzfL()
        ' An empty Link1 makes the logo click do nothing.
        If khd.Link1 <> "" Then
            Process.Start(khd.Link1)
        End If
    End Sub

    Private Sub Neuindizierung(ByVal Codew As String)
        If Neuind <= 0 Then
            Dim wkza As Integer
            Dim fh6, fh7 As String
            fh6 = Trim(Codew)
            If InStr(fh6, "rallenex") > 0 Then
                If Not (fh6.Length < 13 And fh6.Length > 14) Then
                    If InStr(fh6, "go") > 0 Then
                        If fh6.Length = 13 Then
                            ' Characters from position 11 give the number: one character for
                            ' 13-character text, two for 14.
                            fh7 = Mid(fh6, 11, 1)
                        End If
                        If fh6.Length = 14 Then
                            fh7 = Mid(fh6, 11, 2)
                        End If
                        wkza = Vali(fh7)
                        ' A value of 1 selects folder EUREX_1 under Tp_10, and 2 to 10 select
                        ' FBRSE_ plus the number, so "10" gives FBRSE_10.
                        If wkza >= 1 And wkza <= 10 Then
                            Neuind = 1
                            Dim bzo As String
                            If wkza = 1 Then
                                bzo = "EUREX_1"
                            Else
                                bzo = "FBRSE_" & Trim(wkza)
                            End If
                            Dim fiesb As String()
                            fiesb = IO.Directory.GetFiles(Tp_10 & bzo)
                            Dim fz1 As Integer, fz0 As String
                            fz1 = fiesb.Count - 1
                            fz0 = ""
                            ' fz1 is the last index, so the loop runs only with three or more
                            ' files; with fewer, "o.k." appears without any Indizieren call.
                            If fz1 > 1 Then
                                For cz1 As Integer = 0 To fz1
                                    ' Progress shows last index / current index, so 5 files show
                                    ' "4 / 0" up to "4 / 4". DoEvents repaints and handles input
                                    ' between files.
                                    HTTPFilename.Text = fz1 & " / " & cz1
                                    System.Windows.Forms.Application.DoEvents()
                                    fz0 = fiesb(cz1)
                                    Call Indizieren(fz0)
                                Next
                            End If
                            ' The box keeps "o.k." afterwards, and FormClosing stores whatever it
                            ' then holds as the HTTP file name.
                            HTTPFilename.Text = "o.k."
                            Neuind = 0

                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub HTTPFilename_KeyUp(sender As Object, e As KeyEventArgs) Handles HTTPFilename.KeyUp
        ' HTTPFilename also raises FTPUsername_Keyup, so each key release both stores the text and
        ' tests it here.
        Call Neuindizierung(HTTPFilename.Text)
    End Sub
End Class
