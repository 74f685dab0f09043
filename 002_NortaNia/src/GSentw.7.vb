' Event handlers for the buttons, labels and text box on panel GSeP9 of this form. Almost every
' click handler flips a one-letter state flag in Glvar, usually "a" against "i", and then calls
' GSeagb and GSentwS.GrSerber so that both see the new flag values. The flags must therefore be
' set before those calls. Several handlers are shared by a group of controls and pick their branch
' by comparing sender.name with fixed control names. That comparison is late-bound on Object, so
' renaming a control in the designer silently disables its branch. Mouse-enter handlers show a
' numbered tooltip at the panel location plus the control offset, and mostly swap in
' HFStart.GSeGhR. Mouse-leave handlers close the tooltip and call GSeagb.
Partial Public Class GSentw
    Inherits System.Windows.Forms.Form

    Private Sub GP9LHdg_MouseDown(sender As Object, e As MouseEventArgs) Handles GP9LHdg.MouseDown
        ' A right click only toggles Hdgph: "p" becomes "h", and any other value becomes "p". Any
        ' other button zeroes the four heading accumulators instead. Both paths end in
        ' GrSerber("a").
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If Glvar.Hdgph = "p" Then
                Glvar.Hdgph = "h"
            Else
                Glvar.Hdgph = "p"
            End If
        Else
            Glvar.HdgDlt = 0
            Glvar.DtHdgalt = 0

            Glvar.HdgSum = 0
            Glvar.HdgUks = 0
        End If
        GSentwS.GrSerber("a")
    End Sub

    Private Sub GP9LHdg_MouseEnter(sender As Object, e As EventArgs) Handles GP9LHdg.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + GP9LHdg.Location, 108)
    End Sub
    Private Sub GP9LHdg_MouseLeave(sender As Object, e As EventArgs) Handles GP9LHdg.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
#Region "Weiter zu Zusammenf._Betaversion"
    ''' <summary>
    ''' GP9BLE and GP9BEE share the flag GP9BFlLE ("a" and "i"), and GP9BEVf and GP9BLVf share
    ''' GP9BFlEVf. Each pair therefore behaves as a two-way choice. GP9BEE is ignored while GAEg is
    ''' "e", and GP9BLVf is ignored while GAVf is "e".
    ''' </summary>
    Private Sub GP9BLEx_Click(sender As Object, e As EventArgs) Handles GP9BLE.Click, GP9BEE.Click, GP9BLVf.Click, GP9BEVf.Click
        Dim name As String = sender.name.ToString
        If (name = "GP9BEE" And Glvar.GAEg = "e") OrElse (name = "GP9BLVf" And Glvar.GAVf = "e") Then
            Exit Sub
        End If
        If name = "GP9BLE" Then Glvar.GP9BFlLE = "a"
        If name = "GP9BEE" Then Glvar.GP9BFlLE = "i"
        If name = "GP9BEVf" Then Glvar.GP9BFlEVf = "a"
        If name = "GP9BLVf" Then Glvar.GP9BFlEVf = "i"
        ' The form is reinitialised first. The index from TscrAktDat for the current GP9Sysl value
        ' is then passed to GP9S1t, with GSserberf set to "i" just before that call.
        GSentwinit("i")
        Dim imx As Integer = TscrAktDat(Glvar.GP9Sysl)
        Glvar.GSserberf = "i"
        GP9S1t(imx)
    End Sub
    ''' <summary>
    ''' The highlight appears only on the button of each pair that is not currently chosen. For
    ''' example, GP9BLE lights up when GP9BFlLE is "i", and GP9BEE lights up when it is "a". Blocked
    ''' buttons jump to einega and get neither a highlight nor a tooltip.
    ''' </summary>
    Private Sub GP9BLEy_MouseEnter(sender As Object, e As EventArgs) Handles GP9BLE.MouseEnter, GP9BEE.MouseEnter, GP9BLVf.MouseEnter, GP9BEVf.MouseEnter
        Dim name As String = sender.name.ToString
        If name = "GP9BEE" And Glvar.GAEg = "e" Then
            GoTo einega
        End If
        If name = "GP9BLVf" And Glvar.GAVf = "e" Then
            GoTo einega
        End If
        If name = "GP9BLE" And Glvar.GP9BFlLE = "i" Then
            GP9BLE.Image = HFStart.GSeGhR
            FormToolTipGSentw.TTa(GSeP9.Location + GP9BLE.Location, 56)
        End If
        If name = "GP9BEE" And Glvar.GP9BFlLE = "a" Then
            GP9BEE.Image = HFStart.GSeGhR
            FormToolTipGSentw.TTa(GSeP9.Location + GP9BEE.Location, 57)
        End If
        If name = "GP9BEVf" And Glvar.GP9BFlEVf = "i" Then
            GP9BEVf.Image = HFStart.GSeGhR
            FormToolTipGSentw.TTa(GSeP9.Location + GP9BEVf.Location, 58)
        End If
        If name = "GP9BLVf" And Glvar.GP9BFlEVf = "a" Then
            GP9BLVf.Image = HFStart.GSeGhR
            FormToolTipGSentw.TTa(GSeP9.Location + GP9BLVf.Location, 59)
        End If
        ' GP9BLE and GP9BEVf also show their tooltip when they are the chosen option. GP9BEE and
        ' GP9BLVf show it only when not chosen.
        If name = "GP9BLE" And Glvar.GP9BFlLE = "a" Then
            FormToolTipGSentw.TTa(GSeP9.Location + GP9BLE.Location, 56)
        End If
        If name = "GP9BEVf" And Glvar.GP9BFlEVf = "a" Then FormToolTipGSentw.TTa(GSeP9.Location + GP9BEVf.Location, 58)
