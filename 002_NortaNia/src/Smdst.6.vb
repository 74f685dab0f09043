' Handles the clicks, hovers and Enter-key input of a Windows Forms dialog's toggle buttons,
' numeric text boxes and up/down arrow images, and writes each choice into shared fields such as
' ESmDB, ESmpkr, ESmpkIV, ESmW, ESmBr and FkDeX. Each toggle flips its field between two letters.
' Each text box parses its text through Eingabezahltolerant and Val and keeps the number only
' inside a fixed range, and each arrow steps by 0.1 or 1 and clamps. When ESmSkOV equals ESmSlOV,
' each pk/pl pair is kept equal by copying the changed value to its partner. After a change, most
' handlers run Smersthlp, Grag and SmdAusg in that order and then set GrSmARef to 129; hovering
' shows a numbered tooltip through FormToolTipSmd.TTa, and leaving closes it.
Option Explicit On
Partial Public Class Smdst
    Inherits System.Windows.Forms.Form


#Region "SmdA.if"
	''' <summary>
	''' Every control here that opens a tooltip with TTa on hover closes it with FormToolTipCl on
	''' leave and then calls SmdAusg.
	''' </summary>
	Private Sub SmDA_MouseLeave(sender As Object, e As EventArgs) Handles SmDA.MouseLeave
		FormToolTipSmd.FormToolTipCl()
		SmdAusg()
	End Sub
#End Region

#Region "SmDB Nette Aleine Smileys"

	''' <summary>
	''' The test is only for "a", so any other value, including one never set, becomes "a" on the
	''' first click. Unlike most handlers in this file, this one calls VDMChartf after SmdAusg
	''' instead of Smersthlp and Grag.
	''' </summary>
	Private Sub SmDB_Click(sender As Object, e As EventArgs) Handles SmDB.Click
		If ESmDB = "a" Then
			ESmDB = "i"
		Else
			ESmDB = "a"
		End If
		SmdAusg()
		VDMChartf()
	End Sub

	Private Sub SmDB_MouseEnter(sender As Object, e As EventArgs) Handles SmDB.MouseEnter
		' Hovering swaps in the highlight background and passes the control's location and a fixed
		' number to TTa; the leave handler below closes that tooltip.
		SmDB.BackgroundImage = My.Resources.EinstSmile_hoover
		FormToolTipSmd.TTa(SmDB.Location, 38)
	End Sub

	Private Sub SmDB_MouseLeave(sender As Object, e As EventArgs) Handles SmDB.MouseLeave
		FormToolTipSmd.FormToolTipCl()
		SmdAusg()
	End Sub
#End Region

#Region "SmdC Munteres Aleine Smileys"

	''' <summary>
	''' Same two-state toggle as SmDB, applied to ESmDC.
	''' </summary>
	Private Sub SmDC_Click(sender As Object, e As EventArgs) Handles SmDC.Click
		If ESmDC = "a" Then
			ESmDC = "i"
		Else
			ESmDC = "a"
		End If
		SmdAusg()
		VDMChartf()
	End Sub

	Private Sub SmDC_MouseEnter(sender As Object, e As EventArgs) Handles SmDC.MouseEnter
		SmDC.BackgroundImage = My.Resources.EinstSmile_hoover
		FormToolTipSmd.TTa(SmDC.Location, 39)
	End Sub

	Private Sub SmDC_MouseLeave(sender As Object, e As EventArgs) Handles SmDC.MouseLeave
		FormToolTipSmd.FormToolTipCl()
		SmdAusg()
	End Sub
#End Region


