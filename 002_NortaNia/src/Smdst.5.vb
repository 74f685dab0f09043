' Handles clicks and hovers on the form's toggle controls by flipping single-character state flags
' and then calling SmdAusg, plus Grag, VDMChartf or Smerst.Smersthlp depending on which flags
' changed. The sixteen SmT controls share one handler per event, which finds the Esmasm slot from
' the sender's name. Hover handlers set the hover background image and open a tooltip through
' FormToolTipSmd.TTa. Leave handlers close that tooltip and call SmdAusg rather than resetting the
' image themselves. Several handlers set more than one flag before calling Smerst.Smersthlp, so
' those assignments have to stay ahead of that call.
Partial Public Class Smdst
    Inherits Form

    Private Sub SmT1_MouseEnter(sender As Object, e As EventArgs) Handles SmT1.MouseEnter, SmT2.MouseEnter, SmT3.MouseEnter, SmT4.MouseEnter, SmT5.MouseEnter, SmT6.MouseEnter, SmT7.MouseEnter, SmT8.MouseEnter, SmT9.MouseEnter, SmT10.MouseEnter, SmT11.MouseEnter, SmT12.MouseEnter, SmT13.MouseEnter, SmT14.MouseEnter, SmT15.MouseEnter, SmT16.MouseEnter

        ' The case is chosen by the control's Name, so a renamed control matches no case and gets
        ' no hover image. A slot holding "u" or "a" keeps its image; any other value, such as "i",
        ' gets the hover image.
        Select Case sender.name.ToString
            Case "SmT1"
                If Esmasm(1) = "u" Or Esmasm(1) = "a" Then Exit Sub 'wenn Assembliespalte nicht gerichtet und bei allen aktiv

                SmT1.Image = My.Resources.SmT_hoover
            Case "SmT2"
                If Esmasm(2) = "u" Or Esmasm(2) = "a" Then Exit Sub
                SmT2.Image = My.Resources.SmT_hoover
            Case "SmT3"
                If Esmasm(3) = "u" Or Esmasm(3) = "a" Then Exit Sub
                SmT3.Image = My.Resources.SmT_hoover
            Case "SmT4"
                If Esmasm(4) = "u" Or Esmasm(4) = "a" Then Exit Sub
                SmT4.Image = My.Resources.SmT_hoover
            Case "SmT5"
                If Esmasm(5) = "u" Or Esmasm(5) = "a" Then Exit Sub
                SmT5.Image = My.Resources.SmT_hoover
            Case "SmT6"
                If Esmasm(6) = "u" Or Esmasm(6) = "a" Then Exit Sub
                SmT6.Image = My.Resources.SmT_hoover
            Case "SmT7"
                If Esmasm(7) = "u" Or Esmasm(7) = "a" Then Exit Sub
                SmT7.Image = My.Resources.SmT_hoover
            Case "SmT8"
                If Esmasm(8) = "u" Or Esmasm(8) = "a" Then Exit Sub
                SmT8.Image = My.Resources.SmT_hoover
            Case "SmT9"
                If Esmasm(9) = "u" Or Esmasm(9) = "a" Then Exit Sub
                SmT9.Image = My.Resources.SmT_hoover
            Case "SmT10"
                If Esmasm(10) = "u" Or Esmasm(10) = "a" Then Exit Sub
                SmT10.Image = My.Resources.SmT_hoover
            Case "SmT11"
                If Esmasm(11) = "u" Or Esmasm(11) = "a" Then Exit Sub
                SmT11.Image = My.Resources.SmT_hoover
            Case "SmT12"
                If Esmasm(12) = "u" Or Esmasm(12) = "a" Then Exit Sub
                SmT12.Image = My.Resources.SmT_hoover
            Case "SmT13"
                If Esmasm(13) = "u" Or Esmasm(13) = "a" Then Exit Sub
                SmT13.Image = My.Resources.SmT_hoover
            Case "SmT14"
                If Esmasm(14) = "u" Or Esmasm(14) = "a" Then Exit Sub
                SmT14.Image = My.Resources.SmT_hoover
            Case "SmT15"
                If Esmasm(15) = "u" Or Esmasm(15) = "a" Then Exit Sub
                SmT15.Image = My.Resources.SmT_hoover
            Case "SmT16"
                If Esmasm(16) = "u" Or Esmasm(16) = "a" Then Exit Sub
                SmT16.Image = My.Resources.SmT_hoover
        End Select
    End Sub

    Private Sub SmT1_MouseLeave(sender As Object, e As EventArgs) Handles SmT1.MouseLeave, SmT2.MouseLeave, SmT3.MouseLeave, SmT4.MouseLeave, SmT5.MouseLeave, SmT6.MouseLeave, SmT7.MouseLeave, SmT8.MouseLeave, SmT9.MouseLeave, SmT10.MouseLeave, SmT11.MouseLeave, SmT12.MouseLeave, SmT13.MouseLeave, SmT14.MouseLeave, SmT15.MouseLeave, SmT16.MouseLeave
        ' No image is reset here, so what each SmT control shows after the hover ends depends on
        ' SmdAusg alone.
        SmdAusg()
    End Sub

    Private Sub SmT1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SmT1.Click, SmT2.Click, SmT3.Click, SmT4.Click, SmT5.Click, SmT6.Click, SmT7.Click, SmT8.Click, SmT9.Click, SmT10.Click, SmT11.Click, SmT12.Click, SmT13.Click, SmT14.Click, SmT15.Click, SmT16.Click

        Dim Zlnstring As String
        Zlnstring = sender.name.ToString
        ' The characters after "SmT" are the slot number: "SmT7" gives "7" and "SmT12" gives "12".
        ' Val turns this into the Esmasm index 1 to 16.
        Zlnstring = Mid(Zlnstring, 4, 2)
        SmT1_16(Val(Zlnstring))

    End Sub

    ''' <summary>
    ''' Swaps one slot between "a" and "i" and redraws. Any other value, such as "u", leaves the
    ''' slot unchanged and skips SmdAusg and Grag entirely.
    ''' </summary>
    Private Sub SmT1_16(ByVal zln As Integer)
        If Esmasm(zln) = "a" Then
            Esmasm(zln) = "i"
            SmdAusg()
            Grag()
        ElseIf Esmasm(zln) = "i" Then
            Esmasm(zln) = "a"
            SmdAusg()
            Grag()
        End If

    End Sub

    Private Sub SmSaz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SmSaz.Click

        ' Any value other than "a" becomes "a", so an unset flag turns "a" on the first click.
        If ESmSaz = "a" Then ESmSaz = "i" Else ESmSaz = "a"
        SmdAusg()
        VDMChartf()

    End Sub

    Private Sub SmSaz_MouseEnter(sender As Object, e As EventArgs) Handles SmSaz.MouseEnter
        SmSaz.BackgroundImage = My.Resources.EinstSmile_hoover
        ' The second argument is a per-control number, and each control in this file passes its
        ' own: 25 here, 34 for Sm3D, 26 for SmFk and so on.
        FormToolTipSmd.TTa(SmSaz.Location, 25)
    End Sub

    Private Sub SmSaz_MouseLeave(sender As Object, e As EventArgs) Handles SmSaz.MouseLeave
        FormToolTipSmd.FormToolTipCl()
        SmdAusg()
    End Sub

    Private Sub Sm3D_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Sm3D.Click

        If ESm3D = "a" Then ESm3D = "i" Else ESm3D = "a"
        SmdAusg()
        VDMChartf()

    End Sub

    Private Sub Sm3D_MouseEnter(sender As Object, e As EventArgs) Handles Sm3D.MouseEnter
        Sm3D.BackgroundImage = My.Resources.EinstSmile_hoover
        FormToolTipSmd.TTa(Sm3D.Location, 34)
    End Sub

    Private Sub Sm3D_MouseLeave(sender As Object, e As EventArgs) Handles Sm3D.MouseLeave
        FormToolTipSmd.FormToolTipCl()
        SmdAusg()
    End Sub

    Private Sub SmFk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SmFk.Click
        ' Turning this off also clears Fkeg, FkDeX and ESmKS. Then ESmSKE is held at "e" for the
        ' Smersthlp and Grag calls only and restored afterwards, so the value the user chose
        ' survives.
        If ESmFk = "a" Then
            ESmFk = "i"
            Fkeg = "n"   '!!nur
            FkDeX = 0
            ESmKS = "i"
            Dim eSmSKEZ As Char = ESmSKE
            ESmSKE = "e"
            Smerst.Smersthlp()
            Grag()
            ESmSKE = eSmSKEZ
        Else
            ' Turning it back on only redraws through VDMChartf; Smersthlp is not rerun.
            ESmFk = "a"
            VDMChartf()
        End If
        SmdAusg()
    End Sub


    Private Sub SmFk_MouseEnter(sender As Object, e As EventArgs) Handles SmFk.MouseEnter
        SmFk.BackgroundImage = My.Resources.EinstSmile_hoover
        FormToolTipSmd.TTa(SmFk.Location, 26)
    End Sub

    Private Sub SmFk_MouseLeave(sender As Object, e As EventArgs) Handles SmFk.MouseLeave
        FormToolTipSmd.FormToolTipCl()
        SmdAusg()
    End Sub

    Private Sub Smreset_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Smreset.Click
        ' All three flags are set before Smersthlp so that it runs with the reset values.
        ESmSKE = "a"
        ESmKS = "i"
        ESmFk = "i"
        Smerst.Smersthlp()
        SmdAusg()
        Grag() '!!Reset auch Plot rücksetzen
    End Sub

    Private Sub Smreset_MouseEnter(sender As Object, e As EventArgs) Handles Smreset.MouseEnter
        Smreset.BackgroundImage = My.Resources.EinstSmile_hoover
        FormToolTipSmd.TTa(Smreset.Location, 30)
    End Sub

    Private Sub Smreset_MouseLeave(sender As Object, e As EventArgs) Handles Smreset.MouseLeave
        FormToolTipSmd.FormToolTipCl()
        SmdAusg()
    End Sub

    Private Sub SmDaz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SmDaz.Click

        If ESmDaz = "a" Then ESmDaz = "i" Else ESmDaz = "a"
        SmdAusg()
        VDMChartf()

    End Sub

    Private Sub SmDaz_MouseEnter(sender As Object, e As EventArgs) Handles SmDaz.MouseEnter
        SmDaz.BackgroundImage = My.Resources.EinstSmile_hoover
        FormToolTipSmd.TTa(SmDaz.Location, 31)
    End Sub

    Private Sub SmDaz_MouseLeave(sender As Object, e As EventArgs) Handles SmDaz.MouseLeave
        FormToolTipSmd.FormToolTipCl()
        SmdAusg()
    End Sub

    Private Sub Smotm_MouseEnter(sender As Object, e As EventArgs) Handles Smotm.MouseEnter
        Smotm.BackgroundImage = My.Resources.EinstSmile_hoover
        FormToolTipSmd.TTa(Smotm.Location, 43)
    End Sub

    Private Sub Smotm_MouseLeave(sender As Object, e As EventArgs) Handles Smotm.MouseLeave
        FormToolTipSmd.FormToolTipCl()
        SmdAusg()
    End Sub

    Private Sub Smotm_Click(sender As Object, e As EventArgs) Handles Smotm.Click
        ' Swaps between "O" and "R"; any other value becomes "O". The same sequence of calls,
        ' ending with GrSmARef = 129 after the redraws, is also used by Smalldefault1.
        If ESmotm = "O" Then ESmotm = "R" Else ESmotm = "O"
        Smerst.Smersthlp()
        SmSerErst()
        Grag()
        SmdAusg()
        GrSmARef = 129
    End Sub

    Private Sub SmTgIVPr_MouseEnter(sender As Object, e As EventArgs) Handles SmTgIVPr.MouseEnter
        SmTgIVPr.BackgroundImage = My.Resources.EinstSmile_hoover
        FormToolTipSmd.TTa(SmTgIVPr.Location, 33)
    End Sub

    Private Sub SmTgIVPr_MouseLeave(sender As Object, e As EventArgs) Handles SmTgIVPr.MouseLeave
        FormToolTipSmd.FormToolTipCl()
        SmdAusg()
    End Sub

    Private Sub SmTgIVPr_Click(sender As Object, e As EventArgs) Handles SmTgIVPr.Click
        ' Only sets the flag, always to "I", with no redraw call, so a second click changes
        ' nothing.
        ESmTgIVPr = "I"
    End Sub

    Private Sub Smalldefault_Click(sender As Object, e As EventArgs) Handles Smalldefault.Click
        Smalldefault1()
    End Sub

    ''' <summary>
    ''' Copies the four ESms* values into their ESmp* counterparts and zeroes ESmBt and ESmW. It
    ''' then reruns Smersthlp and redraws in the same order as Smotm_Click.
    ''' </summary>
    Private Sub Smalldefault1()
        ESmpkr = ESmskr
        ESmplr = ESmslr
        ESmpkIV = ESmskIV
        ESmplIV = ESmslIV
        ESmBt = 0
        ESmW = 0
        Smerst.Smersthlp()
        Grag()
        SmdAusg()
        GrSmARef = 129
    End Sub

    Private Sub Smalldefault_MouseEnter(sender As Object, e As EventArgs) Handles Smalldefault.MouseEnter
        Smalldefault.BackgroundImage = My.Resources.EinstSmile_hoover
        FormToolTipSmd.TTa(Smalldefault.Location, 45)
    End Sub

    Private Sub Smalldefault_MouseLeave(sender As Object, e As EventArgs) Handles Smalldefault.MouseLeave
        FormToolTipSmd.FormToolTipCl()
        SmdAusg()
    End Sub

    Private Sub SmTgclac_Click_1(sender As Object, e As EventArgs) Handles SmTgclac.Click
        ESmKS = "i"
        ' While Skakin is "i", ESmSKE is forced to "a" here, as in SmSKE_Click.
        If Skakin = "i" Then ESmSKE = "a"
        ' ESmTgclac alternates between "a" and "c". Any value other than "a" counts as "c" and
        ' becomes "a".
        If ESmTgclac = "a" Then
            ESmTgclac = "c"
        Else
            ESmTgclac = "a"
        End If
        ' Every slot 1 to 16 that is not "u" takes the opposite of the new state. For example,
        ' when ESmTgclac goes from "a" to "c", all those slots become "a". Unlike SmT1_16, this
        ' loop overwrites slots whatever they held.
        For I As Integer = 1 To 16
            If Esmasm(I) <> "u" Then
                If ESmTgclac = "a" Then
                    Esmasm(I) = "i"
                Else
                    Esmasm(I) = "a"
                End If
            End If
        Next
        SmdAusg()
        VDMChartf()
    End Sub

    Private Sub SmTgclac_MouseEnter(sender As Object, e As EventArgs) Handles SmTgclac.MouseEnter
        SmTgclac.BackgroundImage = My.Resources.EinstSmile_hoover
        FormToolTipSmd.TTa(SmTgclac.Location, 23)
    End Sub

    Private Sub SmTgclac_MouseLeave(sender As Object, e As EventArgs) Handles SmTgclac.MouseLeave
        FormToolTipSmd.FormToolTipCl()
        SmdAusg()
    End Sub

    Private Sub SmVT_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SmVT.Click
        ' Swaps between "V" and "A" and calls only SmdAusg; no chart redraw follows.
        If ESmVT = "V" Then ESmVT = "A" Else ESmVT = "V"
        SmdAusg()
    End Sub

    ''' <summary>
    ''' Despite its name, this handler and the next are wired to SmVT.
    ''' </summary>
    Private Sub SmDatumTage_MouseEnter(sender As Object, e As EventArgs) Handles SmVT.MouseEnter
        SmVT.BackgroundImage = My.Resources.EinstSmile_hoover
        FormToolTipSmd.TTa(SmVT.Location, 28)
    End Sub

    Private Sub SmDatumTage_MouseLeave(sender As Object, e As EventArgs) Handles SmVT.MouseLeave
        FormToolTipSmd.FormToolTipCl()
        SmdAusg()
    End Sub

    Private Sub SmabPr_MouseEnter(sender As Object, e As EventArgs) Handles SmabPr.MouseEnter
        SmabPr.BackgroundImage = My.Resources.EinstSmile_hoover
        FormToolTipSmd.TTa(SmabPr.Location, 29)
    End Sub

    Private Sub SmabPr_MouseLeave(sender As Object, e As EventArgs) Handles SmabPr.MouseLeave
        FormToolTipSmd.FormToolTipCl()
        SmdAusg()
    End Sub

    Private Sub SmabPr_Click(sender As Object, e As EventArgs) Handles SmabPr.Click
        ' ESmSKE is reset to "a" on every click, in both directions of the ESmabPr toggle between
        ' "a" and "p". SmdAusg runs before SmSerErst and Grag.
        ESmSKE = "a"
        If ESmabPr = "a" Then ESmabPr = "p" Else ESmabPr = "a"
        SmdAusg()

        SmSerErst() '!!Durchschl. erst ab ESmabPr=a
        Grag()
    End Sub

    Private Sub SmSKE_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SmSKE.Click
        ' While Skakin is "i", ESmSKE is pinned to "a". Otherwise "a" moves to "e", and any other
        ' value returns to "a".
        If Skakin = "i" Then
            ESmSKE = "a"
            SmdAusg()
        ElseIf ESmSKE = "a" Then
            ESmSKE = "e"
            SmdAusg()
        Else
            ESmSKE = "a"
            SmdAusg()
        End If
    End Sub

    Private Sub SmSKE_MouseEnter(sender As Object, e As EventArgs) Handles SmSKE.MouseEnter
        SmSKE.BackgroundImage = My.Resources.EinstSmile_hoover
        FormToolTipSmd.TTa(SmSKE.Location, 32)
    End Sub

    Private Sub SmSKE_MouseLeave(sender As Object, e As EventArgs) Handles SmSKE.MouseLeave
        FormToolTipSmd.FormToolTipCl()
        SmdAusg()
    End Sub
    Private Sub paAusgabe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles paAusgabe.Click


        ' Only switches ESmKS off, from "a" to "i". Smersthlp is not rerun here, unlike the
        ' switch-off in SmKS_Click.
        If ESmKS = "a" Then
            ESmKS = "i"
            SmdAusg()
        End If

    End Sub


    ''' <summary>
    ''' Returns "o" with no side effects when weikel, ESmKsA, ESmKS and EsmMMF are all idle.
    ''' Otherwise it resets all four, reruns Smersthlp, redraws and returns Smersthlp's result. For
    ''' example, after SmKS_Click has set weikel to "a", the next call resets weikel to "i" and
    ''' returns Smersthlp's value instead of "o".
    ''' </summary>
    Public Function DreiDZugriff() As Char
        If weikel <> "a" AndAlso ESmKsA = 0 AndAlso ESmKS <> "a" AndAlso EsmMMF <> "a" Then Return "o"
        ESmKsA = 0
        ESmKS = "i"
        EsmMMF = "i"
        weikel = "i"
        Dim DreiDZ As Char = Smerst.Smersthlp()
        Grag()
        SmdAusg()
        Return DreiDZ

    End Function

    ''' <summary>
    ''' Hooked to MouseDown rather than Click, so it fires for every mouse button and before the
    ''' button is released.
    ''' </summary>
    Private Sub SmKS_Click(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SmKS.MouseDown 'KoordinatenSys geklickt

        ' Setting weikel to "a" makes the next DreiDZugriff call do its reset and return
        ' Smersthlp's result instead of "o".
        weikel = "a"
        ' When ESmabPr is "p", this repeats what clicking SmabPr back to "a" does, before ESmKS is
        ' toggled.
        If ESmabPr = "p" Then
            ESmSKE = "a"
            ESmabPr = "a"
            SmdAusg()
            SmSerErst() '!!Durchschl. erst ab ESmabPr=a
            Grag()
        End If

        ' Switching ESmKS on also sets ESmFk to "a" and Fkeg to "n". Switching it off reruns
        ' Smersthlp and Grag.
        If ESmKS = "i" Then
            ESmKS = "a"
            ESmFk = "a"
            Fkeg = "n"   '!!nur
        Else
            ESmKS = "i"
            Smerst.Smersthlp()
            Grag()
        End If
        ' The right button sets ESmKsM to "i"; the left, middle or any other button sets it to
        ' "a".
        If e.Button = MouseButtons.Right Then
            ESmKsM = "i"
        Else
            ESmKsM = "a"
        End If

        SmdAusg()

    End Sub

    Private Sub SmKS_MouseEnter(sender As Object, e As EventArgs) Handles SmKS.MouseEnter
        SmKS.BackgroundImage = My.Resources.EinstSmile_hoover
        FormToolTipSmd.TTa(SmKS.Location, 35)
    End Sub

    Private Sub SmKS_MouseLeave(sender As Object, e As EventArgs) Handles SmKS.MouseLeave
        FormToolTipSmd.FormToolTipCl()
        SmdAusg()
    End Sub

    Private Sub Sm1F3F_Click(sender As Object, e As EventArgs) Handles Sm1F3F.Click
        ' While Grakt is "a", the click is ignored and neither SmdAusg nor VDMChartf is called.
        If Grakt = "a" Then Exit Sub
        ' Swaps between "1" and "3"; any other value becomes "1".
        If ESm1F3F = "1" Then
            ESm1F3F = "3"
        Else
            ESm1F3F = "1"
        End If
        SmdAusg()
        VDMChartf()
    End Sub

    Private Sub Sm1F3F_MouseEnter(sender As Object, e As EventArgs) Handles Sm1F3F.MouseEnter
        Sm1F3F.BackgroundImage = My.Resources.EinstSmile_hoover
        FormToolTipSmd.TTa(Sm1F3F.Location, 36)
    End Sub

    Private Sub Sm1F3F_MouseLeave(sender As Object, e As EventArgs) Handles Sm1F3F.MouseLeave
        FormToolTipSmd.FormToolTipCl()
        SmdAusg()
    End Sub

    Private Sub SmDA_Click(sender As Object, e As EventArgs) Handles SmDA.Click
        ' Any value other than "a" becomes "a"; after either change the chart is redrawn through
        ' VDMChartf.
        If ESmDA = "a" Then
            ESmDA = "i"
        Else
            ESmDA = "a"
        End If
        SmdAusg()
        VDMChartf()
    End Sub

    Private Sub SmDA_MouseEnter(sender As Object, e As EventArgs) Handles SmDA.MouseEnter
        SmDA.BackgroundImage = My.Resources.EinstSmile_hoover
        FormToolTipSmd.TTa(SmDA.Location, 37)
    End Sub

End Class