einega:
    End Sub
    Private Sub GP9BLEz_MouseLeave(sender As Object, e As EventArgs) Handles GP9BLE.MouseLeave, GP9BEE.MouseLeave, GP9BLVf.MouseLeave, GP9BEVf.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
#End Region

#Region "Textfeld-Eintrag Gewinnschwellenfaktor"
    Private Sub GP9Tb1_Click(sender As Object, e As EventArgs) Handles GP9Tb1.Click
        ' Clicking clears the visible text only. Glvar.GP9Tb1k keeps its old value until a valid
        ' Enter.
        GP9Tb1.Text = ""
        GP9Tb1.BackColor = Glvar.Bgw
        GP9Tb1.TextAlign = HorizontalAlignment.Center
    End Sub
    Private Sub GP9Tb1_KeyDown(sender As Object, e As KeyEventArgs) Handles GP9Tb1.KeyDown
        If e.KeyCode = Windows.Forms.Keys.Enter Then
            ' An empty result from the tolerant parser means the input was rejected, and nothing
            ' changes.
            Dim inp As String = Eingb.Eingabezahltolerant(GP9Tb1.Text)
            If inp = "" Then
            Else
                ' Val reads only a leading number with "." as the decimal separator. For example,
                ' "2.5" gives 2.5 and "12x" gives 12.
                Dim wert As Single = Val(inp)
                ' Values outside 0 to 1000000 inclusive are dropped without a message.
                ' SuppressKeyPress is set only when a value is accepted.
                If wert < 0 Or wert > 1000000 Then
                Else
                    Glvar.GP9Tb1k = wert
                    e.SuppressKeyPress = True
                    GSeagb()
                    GSentwS.GrSerber("a")
                End If
            End If
        End If
    End Sub
