Imports System.Math
Partial Public Class Smdst
    Inherits Form

    ''' <summary>
    ''' Repaints every caption, image and value on the form from the current Glvar settings and
    ''' reads nothing back from the controls, so it can be called again after any setting changes.
    ''' </summary>
    Public Sub SmdAusg()

        Dim sSmz As String

        ' When ESm1F3F is exactly "3", the three D buttons are hidden, and any other value shows
        ' them again. Visibility is set in both branches, so a button hidden on an earlier call
        ' reappears once the setting changes.
        If Glvar.ESm1F3F = "3" Then
            SmDA.Visible = False
            SmDB.Visible = False
            SmDC.Visible = False
        Else
            SmDA.Visible = True
            SmDB.Visible = True
            SmDC.Visible = True
        End If


        ' Slots run from index 1 to 16. A state other than "u", "a" or "i" leaves that button's
        ' image as it was. The SteelBlue fore colour is set only for "u", and the "a" and "i"
        ' lines below never touch it.
        If Glvar.Esmasm(1) = "u" Then SmT1.Image = My.Resources.SmT_inaktiv : SmT1.ForeColor = Color.SteelBlue
        If Glvar.Esmasm(2) = "u" Then SmT2.Image = My.Resources.SmT_inaktiv : SmT2.ForeColor = Color.SteelBlue
        If Glvar.Esmasm(3) = "u" Then SmT3.Image = My.Resources.SmT_inaktiv : SmT3.ForeColor = Color.SteelBlue
        If Glvar.Esmasm(4) = "u" Then SmT4.Image = My.Resources.SmT_inaktiv : SmT4.ForeColor = Color.SteelBlue
        If Glvar.Esmasm(5) = "u" Then SmT5.Image = My.Resources.SmT_inaktiv : SmT5.ForeColor = Color.SteelBlue
        If Glvar.Esmasm(6) = "u" Then SmT6.Image = My.Resources.SmT_inaktiv : SmT6.ForeColor = Color.SteelBlue
        If Glvar.Esmasm(7) = "u" Then SmT7.Image = My.Resources.SmT_inaktiv : SmT7.ForeColor = Color.SteelBlue
        If Glvar.Esmasm(8) = "u" Then SmT8.Image = My.Resources.SmT_inaktiv : SmT8.ForeColor = Color.SteelBlue
        If Glvar.Esmasm(9) = "u" Then SmT9.Image = My.Resources.SmT_inaktiv : SmT9.ForeColor = Color.SteelBlue
        If Glvar.Esmasm(10) = "u" Then SmT10.Image = My.Resources.SmT_inaktiv : SmT10.ForeColor = Color.SteelBlue
        If Glvar.Esmasm(11) = "u" Then SmT11.Image = My.Resources.SmT_inaktiv : SmT11.ForeColor = Color.SteelBlue
        If Glvar.Esmasm(12) = "u" Then SmT12.Image = My.Resources.SmT_inaktiv : SmT12.ForeColor = Color.SteelBlue
        If Glvar.Esmasm(13) = "u" Then SmT13.Image = My.Resources.SmT_inaktiv : SmT13.ForeColor = Color.SteelBlue
        If Glvar.Esmasm(14) = "u" Then SmT14.Image = My.Resources.SmT_inaktiv : SmT14.ForeColor = Color.SteelBlue
        If Glvar.Esmasm(15) = "u" Then SmT15.Image = My.Resources.SmT_inaktiv : SmT15.ForeColor = Color.SteelBlue
        If Glvar.Esmasm(16) = "u" Then SmT16.Image = My.Resources.SmT_inaktiv : SmT16.ForeColor = Color.SteelBlue

        ' The "u", "a" and "i" tests each check for an exact value, so a slot matches at most one
        ' pass and the order of the three passes does not decide the final image.
        If Glvar.Esmasm(1) = "a" Then SmT1.Image = My.Resources.SmT_aktiv
        If Glvar.Esmasm(2) = "a" Then SmT2.Image = My.Resources.SmT_aktiv
        If Glvar.Esmasm(3) = "a" Then SmT3.Image = My.Resources.SmT_aktiv
        If Glvar.Esmasm(4) = "a" Then SmT4.Image = My.Resources.SmT_aktiv
        If Glvar.Esmasm(5) = "a" Then SmT5.Image = My.Resources.SmT_aktiv
        If Glvar.Esmasm(6) = "a" Then SmT6.Image = My.Resources.SmT_aktiv
        If Glvar.Esmasm(7) = "a" Then SmT7.Image = My.Resources.SmT_aktiv
        If Glvar.Esmasm(8) = "a" Then SmT8.Image = My.Resources.SmT_aktiv
        If Glvar.Esmasm(9) = "a" Then SmT9.Image = My.Resources.SmT_aktiv
        If Glvar.Esmasm(10) = "a" Then SmT10.Image = My.Resources.SmT_aktiv
        If Glvar.Esmasm(11) = "a" Then SmT11.Image = My.Resources.SmT_aktiv
        If Glvar.Esmasm(12) = "a" Then SmT12.Image = My.Resources.SmT_aktiv
        If Glvar.Esmasm(13) = "a" Then SmT13.Image = My.Resources.SmT_aktiv
        If Glvar.Esmasm(14) = "a" Then SmT14.Image = My.Resources.SmT_aktiv
        If Glvar.Esmasm(15) = "a" Then SmT15.Image = My.Resources.SmT_aktiv
        If Glvar.Esmasm(16) = "a" Then SmT16.Image = My.Resources.SmT_aktiv

        ' A slot in state "i" shows SmT_normal, while state "a" above shows SmT_aktiv.
        If Glvar.Esmasm(1) = "i" Then SmT1.Image = My.Resources.SmT_normal
        If Glvar.Esmasm(2) = "i" Then SmT2.Image = My.Resources.SmT_normal
        If Glvar.Esmasm(3) = "i" Then SmT3.Image = My.Resources.SmT_normal
        If Glvar.Esmasm(4) = "i" Then SmT4.Image = My.Resources.SmT_normal
        If Glvar.Esmasm(5) = "i" Then SmT5.Image = My.Resources.SmT_normal
        If Glvar.Esmasm(6) = "i" Then SmT6.Image = My.Resources.SmT_normal
        If Glvar.Esmasm(7) = "i" Then SmT7.Image = My.Resources.SmT_normal
        If Glvar.Esmasm(8) = "i" Then SmT8.Image = My.Resources.SmT_normal
        If Glvar.Esmasm(9) = "i" Then SmT9.Image = My.Resources.SmT_normal
        If Glvar.Esmasm(10) = "i" Then SmT10.Image = My.Resources.SmT_normal
        If Glvar.Esmasm(11) = "i" Then SmT11.Image = My.Resources.SmT_normal
        If Glvar.Esmasm(12) = "i" Then SmT12.Image = My.Resources.SmT_normal
        If Glvar.Esmasm(13) = "i" Then SmT13.Image = My.Resources.SmT_normal
        If Glvar.Esmasm(14) = "i" Then SmT14.Image = My.Resources.SmT_normal
        If Glvar.Esmasm(15) = "i" Then SmT15.Image = My.Resources.SmT_normal
        If Glvar.Esmasm(16) = "i" Then SmT16.Image = My.Resources.SmT_normal


        ' Only an uppercase "I" selects TSm_1a. Any other value, including the "P" tested further
        ' down, selects TSm_1b. The same flag later chooses between the "IV" and "Pr." column
        ' labels, so the two captions always agree.
        If Glvar.ESmTgIVPr = "I" Then SmTgIVPr.Text = Txta.TSm_1a Else SmTgIVPr.Text = Txta.TSm_1b
        If Glvar.ESmVT = "V" Then SmVT.Text = Txta.TSm_21a Else SmVT.Text = Txta.TSm_21b
        If Glvar.ESmabPr = "a" Then SmabPr.Text = Txta.TSm_23a Else SmabPr.Text = Txta.TSm_23b
        ' The mapping is inverted: "a" selects TSm_2b and any other value selects TSm_2a.
        If Glvar.ESmTgclac = "a" Then SmTgclac.Text = Txta.TSm_2b Else SmTgclac.Text = Txta.TSm_2a
        ' This caption is the same on every call and does not depend on any setting.
        SmsvT.Text = Txta.TSm_22
        If Glvar.ESmSKE = "a" Then SmSKE.Text = Txta.TSm_26a Else SmSKE.Text = Txta.TSm_26b
        ' Only "1" selects TSm_25a. A value of "3" shows TSm_25b and also hides the three D
        ' buttons at the top of this method.
        If Glvar.ESm1F3F = "1" Then Sm1F3F.Text = Txta.TSm_25a Else Sm1F3F.Text = Txta.TSm_25b

        ' All three D captions are reset to their defaults here. The two overrides for SmDC must
        ' come after this line, because if they ran before it the default TSm_24c would replace
        ' them.
        SmDA.Text = Txta.TSm_24a : SmDB.Text = Txta.TSm_24b : SmDC.Text = Txta.TSm_24c

        ' Both conditions must hold. For example, ESmKS "a" with ESmTgIVPr "I" keeps TSm_24c.
        If Glvar.ESmKS = "a" And Glvar.ESmTgIVPr = "P" Then
            SmDC.Text = Txta.TSm_44
        End If


        ' This is a second, independent way to reach the same caption. For example, ESmKS "i",
        ' ESmFk "a", ESmKsA 1.5 and ESmTgIVPr "P" still give TSm_44. Neither rule ever puts
        ' TSm_24c back once it has been replaced in this call.
        If Glvar.ESmFk = "a" And Glvar.ESmKsA > 0 And Glvar.ESmTgIVPr = "P" Then SmDC.Text = Txta.TSm_44

        ' These three captions are fixed text. The state of SmSaz and SmKS is shown only through
        ' their background images further down.
        SmSaz.Text = Txta.TSm_27
        Smreset.Text = Txta.TSm_28
        SmKS.Text = Txta.TSm_41

        ' Only the caption of Sm3D follows ESm3D. Its background is set to the normal image
        ' further down whatever the value.
        If Glvar.ESm3D = "i" Then Sm3D.Text = Txta.TSm_30a Else Sm3D.Text = Txta.TSm_30b
        ' The caption tests ESmFk for "a", but the background further down tests for "i". A value
        ' that is neither gets caption TSm_31b together with the active image.
        If Glvar.ESmFk = "a" Then SmFk.Text = Txta.TSm_31a Else SmFk.Text = Txta.TSm_31b

        ' EsmMMF drives both the caption here and the background further down, and both use the
        ' same "i" test.
        If Glvar.EsmMMF = "i" Then SmMMF.Text = Txta.TSm_40a Else SmMMF.Text = Txta.TSm_40b

        SmLZmdn.Text = Txta.TSM_40c        '" Zone % Down: "
        SmLZmup.Text = Txta.TSM_40d        'Zone %Up 
        SmLWingref.Text = Txta.TSM_40e 'Smile Breite --- aktuelle Wingref
        SmLFkDe.Text = Txta.TSM_40f   '"  Smile Delta" 
        SmLVdBe.Text = Txta.TSM_40g  'BS VD bei aktueller IndexQuelle
        SmLBoerse.Text = Txta.TSm_29a
        SmLDatum.Text = Txta.TSm_29b
        SmLBasiswert.Text = Txta.TSm_29c
        SmLUWrt.Text = Txta.TSm_32

        ' ESeSe "i" gates the exchange, underlying and value fields, and any other value shows
        ' "---" in all three. The date line below is filled in whatever ESeSe holds.
        If Glvar.ESeSe = "i" Then SmBoerse.Text = IORtn.STSk(Glvar.EBrse, 1) Else SmBoerse.Text = "---"
        SmDatum.Text = IORtn.DItS(Glvar.EHdt, 5)
        If Glvar.ESeSe = "i" Then SmBasiswert.Text = "    " & IORtn.STSk(Glvar.EMarkt, 1) Else SmBasiswert.Text = "---"
        ' The value is shown with two fixed decimals. For example, 1234.5 shows as "1234.50".
        If Glvar.ESeSe = "i" Then SMUWrt.Text = Format(Smerst.BgndlE, "0.00") Else SMUWrt.Text = "---"

        SmDaz.Text = Txta.TSm_33
        SmSystlfzt.Text = Txta.TSm_34

        ' Start and end are formatted the same way and joined with " ->", so both ESmSlAst and
        ' ESmSlAnd must hold values that DItS accepts.
        SmSlA.Text = IORtn.DItS(Glvar.ESmSlAst, 5) & " ->" & IORtn.DItS(Glvar.ESmSlAnd, 5)

        ' A format made only of "#" placeholders prints nothing for zero, so a zero count leaves
        ' just the caption and spaces. For example, 250 shows as "250".
        SmSlAT.Text = Txta.TSm_35 & "       " & Format(Glvar.ESmSlAT, "######")

        ' Only an uppercase "O" selects TSm_18a. The background of this button is chosen by
        ' ESmAmOTM further down, not by ESmotm.
        If Glvar.ESmotm = "O" Then Smotm.Text = Txta.TSm_18a Else Smotm.Text = Txta.TSm_18b
        SmBtTl.Text = Txta.TSm_3
        ' This uses the same "######" format as SmSlAT, so a zero ESmBt leaves the field empty.
        SmBt.Text = Format(Glvar.ESmBt, "######")
        SmLBtA.Text = Txta.TSm_4
        SmBtA.Text = IORtn.DItS(Glvar.ESmBtA, 5)
        SmLBtB.Text = Txta.TSm_5
        SmBtB.Text = IORtn.DItS(Glvar.ESmBtB, 5)
        SmLBtC.Text = Txta.TSm_6
        SmBtC.Text = IORtn.DItS(Glvar.ESmBtC, 5)


        SmSLklO.Text = Txta.TSm_36a
        SmSLllO.Text = Txta.TSm_36b
        ' SmSklO repeats the ESmSlAT count that SmSlAT also shows, while SmSllO shows the separate
        ' ESmSlOT count. Both are blank at zero.
        SmSklO.Text = Format(Glvar.ESmSlAT, "######")
        SmSllO.Text = Format(Glvar.ESmSlOT, "######")
        ' Four fixed decimals are appended after two spaces. For example, an ESm3Mr of 0.25 gives
        ' TSm_37e & "  0.2500".
        Sm3Mr.Text = Txta.TSm_37e & "  " & Format(Glvar.ESm3Mr, "0.0000")
        SmLskr.Text = Txta.TSm_37a
        SmLslr.Text = Txta.TSm_37b
        ' The "0.0000" format keeps the leading zero and pads to four places. For example, 0.05
        ' shows as "0.0500" and 1.23456 is rounded to "1.2346".
        Smskr.Text = Format(Glvar.ESmskr, "0.0000")
        Smslr.Text = Format(Glvar.ESmslr, "0.0000")
        SmLpkr.Text = Txta.TSm_37c
        SmLplr.Text = Txta.TSm_37d
        Smpkr.Text = Format(Glvar.ESmpkr, "0.0000")
        Smplr.Text = Format(Glvar.ESmplr, "0.0000")

        ' Every down button gets HFStart.down1R and every up button gets HFStart.up1R, here and in
        ' the IV and W groups below.
        Smpkrd.Image = HFStart.down1R
        Smpkru.Image = HFStart.up1R
        Smplrd.Image = HFStart.down1R
        Smplru.Image = HFStart.up1R

        ' Only "B" selects caption TSm_37f. Every other value shows TSm_37g.
        If Glvar.ESmBr = "B" Then SmBr.Text = Txta.TSm_37f Else SmBr.Text = Txta.TSm_37g
        ' SmBr is given the normal background on every call, and nothing later in this method
        ' changes it.
        SmBr.BackgroundImage = My.Resources.EinstSmile
        SmLskIV.Text = Txta.TSm_38a
        SmskIV.Text = Format(Glvar.ESmskIV, "0.0000")
        SmLslIV.Text = Txta.TSm_38b
        SmslIV.Text = Format(Glvar.ESmslIV, "0.0000")
        SmLpkIV.Text = Txta.TSm_38c
        SmpkIV.Text = Format(Glvar.ESmpkIV, "0.0000")
        SmLplIV.Text = Txta.TSm_38d
        SmplIV.Text = Format(Glvar.ESmplIV, "0.0000")
        SmLsW.Text = Txta.TSm_38e
        ' The value shown comes from ESmW, but the red highlight set below depends only on EsmWWa.
        SmsW.Text = Format(Glvar.ESmW, "0.0000")

        ' Large values drop their decimals and small ones keep two. For example, 12345.6 shows as
        ' "12346" and 98.5 shows as "98.50".
        If Glvar.EsmWingref >= 10000 Then
            ' The switch happens at exactly 10000. For example, 10000 shows as "10000", while
            ' 9999.999 takes the "0.00" branch and rounds to "10000.00".
            SmTWingref.Text = Format(Glvar.EsmWingref, "####")
        Else
            SmTWingref.Text = Format(Glvar.EsmWingref, "0.00")
        End If

        ' These two colours are used only for the SmsW background below.
        Dim crosse As Color = Color.FromArgb(250, 196, 197)     ' red   250,196,197
        Dim Normc As Color = Color.FromArgb(236, 248, 255)

        ' The entry field turns red only when EsmWWa is exactly "a". Every other value resets it
        ' to the normal light blue, so a stale highlight is cleared on each call.
        If Glvar.EsmWWa = "a" Then
            SmsW.BackColor = crosse
        Else
            SmsW.BackColor = Normc
        End If

        ' The test is case sensitive, so only an uppercase "A" selects TSm_39a.
        If Glvar.ESmBCko = "A" Then SmBCko.Text = Txta.TSm_39a Else SmBCko.Text = Txta.TSm_39b

        SmpkIVd.Image = HFStart.down1R
        SmpkIVu.Image = HFStart.up1R
        SmplIVd.Image = HFStart.down1R
        SmplIVu.Image = HFStart.up1R
        SmpmIVd.Image = HFStart.down1R
        SmpmIVu.Image = HFStart.up1R

        SmsWd.Image = HFStart.down1R
        SmsWu.Image = HFStart.up1R


        ' Zero is shown as a dash placeholder instead of "0.00".
        If Glvar.ESmKsA = 0 Then
            ' Only an exact zero shows the dashes. A negative value takes the else branch, so -0.5
            ' shows TSm_42 & "-0.50".
            SmKsA.Text = Txta.TSm_42 & " - - - "
        Else
            ' No separator is added, so any space between caption and number has to come from
            ' TSm_42 itself. For example, 2.5 appends "2.50".
            SmKsA.Text = Txta.TSm_42 & Format(Glvar.ESmKsA, "0.00")
        End If

        ' Used slots are filled only after all "u" slots are blanked. If ESmVT is neither "V" nor
        ' "A", used slots keep whatever text they had from an earlier call.
        If Glvar.Esmasm(1) = "u" Then SmVerf1.Text = ""
        If Glvar.Esmasm(2) = "u" Then SmVerf2.Text = ""
        If Glvar.Esmasm(3) = "u" Then SmVerf3.Text = ""
        If Glvar.Esmasm(4) = "u" Then SmVerf4.Text = ""
        If Glvar.Esmasm(5) = "u" Then SmVerf5.Text = ""
        If Glvar.Esmasm(6) = "u" Then SmVerf6.Text = ""
        If Glvar.Esmasm(7) = "u" Then SmVerf7.Text = ""
        If Glvar.Esmasm(8) = "u" Then SmVerf8.Text = ""
        If Glvar.Esmasm(9) = "u" Then SmVerf9.Text = ""
        If Glvar.Esmasm(10) = "u" Then SmVerf10.Text = ""
        If Glvar.Esmasm(11) = "u" Then SmVerf11.Text = ""
        If Glvar.Esmasm(12) = "u" Then SmVerf12.Text = ""
        If Glvar.Esmasm(13) = "u" Then SmVerf13.Text = ""
        If Glvar.Esmasm(14) = "u" Then SmVerf14.Text = ""
        If Glvar.Esmasm(15) = "u" Then SmVerf15.Text = ""
        If Glvar.Esmasm(16) = "u" Then SmVerf16.Text = ""

        ' In "V" mode each used slot shows its EOPC entry followed by a date-formatted EVT entry.
        If Glvar.ESmVT = "V" Then
            ' The same slot index is used for Esmasm, EOPC and EVT, so those arrays must all be
            ' valid for indexes 1 to 16.
            If Glvar.Esmasm(1) <> "u" Then SmVerf1.Text = Glvar.EOPC(1) & " " & IORtn.DItS(Glvar.EVT(1), 5)
            If Glvar.Esmasm(2) <> "u" Then SmVerf2.Text = Glvar.EOPC(2) & " " & IORtn.DItS(Glvar.EVT(2), 5)
            If Glvar.Esmasm(3) <> "u" Then SmVerf3.Text = Glvar.EOPC(3) & " " & IORtn.DItS(Glvar.EVT(3), 5)
            If Glvar.Esmasm(4) <> "u" Then SmVerf4.Text = Glvar.EOPC(4) & " " & IORtn.DItS(Glvar.EVT(4), 5)
            If Glvar.Esmasm(5) <> "u" Then SmVerf5.Text = Glvar.EOPC(5) & " " & IORtn.DItS(Glvar.EVT(5), 5)
            If Glvar.Esmasm(6) <> "u" Then SmVerf6.Text = Glvar.EOPC(6) & " " & IORtn.DItS(Glvar.EVT(6), 5)
            If Glvar.Esmasm(7) <> "u" Then SmVerf7.Text = Glvar.EOPC(7) & " " & IORtn.DItS(Glvar.EVT(7), 5)
            If Glvar.Esmasm(8) <> "u" Then SmVerf8.Text = Glvar.EOPC(8) & " " & IORtn.DItS(Glvar.EVT(8), 5)
            If Glvar.Esmasm(9) <> "u" Then SmVerf9.Text = Glvar.EOPC(9) & " " & IORtn.DItS(Glvar.EVT(9), 5)
            If Glvar.Esmasm(10) <> "u" Then SmVerf10.Text = Glvar.EOPC(10) & " " & IORtn.DItS(Glvar.EVT(10), 5)
            If Glvar.Esmasm(11) <> "u" Then SmVerf11.Text = Glvar.EOPC(11) & " " & IORtn.DItS(Glvar.EVT(11), 5)
            If Glvar.Esmasm(12) <> "u" Then SmVerf12.Text = Glvar.EOPC(12) & " " & IORtn.DItS(Glvar.EVT(12), 5)
            If Glvar.Esmasm(13) <> "u" Then SmVerf13.Text = Glvar.EOPC(13) & " " & IORtn.DItS(Glvar.EVT(13), 5)
            If Glvar.Esmasm(14) <> "u" Then SmVerf14.Text = Glvar.EOPC(14) & " " & IORtn.DItS(Glvar.EVT(14), 5)
            If Glvar.Esmasm(15) <> "u" Then SmVerf15.Text = Glvar.EOPC(15) & " " & IORtn.DItS(Glvar.EVT(15), 5)
            If Glvar.Esmasm(16) <> "u" Then SmVerf16.Text = Glvar.EOPC(16) & " " & IORtn.DItS(Glvar.EVT(16), 5)
        End If

        ' In "A" mode each used slot shows its EOPC entry followed by ELz passed through NKTb,
        ' with wider spacing than in "V" mode.
        If Glvar.ESmVT = "A" Then
            ' ELz must also be valid for indexes 1 to 16. The extra arguments 0 and 3 are the same
            ' for every slot.
            If Glvar.Esmasm(1) <> "u" Then SmVerf1.Text = Glvar.EOPC(1) & "    " & IORtn.NKTb(Glvar.ELz(1), 0, 3)
            If Glvar.Esmasm(2) <> "u" Then SmVerf2.Text = Glvar.EOPC(2) & "    " & IORtn.NKTb(Glvar.ELz(2), 0, 3)
            If Glvar.Esmasm(3) <> "u" Then SmVerf3.Text = Glvar.EOPC(3) & "    " & IORtn.NKTb(Glvar.ELz(3), 0, 3)
            If Glvar.Esmasm(4) <> "u" Then SmVerf4.Text = Glvar.EOPC(4) & "    " & IORtn.NKTb(Glvar.ELz(4), 0, 3)
            If Glvar.Esmasm(5) <> "u" Then SmVerf5.Text = Glvar.EOPC(5) & "    " & IORtn.NKTb(Glvar.ELz(5), 0, 3)
            If Glvar.Esmasm(6) <> "u" Then SmVerf6.Text = Glvar.EOPC(6) & "    " & IORtn.NKTb(Glvar.ELz(6), 0, 3)
            If Glvar.Esmasm(7) <> "u" Then SmVerf7.Text = Glvar.EOPC(7) & "    " & IORtn.NKTb(Glvar.ELz(7), 0, 3)
            If Glvar.Esmasm(8) <> "u" Then SmVerf8.Text = Glvar.EOPC(8) & "    " & IORtn.NKTb(Glvar.ELz(8), 0, 3)
            If Glvar.Esmasm(9) <> "u" Then SmVerf9.Text = Glvar.EOPC(9) & "    " & IORtn.NKTb(Glvar.ELz(9), 0, 3)
            If Glvar.Esmasm(10) <> "u" Then SmVerf10.Text = Glvar.EOPC(10) & "    " & IORtn.NKTb(Glvar.ELz(10), 0, 3)
            If Glvar.Esmasm(11) <> "u" Then SmVerf11.Text = Glvar.EOPC(11) & "    " & IORtn.NKTb(Glvar.ELz(11), 0, 3)
            If Glvar.Esmasm(12) <> "u" Then SmVerf12.Text = Glvar.EOPC(12) & "    " & IORtn.NKTb(Glvar.ELz(12), 0, 3)
            If Glvar.Esmasm(13) <> "u" Then SmVerf13.Text = Glvar.EOPC(13) & "    " & IORtn.NKTb(Glvar.ELz(13), 0, 3)
            If Glvar.Esmasm(14) <> "u" Then SmVerf14.Text = Glvar.EOPC(14) & "    " & IORtn.NKTb(Glvar.ELz(14), 0, 3)
            If Glvar.Esmasm(15) <> "u" Then SmVerf15.Text = Glvar.EOPC(15) & "    " & IORtn.NKTb(Glvar.ELz(15), 0, 3)
            If Glvar.Esmasm(16) <> "u" Then SmVerf16.Text = Glvar.EOPC(16) & "    " & IORtn.NKTb(Glvar.ELz(16), 0, 3)
        End If

        ' All buttons are first given the normal background. Those whose state matters, SmSKE and
        ' Smotm among them, are set again below, and because the later assignment wins it decides
        ' what is shown.
        SmBCko.BackgroundImage = My.Resources.EinstSmile
        Smotm.BackgroundImage = My.Resources.EinstSmile

        SmTgIVPr.BackgroundImage = My.Resources.EinstSmile
        Smalldefault.BackgroundImage = My.Resources.EinstSmile
        SmTgclac.BackgroundImage = My.Resources.EinstSmile
        SmVT.BackgroundImage = My.Resources.EinstSmile
        SmsvT.BackgroundImage = My.Resources.EinstSmile
        SmabPr.BackgroundImage = My.Resources.EinstSmile
        SmSKE.BackgroundImage = My.Resources.EinstSmile
        Sm1F3F.BackgroundImage = My.Resources.EinstSmile
        Smreset.BackgroundImage = My.Resources.EinstSmile
        Sm3D.BackgroundImage = My.Resources.EinstSmile

        ' The test here is reversed compared with the buttons below: "a" gives the normal image
        ' and any other value gives the active image.
        If Glvar.ESmSKE = "a" Then SmSKE.BackgroundImage = My.Resources.EinstSmile Else SmSKE.BackgroundImage = My.Resources.EinstSmile_aktiv

        ' Only "i" gives the normal image. Any other value, including an empty one, shows the
        ' active image.
        If Glvar.ESmDA = "i" Then SmDA.BackgroundImage = My.Resources.EinstSmile Else SmDA.BackgroundImage = My.Resources.EinstSmile_aktiv
        If Glvar.ESmDB = "i" Then SmDB.BackgroundImage = My.Resources.EinstSmile Else SmDB.BackgroundImage = My.Resources.EinstSmile_aktiv
        If Glvar.ESmDC = "i" Then SmDC.BackgroundImage = My.Resources.EinstSmile Else SmDC.BackgroundImage = My.Resources.EinstSmile_aktiv

        ' These buttons follow the "i" rule. Exactly "i" gives the normal image, and everything
        ' else, including "a", shows the active one.
        If Glvar.ESmSaz = "i" Then SmSaz.BackgroundImage = My.Resources.EinstSmile Else SmSaz.BackgroundImage = My.Resources.EinstSmile_aktiv
        If Glvar.ESmFk = "i" Then SmFk.BackgroundImage = My.Resources.EinstSmile Else SmFk.BackgroundImage = My.Resources.EinstSmile_aktiv
        If Glvar.ESmDaz = "i" Then SmDaz.BackgroundImage = My.Resources.EinstSmile Else SmDaz.BackgroundImage = My.Resources.EinstSmile_aktiv
        If Glvar.EsmMMF = "i" Then SmMMF.BackgroundImage = My.Resources.EinstSmile Else SmMMF.BackgroundImage = My.Resources.EinstSmile_aktiv

        ' Only the background of SmKS reflects ESmKS, because its caption was set to fixed text
        ' above. An ESmKS of "a" also feeds the SmDC caption rule near the top.
        If Glvar.ESmKS = "i" Then SmKS.BackgroundImage = My.Resources.EinstSmile Else SmKS.BackgroundImage = My.Resources.EinstSmile_aktiv

        ' The background comes from ESmAmOTM, while the caption chosen earlier comes from ESmotm,
        ' so the two can show different states.
        If Glvar.ESmAmOTM = "i" Then Smotm.BackgroundImage = My.Resources.EinstSmile Else Smotm.BackgroundImage = My.Resources.EinstSmile_aktiv

        ' This uses the same "I" test as the SmTgIVPr caption, so column labels and button text
        ' switch together, and any non-"I" value gives the "Pr." labels.
        If Glvar.ESmTgIVPr = "I" Then
            SmFtbA.Text = "IV - A"
            SmFtbB.Text = "IV - B"
            SmFtbC.Text = "IV - C"

        Else
            SmFtbA.Text = "Pr. A"
            SmFtbB.Text = "Pr. B"
            SmFtbC.Text = "Pr. C"

        End If


        ' The placeholder stays unless FkDeX is positive, so zero and negative values both show "-
        ' -  -".
        sSmz = "-  -  -"
        ' FkDeX is a member of the form, not a local variable, so it keeps the value set elsewhere
        ' until it is changed there.
        If FkDeX > 0 Then
            ' Values under 10 get four decimals and larger values get two. For example, 3.14159
            ' shows as "3.1416" and 12.3456 shows as "12.35".
            If Math.Abs(FkDeX) < 10 Then
                ' The boundary is exactly 10. For example, 10 shows as "10.00", while 9.99999
                ' stays in this branch and rounds to "10.0000".
                sSmz = Format(FkDeX, "0.0000")
            Else
                sSmz = Format(FkDeX, "0.00")
            End If
        End If
        ' The label always gets a value, either the formatted number or the dash placeholder, so a
        ' value from an earlier call never stays visible.
        SmTFkDe.Text = sSmz

        ' The two zone labels get the normal background on every call, and no setting changes it.
        SmLZmup.BackgroundImage = My.Resources.EinstSmile
        SmLZmdn.BackgroundImage = My.Resources.EinstSmile


        ' The three Vd lines are joined with vbCrLf, so the label must be tall enough for three
        ' rows or the B and C values are cut off.
        SmLVdAg.Text = Format(Glvar.ESmVdA, "0.00") & " Vd  Smile A  " & vbCrLf & Format(Glvar.EsmVdB, "0.00") & " Vd  Smile B  " & vbCrLf & Format(Glvar.EsmVdC, "0.00") & " Vd  Smile C  "


    End Sub

End Class
