' Provides a borderless strategy window that runs its setup on load, fades itself in, lets the
' user drag it by any point of its surface and tears down its helper windows when it closes. Load
' assigns images from HFStart to the controls, resets shared flags and history pointers, places
' the window at the saved XForm1/YForm1 position, and stops early with Close if Stinit.Strst
' reports "Error". A fade timer then raises Opacity from 0 to 1 and disposes itself. Mouse-up
' writes the position back to XForm1/YForm1 and sets Form1Az, so the next load reuses it. Closing
' runs Eingabemaskeschliessen, which closes each open secondary form by its shared flag, writes
' the "$last" strategy file and disposes the timers and file objects. Most button handlers swap a
' hover image and show a FormToolTip by index, and clicks hand a command keyword to Eingb.Eingabe.
Imports System.Drawing.Drawing2D
Imports System.Math
Partial Public Class fmStrategie
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run first, because every handler below, Load included, touches
    ''' controls it creates.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Steps run in a fixed order: images, then shared state, then position, then the Strst check,
    ''' then the history reset, then recalculation, and last the fade-in. Any code placed after the
    ''' Strst check never runs when that check fails.
    ''' </summary>
    Private Sub fmStrategie_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        BackgroundImage = HFStart.Form1BackR
        CKFileName.Image = HFStart.File_Back2R
        CKBoerse.Image = HFStart.Markt1R
        CKHandelstag.Image = HFStart.Markt1R
        CKBasiswert.Image = HFStart.Markt1R
        CKStpnsyn.Image = HFStart.SR99
        CKStepdn.Image = HFStart.down1R
        CKStepup.Image = HFStart.up1R
        COMBOTg.Image = HFStart.Trade_Button_F1_normalR
        COSB1.Image = HFStart.cblueR
        COSB2.Image = HFStart.cblueR
        COSB3.Image = HFStart.cblueR
        COSB4.Image = HFStart.cblueR
        COSB5.Image = HFStart.cblueR
        COSB6.Image = HFStart.cblueR
        COSB7.Image = HFStart.cblueR
        COSB8.Image = HFStart.cblueR
        COSB9.Image = HFStart.cblueR
        COSB10.Image = HFStart.cblueR
        COSB11.Image = HFStart.cblueR
        COSB12.Image = HFStart.cblueR
        COSB13.Image = HFStart.cblueR
        COSB14.Image = HFStart.cblueR
        COSB15.Image = HFStart.cblueR
        COSB16.Image = HFStart.cblueR
        lblGesamt.Image = HFStart.Sum1R
        Label25.Image = HFStart.Sum1R
        Label143.Image = HFStart.SumR
        Label149.Image = HFStart.SumR
        ' Hides both market selection displays after the market change call, so the form opens
        ' without them visible.
        APIAnb.StrMrktchange()
        ZTgspkt.ZTLoesch("w")
        MrktAuswAnzg.Visible = False
        mrktAuswAnzg1.Visible = False
        ' AnzOTs is shown in Zllbl and also put in front of the designer caption, separated by two
        ' spaces.
        Zllbl.Text = AnzOTs
        Text = AnzOTs & "  " & Text
        ' Straktiv stays "a" while this form is open and is set back to "n" in the FormClosed
        ' handler.
        Straktiv = "a"
        ' GrSmARef starts at 0 on each load. The reset and eaOpt buttons later OR bits into it.
        GrSmARef = 0
        IORtn.DHlpMwFa() '24.03.2020
        ' Form1Az is 0 until a mouse-up has saved a position. Until then the form is placed 100
        ' pixels left of XHFStart at the top edge, for example XHFStart = 500 gives Left 400, Top
        ' 1.
        If Form1Az = 0 Then
            XForm1 = XHFStart - 100
            YForm1 = 1
        End If

        Left = XForm1
        Top = YForm1
        ' A result of "Error" closes the form and skips all remaining setup, including the history
        ' reset and the fade timer.
        If Stinit.Strst() = "Error" Then
            Close()
            Exit Sub
        End If
        ' Resets the three GP9 markers to "last" and starts the history with the single entry
        ' "$last" at index 0, with all history pointers at -1. "$last" is the same name
        ' Eingabemaskeschliessen writes on close.
        GP9MHi = "last"
        GP9MDHi = "last"
        GP9MUHi = "last"
        Histp(0) = "$last"
        Histpo(0) = -1
        Histpz = -1
        Histpze = -1
        OrdmFl = "i"
        AdvmFl = "i"

        ' The two option values are read once here and kept in EDivVorteil and EAuserlb for later
        ' use.
        EDivVorteil = OPb.DivVorteil()
        EAuserlb = Eingb.AusuebErlbns()
        ' The key timer is stopped before recalculating with TgpNeuRechn(0, 0). It is only
        ' disposed on close.
        Tastentimer.Stop()
        ZTgspkt.TgpNeuRechn(0, 0)
        AdvFwI()
        ApiFwI()
        ' A KdNrBand of 0 means no customer image is shown. Any other value shows Ndd.Bildd.
        Dim Ndd As KundenspezEinstlngn.KdNrSpz = KundenspezEinstlngn.KdspzfL
        If Ndd.KdNrBand = 0 Then
            RCGrfk.Image = Nothing
        Else
            RCGrfk.Image = Ndd.Bildd
        End If
        Refresh()
        ' The fade starts with einbl = 1 and Opacity 0, and the 2 ms timer then drives Opacity
        ' upward. Ausgabe.Ausg runs while the form is still invisible.
        einbl = 1
        THFSt.Interval = 2
        THFSt.Start()
        Opacity = 0
        Ausgabe.Ausg()
    End Sub
    ''' <summary>
    ''' Each tick multiplies einbl by 1.02 and sets Opacity to einbl - 1. Starting at 1, the first
    ''' tick gives 1.02 (Opacity 0.02), and einbl passes 2 after about 35 ticks. At that point
    ''' Opacity is pinned to 1 and einbl is set to 3.
    ''' </summary>
    Private Sub THFSt_Tick(sender As System.Object, e As System.EventArgs) Handles THFSt.Tick
        ' Once einbl exceeds 2, the next tick stops and disposes the timer. It is never restarted
        ' for this form instance.
        If einbl > 2 Then
            THFSt.Interval = 10000
            THFSt.Stop()
            THFSt.Dispose()
            einbl = 3
            Exit Sub
        End If
        einbl = einbl * 1.02F
        If einbl >= 2 Then
            Opacity = 1
            einbl = 3
        Else Opacity = einbl - 1
        End If
    End Sub
    ''' <summary>
    ''' Helper windows are closed and "$last" is saved before the active flag is cleared.
    ''' </summary>
    Private Sub frmStrategie_Close(sender As Object, e As System.EventArgs) Handles MyBase.FormClosed
        Eingabemaskeschliessen()
        Straktiv = "n"
    End Sub
    ''' <summary>
    ''' Public, so it can also be called from outside the FormClosed path. Each flag equal to "a"
    ''' marks a secondary form as open. Application.DoEvents lets pending messages finish before
    ''' that form is closed. Forms whose flag is not "a" are left untouched.
    ''' </summary>
    Public Sub Eingabemaskeschliessen()
        If Frm3an = "a" Then
            Application.DoEvents()
            frmGruppieren.Close()
        End If
        If Frm8an = "a" Then
            Application.DoEvents()
            Form8.Close()
        End If
        If Frm6an = "a" Then
            Application.DoEvents()
            frmOPZerl.Close()
        End If
        If FrmDBan = "a" Then
            Application.DoEvents()
            DBPreise.Close()
        End If
        If Smmdlng = "a" Then
            Application.DoEvents()
            Smdst.Close()
        End If
        If Frm9an = "a" Then
            Application.DoEvents()
            Form9.Close()
        End If
        If StrAusw = "a" Then
            Application.DoEvents()
            BtVerlf.Close()
        End If
        If GSentwFl = "a" Then
            Application.DoEvents()
            GSentw.Close()
        End If
        If Vlnstlng = "a" Then
            Application.DoEvents()
            frmHistVola.Close()
        End If
        If Frm2an = "a" Then
            Application.DoEvents()
            frmAuswahl.Close()
        End If
        If COMBOFl = "a" Then
            Application.DoEvents()
            FrmCMBO.Close()
        End If
        ' Sndrngb is cleared before Sondereingabe.Close, so code that checks the flag during the
        ' close already sees "n".
        If Sndrngb = "a" Then
            Sndrngb = "n"
            Application.DoEvents()
            Sondereingabe.Close()
        End If
        ' Saves the current strategy under "$last", the name that Load puts at history index 0.
        IORtn.Strategiefileschreiben("$last", 0)
        ' Sndrngb is checked again after the file write. If it is "a" again, Sondereingabe is
        ' closed a second time, this time without DoEvents.
        If Sndrngb = "a" Then
            Sndrngb = "n"
            Sondereingabe.Close()
        End If
        ' Disposes the key timer and both file objects, then calls ZTLoesch with "d", where Load
        ' called it with "w".
        Tastentimer.Dispose()
        TFileW.Dispose()
        AFileW.Dispose()
        ZTgspkt.ZTLoesch("d")

    End Sub
    ''' <summary>
    ''' Holds the mouse position inside the form at the moment of mouse-down. MouseMove measures the
    ''' drag offset against it.
    ''' </summary>
    Private differencePoint As New Drawing.Point
    ''' <summary>
    ''' Dragging is armed on any mouse button, because e.Button is not checked.
    ''' </summary>
    Private Sub Me_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        'Wenn die Maus im MouseDown-Event bewegt wird, wird das Form bewegt

        FensterBewegen = True
        differencePoint = e.Location
    End Sub
    ''' <summary>
    ''' The new location is the old location plus the mouse shift since mouse-down. For example,
    ''' with the form at (300,100), a press at (50,20) and the mouse now at (60,25), the form moves
    ''' to (310,105). While dragging, Opacity drops to 0.9.
    ''' </summary>
    Private Sub Me_MouseMove(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseMove

        'Fenster bewegen
        If FensterBewegen = True Then
            Dim X As Integer
            X = Me.Location.X - differencePoint.X + e.X
            Dim Y As Integer
            Y = Me.Location.Y - differencePoint.Y + e.Y
            Me.Location = New Drawing.Point(X, Y)
            Opacity = 0.9
            ' When Sondereingabe is open, it is moved by the same offset so both windows stay
            ' aligned, and it is shown at 0.3 opacity during the drag.
            If Sndrngb = "a" Then
                Dim XSe As Integer
                XSe = Sondereingabe.Location.X - differencePoint.X + e.X
                Dim YSe As Integer
                YSe = Sondereingabe.Location.Y - differencePoint.Y + e.Y
                Sondereingabe.Location = New Drawing.Point(XSe, YSe)
                Sondereingabe.Opacity = 0.3
            End If
        End If
    End Sub
    ''' <summary>
    ''' The position is saved only when the form is not minimized, so a minimized location never
    ''' overwrites XForm1/YForm1. Form1Az = 1 makes the next load use the saved position.
    ''' </summary>
    Private Sub Me_MouseUp(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseUp
        ' Das MouseUp-Event wird ausgelöst, sobald die Maus-Eingabetaste losgelassen wird.
        If WindowState <> FormWindowState.Minimized Then
            XForm1 = Left
            YForm1 = Top
            Form1Az = 1
        End If
        ' Ends the drag and restores full opacity on both windows that MouseMove faded.
        FensterBewegen = False
        Opacity = 1
        If Sndrngb = "a" Then
            Sondereingabe.Opacity = 1
        End If
    End Sub
    Private Sub CKClose_Click(sender As System.Object, e As System.EventArgs) Handles CKClose.Click
        Close()
    End Sub
    Private Sub CKClose_MouseEnter(sender As System.Object, e As System.EventArgs) Handles CKClose.MouseEnter
        CKClose.BackgroundImage = My.Resources.C2
    End Sub
    Private Sub CKClose_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CKClose.MouseLeave
        CKClose.BackgroundImage = My.Resources.C1
    End Sub
    Private Sub CKMiniM_MouseEnter(sender As System.Object, e As System.EventArgs) Handles CKMiniM.MouseEnter
        CKMiniM.BackgroundImage = My.Resources.M2
    End Sub
    Private Sub CKMiniM_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CKMiniM.MouseLeave
        CKMiniM.BackgroundImage = My.Resources.M1
    End Sub
    ''' <summary>
    ''' Setting WindowState here raises SizeChanged, which swaps the border style.
    ''' </summary>
    Private Sub CKMiniM_Click(sender As System.Object, e As System.EventArgs) Handles CKMiniM.Click
        WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' Minimized gives the form a tool-window border. Normal or Maximized forces Normal with no
    ''' border, so the form can never stay maximized. Setting Normal inside this handler raises
    ''' SizeChanged again, and that second call takes the same branch without changing the state
    ''' further.
    ''' </summary>
    Private Sub fmStrategie_SizeChanged(sender As Object, e As System.EventArgs) Handles MyBase.SizeChanged
        If WindowState = FormWindowState.Minimized Then
            FormBorderStyle = FormBorderStyle.FixedToolWindow
        ElseIf WindowState = FormWindowState.Normal Or WindowState = FormWindowState.Maximized Then
            WindowState = FormWindowState.Normal
            FormBorderStyle = FormBorderStyle.None


        End If
    End Sub
    ''' <summary>
    ''' The control's top-left corner and a fixed tooltip index go to FormToolTip.TTa. The matching
    ''' MouseLeave closes the tooltip with FormToolTipCl. Every hover pair below follows this
    ''' pattern with its own index and images.
    ''' </summary>
    Private Sub CKV_MouseEnter(sender As System.Object, e As System.EventArgs) Handles CKV.MouseEnter
        Dim X As Integer = CKV.Location.X
        Dim Y As Integer = CKV.Location.Y
        CKV.BackgroundImage = My.Resources.VForm1_2
        FormToolTip.TTa(23, X, Y)
    End Sub
    Private Sub CKV_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CKV.MouseLeave
        CKV.BackgroundImage = My.Resources.VForm1_1
        FormToolTip.FormToolTipCl()
    End Sub
    ''' <summary>
    ''' When ESeSe is "i" and MawShdt returns "e", message TAw_10k is shown and nothing else runs.
    ''' Otherwise the single OUBK result decides both EkOa and the action. "K" gives EkOa "e" and
    ''' message TAw_10b. Any other value gives EkOa "o" and starts "StSimulation" through
    ''' Eingb.Eingabe.
    ''' </summary>
    Private Sub CKV_Click(sender As Object, e As System.EventArgs) Handles CKV.Click
        Dim Mret As Char
        If ESeSe = "i" Then
            If IORtn.MawShdt = "e" Then
                Msgbtxt = TAw_10k
                StepMsg.StepMsgT()
                Exit Sub
            End If
        End If
        Mret = IORtn.OUBK()
        If Mret = "K" Then
            EkOa = "e"
        Else
            EkOa = "o"
        End If

        If Mret = "K" Then
            Msgbtxt = TAw_10b
            StepMsg.StepMsgT()
        Else
            Eingb.Eingabe("K", 1, "StSimulation", " ", "")

        End If
    End Sub
    Private Sub CKStrategieSpeichern_MouseEnter(sender As System.Object, e As System.EventArgs) Handles CKStrategieSpeichern.MouseEnter
        Dim X As Integer = CKStrategieSpeichern.Location.X
        Dim Y As Integer = CKStrategieSpeichern.Location.Y
        CKStrategieSpeichern.BackgroundImage = My.Resources.saveall_24
        FormToolTip.TTa(2, X, Y)
    End Sub
    Private Sub CKStrategieSpeichern_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CKStrategieSpeichern.MouseLeave
        CKStrategieSpeichern.BackgroundImage = My.Resources.save2_24
        FormToolTip.FormToolTipCl()
    End Sub
    Private Sub CKSnapshotLaden_MouseEnter(sender As System.Object, e As System.EventArgs) Handles CKSnpshtLaden.MouseEnter
        Dim X As Integer = CKSnpshtLaden.Location.X
        Dim Y As Integer = CKSnpshtLaden.Location.Y
        CKSnpshtLaden.BackgroundImage = My.Resources.Folder_Work
        FormToolTip.TTa(3, X, Y)
    End Sub
    Private Sub CKSnapshotLaden_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CKSnpshtLaden.MouseLeave
        CKSnpshtLaden.BackgroundImage = My.Resources.Folder_Photos
        FormToolTip.FormToolTipCl()
    End Sub
    Private Sub CKSnapshotSpeichern_MouseEnter(sender As System.Object, e As System.EventArgs) Handles CKSnpshtSpeichern.MouseEnter
        Dim X As Integer = CKSnpshtSpeichern.Location.X
        Dim Y As Integer = CKSnpshtSpeichern.Location.Y
        CKSnpshtSpeichern.BackgroundImage = My.Resources.Ulead_PhotoImpact
        FormToolTip.TTa(4, X, Y)
    End Sub
    Private Sub CKSnapshotSpeichern_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CKSnpshtSpeichern.MouseLeave
        CKSnpshtSpeichern.BackgroundImage = My.Resources.Photocamera
        FormToolTip.FormToolTipCl()
    End Sub
    Private Sub CKGruppieren_MouseEnter(sender As System.Object, e As System.EventArgs) Handles CKGruppieren.MouseEnter
        Dim X As Integer = CKGruppieren.Location.X
        Dim Y As Integer = CKGruppieren.Location.Y
        CKGruppieren.BackgroundImage = My.Resources.pencils_24
        FormToolTip.TTa(5, X, Y)
    End Sub
    Private Sub CKGruppieren_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CKGruppieren.MouseLeave
        CKGruppieren.BackgroundImage = My.Resources.pencil_24
        FormToolTip.FormToolTipCl()
    End Sub
    Private Sub CKGrHaufheben_MouseEnter(sender As System.Object, e As System.EventArgs) Handles CKGrHaufheben.MouseEnter
        Dim X As Integer = CKGrHaufheben.Location.X
        Dim Y As Integer = CKGrHaufheben.Location.Y
        CKGrHaufheben.BackgroundImage = My.Resources.Opera
        FormToolTip.TTa(6, X, Y)
    End Sub
    Private Sub CKGrHaufheben_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CKGrHaufheben.MouseLeave
        CKGrHaufheben.BackgroundImage = My.Resources.Restricted
        FormToolTip.FormToolTipCl()
    End Sub
    Private Sub CKNotizen_MouseEnter(sender As System.Object, e As System.EventArgs) Handles CKNotiz.MouseEnter
        Dim X As Integer = CKNotiz.Location.X
        Dim Y As Integer = CKNotiz.Location.Y
        CKNotiz.BackgroundImage = My.Resources.Notiz2
        FormToolTip.TTa(7, X, Y)
    End Sub
    Private Sub CKNotizen_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CKNotiz.MouseLeave
        CKNotiz.BackgroundImage = My.Resources.Notiz1
        FormToolTip.FormToolTipCl()
    End Sub
    Private Sub CKHelp_MouseEnter(sender As System.Object, e As System.EventArgs) Handles CKHelp.MouseEnter
        Dim X As Integer = CKHelp.Location.X
        Dim Y As Integer = CKHelp.Location.Y
        CKHelp.BackgroundImage = My.Resources.lighthelp_26
        FormToolTip.TTa(11, X, Y)
    End Sub
    Private Sub CKHelp_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CKHelp.MouseLeave
        CKHelp.BackgroundImage = My.Resources.lighthelp_25
        FormToolTip.FormToolTipCl()
    End Sub
    Private Sub CKOPZ_Click(sender As System.Object, e As System.EventArgs) Handles CKOPZ.Click
        frmOPZerl.Show()
    End Sub
    Private Sub CKOPZ_MouseEnter(sender As System.Object, e As System.EventArgs) Handles CKOPZ.MouseEnter
        Dim X As Integer = CKOPZ.Location.X
        Dim Y As Integer = CKOPZ.Location.Y
        CKOPZ.BackgroundImage = My.Resources.OP_2
        FormToolTip.TTa(8, X, Y)
    End Sub
    Private Sub CKOPZ_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CKOPZ.MouseLeave
        CKOPZ.BackgroundImage = My.Resources.OP_1
        FormToolTip.FormToolTipCl()
    End Sub
    Private Sub CKEinstellungen_MouseEnter(sender As System.Object, e As System.EventArgs) Handles CKEinstellungen.MouseEnter
        Dim X As Integer = CKEinstellungen.Location.X
        Dim Y As Integer = CKEinstellungen.Location.Y
        CKEinstellungen.BackgroundImage = My.Resources.System_settings
        FormToolTip.TTa(12, X, Y)
    End Sub
    Private Sub CKEinstellungen_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CKEinstellungen.MouseLeave
        CKEinstellungen.BackgroundImage = My.Resources.Settings
        FormToolTip.FormToolTipCl()
    End Sub
    Private Sub CKAuswertung_MouseEnter(sender As System.Object, e As System.EventArgs) Handles CKAuswertung.MouseEnter
        Dim X As Integer = CKAuswertung.Location.X
        Dim Y As Integer = CKAuswertung.Location.Y
        FormToolTip.TTa(22, X, Y)
        CKAuswertung.BackgroundImage = My.Resources.ausw_hoover
    End Sub
    Private Sub CKAuswertung_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CKAuswertung.MouseLeave
        CKAuswertung.BackgroundImage = My.Resources.ausw_normal
        FormToolTip.FormToolTipCl()
    End Sub
    ''' <summary>
    ''' The left button sends "Copy". The right, middle or any other button sends "Insert", both
    ''' with argument "0".
    ''' </summary>
    Private Sub CKCopy_MouseDown(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles CKCopy.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Eingb.Eingabe("K", 1, "Copy", "0", "")
        Else
            Eingb.Eingabe("K", 1, "Insert", "0", "")

        End If
    End Sub
    Private Sub CKCopy_MouseEnter(sender As System.Object, e As System.EventArgs) Handles CKCopy.MouseEnter
        Dim X As Integer = CKCopy.Location.X
        Dim Y As Integer = CKCopy.Location.Y
        CKCopy.BackgroundImage = My.Resources.Copy2
        FormToolTip.TTa(14, X, Y)
    End Sub
    Private Sub CKCopy_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CKCopy.MouseLeave
        CKCopy.BackgroundImage = My.Resources.Copy1
        FormToolTip.FormToolTipCl()
    End Sub
    ''' <summary>
    ''' After the reset command, bits 2 and 32 (34 = 2 + 32) are ORed into GrSmARef. Any bits
    ''' already set are kept.
    ''' </summary>
    Private Sub CKReset_Click(sender As System.Object, e As System.EventArgs) Handles CKReset.Click
        Eingb.Eingabe("K", 1, "Reset", "0", "")
        GrSmARef = GrSmARef Or 34
    End Sub
    Private Sub CKReset_MouseEnter(sender As System.Object, e As System.EventArgs) Handles CKReset.MouseEnter
        Dim X As Integer = CKReset.Location.X
        Dim Y As Integer = CKReset.Location.Y
        CKReset.BackgroundImage = My.Resources.Reset2
        FormToolTip.TTa(13, X, Y)
    End Sub
    Private Sub CKReset_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CKReset.MouseLeave
        CKReset.BackgroundImage = My.Resources.Reset1
        FormToolTip.FormToolTipCl()
    End Sub
    ''' <summary>
    ''' The hover image appears only when ESeSe is not "a". Leaving always restores SR99, whatever
    ''' ESeSe is.
    ''' </summary>
    Private Sub CKStpnsyn_MouseEnter(sender As System.Object, e As System.EventArgs) Handles CKStpnsyn.MouseEnter
        Dim X As Integer = CKStpnsyn.Location.X
        Dim Y As Integer = CKStpnsyn.Location.Y
        FormToolTip.TTa(15, X, Y)
        If ESeSe <> "a" Then CKStpnsyn.Image = HFStart.S1R99
    End Sub
    Private Sub CKStpnsyn_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CKStpnsyn.MouseLeave
        FormToolTip.FormToolTipCl()
        CKStpnsyn.Image = HFStart.SR99
    End Sub
    Private Sub CKBoerse_MouseEnter(sender As System.Object, e As System.EventArgs) Handles CKBoerse.MouseEnter
        Dim X As Integer = CKBoerse.Location.X
        Dim Y As Integer = CKBoerse.Location.Y
        CKBoerse.Image = HFStart.Markt2R
        FormToolTip.TTa(26, X, Y)
    End Sub
    Private Sub CKBoerse_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CKBoerse.MouseLeave
        CKBoerse.Image = HFStart.Markt1R
        FormToolTip.FormToolTipCl()
    End Sub
    Private Sub CKHandelstag_MouseEnter(sender As System.Object, e As System.EventArgs) Handles CKHandelstag.MouseEnter
        Dim X As Integer = CKHandelstag.Location.X
        Dim Y As Integer = CKHandelstag.Location.Y
        CKHandelstag.Image = HFStart.Markt2R
        FormToolTip.TTa(27, X, Y)
    End Sub
    Private Sub CKHandelstag_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CKHandelstag.MouseLeave
        CKHandelstag.Image = HFStart.Markt1R
        FormToolTip.FormToolTipCl()
    End Sub
    Private Sub CKBasiswert_MouseEnter(sender As System.Object, e As System.EventArgs) Handles CKBasiswert.MouseEnter
        Dim X As Integer = CKBasiswert.Location.X
        Dim Y As Integer = CKBasiswert.Location.Y
        CKBasiswert.Image = HFStart.Markt2R
        FormToolTip.TTa(28, X, Y)
    End Sub
    Private Sub CKBasiswert_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CKBasiswert.MouseLeave
        CKBasiswert.Image = HFStart.Markt1R
        FormToolTip.FormToolTipCl()
    End Sub
    Private Sub CKSmile_MouseEnter(sender As System.Object, e As System.EventArgs) Handles CKSmile.MouseEnter
        Dim X As Integer = CKSmile.Location.X
        Dim Y As Integer = CKSmile.Location.Y
        CKSmile.Image = HFStart.Smile_F1_HooverR
        FormToolTip.TTa(19, X, Y)
    End Sub
    Private Sub CKSmile_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CKSmile.MouseLeave
        CKSmile.Image = HFStart.Smile_F1_NormalR
        FormToolTip.FormToolTipCl()
    End Sub
    ''' <summary>
    ''' Unlike the other commands, eaOpt is passed 0 as its second argument and a blank as its
    ''' fourth. GrSmARef receives the same bits as on reset.
    ''' </summary>
    Private Sub CKEAOpt_Click(sender As System.Object, e As System.EventArgs) Handles CKEAOpt.Click
        Eingb.Eingabe("K", 0, "eaOpt", " ", "")
        GrSmARef = GrSmARef Or 34
    End Sub
    Private Sub CKEAOpt_MouseEnter(sender As System.Object, e As System.EventArgs) Handles CKEAOpt.MouseEnter
        Dim X As Integer = CKEAOpt.Location.X
        Dim Y As Integer = CKEAOpt.Location.Y
        FormToolTip.TTa(20, X, Y)
    End Sub
    Private Sub CKEAOpt_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CKEAOpt.MouseLeave
        FormToolTip.FormToolTipCl()
    End Sub
    ''' <summary>
    ''' The image depends on ESeSe. When ESeSe is "i", hover shows Sondereingabe and leave shows
    ''' Sondereingabe_hoover. For any other value, both show Sondereingabe_doggle.
    ''' </summary>
    Private Sub CKEinzeleingabe_MouseEnter(sender As System.Object, e As System.EventArgs) Handles CKEinzeleingabe.MouseEnter
        If ESeSe = "i" Then
            CKEinzeleingabe.BackgroundImage = My.Resources.Sondereingabe
        Else CKEinzeleingabe.BackgroundImage = My.Resources.Sondereingabe_doggle
        End If
        Dim X As Integer = CKEinzeleingabe.Location.X
        Dim Y As Integer = CKEinzeleingabe.Location.Y
        FormToolTip.TTa(21, X, Y)
    End Sub
    Private Sub CKEinzeleingabe_MouseLeave(sender As System.Object, e As System.EventArgs) Handles CKEinzeleingabe.MouseLeave
        If ESeSe = "i" Then
            CKEinzeleingabe.BackgroundImage = My.Resources.Sondereingabe_hoover
        Else CKEinzeleingabe.BackgroundImage = My.Resources.Sondereingabe_doggle
        End If
        FormToolTip.FormToolTipCl()
    End Sub
    ''' <summary>
    ''' Hands the COMBO command to Eingb.Eingabe. This button's images are set in Load and are not
    ''' changed on hover.
    ''' </summary>
    Private Sub COMBOTg_Click(sender As System.Object, e As System.EventArgs) Handles COMBOTg.Click
        Eingb.Eingabe("K", 1, "COMBO", "0", "")

    End Sub
#Region "Private Variables Windows-Forms"
    Private dragBox As Rectangle = Rectangle.Empty
    ''' <summary>
    ''' True only between MouseDown and MouseUp. MouseMove moves the window only while it is set.
    ''' </summary>
    Private FensterBewegen As Boolean = False

#End Region

End Class
