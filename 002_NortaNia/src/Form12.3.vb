' Downloads the strategy text files named in a remote index, and runs a numbered step for each of
' eleven buttons on this form. Strategiedl fetches the index, unifies its line breaks and
' downloads each listed .txt file into the folder held in Tp_27, showing progress in UPDATEEND.
' The eleven buttons share one click handler, which maps the button to a code and calls AlleB.
' AlleB highlights each selected button while EnzlB checks its conditions and passes the number to
' ServerListe. The shared SAbruf flag holds "a" for the whole run, so clicks and hover effects are
' ignored until it returns to "i".
Option Infer Off
Option Explicit On


Partial Class Form12
    Inherits System.Windows.Forms.Form

#Region "F12 Strategie downloaden"

    Public Sub Strategiedl()
        Dim Erg As String = Updabfr(IUAdr) : Dim DaLngt As Integer = Len(Erg)
        ' A reply under 50 characters, or IVbf holding "Fehler", ends the method without touching
        ' UPDATEEND.
        If DaLngt < 50 Or IVbf = "Fehler" Then Exit Sub

        ' Line breaks become CRLF only when the reply has no CRLF at all, so the single Split
        ' below also works for CR-only or LF-only replies; a reply that mixes CRLF with lone LF
        ' keeps the lone LF inside its entries.
        If InStr(Erg, vbCrLf) > 0 Then
        Else
            If InStr(Erg, vbCr) > 0 Then
                Erg = Replace(Erg, vbCr, vbCrLf)
            ElseIf InStr(Erg, vbLf) > 0 Then
                Erg = Replace(Erg, vbLf, vbCrLf)
            End If
        End If
        ' List-item tags are stripped, so an entry such as "<li>abc.txt</li>" leaves just the file
        ' name on its line.
        Erg = Replace(Erg, "<li>", "") : Erg = Replace(Erg, "</li>", "")
        Dim Teil() As String = Split(Erg, vbCrLf)
        ' DaLngt now holds the last index, not the count, so an index with no line break splits
        ' into one entry and is skipped entirely by the test below.
        DaLngt = Teil.Length - 1

        If DaLngt > 0 Then
            Dim aindx As Integer
            Dim Stratname As String = ""
            Dim uinDat As String = "" : Dim vAudDat As String = ""
            Dim vaudDatT As String = ""
            Dim vTxt As String = ""

            For aindx = 0 To DaLngt
                Stratname = Trim(Teil(aindx))
                ' Entries of five characters or fewer are ignored, and so are entries without
                ' ".txt"; Replace removes every ".txt", so "a.txt.txt" becomes "a".
                If Len(Stratname) > 5 Then
                    If InStr(Stratname, ".txt") > 0 Then
                        Stratname = Replace(Stratname, ".txt", "")
                        ' Names with characters not allowed in a file name are skipped, because
                        ' the name is used to build the local path below.
                        If Stratname.IndexOfAny(System.IO.Path.GetInvalidFileNameChars()) >= 0 Then Continue For
                        ' The total counts every line of the index, including lines that are not
                        ' files, so with 12 lines the third shows "12 / 3".
                        vTxt = "Strategy:  " & Stratname & "      " & DaLngt + 1 & " / " & aindx + 1
                        uinDat = IVAdr & Stratname & ".txt" : vaudDatT = Tp_27 & Stratname & ".txt"
                        ' Any download that does not return "o" ends the whole run with the
                        ' Tupd_4b message; files already fetched stay on disk, and TUpd_4a is
                        ' never shown.
                        If SWDld(uinDat, vaudDatT, 0) <> "o" Then
                            UPDATEEND.Text = Tupd_4b
                            Return
                        End If
                        Try
                            ' DoEvents lets the label repaint between files, because the loop runs
                            ' on the form's own thread.
                            Application.DoEvents()
                            UPDATEEND.Text = vTxt
                            vAudDat = My.Computer.FileSystem.ReadAllText(vaudDatT)
                            ' Text with no CR at all is treated as LF-only and converted to CRLF.
                            If InStr(vAudDat, vbCr) <= 0 Then
                                vAudDat = Replace(vAudDat, vbLf, vbCrLf)
                            End If
                            Application.DoEvents()
                            ' The converted text is written back only when it is longer than 8000
                            ' characters; shorter files stay as downloaded. Any read or write
                            ' error is swallowed, and the loop goes on to the next entry.
                            If Len(vAudDat) > 8000 Then My.Computer.FileSystem.WriteAllText(vaudDatT, vAudDat, False)
                        Catch ex As Exception
                        End Try
                    End If
                End If
            Next
            ' Reached only when every attempted download returned "o".
            UPDATEEND.Text = TUpd_4a
        End If
    End Sub