#End Region

    Private Sub GP9BBer_Click(sender As Object, e As EventArgs) Handles GP9BBer.Click
        ' The toggle works only while at least one of GP9FlSml, GP6Smai or GP6Heai is "a".
        ' GrSerber receives the current GP4Skeai flag rather than a fixed letter.
        If Glvar.GP9FlSml = "a" Or Glvar.GP6Smai = "a" Or Glvar.GP6Heai = "a" Then
            If Glvar.GP9BFlBer = "i" Then Glvar.GP9BFlBer = "a" Else Glvar.GP9BFlBer = "i"
            GSentwS.GrSerber(Glvar.GP4Skeai)
            GSeagb()
        End If
    End Sub
    Private Sub GP9BBer_MouseEnter(sender As Object, e As EventArgs) Handles GP9BBer.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + GP9BBer.Location, 70)
        If Glvar.GP9FlSml = "a" Or Glvar.GP6Smai = "a" Or Glvar.GP6Heai = "a" Then
            If Glvar.GP9BFlBer = "i" Then GP9BBer.Image = HFStart.GSeGhR
        End If
    End Sub
    Private Sub GP9BBer_MouseLeave(sender As Object, e As EventArgs) Handles GP9BBer.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub

#Region "Sample"
    Private Sub GP9BGZoomen_Click(sender As Object, e As EventArgs) Handles GP9BGd.Click, GP9BGZg.Click, GP9BGZk.Click
        Dim name As String = sender.name.ToString
        ' Zoom modes are "d", "g" and "k". Choosing "d" or "k" also resets SkEw to 0.
        If name = "GP9BGd" Then Glvar.GP9BFlZoom = "d" : SkEw = 0
        If name = "GP9BGZg" Then
            ' Clicking GP9BGZg while already in "g" flips SkEw between 0 and 1. Example: from "d",
            ' the first "g" click leaves SkEw at 0, a second click sets it to 1, and a third sets
            ' it back to 0.
            If Glvar.GP9BFlZoom = "g" Then
                If SkEw = 0 Then
                    SkEw = 1
                Else
                    SkEw = 0
                End If
            End If
            Glvar.GP9BFlZoom = "g"
        End If
        If name = "GP9BGZk" Then Glvar.GP9BFlZoom = "k" : SkEw = 0
        Glvar.GSserberf = "i"
        Gphzoom()
        ' The redraw argument is "a" if either GP9BFlWb or GP9BFlVAR is "a", and "i" otherwise.
        If Glvar.GP9BFlWb = "a" Or Glvar.GP9BFlVAR = "a" Then
            GSentwS.GrSerber("a")
        Else
            GSentwS.GrSerber("i")
        End If
        GSeagb()
    End Sub
    Private Sub GP9BGZoomen_MouseEnter(sender As Object, e As EventArgs) Handles GP9BGd.MouseEnter, GP9BGZg.MouseEnter, GP9BGZk.MouseEnter
        Dim name As String = sender.name.ToString
        If name = "GP9BGd" Then FormToolTipGSentw.TTa(GSeP9.Location + GP9BGd.Location, 60)
        If name = "GP9BGZg" Then FormToolTipGSentw.TTa(GSeP9.Location + GP9BGZg.Location, 64)
        If name = "GP9BGZk" Then FormToolTipGSentw.TTa(GSeP9.Location + GP9BGZk.Location, 67)
        ' Only the buttons for modes other than the current one are highlighted.
        If name = "GP9BGd" And Glvar.GP9BFlZoom <> "d" Then GP9BGd.Image = HFStart.GSeGhR : Exit Sub
        If name = "GP9BGZg" And Glvar.GP9BFlZoom <> "g" Then GP9BGZg.Image = HFStart.GSeGhR : Exit Sub
        If name = "GP9BGZk" And Glvar.GP9BFlZoom <> "k" Then GP9BGZk.Image = HFStart.GSeGhR : Exit Sub
    End Sub
    Private Sub GP9BGZoomen_MouseLeave(sender As Object, e As EventArgs) Handles GP9BGd.MouseLeave, GP9BGZg.MouseLeave, GP9BGZk.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
#End Region