#Region "SmsvT Smile: ist aber Schätzung"

	Private Sub Smkeineahnung_MouseEnter(sender As Object, e As EventArgs) Handles SmsvT.MouseEnter
		SmsvT.BackgroundImage = My.Resources.EinstSmile_hoover
		FormToolTipSmd.TTa(SmsvT.Location, 24)
	End Sub

	Private Sub Smkeineahnung_MouseLeave(sender As Object, e As EventArgs) Handles SmsvT.MouseLeave
		FormToolTipSmd.FormToolTipCl()
		SmdAusg()
	End Sub

	Private Sub SmsvT_Click(sender As Object, e As EventArgs) Handles SmsvT.Click
		' ESmSKE is forced to "a" only when Skakin is "i"; otherwise it keeps its value.
		If Skakin = "i" Then ESmSKE = "a"
		' SmarT changes the Esmasm array itself and returns that same array. Grag therefore runs
		' twice per click: once inside SmarT and once after SmdAusg.
		Esmasm = SmarT(Esmasm)
		SmdAusg()
		Grag()

	End Sub

	''' <summary>
	''' Marks slots 1 to 17 as "a", except those holding "u". For each "a" slot from 1 to 16, later
	''' slots with the same EVT value are set to "i". Example: if EVT(2) = EVT(5) and neither slot
	''' is "u", slot 2 stays "a" and slot 5 becomes "i". Slot 5 is then skipped as a source, so only
	''' the first of each equal group stays "a".
	''' </summary>
	Private Function SmarT(hlp() As Char) As Char()
		Dim a As Integer
		For a = 1 To 17
			If hlp(a) <> "u" Then hlp(a) = "a"
		Next
		For a = 1 To 16
			If hlp(a) = "a" Then
				For i As Integer = a To 16
					If (i <> a And hlp(i) <> "u" And EVT(a) = EVT(i)) Then hlp(i) = "i"
				Next
			End If
		Next
		Grag()
		Return hlp
	End Function

#End Region

#Region "BREF"
	Private Sub SmBt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SmBt.KeyDown
		' Key code 13 is Enter, and other keys pass through untouched. SuppressKeyPress keeps the
		' Enter from reaching the text box.
		If e.KeyCode = 13 Then
			SmZtpktB()
			Smersthlp()
			Grag()
			SmdAusg()
			e.SuppressKeyPress = True
			GrSmARef = 129
		End If
	End Sub

	''' <summary>
	''' Clicking a text box clears it, so the user can type a fresh value. An empty box also changes
	''' what the arrow leave handlers do.
	''' </summary>
	Private Sub SmBt_Click(sender As Object, e As EventArgs) Handles SmBt.Click
		SmBt.Text = ""
	End Sub
#End Region

