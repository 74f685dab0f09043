' Event handlers for the option buttons on the graph panels GSeP3 to GSeP6. Almost every Click
' flips a shared string flag between "i" and "a", or steps a mode through a cycle. It then calls
' GSeagb, and usually also GSentwG.GeGraus or GSentwS.GrSerber, so the rest of the form picks up
' the new state. MouseEnter shows a tooltip at the button through FormToolTipGSentw.TTa and, while
' the option is off ("i"), swaps the button image for an HFStart bitmap. MouseLeave closes the
' tooltip and calls GSeagb.
Imports OTDatabaseModuleT
Partial Public Class GSentw
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves the master button GSeGtg and the four sub-buttons A1 to D4. The sender's
    ''' Name decides which flag is toggled. The name is read late-bound, so every control in the
    ''' Handles list must expose a Name property.
    ''' </summary>
    Private Sub GSeGtg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GSeGD4.Click, GSeGC3.Click, GSeGB2.Click, GSeGA1.Click, GSeGtg.Click
        Dim Namsndr As String = sender.name.ToString()
        ' EstepPaz is reset on every click, even when EGai = "i" blocks the toggling below.
        EstepPaz = 0
        If EGai <> "i" Then

            ' When a step difference is pending and the master option is on, it is committed
            ' before any flag changes. GrSmARef gets bits 1 and 16 ORed in without clearing its
            ' other bits, for example 2 becomes 19.
            If Not Estepdifferenz = 0 And GSeGtgai = "a" Then
                Eingabe("K", 0, "Stepg", "Syn_Click", "")
                IVErst()
                GrSmARef = GrSmARef Or 1 Or 16
            End If

            If Namsndr = "GSeGtg" Then
                'Bautenstande - Alle
                If GSeGtgai = "i" Then 'Letzter Zahlpunkt im Graf
                    GSeGtgai = "a"
                    GP3Fl6 = "i"
                Else
                    GSeGtgai = "i"
                End If

            ElseIf Namsndr = "GSeGA1" Then

                ' Each sub-flag changes only when it holds "i" or "a". Any other value is left
                ' untouched, unlike the master flag above.
                If GSeGAai = "i" Then
                    GSeGAai = "a"
                ElseIf GSeGAai = "a" Then
                    GSeGAai = "i"
                End If

            ElseIf Namsndr = "GSeGB2" Then

                If GSeGBai = "i" Then
                    GSeGBai = "a"
                ElseIf GSeGBai = "a" Then
                    GSeGBai = "i"
                End If

            ElseIf Namsndr = "GSeGC3" Then

                If GSeGCai = "i" Then
                    GSeGCai = "a"
                ElseIf GSeGCai = "a" Then
                    GSeGCai = "i"
                End If

            ElseIf Namsndr = "GSeGD4" Then

                If GSeGDai = "i" Then
                    GSeGDai = "a"
                ElseIf GSeGDai = "a" Then
                    GSeGDai = "i"
                End If

            ElseIf Namsndr = "GP3B6" And GSeGtgai = "a" Then

                If GP3Fl6 = "i" Then
                    GP3Fl6 = "a"
                    GrnznaStA()
                ElseIf GP3Fl6 = "a" Then
                    GP3Fl6 = "i"


                End If

            End If

        End If

        ' These two calls run even when EGai = "i" skipped all toggling.
        GSentwS.GrSerber("a")
        GSeagb()
    End Sub
#Region "Graus GSeP3 - Bautenstande"
    Private Sub GSeGtgAbD_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GSeGA1.MouseEnter, GSeGB2.MouseEnter, GSeGC3.MouseEnter, GSeGD4.MouseEnter, GSeGtg.MouseEnter

        'Bautenstande - Alle

        Dim Namsndr As String = sender.name.ToString()

        ' Adding the panel location to the button location gives the button's position on the
        ' form, because the buttons sit inside GSeP3. The number selects the tooltip entry passed
        ' to TTa.
        If Namsndr = "GSeGtg" Then FormToolTipGSentw.TTa(GSeP3.Location + GSeGtg.Location, 53)
        If Namsndr = "GP3B6" Then FormToolTipGSentw.TTa(GSeP3.Location + GP3B6.Location, 100)

        ' The tooltip is already shown at this point, but no image is swapped while EGai = "i".
        If EGai = "i" Then
            Exit Sub
        End If

        If GSeGtgai = "u" Then GSeGtgai = "i"
        If GSeGtgai = "u" Then Exit Sub 'In GSentwS.SeManz auf U geändert, um Zweideutigkeit zu vermeiden

        ' The master button highlights only while it is off. Each sub-button highlights only while
        ' the master is on and its own flag is off.
        If GSeGtgai = "i" And Namsndr = "GSeGtg" Then GSeGtg.Image = HFStart.GSeGhR
        If GSeGtgai = "a" And Namsndr = "GSeGA1" And GSeGAai = "i" Then GSeGA1.Image = HFStart.GSeGA1hR
        If GSeGtgai = "a" And Namsndr = "GSeGB2" And GSeGBai = "i" Then GSeGB2.Image = HFStart.GSeGB2hR
        If GSeGtgai = "a" And Namsndr = "GSeGC3" And GSeGCai = "i" Then GSeGC3.Image = HFStart.GSeGC3hR
        If GSeGtgai = "a" And Namsndr = "GSeGD4" And GSeGDai = "i" Then GSeGD4.Image = HFStart.GSeGD4hR
        If GSeGtgai = "a" And Namsndr = "GP3B6" And GP3Fl6 = "i" Then GP3B6.Image = HFStart.GSeGhR

    End Sub

    ''' <summary>
    ''' The tooltip is closed first, then GSeagb runs. The image set on MouseEnter is not reset here
    ''' directly.
    ''' </summary>
    Private Sub GSeGtgAbD_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GSeGD4.MouseLeave, GSeGC3.MouseLeave, GSeGB2.MouseLeave, GSeGA1.MouseLeave, GSeGtg.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub

#End Region

#Region "GP4Xl - Graus Xls"
    Private Sub GP4Xl_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP4Xl.Click

        ' Any value other than "i" switches this option back to "i".
        If GP4Xlai = "i" Then
            GP4Xlai = "a"

        Else : GP4Xlai = "i"
        End If

        ' Unlike the Skeleton and Details toggles, this one also calls GeGraus after GSeagb.
        GSeagb()
        GSentwG.GeGraus()

    End Sub
    Private Sub GP4Xl_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP4Xl.MouseEnter

        If GP4Xlai = "i" Then GP4Xl.Image = HFStart.GSeGhR

        FormToolTipGSentw.TTa(GSeP4.Location + GP4Xl.Location, 47)

    End Sub
    Private Sub GP4Xl_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP4Xl.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
#End Region

#Region "GP4Fk - Graus Formelkommentar"
    Private Sub GP4Fk_Click(sender As Object, e As MouseEventArgs) Handles GP4Fk.Click

        ' A right click does not toggle the comment option. It only starts or cancels the timed
        ' display.
        If e.Button = MouseButtons.Right Then 'Der Text wird für eine bestimmte Zeit in der Graf für APIAnb angezeigt.
            ' A display starts only when the comment option is on, GP4Fkef is "a" and no countdown
            ' is running (GP9FkAps <= 0). GP9FkAps is loaded with GP9FkAp and GP9FkDt with GP9PD.
            ' A second right click while a display is running clears both back to 0.
            If GP4Fkai = "a" And GP4Fkef = "a" And GP9FkAps <= 0 Then
                GP9FkAps = GP9FkAp
                GP9FkDt = GP9PD
            Else
                GP9FkAps = 0
                GP9FkDt = 0
            End If
            GSeagb()
            GSentwS.GrSerber("a")
            GSentwG.GeGraus()
            Exit Sub
        End If


        ' Every button other than the right one falls through to the normal toggle.
        If GP4Fkai = "i" Then
            GP4Fkai = "a"
        Else
            ' Switching the comment off also clears GP4Fkef. A later switch-on therefore cannot
            ' start a right-click display until GP4Fkef is set to "a" again.
            GP4Fkai = "i"
            GP4Fkef = "i"
            GP9FlDh = "i" 'Als neue Formel laden
        End If
        GSeagb()
        GSentwS.GrSerber("a")
        GSentwG.GeGraus()
    End Sub
    Private Sub GP4Fk_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP4Fk.MouseEnter
        If GP4Fkai = "i" Then GP4Fk.Image = HFStart.GSeGhR
        FormToolTipGSentw.TTa(GSeP4.Location + GP4Fk.Location, 49)
    End Sub
    Private Sub GP4Fk_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP4Fk.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
#End Region

#Region "GP4res - Graus Restore"
    Private Sub GP4res_Click(sender As Object, e As MouseEventArgs) Handles GP4res.Click
        ' The timer is stopped on every click and is not restarted in this handler.
        GrRTgrzn.Stop()
        If e.Button = MouseButtons.Left Then
            ' A left click cycles the mode mid → mkb → mks → mid. Any unrecognised value resets to
            ' "mid". The graph is then rebuilt for the new mode.
            If EXAPIMIF = "mid" Then
                EXAPIMIF = "mkb"
            ElseIf EXAPIMIF = "mkb" Then
                EXAPIMIF = "mks"
            ElseIf EXAPIMIF = "mks" Then
                EXAPIMIF = "mid"
            Else
                EXAPIMIF = "mid"
            End If
            APIAnb.extDatAufbGrafik(APIOawx, APIBawx)

        Else
            ' Any other button clears the permanent display and the stored text instead of
            ' changing the mode.
            APIpermanent = 0
            EXAPIVdG = "i"
            EXAPItext = ""
        End If

        GSeagb()
        GSentwG.GeGraus()

    End Sub
    Private Sub GP4res_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP4res.MouseEnter
        If GP4resai = "i" Then GP4res.Image = HFStart.GSeGhR
        FormToolTipGSentw.TTa(GSeP4.Location + GP4res.Location, 51)
    End Sub
    Private Sub GP4res_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP4res.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
#End Region

#Region "GP4Ske - Graus Skeleten"
    Private Sub GP4Ske_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP4Ske.Click

        ' Only GSeagb follows this toggle, with no GeGraus call.
        If GP4Skeai = "i" Then
            GP4Skeai = "a"
        Else
            GP4Skeai = "i"
        End If

        GSeagb()

    End Sub
    Private Sub GP4Ske_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP4Ske.MouseEnter
        If GP4Skeai = "i" Then GP4Ske.Image = HFStart.GSeGhR
        FormToolTipGSentw.TTa(GSeP4.Location + GP4Ske.Location, 48)
    End Sub
    Private Sub GP4Ske_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP4Ske.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
#End Region

#Region "GP4Det - Graus Details"
    Private Sub GP4Det_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP4Det.Click

        ' Any value other than "i" sets the flag back to "i". As with Skeleton, only GSeagb
        ' follows.
        If GP4Detai = "i" Then
            GP4Detai = "a"
        Else : GP4Detai = "i"
        End If

        GSeagb()

    End Sub

    Private Sub GP4Det_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP4Det.MouseEnter
        If GP4Detai = "i" Then GP4Det.Image = HFStart.GSeGhR
        FormToolTipGSentw.TTa(GSeP4.Location + GP4Det.Location, 50)
    End Sub
    Private Sub GP4Det_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP4Det.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
#End Region

#Region "GP4Lin - Graus Linien"
    Private Sub GP4Lin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP4lin.Click

        ' After the toggle, AmSmug is set to "a". GP9S1t is then called with Arlfztst after
        ' GSeagb.
        If GP4linai = "i" Then
            GP4linai = "a"
        Else
            GP4linai = "i"
        End If
        AmSmug = "a"

        GSeagb()
        GP9S1t(Arlfztst)
    End Sub
    Private Sub GP4Lin_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP4lin.MouseEnter
        If GP4linai = "i" Then GP4lin.Image = HFStart.GSeGhR
        FormToolTipGSentw.TTa(GSeP4.Location + GP4lin.Location, 52)
    End Sub
    Private Sub GP4Lin_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP4lin.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
#End Region

#Region "GP5 - Zahlenpunkte und Linien und Bautenstaende zeichnen"

#Region "GP5B1 - Zahlenpunkt zeichnen"
    Private Sub GP5B1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP5B1.Click

        ' Plain "i"/"a" toggle followed by GSeagb and a redraw through GeGraus.
        If GP5B1ai = "i" Then
            GP5B1ai = "a"

        Else : GP5B1ai = "i"
        End If
        GSeagb()
        GSentwG.GeGraus()

    End Sub
    Private Sub GP5B1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP5B1.MouseEnter
        FormToolTipGSentw.TTa(GSeP5.Location + GP5B1.Location, 73)
        If GP5B1ai = "i" Then GP5B1.Image = HFStart.GSeGhR
    End Sub
    Private Sub GP5B1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP5B1.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
#End Region

#Region "GP5B2 - Zahlenpunkte zeichnen"
    Private Sub GP5B2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP5B2.Click

        ' Same toggle and redraw sequence as GP5B1, for the second point option.
        If GP5B2ai = "i" Then
            GP5B2ai = "a"

        Else
            GP5B2ai = "i"

        End If

        GSeagb()
        GSentwG.GeGraus()

    End Sub
    Private Sub GP5B2_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP5B2.MouseEnter
        FormToolTipGSentw.TTa(GSeP5.Location + GP5B2.Location, 74)
        If GP5B2ai = "i" Then GP5B2.Image = HFStart.GSeGhR
    End Sub
    Private Sub GP5B2_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP5B2.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
#End Region

#Region "GP5B3 - Vola"
    Private Sub GP5B3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP5B3.Click

        ' While Vlnstlng is "a" a click does nothing, so the window cannot be opened twice. With
        ' Opacity 0 the form is fully transparent when Show runs.
        If Vlnstlng = "a" Then Exit Sub
        Vlnstlng = "a"
        FlP5b3 = "a"
        GSeagb()
        frmHistVola.Opacity = 0
        frmHistVola.Show()

    End Sub
    Private Sub GP5B3_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP5B3.MouseEnter
        FormToolTipGSentw.TTa(GSeP5.Location + GP5B3.Location, 75)
        ' Only the value "n" highlights the button, so any other value leaves the image unchanged.
        If Vlnstlng = "n" Then GP5B3.Image = HFStart.GSeGhR

    End Sub
    Private Sub GP5B3_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP5B3.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
#End Region

#Region "GP5Tb1 - TextBox Zahlenpunkte"
    ''' <summary>
    ''' Clicking a box only empties its text. The stored value GP5Tb1o or GP5Tb2o keeps its old
    ''' value until Enter is pressed.
    ''' </summary>
    Private Sub GP5Tb12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP5Tb1.Click, GP5Tb2.Click
        Dim Nabs As String = sender.name.ToString()

        If Nabs = "GP5Tb1" Then GP5Tb1.Text = ""

        If Nabs = "GP5Tb2" Then GP5Tb2.Text = ""

    End Sub
    Private Sub GP5Tb1_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GP5Tb1.KeyDown, GP5Tb2.KeyDown
        Dim Namsndr As String = sender.name.ToString()
        ' On Enter, the text goes through Eingabezahltolerant and then Val, which yields 0 when no
        ' leading number is found. The result is converted to Single.
        If e.KeyCode = Keys.Enter Then
            If Namsndr = "GP5Tb1" Then GP5Tb1o = CSng(Val(Eingabezahltolerant(GP5Tb1.Text)))
            If Namsndr = "GP5Tb2" Then GP5Tb2o = CSng(Val(Eingabezahltolerant(GP5Tb2.Text)))
            ' Both stored values are range-checked on every Enter, whichever box sent it. Anything
            ' at or below 0, or above 1,000,000, becomes 0. For example "2000000" or "abc" both
            ' end as 0.
            If GP5Tb1o <= 0 Or GP5Tb1o > 1000000 Then GP5Tb1o = 0
            If GP5Tb2o <= 0 Or GP5Tb2o > 1000000 Then GP5Tb2o = 0
            GSeagb()
            GSentwG.GeGraus()
        End If
    End Sub
#End Region

#Region "GP5L9 - Mausklick in Panel 5 zum Uebernehmen eines Punktes"
    Private Sub GP5L9_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles GP5L9.MouseClick 'Formelmittelwert übernehmen
        ' The mouse X is measured from the form's outer left edge plus the panel offset. For
        ' example, form X 100, panel X 300 and mouse X 450 give 50, which hits the first box.
        ' Values up to 0 or above 69 go to the second box.
        Dim AbsloGP5X As Integer = Me.Location.X + GSeP5.Location.X
        Dim AbsloMKX As Integer = MousePosition.X - AbsloGP5X
        Dim GrAC As Single = GP9FkAp

        If AbsloMKX > 0 And AbsloMKX <= 69 Then
            ' Each click acts as a toggle. A value above 0.0001 in magnitude is cleared. Otherwise
            ' GP9FkAp is taken, but only while GP4Fkef is "a" and the value lies strictly between
            ' 0.0001 and 100,000,000.
            If Math.Abs(GP5Tb1o) > 0.0001 Then
                GP5Tb1o = 0
            ElseIf GP4Fkef = "a" And GrAC > 0.0001 And GrAC < 100000000 Then
                GP5Tb1o = GrAC
            End If

        Else
            If Math.Abs(GP5Tb2o) > 0.0001 Then
                GP5Tb2o = 0
            ElseIf GP4Fkef = "a" And GrAC > 0.0001 And GrAC < 100000000 Then
                GP5Tb2o = GrAC
            End If
        End If

        GSeagb()
        GSentwG.GeGraus()

    End Sub
#End Region

#End Region


#Region "GP6B1 - Graus Smoothing"
    Private Sub GP6B1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles GP6B1.Click

        ' With Smmdlng = "n", the single-line If forces smoothing off and returns early. GSeagb is
        ' not called on this path.
        If Smmdlng = "n" Then GP6Smai = "i" : Exit Sub

        If GP6Smai = "i" Then
            GP6Smai = "a"
        Else
            GP6Smai = "i"
        End If
        ' GrSerber receives the current skeleton flag GP4Skeai rather than a fixed "a" as the
        ' other handlers pass. It runs before GSeagb.
        GSentwS.GrSerber(GP4Skeai)
        GSeagb()

    End Sub
    Private Sub GP6B1_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP6B1.MouseEnter
        FormToolTipGSentw.TTa(GSeP6.Location + GP6B1.Location, 76)
        ' No highlight is shown while smoothing is unavailable (Smmdlng = "n").
        If Smmdlng <> "n" Then
            If GP6Smai = "i" Then GP6B1.Image = HFStart.GSeGhR
        End If
    End Sub
    Private Sub GP6B1_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP6B1.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
#End Region

#Region "GP6B2 - Graus MinMaxlinien"
    Private Sub GP6B2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP6B2.Click

        If GP6SDai = "i" Then
            GP6SDai = "a"
        Else
            GP6SDai = "i"
        End If

        ' Here the redraw through GeGraus runs before GSeagb, the reverse of the order used by the
        ' other toggles.
        GSentwG.GeGraus()
        GSeagb()

    End Sub

    Private Sub GP6B2_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP6B2.MouseEnter
        FormToolTipGSentw.TTa(GSeP6.Location + GP6B2.Location, 77)
        If GP6SDai = "i" Then GP6B2.Image = HFStart.GSeGhR
    End Sub

    Private Sub GP6B2_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP6B2.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
#End Region

#Region "GP6B3 - Alle Graus Default"
    Private Sub GP6B3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP6B3.Click

        ' The flag is toggled, but the defaults are applied on every click regardless of its new
        ' value. The GSeMf1 timer is started afterwards.
        If GP6adai = "i" Then
            GP6adai = "a"
        Else
            GP6adai = "i"
        End If

        AllDefaultGrafik()

        GSeMf1.Start()
    End Sub
    ''' <summary>
    ''' GP9FkAps is cleared first, which ends any running comment display. GSentwinit("i") then
    ''' reinitialises the form state, and GSeagb runs last.
    ''' </summary>
    Private Sub AllDefaultGrafik()
        GP9FkAps = 0
        GSentwinit("i")
        GSeagb()
    End Sub
    Private Sub GP6B3_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP6B3.MouseEnter
        FormToolTipGSentw.TTa(GSeP6.Location + GP6B3.Location, 78)
        ' Highlight only while the default option flag is off.
        If GP6adai = "i" Then GP6B3.Image = HFStart.GSeGhR
    End Sub
    Private Sub GP6B3_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GP6B3.MouseLeave
        ' Same close-tooltip-then-GSeagb sequence as the other MouseLeave handlers.
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
#End Region

End Class