#Region "Strat"

    Private Sub GP9BArb_Click(sender As Object, e As EventArgs) Handles GP9BArb.Click
        ' Switching GP9BFlArb on also forces GP9BFlVtf to "i" before redrawing. Switching it off
        ' reinitialises through GSentwinit instead of calling GrSerber.
        If Glvar.GP9BFlArb = "i" Then Glvar.GP9BFlArb = "a" Else Glvar.GP9BFlArb = "i"
        If Glvar.GP9BFlArb = "a" Then
            Glvar.GP9BFlVtf = "i"
            GSeagb()
            GSentwS.GrSerber("i")
        Else
            GSentwinit("i")
        End If
    End Sub
    Private Sub GP9BArb_MouseEnter(sender As Object, e As EventArgs) Handles GP9BArb.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + GP9BArb.Location, 62)
        If Glvar.GP9BFlArb = "i" Then GP9BArb.Image = HFStart.GSeGhR
    End Sub
    Private Sub GP9BArb_MouseLeave(sender As Object, e As EventArgs) Handles GP9BArb.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
    Private Sub GP9BAS_Click(sender As Object, e As EventArgs) Handles GP9BAS.Click
        ' GP9BFlAS can be toggled only while GP9BFlArb is not "i". The hover highlight follows the
        ' same rule.
        If Glvar.GP9BFlArb <> "i" Then
            If Glvar.GP9BFlAS = "i" Then Glvar.GP9BFlAS = "a" Else Glvar.GP9BFlAS = "i"
            GSeagb()
            GSentwS.GrSerber("i")
        End If
    End Sub
    Private Sub GP9BAS_MouseEnter(sender As Object, e As EventArgs) Handles GP9BAS.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + GP9BAS.Location, 66)
        If Glvar.GP9BFlArb <> "i" Then If Glvar.GP9BFlAS = "i" Then GP9BAS.Image = HFStart.GSeGhR
    End Sub
    Private Sub GP9BAS_MouseLeave(sender As Object, e As EventArgs) Handles GP9BAS.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub

#End Region

#Region "Verlauf"

    Private Sub GP9BVtf_MouseDown(sender As Object, e As MouseEventArgs) Handles GP9BVtf.MouseDown
        ' GP9BFlWb is cleared on every press, before any branch is taken.
        Glvar.GP9BFlWb = "i"
        ' While GP9BFlVtf is active, a right click flips GP9FlVT between "V" and "T", and a left
        ' click deactivates it. A middle click changes nothing else.
        If Glvar.GP9BFlVtf = "a" AndAlso e.Button = Windows.Forms.MouseButtons.Right Then
            If Glvar.GP9FlVT = "V" Then Glvar.GP9FlVT = "T" Else Glvar.GP9FlVT = "V"
        ElseIf Glvar.GP9BFlVtf = "a" AndAlso e.Button = Windows.Forms.MouseButtons.Left Then
            Glvar.GP9BFlVtf = "i"
        ElseIf Glvar.GP9BFlVtf = "i" Then
            Glvar.GP9BFlVtf = "a"
            If e.Button = Windows.Forms.MouseButtons.Left Then
                Glvar.GP9FlVT = "V"
            Else
                Glvar.GP9FlVT = "T"
                Glvar.GTtaUdl = Glvar.GP9Udlb
                Glvar.GP9TtarfP = 1.0
                Glvar.GP9TSkf = 1.0
                Glvar.GP9FlVTvr = "r"
            End If
        End If
        GSeagb()
        GSentwS.GrSerber("a")
    End Sub
    Private Sub GP9BVtf_MouseEnter(sender As Object, e As EventArgs) Handles GP9BVtf.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + GP9BVtf.Location, 71)
        If Glvar.GP9BFlVtf = "i" Then GP9BVtf.Image = HFStart.GSeGhR
    End Sub
    Private Sub GP9BVtf_MouseLeave(sender As Object, e As EventArgs) Handles GP9BVtf.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
#End Region