#Region "P/L-Refs"

	Private Sub Smpkr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Smpkr.KeyDown
		Dim w As Single
		If e.KeyCode = 13 Then
			' w starts at 0, so an empty parse result leaves 0, which fails the w > 0 test and
			' leaves ESmpkr unchanged. The typed range is exclusive: "20" is rejected, although
			' the up arrow can reach exactly 20.
			Dim hlp As String = Eingabezahltolerant(Smpkr.Text)
			If hlp <> "" Then w = Val(hlp)
			If w > 0 And w < 20 Then ESmpkr = w
			' When ESmSkOV equals ESmSlOV, the two values are coupled: the one just set is copied
			' to its partner, so both stay equal.
			If ESmSkOV = ESmSlOV Then ESmplr = ESmpkr
			Smersthlp()
			Grag()
			SmdAusg()
			e.SuppressKeyPress = True
			GrSmARef = 129
		End If
	End Sub

	Private Sub Smpkr_Click(sender As Object, e As EventArgs) Handles Smpkr.Click
		Smpkr.Text = ""
	End Sub

	Private Sub Smplr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Smplr.KeyDown
		Dim w As Single
		If e.KeyCode = 13 Then
			' Mirror image of Smpkr_KeyDown, with ESmplr as the value set and ESmpkr as the
			' coupled copy.
			Dim hlp As String = Eingabezahltolerant(Smplr.Text)
			If hlp <> "" Then w = Val(hlp)
			If w > 0 And w < 20 Then ESmplr = w
			If ESmSkOV = ESmSlOV Then ESmpkr = ESmplr
			Smersthlp()
			Grag()
			SmdAusg()
			e.SuppressKeyPress = True
			GrSmARef = 129
		End If
	End Sub

	Private Sub Smplr_Click(sender As Object, e As EventArgs) Handles Smplr.Click
		Smplr.Text = ""
	End Sub

	Private Sub Smpkrd_Click(sender As Object, e As EventArgs) Handles Smpkrd.Click
		' The floor is 0.0001, not 0. Example: 0.05 minus 0.1 gives -0.05, which is raised to
		' 0.0001, and a following up click gives 0.1001.
		ESmpkr -= 0.1
		If ESmpkr <= 0 Then ESmpkr = 0.0001
		If ESmSkOV = ESmSlOV Then ESmplr = ESmpkr
		Smersthlp()
		Grag()
		SmdAusg()
		GrSmARef = 129
	End Sub

	Private Sub Smpkrd_MouseEnter(sender As Object, e As EventArgs) Handles Smpkrd.MouseEnter
		Smpkrd.Image = HFStart.down2R
	End Sub

	Private Sub Smpkrd_MouseLeave(sender As Object, e As EventArgs) Handles Smpkrd.MouseLeave
		' If either box was emptied by a click, Pfuz restores the plain images on all four arrows.
		' Otherwise SmdAusg runs.
		If Smpkr.Text = "" Or Smplr.Text = "" Then
			Pfuz()
		Else
			SmdAusg()
		End If
	End Sub

	Private Sub Smpkru_Click(sender As Object, e As EventArgs) Handles Smpkru.Click
		' Steps up by 0.1 and caps at 20, the matching limit to the down arrow's floor.
		ESmpkr += 0.1
		If ESmpkr > 20 Then ESmpkr = 20
		If ESmSkOV = ESmSlOV Then ESmplr = ESmpkr
		Smersthlp()
		Grag()
		SmdAusg()
		GrSmARef = 129
	End Sub

	Private Sub Smpkru_MouseEnter(sender As Object, e As EventArgs) Handles Smpkru.MouseEnter
		Smpkru.Image = HFStart.up2R
	End Sub

	Private Sub Smpkru_MouseLeave(sender As Object, e As EventArgs) Handles Smpkru.MouseLeave
		If Smpkr.Text = "" Or Smplr.Text = "" Then
			Pfuz()
		Else
			SmdAusg()
		End If
	End Sub

	Private Sub Smplrd_Click(sender As Object, e As EventArgs) Handles Smplrd.Click
		' Same down step and floor as Smpkrd, applied to ESmplr, with ESmpkr as the coupled copy.
		ESmplr -= 0.1
		If ESmplr <= 0 Then ESmplr = 0.0001
		If ESmSkOV = ESmSlOV Then ESmpkr = ESmplr
		Smersthlp()
		Grag()
		SmdAusg()
		GrSmARef = 129
	End Sub

	Private Sub Smplrd_MouseEnter(sender As Object, e As EventArgs) Handles Smplrd.MouseEnter
		Smplrd.Image = HFStart.down2R
	End Sub

	Private Sub Smplrd_MouseLeave(sender As Object, e As EventArgs) Handles Smplrd.MouseLeave
		If Smpkr.Text = "" Or Smplr.Text = "" Then
			Pfuz()
		Else
			SmdAusg()
		End If
	End Sub

	Private Sub Smplru_Click(sender As Object, e As EventArgs) Handles Smplru.Click
		ESmplr += 0.1
		If ESmplr > 20 Then ESmplr = 20
		If ESmSkOV = ESmSlOV Then ESmpkr = ESmplr
		Smersthlp()
		Grag()
		SmdAusg()
		GrSmARef = 129
	End Sub

	Private Sub Smplru_MouseEnter(sender As Object, e As EventArgs) Handles Smplru.MouseEnter
		Smplru.Image = HFStart.up2R
	End Sub

	Private Sub Smplru_MouseLeave(sender As Object, e As EventArgs) Handles Smplru.MouseLeave
		If Smpkr.Text = "" Or Smplr.Text = "" Then
			Pfuz()
		Else
			SmdAusg()
		End If
	End Sub

	''' <summary>
	''' Resets all four P/L arrows to their non-hover images, whichever arrow the pointer left.
	''' </summary>
	Private Sub Pfuz()
		Smplru.Image = HFStart.up1R
		Smplrd.Image = HFStart.down1R
		Smpkru.Image = HFStart.up1R
		Smpkrd.Image = HFStart.down1R
	End Sub
#End Region

#Region "Smbr"

	Private Sub SmBr_Click(sender As Object, e As EventArgs) Handles SmBr.Click
		' Any value other than "B", including an unset one, becomes "B".
		If ESmBr = "B" Then ESmBr = "C" Else ESmBr = "B"
		Smersthlp()
		Grag()
		SmdAusg()
		GrSmARef = 129
	End Sub

	Private Sub SmBr_MouseEnter(sender As Object, e As EventArgs) Handles SmBr.MouseEnter
		SmBr.BackgroundImage = My.Resources.EinstSmileDefault_hoover
		FormToolTipSmd.TTa(SmBr.Location, 40)
	End Sub

	Private Sub SmBr_MouseLeave(sender As Object, e As EventArgs) Handles SmBr.MouseLeave
		FormToolTipSmd.FormToolTipCl()
		SmdAusg()
	End Sub
#End Region

#Region "P/L IV"
	Private Sub SmpkIV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SmpkIV.KeyDown
		Dim w As Single
		If e.KeyCode = 13 Then
			Dim hlp As String = Eingabezahltolerant(SmpkIV.Text)
			If hlp <> "" Then w = Val(hlp)
			' Typed values must lie strictly between 0.1 and 500, while the arrows clamp to 1 to
			' 500. So a typed 0.5 is kept, and one down click then gives -0.5, which is raised to
			' 1.
			If w > 0.1 And w < 500 Then ESmpkIV = w
			If ESmSkOV = ESmSlOV Then ESmplIV = ESmpkIV
			Smersthlp()
			Grag()
			SmdAusg()
			e.SuppressKeyPress = True
			GrSmARef = 129
		End If
	End Sub

	Private Sub SmpkIV_Click(sender As Object, e As EventArgs) Handles SmpkIV.Click
		SmpkIV.Text = ""
	End Sub

	Private Sub SmplIV_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SmplIV.KeyDown
		Dim w As Single
		If e.KeyCode = 13 Then
			Dim hlp As String = Eingabezahltolerant(SmplIV.Text)
			If hlp <> "" Then w = Val(hlp)
			' Mirror image of SmpkIV_KeyDown, with ESmplIV as the value set and ESmpkIV as the
			' coupled copy.
			If w > 0.1 And w < 500 Then ESmplIV = w
			If ESmSkOV = ESmSlOV Then ESmpkIV = ESmplIV
			Smersthlp()
			Grag()
			SmdAusg()
			e.SuppressKeyPress = True
			GrSmARef = 129
		End If
	End Sub

	Private Sub SmplIV_Click(sender As Object, e As EventArgs) Handles SmplIV.Click
		SmplIV.Text = ""
	End Sub

	Private Sub SmpkIVd_Click(sender As Object, e As EventArgs) Handles SmpkIVd.Click
		' Steps by whole units, unlike the 0.1 steps of the P/L reference arrows.
		ESmpkIV -= 1
		If ESmpkIV <= 1 Then ESmpkIV = 1
		If ESmSkOV = ESmSlOV Then ESmplIV = ESmpkIV
		Smersthlp()
		Grag()
		SmdAusg()
		GrSmARef = 129
	End Sub

	Private Sub SmpkIVd_MouseEnter(sender As Object, e As EventArgs) Handles SmpkIVd.MouseEnter
		SmpkIVd.Image = HFStart.down2R
	End Sub

	Private Sub SmpkIVd_MouseLeave(sender As Object, e As EventArgs) Handles SmpkIVd.MouseLeave
		If SmpkIV.Text = "" Or SmplIV.Text = "" Then
			Pfiz()
		Else
			SmdAusg()
		End If
	End Sub

	Private Sub SmpkIVu_Click(sender As Object, e As EventArgs) Handles SmpkIVu.Click
		ESmpkIV += 1
		If ESmpkIV >= 500 Then ESmpkIV = 500
		If ESmSkOV = ESmSlOV Then ESmplIV = ESmpkIV
		Smersthlp()
		Grag()
		SmdAusg()
		GrSmARef = 129
	End Sub

	Private Sub SmpkIVu_MouseEnter(sender As Object, e As EventArgs) Handles SmpkIVu.MouseEnter
		SmpkIVu.Image = HFStart.up2R
	End Sub

	Private Sub SmpkIVu_MouseLeave(sender As Object, e As EventArgs) Handles SmpkIVu.MouseLeave
		If SmpkIV.Text = "" Or SmplIV.Text = "" Then
			Pfiz()
		Else
			SmdAusg()
		End If
	End Sub

	Private Sub SmplIVd_Click(sender As Object, e As EventArgs) Handles SmplIVd.Click
		' Same whole-unit step and floor of 1 as SmpkIVd, applied to ESmplIV, with ESmpkIV as the
		' coupled copy.
		ESmplIV -= 1
		If ESmplIV <= 1 Then ESmplIV = 1
		If ESmSkOV = ESmSlOV Then ESmpkIV = ESmplIV
		Smersthlp()
		Grag()
		SmdAusg()
		GrSmARef = 129
	End Sub

	Private Sub SmplIVd_MouseEnter(sender As Object, e As EventArgs) Handles SmplIVd.MouseEnter
		SmplIVd.Image = HFStart.down2R
	End Sub

	Private Sub SmplIVd_MouseLeave(sender As Object, e As EventArgs) Handles SmplIVd.MouseLeave
		If SmpkIV.Text = "" Or SmplIV.Text = "" Then
			Pfiz()
		Else
			SmdAusg()
		End If
	End Sub


	Private Sub SmplIVu_Click(sender As Object, e As EventArgs) Handles SmplIVu.Click
		ESmplIV += 1
		If ESmplIV >= 500 Then ESmplIV = 500
		If ESmSkOV = ESmSlOV Then ESmpkIV = ESmplIV
		Smersthlp()
		Grag()
		SmdAusg()
		GrSmARef = 129
	End Sub

	Private Sub SmplIVu_MouseEnter(sender As Object, e As EventArgs) Handles SmplIVu.MouseEnter
		SmplIVu.Image = HFStart.up2R
	End Sub

	Private Sub SmplIVu_MouseLeave(sender As Object, e As EventArgs) Handles SmplIVu.MouseLeave
		If SmpkIV.Text = "" Or SmplIV.Text = "" Then
			Pfiz()
		Else
			SmdAusg()
		End If
	End Sub

	Private Sub SmpmIVd_Click(sender As Object, e As EventArgs) Handles SmpmIVd.Click
		' Lowers both values together whether or not they are coupled, and clamps each one on its
		' own. Example: pk 1 and pl 5 become pk 1 and pl 4.
		ESmpkIV -= 1
		If ESmpkIV <= 1 Then ESmpkIV = 1
		ESmplIV -= 1
		If ESmplIV <= 1 Then ESmplIV = 1
		Smersthlp()
		Grag()
		SmdAusg()
		GrSmARef = 129
	End Sub

	Private Sub SmpmIVd_MouseEnter(sender As Object, e As EventArgs) Handles SmpmIVd.MouseEnter
		SmpmIVd.Image = HFStart.down2R
		FormToolTipSmd.TTa(SmpmIVd.Location, 41)
	End Sub

	Private Sub SmpmIVd_MouseLeave(sender As Object, e As EventArgs) Handles SmpmIVd.MouseLeave
		FormToolTipSmd.FormToolTipCl()
		If SmpkIV.Text = "" Or SmplIV.Text = "" Then
			Pfiz()
		Else
			SmdAusg()
		End If
	End Sub


	Private Sub SmpmIVu_Click(sender As Object, e As EventArgs) Handles SmpmIVu.Click
		' Raises both values together and caps each one at 500 on its own, so any difference
		' between them is kept until one of them reaches the cap.
		ESmpkIV += 1
		If ESmpkIV >= 500 Then ESmpkIV = 500
		ESmplIV += 1
		If ESmplIV >= 500 Then ESmplIV = 500
		Smersthlp()
		Grag()
		SmdAusg()
		GrSmARef = 129
	End Sub

	Private Sub SmpmIVu_MouseEnter(sender As Object, e As EventArgs) Handles SmpmIVu.MouseEnter
		SmpmIVu.Image = HFStart.up2R
		FormToolTipSmd.TTa(SmpmIVu.Location, 42)
	End Sub

	Private Sub SmpmIVu_MouseLeave(sender As Object, e As EventArgs) Handles SmpmIVu.MouseLeave
		FormToolTipSmd.FormToolTipCl()
		If SmpkIV.Text = "" Or SmplIV.Text = "" Then
			Pfiz()
		Else
			SmdAusg()
		End If
	End Sub

	''' <summary>
	''' Resets all six IV arrows, including the paired pm buttons, to their plain images.
	''' </summary>
	Private Sub Pfiz()
		SmplIVu.Image = HFStart.up1R
		SmplIVd.Image = HFStart.down1R
		SmpkIVu.Image = HFStart.up1R
		SmpkIVd.Image = HFStart.down1R
		SmpmIVu.Image = HFStart.up1R
		SmpmIVd.Image = HFStart.down1R
	End Sub

