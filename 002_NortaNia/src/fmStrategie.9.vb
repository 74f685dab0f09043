' Partial form class that handles hover, click and disposal events for the strategy form's
' controls. Enter handlers work out a position near the control and ask FormToolTip.TTa to show a
' numbered tooltip there. Leave handlers call Ausgabe.Ausg and then close the tooltip with
' FormToolTipCl. The sixteen COVega buttons share one click handler that finds its row from the
' control name, stores the result of AGIT.SuCtID in Glvar.EIdCtr and copies it to the clipboard.
' Two buttons run a historical volatility calculation through frmHistVola, and the shared HVflg
' blocks a second run from starting while one is in progress.
Partial Public Class fmStrategie
    Inherits System.Windows.Forms.Form

#Region "Deklarationen"

#End Region

    'Wird vom Windows Form-Designer benötigt.

    Private Sub CKAPIMiMa_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CKAPIMiMa.MouseLeave
        ' Puts back the normal button image and the Glvar.Vsf text colour once the pointer has
        ' left.
        Me.CKAPIMiMa.Image = HFStart.Trade_Button_F1_normalR
        Me.CKAPIMiMa.ForeColor = Glvar.Vsf
    End Sub

    Private Sub DivAtw_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles DivAtw.MouseEnter

        Dim posX As Integer = DivAtw.Location.X
        ' The tooltip sits 50 pixels above the control's top-left corner; Location is measured
        ' from the parent container, not the screen.
        Dim posY As Integer = DivAtw.Location.Y - 50
        FormToolTip.TTa(34, posX, posY)

    End Sub

    Private Sub DivAtw_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles DivAtw.MouseLeave

        Ausgabe.Ausg()
        FormToolTip.FormToolTipCl()

    End Sub
    Private Sub CoofCaL_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles CoofCaL.MouseEnter
        Dim posX As Integer = CoofCaL.Location.X
        Dim posY As Integer = CoofCaL.Location.Y - 50
        ' Tooltip number 35 is shared by all six CoofCa and CtBw controls, so they show the same
        ' text.
        FormToolTip.TTa(35, posX, posY)

    End Sub

    Private Sub CoofCaT_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles CoofCaT.MouseEnter
        Dim posX As Integer = CoofCaT.Location.X
        Dim posY As Integer = CoofCaT.Location.Y - 50
        FormToolTip.TTa(35, posX, posY)
    End Sub

    Private Sub CtBwEL_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles CtBwEL.MouseEnter

        Dim posX As Integer = CtBwEL.Location.X
        Dim posY As Integer = CtBwEL.Location.Y - 50
        FormToolTip.TTa(35, posX, posY)

    End Sub

    Private Sub CtBwELz_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles CtBwELz.MouseEnter

        Dim posX As Integer = CtBwELz.Location.X
        Dim posY As Integer = CtBwELz.Location.Y - 50
        FormToolTip.TTa(35, posX, posY)

    End Sub

    Private Sub CtBwVL_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles CtBwVL.MouseEnter

        Dim posX As Integer = CtBwVL.Location.X
        Dim posY As Integer = CtBwVL.Location.Y - 50
        FormToolTip.TTa(35, posX, posY)
    End Sub

    Private Sub CtBwVT_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles CtBwVT.MouseEnter

        Dim posX As Integer = CtBwVT.Location.X
        Dim posY As Integer = CtBwVT.Location.Y - 50
        FormToolTip.TTa(35, posX, posY)

    End Sub

    ''' <summary>
    ''' This single leave handler serves all six controls that show tooltip 35.
    ''' </summary>
    Private Sub CoofCaL_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles CtBwEL.MouseLeave, CtBwVL.MouseLeave, CtBwVT.MouseLeave, CoofCaT.MouseLeave, CoofCaL.MouseLeave, CtBwELz.MouseLeave
        Ausgabe.Ausg()
        FormToolTip.FormToolTipCl()
    End Sub

    Private Sub CAusuebng_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles CAusuebng.MouseEnter
        Dim posX As Integer = CAusuebng.Location.X + 50
        ' The offset puts the tooltip right of and far below the control; a control at (10, 20)
        ' gets its tooltip at (60, 515).
        Dim posY As Integer = CAusuebng.Location.Y + 495
        FormToolTip.TTa(36, posX, posY)
    End Sub

    Private Sub TAusuebng_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles TAusuebng.MouseEnter
        Dim posX As Integer = TAusuebng.Location.X + 50
        Dim posY As Integer = TAusuebng.Location.Y + 495
        FormToolTip.TTa(36, posX, posY)
    End Sub

    Private Sub CAusuebng_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles CAusuebng.MouseLeave, TAusuebng.MouseLeave
        Ausgabe.Ausg()
        FormToolTip.FormToolTipCl()
    End Sub

    Private Sub COVega1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles COVega1.Click, COVega2.Click, COVega5.Click, COVega4.Click, COVega3.Click, COVega8.Click, COVega7.Click, COVega6.Click, COVega15.Click, COVega14.Click, COVega13.Click, COVega12.Click, COVega11.Click, COVega10.Click, COVega9.Click, COVega16.Click
        ' Characters 7 and 8 of the control name give the row number: "COVega1" yields "1" and
        ' index 0, and "COVega16" yields "16" and index 15.
        Dim idx As Integer = CInt(Val(Mid(sender.name.ToString(), 7, 2))) - 1
        Dim posX As Integer = COVega1.Location.X - 89
        ' Every row anchors to COVega1's position and steps down 27 pixels per row, so index 3
        ' ends up at COVega1.Y + 84 + 81.
        Dim posY As Integer = COVega1.Location.Y + 84 + idx * 27
        Dim ctrId As String = AGIT.SuCtID(idx + 1)
        Glvar.EIdCtr(idx + 1) = ctrId
        ' Tooltip numbers 101 to 116 match the buttons COVega1 to COVega16 one to one.
        FormToolTip.TTa(idx + 101, posX, posY)
        ' A clipboard error, for example while another process holds the clipboard, is swallowed,
        ' so the click still shows the tooltip and keeps the stored id.
        Try
            Clipboard.SetText(Glvar.EIdCtr(idx + 1))
        Catch ex As Exception
        End Try
    End Sub

    Private Sub COVega1_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles COVega1.MouseLeave, COVega2.MouseLeave, COVega5.MouseLeave, COVega4.MouseLeave, COVega3.MouseLeave, COVega8.MouseLeave, COVega7.MouseLeave, COVega6.MouseLeave, COVega15.MouseLeave, COVega14.MouseLeave, COVega13.MouseLeave, COVega12.MouseLeave, COVega11.MouseLeave, COVega10.MouseLeave, COVega9.MouseLeave, COVega16.MouseLeave
        Ausgabe.Ausg()
        FormToolTip.FormToolTipCl()
    End Sub

    Private Sub RCGrfk_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles RCGrfk.MouseEnter

        ' The customer-specific settings supply both images: Bildh on enter and Bildd on leave.
        Dim KD As KundenspezEinstlngn.KdNrSpz = KundenspezEinstlngn.KdspzfL()
        Me.RCGrfk.Image = KD.Bildh

    End Sub

    Private Sub RCGrfk_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles RCGrfk.MouseLeave

        Dim KD As KundenspezEinstlngn.KdNrSpz = KundenspezEinstlngn.KdspzfL()
        Me.RCGrfk.Image = KD.Bildd

    End Sub

    Private Sub RCGrfk_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RCGrfk.Click

        Dim KD As KundenspezEinstlngn.KdNrSpz = KundenspezEinstlngn.KdspzfL()
        ' An empty Link1 means no process is started.
        If KD.Link1 <> "" Then
            Process.Start(KD.Link1)
        End If
    End Sub


    Private Sub VoTla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VoTla.Click

        'Laufende Berechnung
        If HVflg > 0 Then Exit Sub
        ' The flag is set before DoEvents, so a second click handled during DoEvents returns at
        ' the check above instead of running a second calculation.
        HVflg = 1

        Dim optId As Int32
        Dim BId As Int32
        Dim NTg As Int32
        Dim HV As Single = 0

        Try

            Application.DoEvents()
            optId = CInt(Glvar.EHVT)

            NTg = frmHistVola.TagD(Glvar.RegaDatum)			'Vola ab Datum
            BId = 0					'=Std=Hist.Vola.Bas.wie ISIN-Dax etc
            ' A result of zero or below leaves Glvar.EHV and the output unchanged.
            HV = frmHistVola.HistVolaBer(optId, NTg, BId, 0)
            If HV > 0 Then

                Glvar.EHV = HV
                Call Ausgabe.Ausg()
            End If
            ' The marker is "a" when no exception occurs and "n" when the calculation throws.
            frmHistVola.LbasFbw4("a"c)
        Catch ex As Exception
            frmHistVola.LbasFbw4("n"c)
        End Try


        ' Because the catch swallows every exception, this line always runs and the button can be
        ' used again.
        HVflg = 0

    End Sub


    Private Sub VoTls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles VoTls.Click

        'Laufende Berechnung
        If HVflg > 0 Then Exit Sub
        HVflg = 1

        Dim optId As Int32
        Dim BId As Int32
        Dim NTg As Int32
        Dim HV As Single = 0

        Try

            Application.DoEvents()
            optId = CInt(Glvar.EHVT)

            ' Unlike VoTla, this handler measures from Glvar.EHdt instead of Glvar.RegaDatum and
            ' reports the marker "s".
            NTg = frmHistVola.TagD(Glvar.EHdt)       'Vola ab Datum
            BId = 0					'=Std=Hist.Vola.Bas.wie ISIN-Dax etc
            HV = frmHistVola.HistVolaBer(optId, NTg, BId, 0)
            If HV > 0 Then

                Glvar.EHV = HV
                Call Ausgabe.Ausg()
            End If
            frmHistVola.LbasFbw4("s"c)
        Catch ex As Exception
            frmHistVola.LbasFbw4("n"c)
        End Try
        HVflg = 0

    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' The designer components are disposed only on an explicit dispose, and the Finally
            ' block makes sure the base Dispose runs even if that call throws.
            If disposing AndAlso components IsNot Nothing Then components.Dispose()

        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