#End Region

#Region "F12Ball Klick"
    Private Sub F12Ball_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles F12Ball.Click, F12B1.Click, F12B10.Click, F12B2.Click, F12B3.Click, F12B4.Click, F12B5.Click, F12B6.Click, F12B7.Click, F12B8.Click, F12B9.Click
        ' Only one run at a time: while SAbruf is "a", a second click that arrives through the
        ' DoEvents calls in AlleB returns here at once.
        If SAbruf = "a" Then Exit Sub
        SAbruf = "a"
        ' The sender's Name is read late-bound; F12Ball maps to "x", meaning all, and F12B1 to
        ' F12B10 map to "1" to "10".
        Dim nmn As String = sender.name.ToString()
        Dim onn As String = "x"
        If nmn = "F12Ball" Then onn = "x"
        If nmn = "F12B1" Then onn = "1"
        If nmn = "F12B2" Then onn = "2"
        If nmn = "F12B3" Then onn = "3"
        If nmn = "F12B4" Then onn = "4"
        If nmn = "F12B5" Then onn = "5"
        If nmn = "F12B6" Then onn = "6"
        If nmn = "F12B7" Then onn = "7"
        If nmn = "F12B8" Then onn = "8"
        If nmn = "F12B9" Then onn = "9"
        If nmn = "F12B10" Then onn = "10"
        ' Setting SAbruf back to "i" after AlleB turns clicks and hover effects on again.
        AlleB(onn) : SAbruf = "i"
    End Sub

    Private Sub F12Ball_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles F12Ball.MouseEnter, F12B1.MouseEnter, F12B10.MouseEnter, F12B2.MouseEnter, F12B3.MouseEnter, F12B4.MouseEnter, F12B5.MouseEnter, F12B6.MouseEnter, F12B7.MouseEnter, F12B8.MouseEnter, F12B9.MouseEnter
        ' Hover shows the BUdhoR image; it is suppressed during a run so that the running
        ' highlight set by AlleB is not overwritten.
        If SAbruf = "a" Then Exit Sub
        Dim nmn As String = sender.name.ToString()
        If nmn = "F12Ball" Then F12Ball.Image = HFStart.BUdhoR : F12Ball.ForeColor = Vfbr
        If nmn = "F12B1" Then F12B1.Image = HFStart.BUdhoR : F12B1.ForeColor = Vfbr
        If nmn = "F12B2" Then F12B2.Image = HFStart.BUdhoR : F12B2.ForeColor = Vfbr
        If nmn = "F12B3" Then F12B3.Image = HFStart.BUdhoR : F12B3.ForeColor = Vfbr
        If nmn = "F12B4" Then F12B4.Image = HFStart.BUdhoR : F12B4.ForeColor = Vfbr
        If nmn = "F12B5" Then F12B5.Image = HFStart.BUdhoR : F12B5.ForeColor = Vfbr
        If nmn = "F12B6" Then F12B6.Image = HFStart.BUdhoR : F12B6.ForeColor = Vfbr
        If nmn = "F12B7" Then F12B7.Image = HFStart.BUdhoR : F12B7.ForeColor = Vfbr
        If nmn = "F12B8" Then F12B8.Image = HFStart.BUdhoR : F12B8.ForeColor = Vfbr
        If nmn = "F12B9" Then F12B9.Image = HFStart.BUdhoR : F12B9.ForeColor = Vfbr
        If nmn = "F12B10" Then F12B10.Image = HFStart.BUdhoR : F12B10.ForeColor = Vfbr
    End Sub

    Private Sub F12Ball_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles F12Ball.MouseLeave, F12B1.MouseLeave, F12B10.MouseLeave, F12B2.MouseLeave, F12B3.MouseLeave, F12B4.MouseLeave, F12B5.MouseLeave, F12B6.MouseLeave, F12B7.MouseLeave, F12B8.MouseLeave, F12B9.MouseLeave
        ' Leaving restores the normal BUdnR image, with the same run guard as hover.
        If SAbruf = "a" Then Exit Sub
        Dim nmn As String = sender.name.ToString()
        If nmn = "F12Ball" Then F12Ball.Image = HFStart.BUdnR : F12Ball.ForeColor = Vfbr
        If nmn = "F12B1" Then F12B1.Image = HFStart.BUdnR : F12B1.ForeColor = Vfbr
        If nmn = "F12B2" Then F12B2.Image = HFStart.BUdnR : F12B2.ForeColor = Vfbr
        If nmn = "F12B3" Then F12B3.Image = HFStart.BUdnR : F12B3.ForeColor = Vfbr
        If nmn = "F12B4" Then F12B4.Image = HFStart.BUdnR : F12B4.ForeColor = Vfbr
        If nmn = "F12B5" Then F12B5.Image = HFStart.BUdnR : F12B5.ForeColor = Vfbr
        If nmn = "F12B6" Then F12B6.Image = HFStart.BUdnR : F12B6.ForeColor = Vfbr
        If nmn = "F12B7" Then F12B7.Image = HFStart.BUdnR : F12B7.ForeColor = Vfbr
        If nmn = "F12B8" Then F12B8.Image = HFStart.BUdnR : F12B8.ForeColor = Vfbr
        If nmn = "F12B9" Then F12B9.Image = HFStart.BUdnR : F12B9.ForeColor = Vfbr
        If nmn = "F12B10" Then F12B10.Image = HFStart.BUdnR : F12B10.ForeColor = Vfbr

    End Sub
