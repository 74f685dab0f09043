Option Strict Off
Imports System.IO
Imports System.Math
Imports System.Threading
Imports Ionic.Zip
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Mouse down on the form background starts a drag and stores where the cursor sits inside the
    ''' form, so MouseMove can keep that same point under the cursor.
    ''' </summary>
    Private Sub Me_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown

        'Fenster bewegen
        FensterBewegen = True
        differencePoint = e.Location

    End Sub
    Private Sub Me_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseMove

        'Fenster bewegen
        If FensterBewegen Then
            ' e.X and e.Y are relative to the form, so the new top-left is the current location
            ' plus the cursor position minus the grab offset; e.g. location (100,100), grabbed at
            ' (10,5), cursor now at (14,8) gives (104,103).
            Dim p As New Point(Me.Location.X - differencePoint.X + e.X, Me.Location.Y - differencePoint.Y + e.Y)
            Me.Location = p
        End If
    End Sub

    ''' <summary>
    ''' Ends the drag so that later MouseMove events stop moving the window.
    ''' </summary>
    Private Sub Me_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseUp

        'Fenster bewegen
        FensterBewegen = False
    End Sub

    ''' <summary>
    ''' However the form closes, the update-active flag set to "a" in Load is cleared again.
    ''' </summary>
    Private Sub Form12_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Glvar.Updateaktiv = "n"c
    End Sub

    ''' <summary>
    ''' Clears the flag, then leaves it to Updatego to either launch a downloaded installer or just
    ''' close the form.
    ''' </summary>
    Private Sub UDlClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UDlClose.Click
        Glvar.Updateaktiv = "n"c
        Call Updatego()
    End Sub


    Private Sub UDlClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles UDlClose.MouseEnter
        UDlClose.Image = HFStart.C1R
    End Sub
    Private Sub UDlClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles UDlClose.MouseLeave
        UDlClose.Image = HFStart.C2R
    End Sub

    ''' <summary>
    ''' A minimized form keeps a tool-window border so only its title bar shows. Normal or Maximized
    ''' is forced back to Normal and borderless, so the form cannot stay maximized. Setting
    ''' WindowState here raises SizeChanged again, and that second pass takes the same branch.
    ''' </summary>
    Private Sub fmStrategie_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            ' Nur Titelleiste anzeigen
            Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
            Exit Sub
        End If
        If Me.WindowState = FormWindowState.Normal Or Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
            Me.FormBorderStyle = FormBorderStyle.None
            Exit Sub
        End If

    End Sub
    Private Sub Form12_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' SAbruf is "a" while a step runs, and every button handler ignores clicks and hover while
        ' it is "a". Load keeps it at "a" until its last line sets "i".
        Glvar.SAbruf = "a"
        If SynAsyn = 0 Then
            ProgressBar1.Visible = False
        Else
            ProgressBar1.Visible = True
        End If

        If Glvar.Straktiv = "a" Then
            Application.DoEvents()
            fmStrategie.Close()
        End If

        Dim i As Integer
        ' Resets entries 0 through 10 of F12KorrS before this form's run.
        For i = 0 To 10
            Glvar.F12KorrS(i) = ""
        Next i

        Zllbl.Text = Glvar.AnzOTs
        Me.Text = Glvar.AnzOTs & "  " & Me.Text
        Glvar.Updateaktiv = "a"c


        Me.Left = Glvar.XHFStart
        Me.Top = Glvar.YHFStart

        UPDATEEND.Visible = True
        LUSWT.BackColor = Glvar.Bgc
        LUHELPT.BackColor = Glvar.Bgc
        Me.Refresh()

        UDlClose.Image = HFStart.C2R
        LUSW.Image = HFStart.BUdnR
        LUHELP.Image = HFStart.BUdnR
        LUSWT.Text = Txta.TUpd_11
        ' VersVergl's result picks the status text: "o", "e" and "a" each have their own message,
        ' and any other value keeps TUpd_11.
        Dim Vvergl2 As Char = VersVergl()
        If Vvergl2 = "o" Then LUSWT.Text = Txta.TUpd_10a
        If Vvergl2 = "e" Then LUSWT.Text = Txta.TUpd_10b
        If Vvergl2 = "a" Then LUSWT.Text = Txta.TUpd_12


        ' The current date and its DatStI conversion are stored before F12UPFL and the later calls
        ' run.
        Glvar.AkDt = HtDat()
        Glvar.AkDtI = DatStI(Glvar.AkDt)
        Call F12UPFL()

        Call Alfdtm()
        Call ELEintrag(0)
        Call AbosVb()

        Call F12Ausg()

        Dim KdNrSpLg As KundenspezEinstlngn.KdNrSpz
        KdNrSpLg = KundenspezEinstlngn.KdspzfL()
        ' A KdNrBand of 0 hides the customer-specific image; otherwise the image from KdspzfL is
        ' shown.
        If KdNrSpLg.KdNrBand = 0 Then
            KdSpLg.Visible = False
        Else
            KdSpLg.Image = KdNrSpLg.Bildd
        End If


        TimerInt.Interval = 20000
        TimerInt.Stop()
        Me.Refresh()
        ' Fade-in setup: the form starts fully transparent, einbl starts at 1 and THFSt ticks
        ' every 5 ms.
        einbl = 1
        THFSt.Interval = 5
        THFSt.Start()
        Opacity = 0

        Glvar.SAbruf = "i"
    End Sub

    ''' <summary>
    ''' Each tick multiplies einbl by 1.02 and sets Opacity to einbl - 1, so opacity grows
    ''' geometrically from 0.02. Since 1.02^36 is about 2.04, the 37th tick finds einbl at least 2,
    ''' sets full opacity and stops the timer. Setting einbl to 3.5 also makes any later tick do
    ''' nothing.
    ''' </summary>
    Private Sub THFSt_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles THFSt.Tick
        If einbl < 2.9 Then
            If einbl >= 2 And einbl < 2.9 Then
                Opacity = 1
                einbl = 3.5
                THFSt.Interval = 10000
                THFSt.Stop()
            Else
                einbl = einbl * 1.02
                Opacity = einbl - 1
                THFSt.Interval = 5
            End If
        End If
    End Sub


    Private Sub LUSW_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LUSW.MouseEnter
        ' Hover images change only while no step is running, so a running button keeps its "busy"
        ' image.
        If Glvar.SAbruf <> "a" Then
            LUSW.Image = HFStart.BUdhoR
            LUSW.ForeColor = Glvar.Vfbr
        End If
    End Sub
    Private Sub LUSW_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LUSW.MouseLeave
        If Glvar.SAbruf <> "a" Then
            LUSW.Image = HFStart.BUdnR
            LUSW.ForeColor = Glvar.Vfbr
        End If
    End Sub

    ''' <summary>
    ''' Clicks are ignored while a step is running. A result of "o" from the first SWDld, which
    ''' downloads TV_16IS to Tp_21I, counts as success. Only that result picks the branch; the next
    ''' two downloads do not change it. Success sets UpdSW to "a", which later makes Updatego run
    ''' the file at Tp_21I.
    ''' </summary>
    Private Sub LUSW_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LUSW.Click
        If Glvar.SAbruf <> "a" Then
            Glvar.SAbruf = "a"
            LUSW.Image = HFStart.BUdgoR
            LUSW.ForeColor = Glvar.Bgw
            Application.DoEvents()
            UPDATEEND.Text = ""

            LUSWT.Text = Txta.TUpd_15
            LUSWT.TextAlign = ContentAlignment.MiddleCenter
            Application.DoEvents()
            Dim auslese As String = SWDld(Glvar.TV_16IS, Glvar.Tp_21I, 0)
            If auslese = "o" Then
                auslese = SWDld1(Glvar.TV_15S, Glvar.Tp_20)
                LUSWT.Text = Txta.TUpd_14
                Glvar.UpdSW = "a"
                auslese = SWDld(Glvar.TV_25aS, Glvar.Tp_25a, 0)

                LUSW.Image = HFStart.BUdnR
                LUSW.ForeColor = Glvar.Vfbr
                UPDATEEND.Text = Txta.TUpde_1a
                Glvar.SAbruf = "i"

            Else
                ' On failure, the returned string itself is shown as the status text, left-aligned
                ' so longer text stays readable.
                Glvar.Msgbtxt = Txta.TGS_126
                StepMsg.StepMsgT()
                LUSWT.Text = auslese
                LUSWT.TextAlign = ContentAlignment.MiddleLeft
                LUSW.Image = HFStart.BUdnR
                LUSW.ForeColor = Glvar.Vfbr

                Glvar.SAbruf = "i"
            End If
        End If

    End Sub
    ''' <summary>
    ''' With UpdSW at "a", the strategy input mask is closed first. If the installer file is
    ''' missing, both forms close without starting anything. Otherwise the settings are saved, the
    ''' installer is started, and End terminates the whole process.
    ''' </summary>
    Private Sub Updatego()
        If Glvar.UpdSW = "a" Then
            Glvar.UpdSW = "i"
            If Glvar.Straktiv = "a" Then
                fmStrategie.Eingabemaskeschliessen()
            End If
            If File.Exists(Glvar.Tp_21I) = False Then
                Me.Close()
                HFStart.Close()
                Exit Sub
            End If

            ' Settings are stored before the installer starts, because End then stops the program
            ' without its normal shutdown.
            HFStart.settingsstore()

            'Programm starten (Installation)
            System.Diagnostics.Process.Start(Glvar.Tp_21I)
            'Programm beenden....
            Me.Close()
            HFStart.Close()
            End
        End If
        ' With no pending update, this only resets the flag, closes the strategy mask if it is
        ' active and closes this form.
        Glvar.UpdSW = "i"
        If Glvar.Straktiv = "a" Then
            fmStrategie.Eingabemaskeschliessen()
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' Same busy pattern as the other buttons: lock with "a", show the pressed image, run Helpdl
    ''' synchronously, then restore the image and unlock.
    ''' </summary>
    Private Sub LUHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LUHELP.Click
        If Glvar.SAbruf <> "a" Then
            Glvar.SAbruf = "a"
            UPDATEEND.Text = ""
            LUHELP.Image = HFStart.BUdgoR
            LUHELP.ForeColor = Glvar.Bgw
            Call Helpdl()

            LUHELP.Image = HFStart.BUdnR
            LUHELP.ForeColor = Glvar.Vfbr
            Glvar.SAbruf = "i"
        End If
    End Sub

    Private Sub LUHELP_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles LUHELP.MouseEnter
        If Glvar.SAbruf <> "a" Then
            LUHELP.Image = HFStart.BUdhoR
            LUHELP.ForeColor = Glvar.Vfbr
        End If
    End Sub
    Private Sub LUHELP_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles LUHELP.MouseLeave
        If Glvar.SAbruf <> "a" Then
            LUHELP.Image = HFStart.BUdnR
            LUHELP.ForeColor = Glvar.Vfbr
        End If
    End Sub


    ''' <summary>
    ''' The help archive name comes from the language index; e.g. F9ESprI 2 gives "HELP2.zip",
    ''' downloaded from TV_17S into Tp_16a. Any SWDld result other than "o" is shown as a message
    ''' and ends the method.
    ''' </summary>
    Private Sub Helpdl()
        LUHELPT.Text = Txta.TUhp_1
        Dim Zfnam As String = "HELP" & Trim(Glvar.F9ESprI) & ".zip"
        Dim Zfnamp As String = Glvar.TV_17S & Zfnam
        Dim Zfnamlk As String = Glvar.Tp_16a & Zfnam
        Dim ckr As String = SWDld(Zfnamp, Zfnamlk, 0)
        If ckr <> "o" Then
            Glvar.Msgbtxt = ckr
            StepMsg.StepMsgT()
            Exit Sub
        End If


        If File.Exists(Zfnamlk) = True Then
            Using zip As ZipFile = ZipFile.Read(Zfnamlk)


                ' The archive password is chosen by language index 1 to 6 before each entry is
                ' extracted; indexes 5 and 6 use the same password, and other indexes set none.
                For Each e As ZipEntry In zip
                    If Glvar.F9ESprI = 1 Then zip.Password = "<HELP_ZIP_PASSWORD_1>"
                    If Glvar.F9ESprI = 2 Then zip.Password = "<HELP_ZIP_PASSWORD_2>"
                    If Glvar.F9ESprI = 3 Then zip.Password = "<HELP_ZIP_PASSWORD_3>"
                    If Glvar.F9ESprI = 4 Then zip.Password = "<HELP_ZIP_PASSWORD_4>"
                    If Glvar.F9ESprI = 5 Then zip.Password = "<HELP_ZIP_PASSWORD_5>"
                    If Glvar.F9ESprI = 6 Then zip.Password = "<HELP_ZIP_PASSWORD_5>"
                    e.Extract(Glvar.Tp_16a, ExtractExistingFileAction.OverwriteSilently)
                Next

            End Using

            ' HTMLumlad moves the extracted pages up into Tp_16a; "No Data" stops the method
            ' before the image archive is downloaded.
            ckr = HTMLumlad()
            If ckr = "No Data" Then
                Glvar.Msgbtxt = ckr
                StepMsg.StepMsgT()
                Exit Sub
            End If

            'Bilder Help

            Zfnam = "Bilder_Help.zip"
            Zfnamp = Glvar.TV_17S & Zfnam
            Zfnamlk = Glvar.Tp_16a & Zfnam
            ckr = SWDld(Zfnamp, Zfnamlk, 0)
            If ckr <> "o" Then
                Glvar.Msgbtxt = ckr
                StepMsg.StepMsgT()
                Exit Sub
            End If


            ' The completion text appears only when the image archive exists and has been
            ' extracted.
            If File.Exists(Zfnamlk) = True Then
                Using zip As ZipFile = ZipFile.Read(Zfnamlk)


                    For Each e As ZipEntry In zip
                        zip.Password = "<IMAGES_ZIP_PASSWORD>"
                        e.Extract(Glvar.Tp_16a, ExtractExistingFileAction.OverwriteSilently)
                    Next

                End Using
                Application.DoEvents()
                LUHELPT.Text = Txta.TUhp_5
            End If
        End If


    End Sub
    ''' <summary>
    ''' Copies every file from the language folder HELP&lt;n&gt; under Tp_16a into Tp_16a itself. A
    ''' missing folder, or one with fewer than 50 files, counts as incomplete and returns "No Data".
    ''' </summary>
    Public Function HTMLumlad() As String
        Dim Ckert As String
        Dim Verzn As String = Glvar.Tp_16a & "HELP" & Trim(Glvar.F9ESprI)
        If IO.Directory.Exists(Verzn) = False Then
            Return "No Data"
        End If
        Dim Files As String() = IO.Directory.GetFiles(Verzn)
        Dim VzAnz As Integer = Files.Length
        If VzAnz < 50 Then
            Return "No Data"
        End If
        Dim Flnmz As String
        Dim Flnm As String
        Dim FnmL As Integer
        Dim VzL As Integer = Len(Verzn)
        Dim VzND As Integer
        For VzND = 0 To VzAnz - 1
            FnmL = Len(Files(VzND))
            ' Mid is 1-based, so starting at VzL + 2 skips the folder path and its separator; e.g.
            ' with a 10-character Verzn and a 16-character file path, Mid(path, 12, 5) yields the
            ' 5-character file name.
            Flnm = Mid(Files(VzND), VzL + 2, FnmL - VzL - 1)
            Flnmz = Glvar.Tp_16a & Flnm
            FileCopy(Files(VzND), Flnmz)
        Next VzND
        Ckert = "Data"
        Return Ckert
    End Function

    ''' <summary>
    ''' Uses the same lock and image pattern as the help button, with Strategiedl doing the work.
    ''' </summary>
    Private Sub F12DemoS_Click(sender As Object, e As EventArgs) Handles F12DemoS.Click
        If Glvar.SAbruf <> "a" Then
            Glvar.SAbruf = "a"
            F12DemoS.Image = HFStart.BUdgoR
            F12DemoS.ForeColor = Glvar.Bgw
            Application.DoEvents()
            Strategiedl()


            F12DemoS.Image = HFStart.BUdnR
            F12DemoS.ForeColor = Glvar.Vfbr
            Glvar.SAbruf = "i"
        End If
    End Sub

    Private Sub F12DemoS_MouseEnter(sender As Object, e As EventArgs) Handles F12DemoS.MouseEnter
        If Glvar.SAbruf <> "a" Then
            F12DemoS.Image = HFStart.BUdhoR
            F12DemoS.ForeColor = Glvar.Vfbr
        End If
    End Sub

    Private Sub F12DemoS_MouseLeave(sender As Object, e As EventArgs) Handles F12DemoS.MouseLeave
        If Glvar.SAbruf <> "a" Then
            F12DemoS.Image = HFStart.BUdnR
            F12DemoS.ForeColor = Glvar.Vfbr
        End If
    End Sub
End Class