#End Region

#Region "SMSw"

	Private Sub Smsw_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SmsW.KeyDown
		Dim w As Single
		If e.KeyCode = 13 Then
			Dim hlp As String = Eingabezahltolerant(SmsW.Text)
			' Here the accepted range includes 0, so an empty parse result leaves w at 0 and sets
			' ESmW to 0.
			If hlp <> "" Then w = Val(hlp)
			If w > -99 And w < 500 Then ESmW = w
			Smersthlp()
			Grag()
			SmdAusg()
			e.SuppressKeyPress = True
			GrSmARef = 129
		End If
	End Sub

	Private Sub Smsw_Click(sender As Object, e As EventArgs) Handles SmsW.Click
		SmsW.Text = ""
	End Sub

	Private Sub Smswd_Click(sender As Object, e As EventArgs) Handles SmsWd.Click
		' In mode "a", the down arrow acts only while ESmW is 0 or more, and the up arrow only
		' while it is 0 or less. So clicks stop one step past zero: 0.05 goes to -0.05, and
		' further down clicks leave it there. In mode "i", steps are free within -99 to 500, and
		' any other mode changes nothing.
		If EsmWWa = "a" And ESmW >= 0 Then ESmW -= 0.1
		If EsmWWa = "i" Then ESmW -= 0.1
		If ESmW < -99 Then ESmW = -99
		Smersthlp()
		Grag()
		SmdAusg()
		GrSmARef = 129
	End Sub

	Private Sub Smswd_MouseEnter(sender As Object, e As EventArgs) Handles SmsWd.MouseEnter
		SmsWd.Image = HFStart.down2R
	End Sub

	Private Sub Smswd_MouseLeave(sender As Object, e As EventArgs) Handles SmsWd.MouseLeave
		' Only the two SmsW arrows are reset here; no shared helper is used.
		If SmsW.Text = "" Then
			SmsWd.Image = HFStart.down1R
			SmsWu.Image = HFStart.up1R
		Else
			SmdAusg()
		End If
	End Sub


	Private Sub Smswu_Click(sender As Object, e As EventArgs) Handles SmsWu.Click
		If EsmWWa = "a" And ESmW <= 0 Then ESmW += 0.1
		If EsmWWa = "i" Then ESmW += 0.1
		If ESmW >= 500 Then ESmW = 500
		Smersthlp()
		Grag()
		SmdAusg()
		GrSmARef = 129
	End Sub

	Private Sub Smswu_MouseEnter(sender As Object, e As EventArgs) Handles SmsWu.MouseEnter
		SmsWu.Image = HFStart.up2R
	End Sub

	Private Sub Smswu_MouseLeave(sender As Object, e As EventArgs) Handles SmsWu.MouseLeave
		If SmsW.Text = "" Then
			SmsWd.Image = HFStart.down1R
			SmsWu.Image = HFStart.up1R
		Else
			SmdAusg()
		End If
	End Sub