#End Region

#Region "F12 alle Strategien"
    ''' <summary>
    ''' x is "x" for every button or a single number; each selected button shows BUdgoR with Bgw
    ''' text while EnzlB runs for it, then BUdnR with Vfbr afterwards.
    ''' </summary>
    Private Sub AlleB(ByVal x As String)
        If x = "x" Then
            F12Ball.Image = HFStart.BUdgoR : F12Ball.ForeColor = Bgw
            Application.DoEvents()
        End If
        ' RegKfA K, P or T enables numbers 1 and 3 to 10, run in ascending order; number 2 runs
        ' last, below, and D allows it as well. With any other RegKfA value nothing runs, and only
        ' F12Ball's image changes.
        If RegKfA = "K" Or RegKfA = "P" Or RegKfA = "T" Then
            If x = "x" Or x = "1" Then
                Application.DoEvents()
                F12B1.Image = HFStart.BUdgoR : F12B1.ForeColor = Bgw
                EnzlB("1")
                Application.DoEvents()
                F12B1.Image = HFStart.BUdnR : F12B1.ForeColor = Vfbr
            End If
            If x = "x" Or x = "3" Then
                Application.DoEvents()
                F12B3.Image = HFStart.BUdgoR : F12B3.ForeColor = Bgw
                EnzlB("3")
                Application.DoEvents()
                F12B3.Image = HFStart.BUdnR : F12B3.ForeColor = Vfbr
            End If
            If x = "x" Or x = "4" Then
                Application.DoEvents()
                F12B4.Image = HFStart.BUdgoR : F12B4.ForeColor = Bgw
                EnzlB("4")
                Application.DoEvents()
                F12B4.Image = HFStart.BUdnR : F12B4.ForeColor = Vfbr
            End If
            If x = "x" Or x = "5" Then
                Application.DoEvents()
                F12B5.Image = HFStart.BUdgoR : F12B5.ForeColor = Bgw
                EnzlB("5")
                Application.DoEvents()
                F12B5.Image = HFStart.BUdnR : F12B5.ForeColor = Vfbr
            End If
            If x = "x" Or x = "6" Then
                Application.DoEvents()
                F12B6.Image = HFStart.BUdgoR : F12B6.ForeColor = Bgw
                EnzlB("6")
                Application.DoEvents()
                F12B6.Image = HFStart.BUdnR : F12B6.ForeColor = Vfbr
            End If
            If x = "x" Or x = "7" Then
                Application.DoEvents()
                F12B7.Image = HFStart.BUdgoR : F12B7.ForeColor = Bgw
                EnzlB("7")
                Application.DoEvents()
                F12B7.Image = HFStart.BUdnR : F12B7.ForeColor = Vfbr
            End If
            If x = "x" Or x = "8" Then
                Application.DoEvents()
                F12B8.Image = HFStart.BUdgoR : F12B8.ForeColor = Bgw
                EnzlB("8")
                Application.DoEvents()
                F12B8.Image = HFStart.BUdnR : F12B8.ForeColor = Vfbr
            End If
            If x = "x" Or x = "9" Then
                Application.DoEvents()
                F12B9.Image = HFStart.BUdgoR : F12B9.ForeColor = Bgw
                EnzlB("9")
                Application.DoEvents()
                F12B9.Image = HFStart.BUdnR : F12B9.ForeColor = Vfbr
            End If
            If x = "x" Or x = "10" Then
                Application.DoEvents()
                F12B10.Image = HFStart.BUdgoR : F12B10.ForeColor = Bgw
                EnzlB("10")
                Application.DoEvents()
                F12B10.Image = HFStart.BUdnR : F12B10.ForeColor = Vfbr
            End If
        End If
        If RegKfA = "D" Or RegKfA = "K" Or RegKfA = "P" Or RegKfA = "T" Then
            If x = "x" Or x = "2" Then
                Application.DoEvents()
                F12B2.Image = HFStart.BUdgoR : F12B2.ForeColor = Bgw
                EnzlB("2")
                Application.DoEvents()
                F12B2.Image = HFStart.BUdnR : F12B2.ForeColor = Vfbr
            End If
        End If
        ' F12Ball is reset whether or not it was highlighted, so a single-button run also leaves
        ' it in its normal state.
        F12Ball.Image = HFStart.BUdnR : F12Ball.ForeColor = Vfbr
        Application.DoEvents()
    End Sub

    Private Sub EnzlB(ByVal x As String)
        ' While HFStart.AnzlOTs returns more than one, each call only shows the TUpd_70 warning
        ' and sets Tplsch, so an all-buttons run repeats the warning for every enabled number.
        If HFStart.AnzlOTs() > 1 Then
            UPDATEEND.ForeColor = VHrt1 : UPDATEEND.Text = TUpd_70
            Tplsch = 1
            Exit Sub
        End If
        ' Tplsch carries over between calls: the first call after the count drops to one or fewer
        ' runs ZTLoesch("d") once and clears the flag.
        If Tplsch = 1 Then
            ZTLoesch("d")
            Tplsch = 0
        End If
        UPDATEEND.ForeColor = Vsf
        F12UPF = F12UPF
        ' Number 2 under RegKfA D, K, P or T skips the F12UPF check; AlleB calls EnzlB("2") only
        ' in those cases, so AR never blocks number 2 there. Other numbers go through Vali to an
        ' F12UPF index, and AR equal to "no" skips them without a message.
        If Not ((RegKfA = "D" Or RegKfA = "K" Or RegKfA = "P" Or RegKfA = "T") And x = "2") Then
            Dim iii As Integer = Vali(x)
            If F12UPF(iii).AR = "no" Then Exit Sub
        End If
        ' Only numbers that passed every check above reach ServerListe.
        ServerListe(x)
    End Sub

#End Region

End Class
