' Event handlers for a strategy window: they swap button images and tooltips on hover, toggle
' module-level mode flags, forward typed values to Eingabe with a "K" first argument, and open or
' show other forms. Most handlers that change state then call Ausgabe.Ausg and OR a bit mask into
' GrSmARef, either 17 or 34, so those bits stay set until other code clears them. Several actions
' are refused while ESeSe equals "a" or while IORtn.OUBK returns "K". A refusal always sets
' Msgbtxt first and then calls StepMsg.StepMsgT, so that message routine must run after the text
' is assigned.
Partial Public Class fmStrategie
    Inherits System.Windows.Forms.Form

#Region "Declarations"
#End Region

#Region "Methods"
    ''' <summary>
    ''' Shows tooltip 25 at the button's own location. The hover image is used only when RegZM is
    ''' not 2 and COMBOFl is not "a"; otherwise the button keeps whatever image other code gave it.
    ''' </summary>
    Private Sub BOMBOTg_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles COMBOTg.MouseEnter
        Dim XL, YL As Integer
        XL = COMBOTg.Location.X
        YL = COMBOTg.Location.Y
        FormToolTip.TTa(25, XL, YL)
        If RegZM <> 2 AndAlso COMBOFl <> "a" Then
            'Battons Farbe
            COMBOTg.Image = HFStart.Trade_Button_F1_hooverR
            COMBOTg.ForeColor = Vsf
        End If
    End Sub
    '
    Private Sub COMBOTg_MouseLeave(sender As Object, e As EventArgs) Handles COMBOTg.MouseLeave
        FormToolTip.FormToolTipCl()
        ' Uses the same condition as the enter handler, so the normal image only replaces the
        ' hover image that handler could have set.
        If RegZM <> 2 AndAlso COMBOFl <> "a" Then
            'Battons Farbe
            COMBOTg.Image = HFStart.Trade_Button_F1_normalR
            COMBOTg.ForeColor = Vsf
        End If
    End Sub
    '
    Private Sub COTrade1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles COTrade1.MouseEnter,
        COTrade2.MouseEnter, COTrade3.MouseEnter, COTrade4.MouseEnter, COTrade5.MouseEnter, COTrade6.MouseEnter,
        COTrade7.MouseEnter, COTrade8.MouseEnter, COTrade9.MouseEnter, COTrade10.MouseEnter, COTrade11.MouseEnter,
        COTrade12.MouseEnter, COTrade13.MouseEnter, COTrade14.MouseEnter, COTrade15.MouseEnter, COTrade16.MouseEnter,
        CBTrade1.MouseEnter, CBTrade2.MouseEnter
        ' One handler serves 18 controls, COTrade1 to COTrade16 plus CBTrade1 and CBTrade2. The
        ' sender's Name is read late-bound from Object. Each If is separate with no ElseIf, so all
        ' 18 comparisons run, but a name matches at most one control and only that control
        ' changes. A sender whose name is not in the list changes nothing.
        With sender.name.ToString
            If .ToString = "COTrade1" Then COTrade1.BackgroundImage = HFStart.Trade_Button_F1_hooverR
            If .ToString = "COTrade2" Then COTrade2.BackgroundImage = HFStart.Trade_Button_F1_hooverR
            If .ToString = "COTrade3" Then COTrade3.BackgroundImage = HFStart.Trade_Button_F1_hooverR
            If .ToString = "COTrade4" Then COTrade4.BackgroundImage = HFStart.Trade_Button_F1_hooverR
            If .ToString = "COTrade5" Then COTrade5.BackgroundImage = HFStart.Trade_Button_F1_hooverR
            If .ToString = "COTrade6" Then COTrade6.BackgroundImage = HFStart.Trade_Button_F1_hooverR
            If .ToString = "COTrade7" Then COTrade7.BackgroundImage = HFStart.Trade_Button_F1_hooverR
            If .ToString = "COTrade8" Then COTrade8.BackgroundImage = HFStart.Trade_Button_F1_hooverR
            If .ToString = "COTrade9" Then COTrade9.BackgroundImage = HFStart.Trade_Button_F1_hooverR
            If .ToString = "COTrade10" Then COTrade10.BackgroundImage = HFStart.Trade_Button_F1_hooverR
            If .ToString = "COTrade11" Then COTrade11.BackgroundImage = HFStart.Trade_Button_F1_hooverR
            If .ToString = "COTrade12" Then COTrade12.BackgroundImage = HFStart.Trade_Button_F1_hooverR
            If .ToString = "COTrade13" Then COTrade13.BackgroundImage = HFStart.Trade_Button_F1_hooverR
            If .ToString = "COTrade14" Then COTrade14.BackgroundImage = HFStart.Trade_Button_F1_hooverR
            If .ToString = "COTrade15" Then COTrade15.BackgroundImage = HFStart.Trade_Button_F1_hooverR
            If .ToString = "COTrade16" Then COTrade16.BackgroundImage = HFStart.Trade_Button_F1_hooverR
            If .ToString = "CBTrade1" Then CBTrade1.BackgroundImage = HFStart.Trade_Button_F1_hooverR
            If .ToString = "CBTrade2" Then CBTrade2.BackgroundImage = HFStart.Trade_Button_F1_hooverR
        End With
    End Sub

    Private Sub COTrade1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles COTrade1.MouseLeave,
        COTrade2.MouseLeave, COTrade3.MouseLeave, COTrade4.MouseLeave, COTrade5.MouseLeave, COTrade6.MouseLeave,
        COTrade7.MouseLeave, COTrade8.MouseLeave, COTrade9.MouseLeave, COTrade10.MouseLeave, COTrade11.MouseLeave,
        COTrade12.MouseLeave, COTrade13.MouseLeave, COTrade14.MouseLeave, COTrade15.MouseLeave, COTrade16.MouseLeave,
        CBTrade1.MouseLeave, CBTrade2.MouseLeave
        ' Mirrors the enter handler control by control, putting back the normal image in place of
        ' the hover image.
        With sender.name.ToString
            If .ToString = "COTrade1" Then COTrade1.BackgroundImage = HFStart.Trade_Button_F1_normalR
            If .ToString = "COTrade2" Then COTrade2.BackgroundImage = HFStart.Trade_Button_F1_normalR
            If .ToString = "COTrade3" Then COTrade3.BackgroundImage = HFStart.Trade_Button_F1_normalR
            If .ToString = "COTrade4" Then COTrade4.BackgroundImage = HFStart.Trade_Button_F1_normalR
            If .ToString = "COTrade5" Then COTrade5.BackgroundImage = HFStart.Trade_Button_F1_normalR
            If .ToString = "COTrade6" Then COTrade6.BackgroundImage = HFStart.Trade_Button_F1_normalR
            If .ToString = "COTrade7" Then COTrade7.BackgroundImage = HFStart.Trade_Button_F1_normalR
            If .ToString = "COTrade8" Then COTrade8.BackgroundImage = HFStart.Trade_Button_F1_normalR
            If .ToString = "COTrade9" Then COTrade9.BackgroundImage = HFStart.Trade_Button_F1_normalR
            If .ToString = "COTrade10" Then COTrade10.BackgroundImage = HFStart.Trade_Button_F1_normalR
            If .ToString = "COTrade11" Then COTrade11.BackgroundImage = HFStart.Trade_Button_F1_normalR
            If .ToString = "COTrade12" Then COTrade12.BackgroundImage = HFStart.Trade_Button_F1_normalR
            If .ToString = "COTrade13" Then COTrade13.BackgroundImage = HFStart.Trade_Button_F1_normalR
            If .ToString = "COTrade14" Then COTrade14.BackgroundImage = HFStart.Trade_Button_F1_normalR
            If .ToString = "COTrade15" Then COTrade15.BackgroundImage = HFStart.Trade_Button_F1_normalR
            If .ToString = "COTrade16" Then COTrade16.BackgroundImage = HFStart.Trade_Button_F1_normalR
            If .ToString = "CBTrade1" Then CBTrade1.BackgroundImage = HFStart.Trade_Button_F1_normalR
            If .ToString = "CBTrade2" Then CBTrade2.BackgroundImage = HFStart.Trade_Button_F1_normalR
        End With
    End Sub
    '
    Private Sub fmStrategie_Click(sender As Object, e As EventArgs) Handles Me.Click
        ' Clicking the form's background only runs the output routine and sets no GrSmARef bits.
        Ausgabe.Ausg()
    End Sub
    '
    Private Sub CKHandelstag_Click(sender As Object, e As EventArgs) Handles CKHandelstag.Click, CKBoerse.Click, CKBasiswert.Click
        ' Shared by three controls. The OUBK check comes first, so a "K" result shows TAw_10c even
        ' while ESeSe is "a". Only when both checks pass does frmAuswahl open.
        If IORtn.OUBK() = "K" Then
            Msgbtxt = TAw_10c
            StepMsg.StepMsgT()
        Else
            If ESeSe = "a" Then
                Msgbtxt = TAw_10g
                StepMsg.StepMsgT()
            Else
                frmAuswahl.Show()
            End If
        End If
    End Sub
    '
    Private Sub cmdGruppieren_Click(sender As Object, e As EventArgs) Handles CKGruppieren.Click
        ' Show comes before Frm3grcl, so that call acts on a form that is already showing.
        frmGruppieren.Show()
        frmGruppieren.Frm3grcl()
        If GSentwFl = "a" Then GSentw.GSeagb()
        ' Or only sets bits. With GrSmARef = 0 the result is 17 (bits 0 and 4); Or 34 afterwards
        ' would give 51.
        GrSmARef = GrSmARef Or 17
    End Sub
    'Hist Volafenster offnen
    Private Sub CKVola_Click(sender As Object, e As EventArgs) Handles CKVola.Click
        ' The window opens fully transparent. Nothing here raises Opacity again.
        frmHistVola.Opacity = 0
        frmHistVola.Show()
    End Sub
    '
    Private Sub CKVola_MouseEnter(sender As Object, e As EventArgs) Handles CKVola.MouseEnter
        Dim XL, YL As Integer
        XL = CKVola.Location.X
        YL = CKVola.Location.Y
        FormToolTip.TTa(24, XL, YL)
    End Sub
    '
    Private Sub CKVola_MouseLeave(sender As Object, e As EventArgs) Handles CKVola.MouseLeave
        FormToolTip.FormToolTipCl()
    End Sub
    '
    Private Sub CKHelp_Click(sender As Object, e As EventArgs) Handles CKHelp.Click
        ' HelpEnt is set and the browser is started only when Helpaktiv is "n". Any exception from
        ' Process.Start is swallowed, so a missing browser has no visible effect.
        If Helpaktiv = "n" Then
            HelpEnt = "H"
            Try : Process.Start("http://optionshilfe.example/VDM/HELP/lokstrt.html") : Catch ex As Exception : End Try      'kein Browser
        End If
    End Sub
    'Ab hier Strategiefenster
    Private Sub CKNotiz_Click(sender As Object, e As EventArgs) Handles CKNotiz.Click
        Form8.Show()
    End Sub
    '
    Private Sub CKEinstellungen_Click(sender As Object, e As EventArgs) Handles CKEinstellungen.Click
        Form9.Show()
    End Sub
    '
    Private Sub BacktestButton_Click(sender As Object, e As EventArgs) Handles CKAuswertung.Click
        ' While ESeSe is "a" the TAw_10f message is shown and nothing else changes, EkOa included.
        If ESeSe = "a" Then
            'Info: Bitte Einzeleingabe beenden
            Msgbtxt = TAw_10f
            StepMsg.StepMsgT()
            Exit Sub
        Else
            Dim W As Char
            ' OUBK is called once and its result kept in W, so EkOa and the branch below both use
            ' the same value. EkOa becomes "e" for "K" and "o" for any other result, and it is set
            ' even when the message path is taken.
            W = IORtn.OUBK()
            If W = "K" Then EkOa = "e" Else EkOa = "o"
            If W = "K" Then
                Msgbtxt = TAw_10a
                StepMsg.StepMsgT()
            Else
                BtVerlf.Show()
            End If
        End If
    End Sub
    '
    Private Sub Einzeleingabe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CKEinzeleingabe.Click
        ' Any value other than "a", including an unset one, switches ESeSe to "a"; only "a"
        ' switches back to "i".
        If ESeSe = "a" Then
            ESeSe = "i"
        Else
            ESeSe = "a"
        End If
        Ausgabe.Ausg()
        GrSmARef = GrSmARef Or 34
    End Sub
    '
    Private Sub CKSmile_Click(sender As Object, e As EventArgs) Handles CKSmile.Click
        Dim W1 As String = "a"
        ' The "a" start value is overwritten at once. A result of "e" from MawShdt shows TAw_10k
        ' and stops before AktDivTerm is called.
        W1 = IORtn.MawShdt()
        If W1 = "e" Then
            Msgbtxt = TAw_10k
            StepMsg.StepMsgT()
            Exit Sub
        End If
        W1 = "a"
        ' A result of "e" from AktDivTerm ends the handler silently, with no message and no
        ' GrSmARef change.
        W1 = Smerst.AktDivTerm()
        If W1 <> "e" Then
            If ESeSe = "a" Then
                Msgbtxt = TAw_10h
                StepMsg.StepMsgT()
                Exit Sub
            End If
            ' An exception from Smdst.Show is swallowed, and the GrSmARef bits are still set
            ' afterwards.
            Try
                Smdst.Show()
            Catch ex As Exception

            End Try
            GrSmARef = GrSmARef Or 34
        End If
    End Sub
    '
    Private Sub cmdStrategieLaden_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CKStrategieLaden.Click
        ' Loads with Tp_13 and 1, where the snapshot handler below uses Tp_14 and 0; both then OR
        ' in 34.
        Strategiefilelesen(Tp_13, 1)
        GrSmARef = GrSmARef Or 34
    End Sub
    '
    Private Sub CKStrategieLaden_MouseEnter(sender As Object, e As EventArgs) Handles CKStrategieLaden.MouseEnter
        Dim XL, YL As Integer
        XL = CKStrategieLaden.Location.X
        YL = CKStrategieLaden.Location.Y
        ' The image becomes Notepad on hover and goes back to Folder on leave. This holds whatever
        ' state the program is in.
        Me.CKStrategieLaden.BackgroundImage = My.Resources.Resources.Notepad
        FormToolTip.TTa(1, XL, YL)
    End Sub
    '
    Private Sub CKStrategieLaden_MouseLeave(sender As Object, e As EventArgs) Handles CKStrategieLaden.MouseLeave
        Me.CKStrategieLaden.BackgroundImage = My.Resources.Resources.Folder
        FormToolTip.FormToolTipCl()
    End Sub
    '
    Private Sub cmdSnapshotladen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CKSnpshtLaden.Click
        Strategiefilelesen(Tp_14, 0)
        GrSmARef = GrSmARef Or 34
    End Sub
    '
    Private Sub cmdStrategieSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CKStrategieSpeichern.Click
        ' "$Snapshot" with 0 is always written before the named save. The two save buttons differ
        ' only in the second call's name casing and its second argument, 1 here and 2 for the
        ' other button.
        Strategiefileschreiben("$Snapshot", 0)
        Strategiefileschreiben("Test", 1)
    End Sub
    '
    Private Sub cmdStrategieSpeichernUnter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CKSnpshtSpeichern.Click
        Strategiefileschreiben("$Snapshot", 0)
        Strategiefileschreiben("test", 2)
    End Sub
    '
    Private Sub CKKontraktwert_MouseDown(sender As Object, e As MouseEventArgs) Handles CKKontraktwert.MouseDown
        ' Clearing the box on mouse down lets the user type a fresh value; the old value is not
        ' restored if nothing is entered.
        CKKontraktwert.Text = ""
    End Sub
    '
    Private Sub CKKontraktwert_KeyDown(sender As Object, e As KeyEventArgs) Handles CKKontraktwert.KeyDown
        ' Key code 13 is Enter. Nothing is sent until Enter is pressed, and SuppressKeyPress stops
        ' that Enter from also reaching the text box.
        If e.KeyCode = 13 Then
            Eingabe("K", 1, "Kontraktwert", CKKontraktwert.Text, "")
            e.SuppressKeyPress = True : GrSmARef = GrSmARef Or 34
        End If
    End Sub
    '
    Private Sub CKVortrag_MouseDown(sender As Object, e As MouseEventArgs) Handles CKVortrag.MouseDown
        CKVortrag.Text = ""
    End Sub
    '
    Private Sub CKDivDat_MouseDown(sender As Object, e As MouseEventArgs) Handles CKDivDat.MouseDown
        Dim W1 As String = ""
        Dim I As Integer
        Dim W2 As Integer

        I = 0
        ' The list relies on a zero entry in EExDD to mark its end. Each line pairs DItS of an
        ' EExDD entry with NKTb of the EExD entry at the same index.
        Do While EExDD(I) <> 0
            W1 = W1 & DItS(EExDD(I), 5) & "  -  " & NKTb(EExD(I), 2, 3) & vbCrLf
            I = I + 1
        Loop
        If I >= 1 Then W2 = Len(W1) : W1 = Mid(W1, 1, W2 - 2)
        CKDivDat.Text = W1
    End Sub
    '
    Private Sub CKVortrag_KeyDown(sender As Object, e As KeyEventArgs) Handles CKVortrag.KeyDown
        Dim W1 As String
        If e.KeyCode = 13 Then
            W1 = Trim(CKVortrag.Text)
            ' The single letters "e" and "i" are mode switches that set EXAPIVtr to 0 or 1 and
            ' refresh the output. They are not passed to Eingabe as values.
            If W1 = "e" Then
                EXAPIVtr = 0
                LHlpUst.Focus()
                Ausgabe.Ausg()
                ' The jump skips the SuppressKeyPress and GrSmARef step, so these two switches set
                ' no bits.
                GoTo E_n
            ElseIf W1 = "i" Then
                EXAPIVtr = 1
                LHlpUst.Focus()
                Ausgabe.Ausg()
                GoTo E_n
            Else
                ' Every "e" and "i" is stripped before the value is sent. For example "1e2i3"
                ' becomes "123".
                W1 = Replace(W1, "e", "")
                W1 = Replace(W1, "i", "")
                Eingabe("K", 1, "Vortrag", W1, "")
                LHlpUst.Focus()
            End If
            e.SuppressKeyPress = True : GrSmARef = GrSmARef Or 34
        End If
