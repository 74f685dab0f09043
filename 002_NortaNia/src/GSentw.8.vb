' Handles the mouse and click events of one control panel (GSeP9) on this form, with Glvar's
' string flags shared with the rest of the program as the state. Each hover handler shows a
' positioned tooltip through FormToolTipGSentw, often swapping in a highlight image, and each
' leave handler closes the tooltip and usually calls GSeagb. Click handlers flip "i"/"a" flags,
' recompute dependent values such as EVortrag, then call GrSerber("a") and GSeagb. The copy button
' renders the chart to PNG files and the clipboard, then GrafikforaufServer can upload the image
' and a strategy text file by HTTP scripts or FTP. Scrolling GP9S1 passes through GP9S1Al to
' GP9S1t, which turns the value into a day offset, places and colours a date label, and redraws
' when the date changes.
Partial Public Class GSentw
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves both arrow buttons and tells them apart only by the sender's Name, so
    ''' renaming either control makes it match neither branch.
    ''' </summary>
    Private Sub GP9Hiup_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9Hiup.MouseEnter, GP9Hidn.MouseEnter
        ' sender is typed Object, so .name is resolved by late binding at run time.
        Dim GP9labt As String = sender.name.ToString

        If GP9labt = "GP9Hiup" Then
            GP9Hiup.Image = HFStart.up1bR
            ' The tooltip anchor adds the panel's location to the button's own location. For
            ' example, GSeP9 at (400, 300) and the button at (20, 5) give (420, 305).
            FormToolTipGSentw.TTa(GSeP9.Location + GP9Hiup.Location, 96)        '"Höhe kleiner")
        End If
        If GP9labt = "GP9Hidn" Then
            GP9Hidn.Image = HFStart.down1bR
            FormToolTipGSentw.TTa(GSeP9.Location + GP9Hidn.Location, 97)      '"Höhe größer")
        End If
    End Sub

    Private Sub GP9Hiup_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9Hiup.MouseLeave, GP9Hidn.MouseLeave
        ' MouseEnter swapped the image; this handler does not restore it directly but closes the
        ' tooltip and calls GSeagb.
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub

    Private Sub GP9LHi_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GP9LHi.MouseDown
        'legt Button für Statistik fest
        Dim MausBtn As String = ""

        ' Maps the pressed button to the word StratHisto receives. XButton1, XButton2 or no button
        ' leave MausBtn as "", and StratHisto is still called with it.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            MausBtn = "links"
        End If
        If e.Button = Windows.Forms.MouseButtons.Right Then
            MausBtn = "rechts"
        End If
        If e.Button = Windows.Forms.MouseButtons.Middle Then
            MausBtn = "mitte"
        End If
        StratHist.StratHisto(MausBtn)
        GSeagb()
    End Sub

    Private Sub GP9LHi_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9LHi.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + GP9LHi.Location, 98)       '"Auf diesem Drittel ist das Depot durchschnittl. Investiert")
        ' The label's text is replaced on hover; the leave handler does not set it back itself.
        GP9LHi.Text = Glvar.GP9MDHi
    End Sub

    Private Sub GP9LHi_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9LHi.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub

    ''' <summary>
    ''' Any value other than "i" becomes "i", so an unexpected flag value ends up as "i" after one
    ''' click.
    ''' </summary>
    Private Sub GP9BVtg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9BVtg.Click
        If Glvar.GP9FlVtg = "i" Then
            Glvar.GP9FlVtg = "a"
        Else
            Glvar.GP9FlVtg = "i"
        End If
        ' EVortrag is recomputed only when one of these two settings matches; otherwise the click
        ' just flips the flag and redraws.
        If Glvar.EBrse = "FBRSE_10" Or Glvar.BUlBrse = "B3" Then
            If Glvar.GP9FlVtg = "a" Then
                Glvar.EVortrag = Glvar.EVortrBov

                ' Dividends are added only while both flags are "a". For example, EVortrBov 100
                ' and EDivBov 20 give EVortrag 120; with either flag off it stays 100.
                If Glvar.GP9FlDiv = "a" Then
                    Glvar.EVortrag = Glvar.EVortrBov + Glvar.EDivBov
                End If
            Else
                Glvar.EVortrag = Glvar.EVortrBov
                ' Turning carry-over off also forces the dividend flag off, so the dividend flag
                ' cannot stay "a" without carry-over.
                Glvar.GP9FlDiv = "i"
            End If
        End If
        GrSerber("a")
        GSeagb()
    End Sub

    Private Sub GP9BVtg_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9BVtg.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + GP9BVtg.Location, 92)     '"pro Anteil einen Euro im Vorjahr übertragen")
        If Glvar.GP9FlVtg = "i" Then
            GP9BVtg.Image = HFStart.GSeGhR
        End If
    End Sub

    Private Sub GP9BVtg_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9BVtg.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub

    Private Sub GP9LVtg_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9LVtg.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + GP9LVtg.Location, 93)     '"bereits aufgebraucht")
    End Sub

    Private Sub GP9LVtg_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9LVtg.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
    End Sub

    Private Sub GP9BDiv_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9BDiv.Click
        If Glvar.GP9FlDiv = "i" Then
            Glvar.GP9FlDiv = "a"
        Else
            Glvar.GP9FlDiv = "i"
        End If

        ' Only under the same two settings as the carry-over button does the dividend flag affect
        ' EVortrag.
        If Glvar.EBrse = "FBRSE_10" Or Glvar.BUlBrse = "B3" Then

            ' While carry-over is "i", the dividend flag is forced back to "i", so a click that
            ' set it to "a" has no lasting effect.
            If Glvar.GP9FlVtg = "i" Then
                Glvar.GP9FlDiv = "i"
            End If

            If Glvar.GP9FlDiv = "a" Then
                Glvar.EVortrag = Glvar.EVortrBov + Glvar.EDivBov
            Else
                Glvar.EVortrag = Glvar.EVortrBov
            End If

            ' Unlike the carry-over handler, this path also calls Ausgabe.Ausg after recomputing
            ' EVortrag.
            Ausgabe.Ausg()
        End If
        GrSerber("a")
        GSeagb()
    End Sub

    Private Sub GP9BDiv_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9BDiv.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + GP9BDiv.Location, 101)     '"Einnahmen / Dividenden verrechnen")
        If Glvar.GP9FlDiv = "i" Then
            GP9BDiv.Image = HFStart.GSeGhR
        End If
    End Sub

    Private Sub GP9BDiv_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9BDiv.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub

    Private Sub GP9LDiv_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9LDiv.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + GP9LDiv.Location, 102)     '"Einnahmen / Dividenden")
    End Sub

    Private Sub GP9LDiv_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9LDiv.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
    End Sub

    Private Sub GP9LDivV_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9LDivV.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + GP9LDivV.Location, 103)      '"Einnahmen / Dividenden Vorjahr verrechnet")
    End Sub

    Private Sub GP9LDivV_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9LDivV.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
    End Sub

    Private Sub GP9LNDivT_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9LNDivT.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + GP9LNDivT.Location, 104)                '"Höchster Einnahmen / Dividenden - Tag"
    End Sub

    Private Sub GP9LNDivT_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9LNDivT.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
    End Sub

    Private Sub GP9BDAe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9BDAe.Click
        If Glvar.GP9FlDAe = "i" Then
            Glvar.GP9FlDAe = "a"
        Else
            Glvar.GP9FlDAe = "i"
        End If
        ' GSeagb runs with the new flag before the FSIAnalyse form is shown or closed, so "a"
        ' means the form should be open.
        GSeagb()
        If Glvar.GP9FlDAe = "a" Then
            FSIAnalyse.Show()
        Else
            FSIAnalyse.Close()
        End If
    End Sub

    Private Sub GP9BDAe_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9BDAe.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + GP9BDAe.Location, 91)      '"Anzeige FSIB-Parameter")
        If Glvar.GP9FlDAe = "i" Then
            GP9BDAe.Image = HFStart.GSeGhR
        End If
    End Sub

    Private Sub GP9BDAe_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9BDAe.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub

    Private Sub GP9BDh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9BDh.Click
        ' While GP4Fkai is "i" the button is locked: the flag is forced to "i" and the method
        ' returns before any redraw.
        If Glvar.GP4Fkai = "i" Then
            Glvar.GP9FlDh = "i"
            Exit Sub
        End If
        If Glvar.GP9FlDh = "i" Then
            Glvar.GP9FlDh = "a"
        Else
            Glvar.GP9FlDh = "i"
        End If
        GrSerber("a")
        GSeagb()
    End Sub

    Private Sub GP9BDh_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9BDh.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + GP9BDh.Location, 94)    '"Depothöchststand")
        ' The hover highlight appears only when the button is not locked and not already active.
        If Not Glvar.GP4Fkai = "i" Then
            If Not Glvar.GP9FlDh = "a" Then
                GP9BDh.Image = HFStart.GSeGhR
            End If
        End If
    End Sub

    Private Sub GP9BDh_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9BDh.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub

    Private Sub GP9LDh_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9LDh.Click
        ' Clears the stored values. GDhDfkt = -1 is the marker that the hover handler tests before
        ' offering "reset".
        Glvar.GDhUdE = 0
        Glvar.GDhDat = 0
        Glvar.GDhDfk = 0
        Glvar.GDhDfkt = -1
        GrSerber("a")
        GSeagb()
    End Sub

    Private Sub GP9LDh_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9LDh.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + GP9LDh.Location, 95)    '"Depothöchststand")
        ' The "reset" caption appears only when GDhDfkt is above -1, so after a reset the hover
        ' shows no caption.
        If Not Glvar.GDhDfkt <= -1 Then
            GP9LDh.Text = "reset"
            GP9LDh.ForeColor = Glvar.Vfbr
            ' The background follows GP4linai: "a" picks PG9Tl, and any other value picks VDMCg.
            If Glvar.GP4linai = "a" Then
                GP9LDh.BackColor = PG9Tl
            Else
                GP9LDh.BackColor = VDMCg
            End If
        End If
    End Sub

    Private Sub GP9LDh_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9LDh.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub

    Private Sub GP9BnO_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9BnO.Click
        ' Runs only when AdvmFl is not already "a", so repeated clicks while it is set start
        ' nothing again.
        If Glvar.AdvmFl <> "a" Then  'BnO
            Glvar.AdvmFl = "a"
            GSeagb()
            GSeMf1.Start()
            ' DoEvents lets pending messages, such as the repaint from GSeagb, be processed before
            ' Eingabe runs on this same thread.
            Application.DoEvents()
            Eingb.Eingabe("K", 0, "Advisor", "Start", "")
        End If
    End Sub

    Private Sub GP9BnO_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9BnO.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + GP9BnO.Location, 99)      '"Zeige Optimierung")
        If Glvar.AdvmFl <> "a" Then
            GP9BnO.Image = HFStart.GSeGhR
        End If
    End Sub

    Private Sub GP9BnO_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9BnO.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub

    ''' <summary>
    ''' Shared by the copy button and GP9Info. A click on GP9Info is ignored when BildCopySpez is 0.
    ''' </summary>
    Private Sub GP9BCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9BCopy.Click, GP9Info.Click

        Dim GP9labt As String = sender.name.ToString

        If GP9labt = "GP9Info" Then
            If KundenspezEinstlngn.BildCopySpez = 0 Then Exit Sub
        End If

        ' stsv guards against a second run while one is in progress: it is set to 1 here and set
        ' back to 0 at both normal exits.
        If Glvar.stsv > 0 Then Exit Sub
        Glvar.stsv = 1

        'Bild kopieren
        Dim bmpg As New Bitmap(GrFld.Width, GrFld.Height)
        ' MBfw renders into a bitmap the size of GrFld, which becomes the chart image used below.
        Dim bmpGrph As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmpg)
        MBfw.Render(bmpGrph)

        ' A second bitmap receives a copy of the chart so the signum overlay can be drawn on top
        ' at (44, 25).
        Dim bmpA As New Bitmap(GrFld.Width, GrFld.Height)

        Using newG As Graphics = Graphics.FromImage(bmpA)
            newG.DrawImageUnscaled(bmpg, 0, 0)

            'Signum
            ' GDI+ opens and writes image files itself, past Mono's path mapping: native separators.
            If IO.File.Exists(Glvar.Tp_25c) Then
                Dim bmpS As System.Drawing.Bitmap = System.Drawing.Image.FromFile(Replace(Glvar.Tp_25c, "\", IO.Path.DirectorySeparatorChar))
                newG.DrawImageUnscaled(bmpS, 44, 25)
            End If

            ' The composite is written as PNG to Tp_15a and then placed on the clipboard.
            bmpA.Save(Replace(Glvar.Tp_15a, "\", IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)
            ' Put it on the clipboard as a DataObject
            System.Windows.Forms.Clipboard.Clear()
            System.Windows.Forms.Clipboard.SetDataObject(bmpA)
            newG.Dispose()
        End Using

        ' thgt holds the form width and twdt the height plus 10.
        Dim thgt As Integer = Size.Width
        Dim twdt As Integer = Size.Height + 10
        ' bm is 10 pixels taller than bmp. For an 800×600 form, bm is 800×610 and bmp 800×600, so
        ' drawing bm into bmp drops its bottom 10 rows.
        Dim bm As Bitmap = New Bitmap(thgt, twdt)
        Dim bmp As Bitmap = New Bitmap(thgt, Height)
        ' Captures the whole form; the chart composite is then painted over it at (100, 26).
        DrawToBitmap(bm, Rectangle.FromLTRB(0, 0, thgt, twdt))

        Using newG As Graphics = Graphics.FromImage(bmp)
            newG.DrawImageUnscaled(bm, 0, 0)

            newG.DrawImageUnscaled(bmpA, 100, 26)

            'Signum
            If IO.File.Exists(Glvar.Tp_25d) Then
                Dim bmpS As System.Drawing.Bitmap = System.Drawing.Image.FromFile(Replace(Glvar.Tp_25d, "\", IO.Path.DirectorySeparatorChar))

                Dim XPos As Integer
                Dim Brth As Integer

                ' Centres the signum horizontally. For a width of 800 and a logo width of 200,
                ' XPos = 400 − 100 = 300; CInt rounds halves to even, so 801 / 2 gives 400.
                XPos = CInt(Width / 2)
                Brth = CInt(bmpS.Width / 2)
                XPos = XPos - Brth

                newG.DrawImageUnscaled(bmpS, XPos, 0)
                bmpS.Dispose()
            End If

            ' Tp_15b is the file that GrafikforaufServer uploads.
            bmp.Save(Replace(Glvar.Tp_15b, "\", IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Png)
            newG.Dispose()

        End Using

        bm.Dispose()
        bmp.Dispose()

        bmpg.Dispose()
        bmpGrph.Dispose()
        bmpA.Dispose()

        ' GP9FlCopy stays "a" while an upload follows. Without FTPStoSm, the flag and stsv are
        ' reset at once and nothing is uploaded.
        Glvar.GP9FlCopy = "a"
        GSeagb()
        If Glvar.FTPStoSm = False Then
            Glvar.stsv = 0
            Glvar.GP9FlCopy = "i"
            GSeagb()
            Exit Sub
        End If

        GrafikforaufServer()

        ' On the upload path, GP9FlCopy is left at "a" here; only stsv is cleared.
        GSeMf1.Start()

        Glvar.stsv = 0
    End Sub

    Private Sub GP9BCopy_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9BCopy.MouseEnter
        If Glvar.GP9FlCopy = "i" Then
            GP9BCopy.Image = HFStart.GSeGhR
        End If
        FormToolTipGSentw.TTa(GSeP9.Location + GP9BCopy.Location, 84)     '"Copy Bild")
    End Sub

    Private Sub GP9BCopy_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9BCopy.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub

    Private Sub GrafikforaufServer()

        Dim httpaddress As String = Trim(Glvar.HTTPAdressem)
        Dim filup As String = ""

        ' HTTP mode uploads through server scripts; the FTP block below runs only when HTTP mode
        ' is off.
        If Glvar.HTTPUpldm = True Then
            Dim LneHA As Integer = Len(httpaddress)
            ' An address shorter than 15 characters ends the whole method, including the
            ' strategy-file upload.
            If LneHA < 15 Then Exit Sub

            If Mid(httpaddress, LneHA, 1) <> "/" Then
                httpaddress = httpaddress + "/"
                LneHA = LneHA + 1
            End If

            ' Scans from character 11 for the next "/" and cuts the address there. This keeps the
            ' part up to and including the first slash after the scheme's slashes, which lie
            ' within the first ten characters. The trailing slash added above guarantees the scan
            ' stops by LneHA.
            Dim i As Integer = 10
RstRbnH:
            i = i + 1
            If i > LneHA Then Exit Sub
            If Mid(httpaddress, i, 1) <> "/" Then GoTo RstRbnH

            httpaddress = Mid(httpaddress, 1, i)

            'php
            Try
                ' Uploads the image, then calls a rename script with HTTPFilenamem as the name
                ' parameter.
                filup = httpaddress & "cgixbin/uploadB.php"
                VDMIC(Glvar.Tp_15b, filup, "bild")
                'umbenennen
                PIaufruf(httpaddress & "cgixbin/renameB.php" & "?name=" & Glvar.HTTPFilenamem)
            Catch ex As Exception
                ' Any failure shows TGS_125 through StepMsg and skips the strategy upload.
                Msgbtxt = TGS_125
                StepMsg.StepMsgT()
                Exit Sub
            End Try
        End If

        Dim ftpbenutzer As String = Glvar.FTPUsernamem
        Dim ftppasswort As String = Glvar.FTPPasswordm
        Dim ftpaddress As String = Glvar.FTPAdressem
        Dim LneFA As Integer = Len(ftpaddress)

        'ftp
        If Glvar.HTTPUpldm = False And Glvar.FTPSfitsm = True Then
            If LneFA < 15 Then Exit Sub

            If Mid(ftpaddress, LneFA, 1) <> "/" Then
                ftpaddress = ftpaddress + "/"
            End If

            Try
                ' No progress dialog: Mono's cannot be built and throws. 500 is the connection
                ' timeout in milliseconds, and a cancel throws no exception.
                My.Computer.Network.UploadFile(Glvar.Tp_15b, ftpaddress & Glvar.FTPFilenamem & ".png", ftpbenutzer, ftppasswort, False, 500, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)
            Catch ex As Exception
                Msgbtxt = TGS_125
                StepMsg.StepMsgT()
                Exit Sub
            End Try
        End If

        ' The strategy name is the FTP name, replaced by the HTTP name in HTTP mode, and falls
        ' back to BStrtgname when empty.
        Dim stengw As String = Glvar.FTPFilenamem
        If Glvar.HTTPUpldm = True Then
            stengw = Glvar.HTTPFilenamem
        End If
        If stengw = "" Then stengw = Glvar.BStrtgname
        ' The strategy file is written to disk first, because the upload reads it from Tp_27 under
        ' that name with ".txt".
        Strategiefileschreiben(stengw, 0)
        Dim Pfad As String = Glvar.Tp_27 & stengw & ".txt"

        Try
            ' Any mode other than HTTP sends the strategy file by FTP, with the same credentials,
            ' timeout and cancel option as the image.
            If Glvar.HTTPUpldm = True Then
                filup = httpaddress & "cgixbin/uploadS.php"
                VDMIC(Pfad, filup, "strategie")
                'umbenennen
                PIaufruf(httpaddress & "cgixbin/renameS.php" & "?name=" & Glvar.HTTPFilenamem)
            Else
                My.Computer.Network.UploadFile(Pfad, ftpaddress & stengw & ".txt", ftpbenutzer, ftppasswort, False, 500, Microsoft.VisualBasic.FileIO.UICancelOption.DoNothing)

            End If
        Catch ex As Exception
            Msgbtxt = TGS_125
            StepMsg.StepMsgT()
            Exit Sub
        End Try

    End Sub

    Private Sub GP9BDld_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9BDld.Click
        Dim av As String
        ' Resets EstepPaz, marks the button active and starts GSeMf1 before the download begins.
        Glvar.EstepPaz = 0
        Glvar.GP9FlDld = "a"
        GSeMf1.Start()
        GSeagb()
        ' The source URL appends the file name straight to HTTPAdressem, without the slash
        ' handling the upload path applies.
        Dim quelle As String = Glvar.HTTPAdressem & Glvar.HTTPFilenamem & ".txt"
        Dim pfad As String = Glvar.Tp_12 & Glvar.HTTPFilenamem & ".txt"

        Dim netclt As New System.Net.WebClient
        Try
            netclt.DownloadFile(quelle, pfad)
        Catch ex As Exception
            Msgbtxt = TGS_126
            StepMsg.StepMsgT()
            Exit Sub
        End Try
        ' Strategiefilelesen reports success with the string "o.k.". On success the bits of 34 are
        ' ORed into GrSmARef, leaving its other bits intact, and no message is shown.
        av = Strategiefilelesen(pfad, 0)
        If av = "o.k." Then
            Glvar.GrSmARef = Glvar.GrSmARef Or 34
            Exit Sub
        End If

        ' A download failure shows TGS_126 and a failed read shows TGS_127.
        Msgbtxt = TGS_127
        StepMsg.StepMsgT()
    End Sub

    Private Sub GP9BDld_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9BDld.MouseEnter
        If Glvar.GP9FlDld = "i" Then
            GP9BDld.Image = HFStart.GSeGhR
        End If
        FormToolTipGSentw.TTa(GSeP9.Location + GP9BDld.Location, 86)   '"neue STrategie laden")
    End Sub

    Private Sub GP9BDld_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9BDld.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub

    Private Sub GP9BStIm_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9BStIm.Click

        Dim saveasDialog1 As New SaveFileDialog()
        saveasDialog1.Filter =
            "Bitmap (*.bmp)|*.bmp|" &
            "JPEG (*.jpg)|*.jpg|" &
            "EMF (*.emf)|*.emf|" &
            "PNG (*.png)|*.png|" &
            "GIF (*.gif)|*.gif|" &
            "TIFF (*.tif)|*.tif"
        ' FilterIndex counts from 1, so 4 selects the PNG entry.
        saveasDialog1.FilterIndex = 4 ' png
        saveasDialog1.RestoreDirectory = True
        saveasDialog1.FileName = Glvar.Tp_15 & Glvar.BStrtgname & "_S1"

        If saveasDialog1.ShowDialog() = DialogResult.OK Then
            Dim bmp As New Bitmap(GrFld.Width, GrFld.Height)
            Dim newG As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp)
            MBfw.Render(newG)

            ' The format is chosen from the file name's ending with case-sensitive EndsWith; a
            ' name matching none of the six endings saves nothing.
            If saveasDialog1.FileName.EndsWith("bmp") Then
                bmp.Save(saveasDialog1.FileName, System.Drawing.Imaging.ImageFormat.Bmp)
            End If
            ' save in JPEG format
            If saveasDialog1.FileName.EndsWith("jpg") Then
                bmp.Save(saveasDialog1.FileName, System.Drawing.Imaging.ImageFormat.Jpeg)
            End If
            ' save as EMF format
            If saveasDialog1.FileName.EndsWith("emf") Then
                bmp.Save(saveasDialog1.FileName, System.Drawing.Imaging.ImageFormat.Emf)
            End If
            ' save in GIF format
            If saveasDialog1.FileName.EndsWith("gif") Then
                bmp.Save(saveasDialog1.FileName, System.Drawing.Imaging.ImageFormat.Gif)
            End If
            ' save as PNG format
            If saveasDialog1.FileName.EndsWith("png") Then
                bmp.Save(saveasDialog1.FileName, System.Drawing.Imaging.ImageFormat.Png)
            End If
            ' save as TIFF format
            If saveasDialog1.FileName.EndsWith("tif") Then
                bmp.Save(saveasDialog1.FileName, System.Drawing.Imaging.ImageFormat.Tiff)
            End If

        End If
        ' The flag and timer are set even when the dialog was cancelled.
        Glvar.GP9FlStIm = "a"
        GSeMf1.Start()
        GSeagb()
    End Sub

    Private Sub GP9BStIm_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9BStIm.MouseEnter
        If Glvar.GP9FlStIm = "i" Then
            GP9BStIm.Image = HFStart.GSeGhR
        End If
        FormToolTipGSentw.TTa(GSeP9.Location + GP9BStIm.Location, 83)    '"Stand Image speichern")
    End Sub

    Private Sub GP9BStIm_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9BStIm.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub

    Private Sub LHlpUst_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LHlpUst.Click
        Call DHlpMw()
    End Sub

    Private Sub GP9S1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP9S1.ValueChanged
        ' Scroll changes are ignored while Grakti is "a".
        If Glvar.Grakti = "a" Then Exit Sub
        Dim GP9Vl As Integer = GP9S1.Value

        GP9S1Al(GP9Vl)
    End Sub

    ''' <summary>
    ''' GP9S1Al reverses the scroll value into a day offset. With GP9Sysl 250 and value 50, ephr is
    ''' 200; GP9S1t then sets the value back to 250 − 200 = 50, and that value is unchanged.
    ''' </summary>
    Public Sub GP9S1Al(ByVal Rzr As Integer)
        'angepasster scrollwert
        If GBbrt = "n" Then Exit Sub

        FlTs = "g"
        Dim ephr As Integer = Glvar.GP9Sysl - Rzr
        Glvar.GSserberf = "a"
        GP9S1t(ephr)

        ' When the analysis form is open, it is moved to the same offset.
        If Glvar.FrmFSIAnalyse = "a" Then
            FSIAnalyse.FSIADafn(ephr)
        End If

    End Sub

    Private Sub GP9S1t(ByVal p As Integer) 'aufruf GP9S1 link
        ' Negative offsets are clamped to 0. An offset above GP9Sysl is not clamped: the scroll
        ' value bottoms out at 0, but the label shows the original offset.
        If p < 0 Then p = 0

        Dim dstr As String
        Dim ephr As Integer
        Dim xp As Integer
        Dim yp As Integer
        Dim lfb As Integer
        Dim xpr As Integer
        Dim yk As Single

        ' GP9Sysl is the divisor for the label position below, so zero or less stops here with
        ' "ERROR".
        If Glvar.GP9Sysl <= 0 Then
            GP9LRz.Text = "ERROR"
            Exit Sub
        End If

        Glvar.Arlfztst = p

        ephr = Glvar.GP9Sysl - p
        If ephr < 0 Then ephr = 0
        GP9S1.Value = ephr 'lesefreilauf

        ' GP9PD is the date derived from GP9SSt and the scroll position; it drives the label
        ' colour and the redraw check.
        Glvar.GP9PD = DtneE(Glvar.GP9SSt, ephr)

        Glvar.GP9Rz = p

        xp = GP9S1.Location.X
        yp = GP9S1.Location.Y
        lfb = GP9S1.Size.Width
        ' The label's x position follows a track that starts 66 px right of the scrollbar's left
        ' edge and ends 66 px before its right edge.
        xpr = xp + 66
        yk = (xp + lfb - 66 - xpr + 1) / Glvar.GP9Sysl

        ' For example, xp 10, width 532 and GP9Sysl 250 give yk = 401 / 250 = 1.604. Then p 200
        ' gives 76 + 80.2 − 67 = 89.2, which the Integer assignment rounds to 89.
        xpr = xpr + (yk * (Glvar.GP9Sysl - p)) - 66 - 1

        ' The label sits 15 px, scaled by DPISkF, above the scrollbar.
        GP9LRz.Location = New System.Drawing.Point(xpr, yp - CInt(15 * DPISkF))
        dstr = DatWoTag(Glvar.GP9PD)
        GP9LRz.Text = dstr & " - " & DItS(Glvar.GP9PD, 7) & " - " & Format(p, "##0")

        ' The thresholds are checked in order and the first GVflist entry at or after the date
        ' picks the colour; a date beyond GVflist(2) keeps the previous colour.
        If Glvar.GP4linai = "i" Then
            If Glvar.GP9PD <= Glvar.GVflist(0) Then
                GP9LRz.ForeColor = Glvar.Vfbr
            ElseIf Glvar.GP9PD <= Glvar.GVflist(1) Then
                GP9LRz.ForeColor = Glvar.Vsf
            ElseIf Glvar.GP9PD <= Glvar.GVflist(2) Then
                GP9LRz.ForeColor = Glvar.Vgrn
            End If
        Else
            If Glvar.GP9PD <= Glvar.GVflist(0) Then
                GP9LRz.ForeColor = Glvar.Bgw
            ElseIf Glvar.GP9PD <= Glvar.GVflist(1) Then
                GP9LRz.ForeColor = Glvar.Vhgn
            ElseIf Glvar.GP9PD <= Glvar.GVflist(2) Then
                GP9LRz.ForeColor = Glvar.Vhgb
            End If

        End If
        ' Weekends override the colour, which relies on DatWoTag returning these English day
        ' names.
        If dstr = "Sat" Or dstr = "Sun" Then GP9LRz.ForeColor = Glvar.Vhgn

        ' GrSerber runs only when the date differs from the last one drawn, so unchanged positions
        ' cause no redraw.
        If Not Glvar.Pjdalt = Glvar.GP9PD Then
            GrSerber("a")
            Glvar.Pjdalt = Glvar.GP9PD
        End If
    End Sub

    Private Sub GP9LRz_Click(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GP9LRz.Click
        Glvar.BovVgDivT = ""
        ' A right click calls ProjAufPlatte(0). Any other click jumps to the end opposite the
        ' current position: with GP9Sysl 250, GP9Rz 130 goes to 0, while 125 goes to 250 because
        ' it is not greater than 125.
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ProjAufPlatte(0)
        Else
            If Glvar.GP9Rz > Glvar.GP9Sysl / 2 Then
                GP9S1t(0)
            Else
                GP9S1t(Glvar.GP9Sysl)
            End If
        End If
    End Sub

End Class
