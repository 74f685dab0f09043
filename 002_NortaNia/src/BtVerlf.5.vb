' Event handlers for one panel of the form, plus the routine that repaints that panel. Combo boxes
' store numeric options, and toggle buttons flip one-letter state flags (mostly "a" for active and
' "i" for inactive). Most handlers then run SerErst(1), SerienYinit and Serienbefln in that order,
' and many also start the BtNlt timer. AwAusg rebuilds the panel's captions, button images and
' colours from those flags and from the series arrays, and calls AwFkAsgb for the readout at the
' last index. Most handlers return at once when Grst is 0 or BtFlE is "a". AwAusg sets BtFlE to
' "a" while it runs, so handlers with that check do nothing while the repaint is in progress.
Imports System.Math
Imports System.Data.OleDb
Imports System.Drawing.Printing
Partial Public Class BtVerlf
    Inherits System.Windows.Forms.Form

#Region " Alles nachfolgende gilt für den Formteil 'BestandVerl 1................"

    ''' <summary>
    ''' Index 0 stores 1000, index 1 stores 0, and any other entry is parsed from the text after the
    ''' spaces are removed. Val stops at the first non-numeric character and CInt rounds the result,
    ''' so "2 5 0" gives 250.
    ''' </summary>
    Private Sub AwP1C1B_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AwP1C1B.SelectedIndexChanged
        If Grst = 0 Then Exit Sub
        If BtFlE = "a" Then Exit Sub
        Select Case AwP1C1B.SelectedIndex
            Case 0
                YH0OpAO = CSng(1000)
            Case 1
                YH0OpAO = 0
            Case Else
                YH0OpAO = CInt(Val(Replace(Replace(Trim(AwP1C1B.Text), " ", ""), " ", "")))
        End Select

        '    AwPos2B            IV-Schaltschwelle.
        SerErst(1) : SerienYinit() : Serienbefln() : BtNlt.Start()
    End Sub

    ''' <summary>
    ''' Reads the number from the first two characters of the trimmed text. AwAusg writes
    ''' single-digit entries with a leading space, so " 7 ..." trims to "7 ..." and parses to 7,
    ''' while "12 ..." parses to 12. Index 0 is the placeholder entry and leaves the value at 0.
    ''' </summary>
    Private Sub AwP1C2A_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AwP1C2A.SelectedIndexChanged
        If Grst = 0 Then Exit Sub
        If BtFlE = "a" Then Exit Sub
        YH0OpB = 0 '	Öfffner Position B  
        If AwP1C2A.SelectedIndex > 0 Then
            YH0OpB = CInt(Val(Trim(Mid(Trim(AwP1C2A.Text), 1, 2))))
        End If
        '    AwPos2A,            
        SerErst(1) : SerienYinit() : Serienbefln() : BtNlt.Start()
    End Sub

    ''' <summary>
    ''' Same mapping as AwP1C1B, applied to position B: index 0 stores 1000, index 1 stores 0, and
    ''' otherwise the space-stripped text is parsed.
    ''' </summary>
    Private Sub AwP1C2B_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AwP1C2B.SelectedIndexChanged
        If Grst = 0 Then Exit Sub
        If BtFlE = "a" Then Exit Sub
        Select Case AwP1C2B.SelectedIndex
            Case 0
                YH0OpBO = CSng(1000)
            Case 1
                YH0OpBO = 0
            Case Else
                YH0OpBO = CInt(Val(Replace(Replace(Trim(AwP1C2B.Text), " ", ""), " ", "")))
        End Select
        '    AwPos2B            IV-Schaltschwelle.
        SerErst(1) : SerienYinit() : Serienbefln() : BtNlt.Start()
    End Sub

    Private Sub AwP1BVtg_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1BVtg.Click
        If Grst = 0 Then Exit Sub
        If BtFlE = "a" Then Exit Sub
        ' Toggles the flag. DoEvents lets the repainted button show before the series are rebuilt;
        ' this handler does not start BtNlt.
        If AwP1BFlVtg = "i" Then AwP1BFlVtg = "a" Else AwP1BFlVtg = "i"
        AwAusg() : Application.DoEvents() : SerErst(1) : SerienYinit() : Serienbefln()
    End Sub
    Private Sub AwP1BVtg_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AwP1BVtg.MouseEnter
        ' The tooltip anchor is the button's location, used as an offset and added to the location
        ' of panel BtP1. The number passed to TTAH selects the tooltip.
        Dim Br As Point = AwP1BVtg.Location, Gr As New Size(Br), Li As Point = BtP1.Location + Gr
        TTAH(Li, 110)
        ' The hover image is only swapped while the button is inactive, so an active button keeps
        ' its active look.
        If AwP1BFlVtg <> "a" Then AwP1BVtg.Image = HFStart.GSeGhR
    End Sub
    Private Sub AwP1BVtg_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AwP1BVtg.MouseLeave
        ' Closes the tooltip and, only for an inactive button, calls AwAusg to put back the normal
        ' image.
        ClTlTp() : If AwP1BFlVtg <> "a" Then AwAusg()
    End Sub
    ''' <summary>
    ''' Unlike most handlers here, this one does not check Grst.
    ''' </summary>
    Private Sub AWP1BPI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AWP1BPI.Click
        If BtFlE = "a" Then Exit Sub
        ' Switches between "I" and "P". AwAusg turns this into the "IV" or "Pr." caption and picks
        ' the matching value format.
        If AwP1BFlIPr = "I" Then AwP1BFlIPr = "P" Else AwP1BFlIPr = "I"
        AwAusg() : Application.DoEvents() : SerErst(1) : SerienYinit() : Serienbefln()
    End Sub
    Private Sub AWP1BPI_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AWP1BPI.MouseEnter
        Dim Br As Point = AWP1BPI.Location, Gr As New Size(Br), Li As Point = BtP1.Location + Gr
        TTAH(Li, 112)
        If AwP1BFlIPr <> "P" Then AWP1BPI.Image = HFStart.GSeGhR
    End Sub
    Private Sub AWP1BPI_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AWP1BPI.MouseLeave
        ClTlTp() : If AwP1BFlIPr <> "P" Then AwAusg()
    End Sub
    ''' <summary>
    ''' Selecting the first entry sets the flag to "a"; any other entry sets it to "i".
    ''' </summary>
    Private Sub AwP1CDf_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AwP1CDf.SelectedIndexChanged
        If Grst = 0 Then Exit Sub
        If BtFlE = "a" Then Exit Sub
        If AwP1CDf.SelectedIndex = 0 Then AwP1CFlCps = "a" Else AwP1CFlCps = "i"
        SerErst(1) : SerienYinit() : Serienbefln() : BtNlt.Start()
    End Sub
    Private Sub dChBtCLB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dChBtCLB.Click
        If Grst = 0 Then Exit Sub
        If BtFlE = "a" Then Exit Sub
        ' Once FlRingt is 1, the hover handlers of this button no longer swap its image.
        FlRingt = 1
        ' Cycles C to L, L to B and B back to C. Any other value is left unchanged.
        If dChBCLB = "C" Then dChBCLB = "L" _
            Else If dChBCLB = "L" Then dChBCLB = "B" _
            Else If dChBCLB = "B" Then dChBCLB = "C"
        AwAusg()
        ' AwAusg always gives this button its inactive image, so the active image is set
        ' afterwards to show the click.
        dChBtCLB.Image = HFStart.GSeGaR
        dChBtCLB.ForeColor = Bgw
        Application.DoEvents()
        ' Only Serienbefln runs here; SerErst and SerienYinit are skipped.
        Serienbefln() : BtNlt.Start()
    End Sub
    Private Sub dChBtCLB_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dChBtCLB.MouseEnter
        Dim Br As Point = dChBtCLB.Location, Gr As New Size(Br), Li As Point = BtP1.Location + Gr
        TTAH(Li, 122)
        If FlRingt <= 0 Then dChBtCLB.Image = HFStart.GSeGhR
    End Sub
    Private Sub dChBtCLB_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dChBtCLB.MouseLeave
        ClTlTp() : If FlRingt <= 0 Then AwAusg()
    End Sub

    Private Sub dChBtFk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dChBtFk.Click
        If Grst = 0 Then Exit Sub
        If BtFlE = "a" Then Exit Sub
        ' Only toggles the flag and repaints; the series are not recomputed.
        If dChBFk = "i" Then dChBFk = "a" Else dChBFk = "i"
        AwAusg()
    End Sub
    Private Sub dChBtFk_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dChBtFk.MouseEnter
        Dim Br As Point = dChBtFk.Location, Gr As New Size(Br), Li As Point = BtP1.Location + Gr
        TTAH(Li, 123)
        If dChBFk <> "a" Then dChBtFk.Image = HFStart.GSeGhR
    End Sub
    Private Sub dChBtFk_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dChBtFk.MouseLeave
        ClTlTp() : If dChBFk <> "a" Then AwAusg()
    End Sub
    Private Sub dChBtDt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dChBtDt.Click
        If Grst = 0 Then Exit Sub
        If BtFlE = "a" Then Exit Sub
        ' Besides toggling the flag, switches chart text antialiasing to High when active and back
        ' to Normal when inactive.
        If dChBDt = "i" Then dChBDt = "a" : dChart.TextAntiAliasingQuality = DataVisualization.Charting.TextAntiAliasingQuality.High _
          Else dChBDt = "i" : dChart.TextAntiAliasingQuality = DataVisualization.Charting.TextAntiAliasingQuality.Normal
        AwAusg()
    End Sub
    Private Sub dChBtDt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dChBtDt.MouseEnter
        Dim Br As Point = dChBtDt.Location, Gr As New Size(Br), Li As Point = BtP1.Location + Gr
        TTAH(Li, 124)
        If dChBDt <> "a" Then dChBtDt.Image = HFStart.GSeGhR
    End Sub
    Private Sub dChBtDt_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dChBtDt.MouseLeave
        ClTlTp() : If dChBDt <> "a" Then AwAusg()
    End Sub


    Private Sub dChBtEl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles dChBtEl.Click
        If Grst = 0 Then Exit Sub
        If BtFlE = "a" Then Exit Sub
        ' The flag selects which stored index becomes XH0eIx. UTP and OTP are then reset to span 0
        ' to XH0eIx. Serienbefln runs before AwAusg so that the readout uses the new index.
        If dChBEl = "i" Then dChBEl = "a" : XH0eIx = XH0LuDIX Else dChBEl = "i" : XH0eIx = XH0lgDIx
        UTP = 0
        OTP = XH0eIx
        Serienbefln() : AwAusg()
    End Sub
    Private Sub dChBtEl_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles dChBtEl.MouseEnter
        Dim Br As Point = dChBtEl.Location, Gr As New Size(Br), Li As Point = BtP1.Location + Gr
        TTAH(Li, 125)
        If dChBEl <> "a" Then dChBtEl.Image = HFStart.GSeGhR
    End Sub
    Private Sub dChBtEl_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles dChBtEl.MouseLeave
        ClTlTp() : If dChBEl <> "a" Then AwAusg()
    End Sub
    Private Sub AwP1BT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AwP1BT.Click
        If Grst = 0 Then Exit Sub
        If BtFlE = "a" Then Exit Sub
        ' Activating sets XH0TrBg to 0 and takes XH0TrDt from XDt(0). Deactivating also switches
        ' off the AwP1Ba flag, because that option only works while this one is active.
        If AwP1BFlT = "i" Then
            AwP1BFlT = "a"
            AwAusg() : Application.DoEvents()
            XH0TrBg = 0 : XH0TrDt = XDt(XH0TrBg)
            ' Both statements depend on the condition. When YaDtF(0) is 0, YH0PEs(0) is set to -1
            ' and the handler returns without the final repaint and Serienbefln.
            If YaDtF(0) = 0 Then YH0PEs(0) = -1 : Exit Sub
        Else
            XH0TrBg = 0
            AwP1BFlT = "i" : AwP1BFla = "i"
        End If '                           AwPos4T          Zertifikat-Teilbetrag erfragen?.
        AwAusg() : Application.DoEvents() : Serienbefln()
    End Sub
    Private Sub AwP1BT_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1BT.MouseEnter
        Dim Br As Point = AwP1BT.Location, Gr As New Size(Br), Li As Point = BtP1.Location + Gr
        TTAH(Li, 127)
        If AwP1BFlT <> "a" Then AwP1BT.Image = HFStart.GSeGhR
    End Sub
    Private Sub AwP1BT_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1BT.MouseLeave
        ClTlTp() : If AwP1BFlT <> "a" Then AwAusg()
    End Sub

    Private Sub AwP1Ba_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1Ba.Click
        If Grst = 0 Then Exit Sub
        If BtFlE = "a" Then Exit Sub
        ' Ignored while the AwP1BT option is inactive.
        If AwP1BFlT = "i" Then Exit Sub
        If AwP1BFla = "i" Then AwP1BFla = "a" Else AwP1BFla = "i" ' AwPos4a    Anzeige Datum letztes Ausstiegsignal
        AwAusg() : Application.DoEvents() : Serienbefln()
    End Sub
    Private Sub AwP1Ba_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1Ba.MouseEnter
        Dim Br As Point = AwP1Ba.Location, Gr As New Size(Br), Li As Point = BtP1.Location + Gr
        TTAH(Li, 128)
        If AwP1BFla <> "a" Then AwP1Ba.Image = HFStart.GSeGhR
    End Sub
    Private Sub AwP1Ba_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1Ba.MouseLeave
        ClTlTp() : If AwP1BFla <> "a" Then AwAusg()
    End Sub
    ''' <summary>
    ''' This handler has no BtFlE check, so it also reacts while a repaint is in progress.
    ''' </summary>
    Private Sub AwP1Bl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1Bl.Click
        If Grst = 0 Then Exit Sub
        If AwP1BFll = "a" Then AwP1BFll = "i" Else AwP1BFll = "a"
        SerErst(1) : SerienYinit() : Serienbefln() : BtNlt.Start()
    End Sub
    Private Sub AwP1Bl_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1Bl.MouseEnter
        Dim Br As Point = AwP1Bl.Location, Gr As New Size(Br), Li As Point = BtP1.Location + Gr
        TTAH(Li, 126)
        If AwP1BFll <> "a" Then AwP1Bl.Image = HFStart.GSeGhR
    End Sub
    Private Sub AwP1Bl_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1Bl.MouseLeave
        ClTlTp() : If AwP1BFll <> "a" Then AwAusg()
    End Sub
    Private Sub KdSpLg_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KdSpLg.MouseEnter
        ' The customer-specific settings supply the hover image (Bildh) and the normal image
        ' (Bildd) used by these two handlers.
        Dim KdSp As KundenspezEinstlngn.KdNrSpz = KundenspezEinstlngn.KdspzfL() : KdSpLg.Image = KdSp.Bildh
    End Sub
    Private Sub KdSpLg_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KdSpLg.MouseLeave
        Dim KdSp As KundenspezEinstlngn.KdNrSpz : KdSp = KundenspezEinstlngn.KdspzfL() : KdSpLg.Image = KdSp.Bildd
    End Sub
    Private Sub KdSpLg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KdSpLg.Click
        Dim KdSp As KundenspezEinstlngn.KdNrSpz : KdSp = KundenspezEinstlngn.KdspzfL()
        ' Opens Link1 with the system handler only when it is not empty.
        If KdSp.Link1 <> "" Then Call Process.Start(KdSp.Link1)
    End Sub
    Private Sub AwHlpUst_Click(sender As Object, e As EventArgs) Handles AwHlpUst.Click
        DHlpMw()
    End Sub

    Private Sub AwAusg()

        ' Records whether this call set BtFlE itself, so that only that call restores it at the
        ' end.
        Dim BtFE As Boolean = False
        ' The whole repaint is skipped while Brt is 0.
        If Brt <> 0 Then
            If BtFlE = "i" Then BtFE = True : BtFlE = "a"
            Dim Strq As String
            ' Builds the window title from several texts joined by "   -   " separators.
            Strq = AnzOTs & "   -   " & TAuwT1 & "   -   " & BStrtgname
            Dim Strq2 As String
            Strq2 = "   -   " & EMarkt & "   " & BMrktAg & "   " & BMrktSp
            Text = Strq & Strq2
            Dim Strq1 As String


            ' The sign of XH0GV chooses both the label colour and the prefix text. Zero counts as
            ' positive.
            If XH0GV >= 0 Then
                AwP1LGV.ForeColor = Vsf : Strq1 = TAuwG
            Else
                AwP1LGV.ForeColor = Vfbr : Strq1 = TAuwV
            End If
            Strq1 = Strq1 & " " & DItS(XH0GVDatum, 7) & "   " & vbCrLf & XH0Curr & Format(XH0GV, "0.00") & "   "
            AwP1LGV.Text = Strq1
            ' Uses EVortrag, except when BUlBrse is "B3", where the sum of EVortrBov and EDivBov
            ' is shown instead.
            Dim Zwst As Single = EVortrag
            If BUlBrse = "B3" Then
                Zwst = EVortrBov + EDivBov
            End If
            AwP1BVtg.Text = TGS_110h
            AwP1LVtg.Text = XH0Curr & Format(Zwst, "0.00") & "   "
            If AwP1BFlVtg = "a" Then
                AwP1BVtg.Image = HFStart.GSeGaR : AwP1BVtg.ForeColor = Bgw
                If Zwst >= 0 Then AwP1LVtg.ForeColor = Vsf Else AwP1LVtg.ForeColor = Vfbr
            Else
                AwP1BVtg.Image = HFStart.GSeGiR : AwP1BVtg.ForeColor = Vsf : AwP1LVtg.ForeColor = Vbsf1
            End If

            ' Fills the readout label for the last index.
            AwFkAsgb(XH0eIx)

            If AwP1BFlIPr = "I" Then
                AWP1BPI.Image = HFStart.GSeGiR : AWP1BPI.ForeColor = Vsf
                AWP1BPI.Text = "IV" : AwP1LPrIV.Text = Tausw7b
            Else
                AWP1BPI.Image = HFStart.GSeGaR : AWP1BPI.ForeColor = Bgw
                AWP1BPI.Text = "Pr." : AwP1LPrIV.Text = Tausw7a
            End If

            ' Captions for the three modes; any other value leaves the text as it was.
            If dChBCLB = "L" Then
                dChBtCLB.Text = Tausw10a
            ElseIf dChBCLB = "C" Then
                dChBtCLB.Text = Tausw10b
            ElseIf dChBCLB = "B" Then
                dChBtCLB.Text = Tausw10c
            End If
            dChBtCLB.Image = HFStart.GSeGiR : dChBtCLB.ForeColor = Vsf
            dChBtFk.Text = Tausw12 'Kerzen
            If dChBFk = "i" Then dChBtFk.Image = HFStart.GSeGiR : dChBtFk.ForeColor = Vsf _
            Else dChBtFk.Image = HFStart.GSeGaR : dChBtFk.ForeColor = Bgw
            dChBtDt.Text = Tausw14
            If dChBDt = "i" Then dChBtDt.Image = HFStart.GSeGiR : dChBtDt.ForeColor = Vsf _
            Else dChBtDt.Image = HFStart.GSeGaR : dChBtDt.ForeColor = Bgw
            ' The caption set here is replaced by the branch below in both cases.
            dChBtEl.Text = Tausw16a
            If dChBEl = "i" Then
                dChBtEl.Text = Tausw16a
                dChBtEl.Image = HFStart.GSeGiR : dChBtEl.ForeColor = Vsf
            Else
                dChBtEl.Text = Tausw16b
                dChBtEl.Image = HFStart.GSeGaR : dChBtEl.ForeColor = Bgw
            End If


            AwP1BT.Text = Tausw20 'Abstand Zertifikat
            If AwP1BFlT = "i" Then
                AwP1BT.Image = HFStart.GSeGiR : AwP1BT.ForeColor = Vsf
            Else
                AwP1BT.Image = HFStart.GSeGaR : AwP1BT.ForeColor = Bgw
            End If

            AwP1Ba.Text = Tausw21
            If AwP1BFla = "i" Then AwP1Ba.Image = HFStart.GSeGiR : AwP1Ba.ForeColor = Vsf _
            Else AwP1Ba.Image = HFStart.GSeGaR : AwP1Ba.ForeColor = Bgw
            If AwP1BFll = "i" Then AwP1Bl.Image = HFStart.GSeGiR : AwP1Bl.ForeColor = Vsf _
            Else AwP1Bl.Image = HFStart.GSeGaR : AwP1Bl.ForeColor = Bgw

            If AwP1BFlT = "a" Then AwP1LDt.Text = DItS(XH0TrDt, 7) Else AwP1LDt.Text = " -  -  - "

            ' Shows a placeholder when no position is chosen. Otherwise the text is rebuilt only
            ' if ETra marks that entry "a"; when it does not, the text is left unchanged.
            If YH0OpA = 0 Then
                AwP1C1A.Text = " " & TAusw2 & "A"
            ElseIf ETra(YH0OpA) = "a" Then
                Dim Plz As String
                ' Pads numbers below 10 with a space so that the two-character parse in the
                ' selection handler reads them back.
                If YH0OpA < 10 Then Plz = " " Else Plz = ""
                Strq = Plz & YH0OpA & " " & EOPC(YH0OpA) & " " & Format(ESt(YH0OpA), "0.####") & " - " & DItS(EVT(YH0OpA), 5)
                AwP1C1A.Text = Strq
            End If

            If YH0OpB = 0 Then
                AwP1C2A.Text = " " & TAusw2 & "B"
            ElseIf ETra(YH0OpB) = "a" Then
                Dim Plz As String
                If YH0OpB < 10 Then Plz = " " Else Plz = ""
                Strq = Plz & YH0OpB & " " & EOPC(YH0OpB) & " " & Format(ESt(YH0OpB), "0.####") & " - " & DItS(EVT(YH0OpB), 5)
                AwP1C2A.Text = Strq
            End If


            AwP1Ausw.Text = Tausw8 'Striche Auswerung
            AwP1LDf.Text = Format(YH0IPCf, "0.00") & "  "

            ' In price mode, values of magnitude 1000 or more lose their decimals and gain a
            ' leading space, so 1234.25 shows as "Pr.  1234   ".
            If AwP1BFlIPr = "I" Then
                AwP1L1IV.Text = "IV  " & Format(YH0IA(0), "0.00") & "   "
                AwP1L2IV.Text = "IV  " & Format(YH0IB(0), "0.00") & "   "
            Else
                Dim vt As String
                If Math.Abs(YH0IA(0)) >= 1000 Then
                    vt = " " & Format(YH0IA(0), "0")
                Else
                    vt = Format(YH0IA(0), "0.00")
                End If
                AwP1L1IV.Text = "Pr. " & vt & "   "
                If Math.Abs(YH0IB(0)) >= 1000 Then
                    vt = " " & Format(YH0IB(0), "0")
                Else
                    vt = Format(YH0IB(0), "0.00")
                End If
                AwP1L2IV.Text = "Pr. " & vt & "   "
            End If

            Dim Fbg As System.Drawing.Color
            ' The help button colour depends on F9hlpm and F9HlpUst. If F9hlpm is set but F9HlpUst
            ' is neither "i" nor "a", Fbg keeps its default value. The colour is applied only when
            ' StrAusw is "a".
            If F9hlpm And F9HlpUst = "i" Then Fbg = Bgw
            If F9hlpm And F9HlpUst = "a" Then Fbg = Vfbr
            If F9hlpm = False Then Fbg = Vbsf
            If StrAusw = "a" Then AwHlpUst.BackColor = Fbg

            ' Restores BtFlE only when this call changed it, which keeps nested calls from
            ' clearing the flag early.
            If BtFE = True Then BtFlE = "i"
        End If
    End Sub
    Private Sub AwFkAsgb(ByVal FkIx As Int32)
        Dim X1, Y31 As Integer, Y31TX As String = ""
        Dim Strg1 As String
        Dim Strg1a As String = "                    "
        ' Returns without change when the last index is negative or FkIx is outside 0 to XH0eIx.
        If XH0eIx < 0 Then Exit Sub
        If FkIx < 0 Or FkIx > XH0eIx Then Exit Sub
        X1 = XDt(XH0eIx)
        ' Both the last date and the requested date must lie within fixed bounds. When X1 fails,
        ' the label keeps its previous text.
        If X1 > 542118449 Or X1 < 427819265 Then Exit Sub
        X1 = XDt(FkIx)
        If X1 > 542118449 Or X1 < 427819265 Then Exit Sub
        ' When XH0 at this index is positive, the text is not rebuilt. Only the colour changes,
        ' depending on whether the mouse lies within 196 pixels of the form's right edge.
        If XH0(FkIx) > 0 Then
            Dim X2 As Int32 = MousePosition.X
            Dim X3 As Int32 = Location.X + Width - 196
            If X2 > X3 Then
                AwP1LFk.ForeColor = Vsf
                Exit Sub
            Else
                AwP1LFk.ForeColor = Vbsf1
                Exit Sub

            End If
        End If

        ' X1 now holds the date at FkIx.
        Y31TX = TAusw3 & DItS(X1, 7) & "   " & vbCrLf
        If YH0G(FkIx) >= 0 Then Y31TX = Y31TX & Tausw5 & ":" Else Y31TX = Y31TX & Tausw6 & ":"
        ' Padding is 16 minus the length of the value text plus its three trailing spaces, with at
        ' least 1. For example, 12.34 gives "12.34   ", which is 8 long, so 8 spaces are used. Mid
        ' on the 20-space string caps the padding at 20.
        Y31 = Len(Format(YH0G(FkIx), "0.00") & "   ")
        Y31 = 16 - Y31 : If Y31 < 1 Then Y31 = 1
        Strg1 = Mid(Strg1a, 1, Y31)
        Y31TX = Y31TX & Strg1 & Format(YH0G(FkIx), "0.00") & "   " & vbCrLf
        ' This padding is worked out from YH0Bg and reused for the open, high, low and close
        ' lines. For example, 5.5 gives "5.50   ", which is 7 long, so 12 spaces are used.
        Y31 = Len(Format(YH0Bg(FkIx), "0.00") & "   ")
        Y31 = 19 - Y31 : If Y31 < 1 Then Y31 = 1
        Strg1 = Mid(Strg1a, 1, Y31)

        Y31TX = Y31TX & "Clclev: " & Strg1 & Formaty(YH0Bg(FkIx)) & "   " & vbCrLf
        Y31TX = Y31TX & "Open:  " & Strg1 & Formaty(YH0Op(FkIx)) & "   " & vbCrLf
        Y31TX = Y31TX & "High:   " & Strg1 & Formaty(YH0Hi(FkIx)) & "   " & vbCrLf
        Y31TX = Y31TX & "Low:    " & Strg1 & Formaty(YH0Lo(FkIx)) & "   " & vbCrLf
        Y31TX = Y31TX & "Close:  " & Strg1 & Formaty(YH0Cl(FkIx)) & "   " & vbCrLf
        Y31TX = Y31TX & vbCrLf
        ' The padding from YH0IA is also used for the B line.
        Y31 = Len(Format(YH0IA(FkIx), "0.00") & "   ")
        Y31 = 18 - Y31 : If Y31 < 1 Then Y31 = 1
        Strg1 = Mid(Strg1a, 1, Y31)

        Y31TX = Y31TX & "Pos.: A  " & Strg1 & Format(YH0IA(FkIx), "0.00") & "   " & vbCrLf
        Y31TX = Y31TX & "Pos.: B  " & Strg1 & Format(YH0IB(FkIx), "0.00") & "   " & vbCrLf
        ' Same padding rule as above, based on the A/B difference with a target width of 19.
        Y31 = Len(Format(YH0Id(FkIx), "0.00") & "   ")
        Y31 = 19 - Y31 : If Y31 < 1 Then Y31 = 1
        Strg1 = Mid(Strg1a, 1, Y31)

        Y31TX = Y31TX & "Dif.: A/B " & Strg1 & Format(YH0Id(FkIx), "0.00") & "   "
        AwP1LFk.Text = Y31TX
        AwP1LFk.ForeColor = Vsf
    End Sub

    ''' <summary>
    ''' Values of magnitude 10 or more get two decimals and smaller ones get four, so 123.456 gives
    ''' "123.46" and 9.87654 gives "9.8765".
    ''' </summary>
    Private Function Formaty(ByVal Zl As Single) As String
        Dim Stg As String = ""
        If Math.Abs(Zl) >= 10 Then Stg = Format(Zl, "0.00") Else Stg = Format(Zl, "0.0000")
        Return Stg
    End Function
#End Region 'BestandVerl 1 alles
 
End Class