E_n:
    End Sub
    '
    Private Sub CKStrtgTr_Click(sender As Object, e As EventArgs) Handles CKStrtgTr.Click
        ' Only "Ta" turns into "Ti". Turning the strategy transform on to "Ta" also forces the
        ' strike transform to "STi", so the two are never both switched on by these handlers.
        If EGTransform = "Ta" Then
            EGTransform = "Ti"
        Else
            EGTransform = "Ta"
            EGTransfstk = "STi"
        End If
        Ausgabe.Ausg()
        GrSmARef = GrSmARef Or 34
    End Sub

    Private Sub CKStrtgTr_MouseEnter(sender As Object, e As EventArgs) Handles CKStrtgTr.MouseEnter
        Dim XL, YL As Integer
        XL = CKStrtgTr.Location.X
        YL = CKStrtgTr.Location.Y
        ' St2 is the hover image. On leave, St1 is shown for "Ti" and St3 for any other value.
        Me.CKStrtgTr.BackgroundImage = My.Resources.Resources.St2
        FormToolTip.TTa(10, XL, YL)
    End Sub

    Private Sub CKStrtgTr_MouseLeave(sender As Object, e As EventArgs) Handles CKStrtgTr.MouseLeave
        If EGTransform = "Ti" Then
            Me.CKStrtgTr.BackgroundImage = My.Resources.Resources.St1
        Else
            Me.CKStrtgTr.BackgroundImage = My.Resources.Resources.St3
        End If
        FormToolTip.FormToolTipCl()
    End Sub
    '
    Private Sub CKGrafik_Click(sender As Object, e As EventArgs) Handles CKTrStrike.Click
        ' Mirror of the strategy toggle. Only "STa" turns off, and switching the strike transform
        ' on forces EGTransform to "Ti".
        If EGTransfstk = "STa" Then
            EGTransfstk = "STi"
        Else
            EGTransfstk = "STa"
            EGTransform = "Ti"
        End If
        Ausgabe.Ausg()
        GrSmARef = GrSmARef Or 34
    End Sub

    Private Sub CKGrafik_MouseEnter(sender As Object, e As EventArgs) Handles CKTrStrike.MouseEnter
        Dim XL, YL As Integer
        XL = CKTrStrike.Location.X
        YL = CKTrStrike.Location.Y
        Me.CKTrStrike.BackgroundImage = My.Resources.Resources.G2
        FormToolTip.TTa(9, XL, YL)
    End Sub

    Private Sub CKGrafik_MouseLeave(sender As Object, e As EventArgs) Handles CKTrStrike.MouseLeave
        ' "STi" shows G1 and any other value shows G3, matching the on and off states set by the
        ' click handler.
        If EGTransfstk = "STi" Then
            Me.CKTrStrike.BackgroundImage = My.Resources.Resources.G1
        Else
            Me.CKTrStrike.BackgroundImage = My.Resources.Resources.G3
        End If
        FormToolTip.FormToolTipCl()
    End Sub
    '
    Private Sub CKLfztbisDivid_MouseDown(sender As Object, e As MouseEventArgs) Handles CKLfztbisDivid.MouseDown
        CKLfztbisDivid.Text = ""
    End Sub
    '
    Private Sub CKLfztbisDivid_KeyDown(sender As Object, e As KeyEventArgs) Handles CKLfztbisDivid.KeyDown
        ' Enter sends the box text under the key "LaufzeitbisDividende", as the other text boxes
        ' do.
        If e.KeyCode = 13 Then
            Eingabe("K", 1, "LaufzeitbisDividende", CKLfztbisDivid.Text, "")
            e.SuppressKeyPress = True : GrSmARef = GrSmARef Or 34
        End If
    End Sub

    Private Sub CKHdtWarnung_Click(sender As Object, e As EventArgs) Handles CKHdtWarnung.Click
        ' A click always sends "0" under "Warnung" and sets no GrSmARef bits.
        Eingabe("K", 1, "Warnung", "0", "")
    End Sub

    Private Sub CKGrHaufheben_Click(sender As Object, e As EventArgs) Handles CKGrHaufheben.Click
        ' Any value other than "a" becomes "a", so an unset EGai turns on at the first click. The
        ' GSentw refresh runs only when GSentwFl is "a", and it runs before the main output.
        If EGai = "a" Then EGai = "i" Else EGai = "a"
        If GSentwFl = "a" Then GSentw.GSeagb()
        Ausgabe.Ausg()
        GrSmARef = GrSmARef Or 17
    End Sub
    '
    Private Sub CKStpnsyn_Click(sender As Object, e As EventArgs) Handles CKStpnsyn.Click
        ' The step buttons differ only in the tag passed to Eingabe under "Step". Clicks set bits
        ' 34, while hover and leave tags set none.
        Eingabe("K", 0, "Step", "Syn_Click", "")
        GrSmARef = GrSmARef Or 34
    End Sub
    '
    Private Sub CKStepdn_Click(sender As Object, e As EventArgs) Handles CKStepdn.Click
        Eingabe("K", 0, "Step", "Stepdn_Click", "")
        GrSmARef = GrSmARef Or 34
    End Sub
    '
    Private Sub CKStepdn_MouseHover(sender As Object, e As EventArgs) Handles CKStepdn.MouseHover
        Eingabe("K", 0, "Step", "Stepdn_Mouseh", "")
    End Sub
    '
    Private Sub CKStepdn_MouseLeave(sender As Object, e As EventArgs) Handles CKStepdn.MouseLeave
        Eingabe("K", 0, "Step", "Stepdn_Mousel", "")
    End Sub
    '
    Private Sub CKStepup_Click(sender As Object, e As EventArgs) Handles CKStepup.Click
        Eingabe("K", 0, "Step", "Stepup_Click", "")
        GrSmARef = GrSmARef Or 34
    End Sub
    '
    Private Sub CKStepup_MouseHover(sender As Object, e As EventArgs) Handles CKStepup.MouseHover
        Eingabe("K", 0, "Step", "Stepup_Mouseh", "")
    End Sub
    '
    Private Sub CKStepup_MouseLeave(sender As Object, e As EventArgs) Handles CKStepup.MouseLeave
        Eingabe("K", 0, "Step", "Stepup_Mousel", "")
    End Sub
    '
    Private Sub CKStepr_Click(sender As Object, e As EventArgs) Handles CKStepr.Click
        Eingabe("K", 0, "Step", "Stepr_Click", "")
        GrSmARef = GrSmARef Or 34
    End Sub
    '
    Private Sub CKStepr_MouseHover(sender As Object, e As EventArgs) Handles CKStepr.MouseHover
        Dim XL, YL As Integer
        XL = CKStepr.Location.X
        YL = CKStepr.Location.Y
        ' The tooltip is shown only after the hover tag has been passed to Eingabe.
        Eingabe("K", 0, "Step", "Stepr_Mouseh", "")
        FormToolTip.TTa(16, XL, YL)
    End Sub
    '
    Private Sub CKStepr_MouseLeave(sender As Object, e As EventArgs) Handles CKStepr.MouseLeave
        Eingabe("K", 0, "Step", "Stepr_Mousel", "")
        FormToolTip.FormToolTipCl()
    End Sub

    '
    Private Sub CKStepschritt_KeyDown(sender As Object, e As KeyEventArgs) Handles CKStepschritt.KeyDown
        If e.KeyCode = 13 Then
            ' The text box value goes in the fifth argument with the tag "Schrittweite", not in
            ' the fourth as with the other boxes. Focus then moves to CKStepr, and no GrSmARef
            ' bits are set.
            Eingabe("K", 0, "Step", "Schrittweite", CKStepschritt.Text)
            CKStepr.Focus()
            e.SuppressKeyPress = True
        End If
    End Sub
    '
    Private Sub CKStepschritt_MouseDown(sender As Object, e As MouseEventArgs) Handles CKStepschritt.MouseDown
        ' The box is not cleared while ESeSe is "a", so the current step size stays visible in
        ' that mode.
        If ESeSe <> "a" Then CKStepschritt.Text = ""
    End Sub
    '
    Private Sub CKStepschritt_MouseHover(sender As Object, e As EventArgs) Handles CKStepschritt.MouseHover
        Dim XL, YL As Integer
        XL = CKStepschritt.Location.X
        YL = CKStepschritt.Location.Y
        FormToolTip.TTa(17, XL, YL)
    End Sub

    Private Sub CKStepschritt_MouseLeave(sender As Object, e As EventArgs) Handles CKStepschritt.MouseLeave
        FormToolTip.FormToolTipCl()
    End Sub
    '
    Private Sub CoofCaT_Click(sender As Object, e As EventArgs) Handles CoofCaT.Click
        If ESeSe <> "a" Then
            ' Clearing is skipped when ESeSe is "a" or when ECoBw(0) is 0.
            If ECoBw(0) = 0 Then Exit Sub
            CoofCaT.Text = ""
        End If
    End Sub
    '
    Private Sub CoofCaT_DoubleClick(sender As Object, e As EventArgs) Handles CoofCaT.DoubleClick
        ' A double click sends the fixed text "DCL" instead of the typed value. Like the Enter
        ' path below, it sets bits 17.
        Eingabe("K", 0, "CoC", "DCL", "")
        GrSmARef = GrSmARef Or 17
    End Sub
    '
    Private Sub CoofCaT_KeyDown(sender As Object, e As KeyEventArgs) Handles CoofCaT.KeyDown

        If e.KeyCode = 13 Then
            Eingabe("K", 0, "CoC", CoofCaT.Text, "")
            e.SuppressKeyPress = True : GrSmARef = GrSmARef Or 17
        End If
    End Sub
    '
    Private Sub CtBwVT_Click(sender As Object, e As EventArgs) Handles CtBwVT.Click
        ' ECoBw(0) = 0 makes the box read-only and skips clearing. Otherwise ECoBw(1) alone
        ' decides: 0 makes it read-only and anything else makes it editable.
        If ECoBw(0) = 0 Then
            CtBwVT.ReadOnly = True
            Exit Sub
        End If
        If ECoBw(1) = 0 Then CtBwVT.ReadOnly = True Else CtBwVT.ReadOnly = False
        CtBwVT.Text = ""
    End Sub
    '
    Private Sub CtBwVT_DoubleClick(sender As Object, e As EventArgs) Handles CtBwVT.DoubleClick
        If ECoBw(0) = 0 Then
            CtBwVT.ReadOnly = True
            Exit Sub
        End If
        If ECoBw(1) = 0 Then CtBwVT.ReadOnly = True Else CtBwVT.ReadOnly = False
        ' Uses the same read-only rule as the click handler, then sends "auto" under "CtBwDC"
        ' instead of the box text.
        Eingabe("K", 0, "CtBwDC", "auto", "")
        GrSmARef = GrSmARef Or 17
    End Sub
    '
    Private Sub CtBwVT_KeyDown(sender As Object, e As KeyEventArgs) Handles CtBwVT.KeyDown
        ' Enter sends the raw text under "CtBw". The handler does not check ReadOnly first.
        If e.KeyCode = 13 Then
            Eingabe("K", 0, "CtBw", CtBwVT.Text, "")
            e.SuppressKeyPress = True : GrSmARef = GrSmARef Or 17
        End If
    End Sub
    '
#End Region

End Class