#Region "Snapshot"
    Private Sub GP9BSnl_Click(sender As Object, e As EventArgs) Handles GP9BSnl.Click, GP9BSns.Click
        Dim name As String = sender.name.ToString
        ' Once either snapshot flag is "a", both snapshot buttons are ignored. This handler never
        ' resets those flags.
        If Glvar.GP9BFlSnl = "a" Or Glvar.GP9BFlSns = "a" Then
            Exit Sub
        End If
        If name = "GP9BSnl" Then
            ' Load: the strategy file named by Tp_14 is read, the form is reinitialised, and the
            ' result is stored as "$last". The order matters, because "$last" must be written
            ' after the reinitialisation.
            IORtn.Strategiefilelesen(Glvar.Tp_14, 0)
            GSentwinit("i")
            IORtn.Strategiefileschreiben("$last", 0)
            StratHist.StratHisto("Nsns")
            Glvar.GP9BFlSnl = "a"
            GSeagb()
            ' 17 << 0 is still 17, and the shift binds tighter than Or. The step therefore sets
            ' bits 0 and 4 of GrSmARef: starting from 0, the result is 17.
            GSeMf1.Start() : Glvar.GrSmARef = Glvar.GrSmARef Or 17 << 0
        End If
        If name = "GP9BSns" Then
            ' Save writes three files in this order: "$Snapshot" with mode 0, "test" with mode 2,
            ' and "$last" with mode 0. A history entry "Nsns" follows, as it does for load.
            IORtn.Strategiefileschreiben("$Snapshot", 0)
            IORtn.Strategiefileschreiben("test", 2)
            IORtn.Strategiefileschreiben("$last", 0)
            StratHist.StratHisto("Nsns")
            Glvar.GP9BFlSns = "a"
            GSeagb()
            GSeMf1.Start() : Glvar.GrSmARef = Glvar.GrSmARef Or 17 << 0
        End If
    End Sub
    Private Sub GP9BSnl_MouseEnter(sender As Object, e As EventArgs) Handles GP9BSnl.MouseEnter, GP9BSns.MouseEnter
        Dim name As String = sender.name.ToString
        If name = "GP9BSnl" Then FormToolTipGSentw.TTa(GSeP9.Location + GP9BSnl.Location, 72)
        If name = "GP9BSns" Then FormToolTipGSentw.TTa(GSeP9.Location + GP9BSns.Location, 69)
        ' A snapshot button is highlighted only while its own flag is still "i".
        If name = "GP9BSnl" And Glvar.GP9BFlSnl = "i" Then GP9BSnl.Image = HFStart.GSeGhR : Exit Sub
        If name = "GP9BSns" And Glvar.GP9BFlSns = "i" Then GP9BSns.Image = HFStart.GSeGhR : Exit Sub
    End Sub
    Private Sub GP9BSnl_MouseLeave(sender As Object, e As EventArgs) Handles GP9BSnl.MouseLeave, GP9BSns.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
#End Region

#Region "A.w.Zu.fst"
    Private Sub GP9BAW_Click(sender As Object, e As EventArgs) Handles GP9BAW.Click
        ' Two conditions block this action with a message. The ESeSe check comes first, so its
        ' message wins when OUBK is also "K".
        If Glvar.ESeSe = "a" Then
            Glvar.Msgbtxt = Txta.TAw_10f
            StepMsg.StepMsgT()
            Exit Sub
        End If
        If IORtn.OUBK = "K" Then
            Glvar.Msgbtxt = Txta.TAw_10a
            StepMsg.StepMsgT()
            Exit Sub
        End If
        ' GP9FlAw is set and timer GSeMf1 is started before BtVerlf is shown. The hover highlight
        ' afterwards appears only while GP9FlAw is "i".
        Glvar.GP9FlAw = "a"
        GSeMf1.Start()
        GSeagb()

        BtVerlf.Show()
    End Sub
    Private Sub GP9BAW_MouseEnter(sender As Object, e As EventArgs) Handles GP9BAW.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + GP9BAW.Location, 82)
        If Glvar.GP9FlAw = "i" Then GP9BAW.Image = HFStart.GSeGhR
    End Sub
    Private Sub GP9BAW_MouseLeave(sender As Object, e As EventArgs) Handles GP9BAW.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
#End Region