#End Region

#Region "SmBCko"

	Private Sub SmBCko_Click(sender As Object, e As EventArgs) Handles SmBCko.Click
		' Any value other than "A" becomes "A".
		If ESmBCko = "A" Then ESmBCko = "B" Else ESmBCko = "A"
		Smersthlp()
		Grag()
		SmdAusg()
		GrSmARef = 129
	End Sub

	Private Sub SmBCko_MouseEnter(sender As Object, e As EventArgs) Handles SmBCko.MouseEnter
		SmBCko.BackgroundImage = My.Resources.EinstSmile_hoover
		FormToolTipSmd.TTa(SmBCko.Location, 44)
	End Sub

	Private Sub SmBCko_MouseLeave(sender As Object, e As EventArgs) Handles SmBCko.MouseLeave
		FormToolTipSmd.FormToolTipCl()
		SmdAusg()
	End Sub
#End Region

#Region "SmMMF"

	Private Sub SmMMF_Click(sender As Object, e As EventArgs) Handles SmMMF.Click
		' This toggle starts from "i", the reverse test of the SmDB toggles, and it does not set
		' GrSmARef.
		If EsmMMF = "i" Then EsmMMF = "a" Else EsmMMF = "i"
		Smersthlp()
		Grag()
		SmdAusg()
	End Sub

	Private Sub SmMMF_MouseEnter(sender As Object, e As EventArgs) Handles SmMMF.MouseEnter
		SmMMF.BackgroundImage = My.Resources.EinstSmile_hoover
		FormToolTipSmd.TTa(SmMMF.Location, 46)
	End Sub

	Private Sub SmMMF_MouseLeave(sender As Object, e As EventArgs) Handles SmMMF.MouseLeave
		FormToolTipSmd.FormToolTipCl()
		SmdAusg()
	End Sub