#Region "Zeiteinstellung"
    Private Sub GP9Stdn_Click(sender As Object, e As EventArgs) Handles GP9Stdn.Click, GP9Stup.Click
        If Glvar.GrSmARef <= 0 Then
            Dim name As String = sender.name.ToString
            If name = "GP9Stup" Then Eingb.Eingabe("K", 0, "Stepg", "Stepup_Click", "")
            If name = "GP9Stdn" Then Eingb.Eingabe("K", 0, "Stepg", "Stepdn_Click", "")
            ' When GP3Fl6 is "a", the step ends in GrnznaStA. In that case IVErst, the redraw and
            ' the GrSmARef bits are all skipped.
            If Glvar.GP3Fl6 = "a" Then
                GrnznaStA()
                Exit Sub
            End If
            IVErst()
            GSentwS.GrSerber("a")
            GSeagb()
            Glvar.GrSmARef = Glvar.GrSmARef Or 17 << 0
        End If
    End Sub
    Private Sub GP9Stdn_MouseEnter(sender As Object, e As EventArgs) Handles GP9Stdn.MouseEnter, GP9Stup.MouseEnter
        Dim name As String = sender.name.ToString
        ' The up and down buttons use their own hover images, not GSeGhR.
        If name = "GP9Stup" Then GP9Stup.Image = HFStart.up1bR : FormToolTipGSentw.TTa(GSeP9.Location + GP9Stup.Location, 89)
        If name = "GP9Stdn" Then GP9Stdn.Image = HFStart.down1bR : FormToolTipGSentw.TTa(GSeP9.Location + GP9Stdn.Location, 90)
    End Sub
    Private Sub GP9Stdn_MouseLeave(sender As Object, e As EventArgs) Handles GP9Stdn.MouseLeave, GP9Stup.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
    Private Sub GP9LStepr_Click(sender As Object, e As EventArgs) Handles GP9LStepr.Click
        ' A zero Estepdifferenz sends "Syn_Click", the same request that GP9Stwg sends. Any other
        ' value sends "Stepr_Click". Both paths then call GrnznaStA.
        If Glvar.Estepdifferenz = 0 Then
            Eingb.Eingabe("K", 0, "Stepg", "Syn_Click", "")
            GrnznaStA()
        Else
            Eingb.Eingabe("K", 0, "Stepg", "Stepr_Click", "")
            GrnznaStA()
        End If
    End Sub
    Private Sub GP9LStepr_MouseEnter(sender As Object, e As EventArgs) Handles GP9LStepr.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + GP9LStepr.Location, 88)
        ' Hovering overwrites the label text with "reset". This handler does not restore it; the
        ' leave handler only closes the tooltip and calls GSeagb.
        GP9LStepr.Text = "reset"
        GP9LStepr.ForeColor = Glvar.Vfbr
    End Sub
    Private Sub GP9LStepr_MouseLeave(sender As Object, e As EventArgs) Handles GP9LStepr.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
    Private Sub GP9Stwg_Click(sender As Object, e As EventArgs) Handles GP9Stwg.Click
        Eingb.Eingabe("K", 0, "Stepg", "Syn_Click", "")
        GrnznaStA()
    End Sub
    Private Sub GP9Stwg_MouseEnter(sender As Object, e As EventArgs) Handles GP9Stwg.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + GP9Stwg.Location, 87)
        GP9Stwg.BackColor = Glvar.Bgw
    End Sub
    Private Sub GP9Stwg_MouseLeave(sender As Object, e As EventArgs) Handles GP9Stwg.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
#End Region

#Region "manuelle Dateneingabe"
    Private Sub GP9Hiup_Click(sender As Object, e As EventArgs) Handles GP9Hiup.Click, GP9Hidn.Click
        Dim name As String = sender.name.ToString
        ' updn stays empty only if some other control were wired to this handler. Both handled
        ' names map to "up" or "down".
        Dim updn As String = ""

        If name = "GP9Hiup" Then updn = "up"
        If name = "GP9Hidn" Then updn = "down"

        StratHist.StratHisto(updn)

        GSeagb()
        ' Unlike the step buttons, this sets the GrSmARef bits without first checking that the
        ' value is zero or less.
        Glvar.GrSmARef = Glvar.GrSmARef Or 17 << 0
    End Sub
#End Region

End Class