#End Region

#Region "Fikuebn"
	Private Sub SmTFkDe_Click(sender As Object, e As EventArgs) Handles SmTFkDe.Click
		SmTFkDe.Text = ""
	End Sub

	Private Sub SmTFkDe_KeyDown(sender As Object, e As KeyEventArgs) Handles SmTFkDe.KeyDown
		If e.KeyCode = 13 Then
			Dim w As Single
			Dim hlp As String = Eingabezahltolerant(SmTFkDe.Text)
			If hlp <> "" Then
				w = Val(hlp)
				' Accepts 0 to 100000 inclusive. Empty or out-of-range input changes nothing and
				' leaves the Enter key unsuppressed.
				If w >= 0 AndAlso w <= 100000 Then
					DegbFkuebn(w)
					e.SuppressKeyPress = True
				End If
			End If
		End If
	End Sub

	''' <summary>
	''' The same value goes into both FkXWerte and FkDeX. FkPiY is filled only while it is still 0,
	''' so a value set earlier survives; which of the two constants is used depends on whether
	''' ESm1F3F is "1".
	''' </summary>
	Private Sub DegbFkuebn(hlp As Single)
		FkXWerte = hlp
		FkDeX = hlp
		If FkPiY = 0 Then
			If ESm1F3F = "1" Then FkPiY = 504 Else FkPiY = 427
		End If
		ESmFk = "a"
		Fkeg = "e"
		Grag()
		SmdAusg()
		GrSmARef = 129
	End Sub

	Private Sub SmTWingref_Click(sender As Object, e As EventArgs) Handles SmTWingref.Click, SmLWingref.Click
		' Only values above 0 and below 1000000 are used, a wider limit than the 100000 allowed
		' when typing. This handler serves both the text and the label control.
		If (EsmWingref > 0) AndAlso (EsmWingref < 1000000) Then
			' ESmSKE is held at "e" only for the duration of DegbFkuebn and its Grag and SmdAusg
			' calls, then restored. SmdAusg then runs again with the restored value.
			Dim hilfe1 As Char = ESmSKE
			ESmSKE = "e"
			DegbFkuebn(EsmWingref)
			ESmSKE = hilfe1
			SmdAusg()
		End If
	End Sub
#End Region

#Region "SmLeinzoom"
	Private Sub SmLZmup_Click(sender As Object, e As EventArgs) Handles SmLZmup.Click
		' The two zoom buttons differ only in the letter passed to Zoomaenderung: "g" here and "k"
		' below.
		Zoomaenderung("g")
	End Sub

	Private Sub SmLZmup_MouseEnter(sender As Object, e As EventArgs) Handles SmLZmup.MouseEnter
		SmLZmup.BackgroundImage = My.Resources.EinstSmile_hoover
		FormToolTipSmd.TTa(SmLZmup.Location, 47)
	End Sub

	Private Sub SmLZmup_MouseLeave(sender As Object, e As EventArgs) Handles SmLZmup.MouseLeave
		FormToolTipSmd.FormToolTipCl()
		SmdAusg()
	End Sub


	Private Sub SmLZmdn_Click(sender As Object, e As EventArgs) Handles SmLZmdn.Click
		Zoomaenderung("k")
	End Sub

	Private Sub SmLZmdn_MouseEnter(sender As Object, e As EventArgs) Handles SmLZmdn.MouseEnter
		SmLZmdn.BackgroundImage = My.Resources.EinstSmile_hoover
		FormToolTipSmd.TTa(SmLZmdn.Location, 48)
	End Sub

	Private Sub SmLZmdn_MouseLeave(sender As Object, e As EventArgs) Handles SmLZmdn.MouseLeave
		FormToolTipSmd.FormToolTipCl()
		SmdAusg()
	End Sub
#End Region

End Class
