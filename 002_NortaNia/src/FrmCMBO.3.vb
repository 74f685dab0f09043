' Watches the combo strategy rows for changes on a timer and handles the buttons, mode switches
' and entry field of the combo form. On each tick, DatenAktual_Tick takes the state of the 16
' option rows and 2 base rows in GSstrukt and then calls KtrktAnzLes and BidAskLes. It compares
' the rows with that earlier state and calls CBAusg with "a" for a structural change or "i" for a
' Bid/Ask-only change. The button handlers share one-letter state flags ("a"/"i", "o"/"c"), which
' stop the hover imagery from overwriting the active image. They also stop or restart DatenAktual
' so that a click never overlaps a comparison pass.
Option Strict Off
Option Explicit On
Imports System
Imports System.Drawing

Imports Microsoft.VisualBasic.FileIO
Imports System.Drawing.Text
Imports System.ComponentModel
Imports System.Windows.Forms
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Runtime.InteropServices
Imports System.Threading


Partial Public Class FrmCMBO
    Inherits Form


#Region "Speicher"

#End Region

#Region "Vom Windows Form-Designer generierter Code"

#End Region

#Region "ComboButton"


    Private Sub DatenAktual_Tick(sender As System.Object, e As System.EventArgs) Handles DatenAktual.Tick

        ' Re-entrancy guard: a tick that arrives while a pass is still running returns at once;
        ' Datenakt goes back to 0 only at the end of the pass.
        If Datenakt > 0 Then Exit Sub
        Datenakt = 1

        ' The timer is stopped for the whole pass and restarted at the end with a 2000 ms
        ' interval, whatever the outcome of the comparison.
        DatenAktual.Stop()

        ' Felder aufbauen
        Dim i, sgn As Integer
        ' The arrays are sized 17 and 3, but only indices 1..16 and 1..2 are used, matching the
        ' 1-based row numbering of CBoptF and CBbswF.
        Dim COcbfl(17) As Char
        Dim COcbflB(3) As Char

        Dim COB(17) As GSstrukt.CBOpt
        Dim COBB(3) As GSstrukt.CBBsw

        ' Füllen Sicherungsfelder..................................... .
        i = 1
        ' Takes the option rows as they stand before KtrktAnzLes and BidAskLes run; the
        ' comparisons below treat COcbfl and COB as that earlier state.
        Do While i <= 16
            ' Datenfelder zugleich prüfen
            COcbfl(i) = GSstrukt.CBoptF(i).CBGai
            COB(i) = GSstrukt.CBoptF(i)

            i += 1
        Loop
        i = 1
        Do While i <= 2
            ' Does the same for the two base rows.
            COcbflB(i) = GSstrukt.CBbswF(i).CBBGai
            COBB(i) = GSstrukt.CBbswF(i)

            i += 1
        Loop

        ' Strategien anzahl bereinigen
        KtrktAnzLes()
        ' These two calls can change the row fields, so the state must be taken before them;
        ' otherwise every comparison below would find no difference.
        BidAskLes()

        ' ---------------------------------------------------------------------------------------
        ' Combofeldinhalt prüfen 

        '  Aufzählung Test 
        '  0 == nix
        '  1 == Bereinigen
        '  2 == aussetzen
        sgn = 0

        ' Score testen
        i = 1
        Do While i <= 16
            ' A changed CBGai character in any option row is treated as structural (sgn = 1), and
            ' the rest of the scan is skipped.
            If COcbfl(i) <> GSstrukt.CBoptF(i).CBGai Then sgn = 1 : Exit Do
            i += 1
        Loop

        If sgn = 1 Then GoTo Allaus


        i = 1
        Do While i <= 2
            If COcbflB(i) <> GSstrukt.CBbswF(i).CBBGai Then sgn = 1 : Exit Do
            i += 1
        Loop

        If sgn = 1 Then GoTo Allaus

        ' optionen test
        i = 1
        ' Option rows whose CBGai reads "i" are skipped entirely. For every other row, the first
        ' field that differs decides the result, because each test leaves the loop. Bid and Ask
        ' are tested before OD.ges and OD.BzvhO. For example, if row 3 has a changed Bid and a
        ' changed OD.ges, the loop exits at Bid with sgn = 2, and rows 4..16 are never examined.
        Do While i <= 16

            ' CBTra
            If CStr(GSstrukt.CBoptF(i).CBGai) = "i" Then GoTo CBOpm

            If GSstrukt.CBoptF(i).CBTra <> COB(i).CBTra Then sgn = 1 : Exit Do ' unteranderem ausgelöst das man in FrmCMBo eine optionszeile deactivieren kann 
            If GSstrukt.CBoptF(i).EStO <> COB(i).EStO Then sgn = 1 : Exit Do
            If GSstrukt.CBoptF(i).altStO <> COB(i).altStO Then sgn = 1 : Exit Do
            If GSstrukt.CBoptF(i).StrAnz <> COB(i).StrAnz Then sgn = 1 : Exit Do
            If GSstrukt.CBoptF(i).OD.bs <> COB(i).OD.bs Then sgn = 1 : Exit Do
            If GSstrukt.CBoptF(i).OD.PC <> COB(i).OD.PC Then sgn = 1 : Exit Do
            If GSstrukt.CBoptF(i).OD.Stk <> COB(i).OD.Stk Then sgn = 1 : Exit Do
            If GSstrukt.CBoptF(i).OD.Vrf <> COB(i).OD.Vrf Then sgn = 1 : Exit Do

            If GSstrukt.CBoptF(i).Bid <> COB(i).Bid Then sgn = 2 : Exit Do
            If GSstrukt.CBoptF(i).Ask <> COB(i).Ask Then sgn = 2 : Exit Do

            If GSstrukt.CBoptF(i).OD.ges <> COB(i).OD.ges Then sgn = 1 : Exit Do
            If GSstrukt.CBoptF(i).OD.BzvhO <> COB(i).OD.BzvhO Then sgn = 1 : Exit Do

CBOpm:

            i += 1
        Loop

        ' Any result found in the option rows skips the base-row scan, so the option rows take
        ' precedence.
        If sgn > 0 Then GoTo Allaus

        i = 1
        ' The base rows use the same rules: rows with CBBGai "i" are skipped, the first differing
        ' field decides, and Bid/Ask (sgn = 2) are tested before BD.ges and BD.Bzvh.
        Do While i <= 2

            ' CBBTra
            If CStr(GSstrukt.CBbswF(i).CBBGai) = "i" Then GoTo CBSwm

            If GSstrukt.CBbswF(i).CBBTra <> COBB(i).CBBTra Then sgn = 1 : Exit Do
            If GSstrukt.CBbswF(i).BD.bs <> COBB(i).BD.bs Then sgn = 1 : Exit Do
            If GSstrukt.CBbswF(i).BD.Vrf <> COBB(i).BD.Vrf Then sgn = 1 : Exit Do
            If GSstrukt.CBbswF(i).BD.UFDtlBl <> COBB(i).BD.UFDtlBl Then sgn = 1 : Exit Do
            If GSstrukt.CBbswF(i).EStB <> COBB(i).EStB Then sgn = 1 : Exit Do
            If GSstrukt.CBbswF(i).altStB <> COBB(i).altStB Then sgn = 1 : Exit Do
            If GSstrukt.CBbswF(i).StrAnz <> COBB(i).StrAnz Then sgn = 1 : Exit Do

            If GSstrukt.CBbswF(i).Bid <> COBB(i).Bid Then sgn = 2 : Exit Do
            If GSstrukt.CBbswF(i).Ask <> COBB(i).Ask Then sgn = 2 : Exit Do

            If GSstrukt.CBbswF(i).BD.ges <> COBB(i).BD.ges Then sgn = 1 : Exit Do
            If GSstrukt.CBbswF(i).BD.Bzvh <> COBB(i).BD.Bzvh Then sgn = 1 : Exit Do

CBSwm:

            i += 1
        Loop

Allaus:
        ' When sgn is 0, nothing changed, and CBAusg is not called at all.
        If sgn = 1 Then
            CBAusg("a")
        ElseIf sgn = 2 Then
            CBAusg("i")
        End If

        DatenAktual.Interval = 2000
        DatenAktual.Start()

        Datenakt = 0

    End Sub


    Private Sub LHlpUst_Click(sender As Object, e As EventArgs) Handles LHlpUst.Click
        DHlpMw()
    End Sub

    Private Sub CMBHelp_Click(sender As Object, e As EventArgs) Handles CMBHelp.Click
        ' Resets the hover colour before opening the help page, so the label does not stay
        ' highlighted.
        CMBHelp.ForeColor = Vsf
        DirectHelpstX("Combo.html")
    End Sub
    Private Sub CMBHelp_MouseEnter(sender As Object, e As EventArgs) Handles CMBHelp.MouseEnter
        CMBHelp.ForeColor = Vfbr
    End Sub
    Private Sub CMBHelp_MouseLeave(sender As Object, e As EventArgs) Handles CMBHelp.MouseLeave
        CMBHelp.ForeColor = Vsf
    End Sub

    Private Sub RBGTC_Click(sender As System.Object, e As System.EventArgs) Handles RBGTC.Click
        ' RBGTCDAY is 1 for RBGTC and 0 for RBDAY; the two buttons are kept mutually exclusive by
        ' hand.
        RBGTCDAY = 1
        RBGTC.Checked = True
        RBDAY.Checked = False
    End Sub

    Private Sub RBDAY_Click(sender As System.Object, e As System.EventArgs) Handles RBDAY.Click
        RBGTCDAY = 0
        RBGTC.Checked = False
        RBDAY.Checked = True
    End Sub

    Private Sub CMBrealt_Click(sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CMBrealt.Click

        ' The click is ignored while CMBRealtFl is already "a". The left button sets ZtAPIFlag to
        ' "i", and any other button sets it to "a".
        If Not CMBRealtFl = "a" Then
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ZtAPIFlag = "i"
            Else
                ZtAPIFlag = "a"
            End If
            CMBRealtFl = "a"
            Tastentimer.Start()
            CMBrealt.Image = HFStart.COMBOgoR
            CMBrealt.ForeColor = Bgw
            ' Order matters: ApiFwI runs first, then the API input call, and WaitAPI is cleared
            ' only after that call returns.
            fmStrategie.ApiFwI()
            Eingb.Eingabe("K", 0, "API", "DATENEINGABE", "")
            fmStrategie.WaitAPI = 0
        End If
    End Sub

    Private Sub CMBrealt_MouseEnter(sender As Object, e As EventArgs) Handles CMBrealt.MouseEnter
        Dim X, Y As Integer

        X = CMBrealt.Location.X
        Y = CMBrealt.Location.Y
        ' Shows tooltip 93 at the button's position. The hover image is applied only while the
        ' button is not active, so the active image stays in place.
        FormToolTipCombo.TTa(93, X, Y)

        If Not CMBRealtFl = "a" Then
            CMBrealt.Image = HFStart.COMBOhooverR
            CMBrealt.ForeColor = Vfbr
        End If

    End Sub

    Private Sub CMBrealt_MouseLeave(sender As Object, e As EventArgs) Handles CMBrealt.MouseLeave
        FormToolTipCombo.FormToolTipCl()

        If Not CMBRealtFl = "a" Then
            ' Restores the normal image only when the button is not active; the same pattern is
            ' used by the other buttons below.
            CMBrealt.Image = HFStart.SmT_normalR
            CMBrealt.ForeColor = Vfbr
        End If


    End Sub


    Private Sub CMBRes_Click(sender As System.Object, e As System.EventArgs) Handles CMBRes.Click
        Dim i As Integer

        ' Stops the comparison timer so that a tick cannot run while the reset rewrites the altSt
        ' fields.
        DatenAktual.Stop()
        CMBresFl = "a"
        Datenakt = 0
        CBaltStO = ""
        CBaltStB = ""
        ' Both strings start with a leading "0;" entry, and the loops append one entry per row.
        CBaltStO = "0;"
        CBaltStB = "0;"

        ' lesen der Aus xxxyyyy gesetzten Strategienummer 
        ' übertragung in Ltzt Filterfelder


        ' lesen der Aus xxxyyyy gesetzten Strategienummer 

        i = 1
        ' In mode "o", each row's altStO is set to 0 and "0;" is appended. In mode "c", each row's
        ' altStO takes its EStO value and that value is appended. For example, in "c" mode with
        ' EStO = 5 in row 1 and 0 elsewhere, CBaltStO becomes "0;5;0;…" with 17 entries. If CocFl
        ' is neither value, the string stays "0;".
        Do While i <= 16

            ' CBOptionstrategie

            If CocFl = "o" Then
                CBaltStO += "0;"
                GSstrukt.CBoptF(i).altStO = 0
            End If

            If CocFl = "c" Then
                CBaltStO = CBaltStO & CStr(GSstrukt.CBoptF(i).EStO) & ";"
                GSstrukt.CBoptF(i).altStO = GSstrukt.CBoptF(i).EStO
            End If
            i += 1
        Loop

        i = 1
        ' Applies the same rule to the two base rows through altStB and EStB.
        Do While i <= 2

            ' CBBasistrategie
            If CocFl = "o" Then
                CBaltStB += "0;"
                GSstrukt.CBbswF(i).altStB = 0
            End If

            If CocFl = "c" Then
                CBaltStB = CBaltStB & CStr(GSstrukt.CBbswF(i).EStB) & ";"
                GSstrukt.CBbswF(i).altStB = GSstrukt.CBbswF(i).EStB
            End If
            i += 1
        Loop

        ' Strategien anzahl bereinigen
        KtrktAnzLes()
        ' Refreshes the counts and prices after altSt changes, so the next tick compares against
        ' the state after the reset.
        BidAskLes()

        CMBwrFl = "i"


        CMBresFl = "a"
        Tastentimer.Start()
        CMBRes.Image = HFStart.COMBOgoR
        CMBRes.ForeColor = Bgw

        ' The timer restarts before the output, so the next comparison pass begins 2000 ms after
        ' the reset.
        DatenAktual.Interval = 2000
        DatenAktual.Start()

        CBAusg("a")

    End Sub

    Private Sub CMBRes_MouseEnter(sender As Object, e As EventArgs) Handles CMBRes.MouseEnter
        Dim X, Y As Integer

        X = CMBRes.Location.X
        Y = CMBRes.Location.Y

        FormToolTipCombo.TTa(83, X, Y)

        If Not CMBresFl = "a" Then
            CMBRes.Image = HFStart.COMBOhooverR
            CMBRes.ForeColor = Vfbr
        End If
    End Sub

    Private Sub CMBRes_MouseLeave(sender As Object, e As EventArgs) Handles CMBRes.MouseLeave
        FormToolTipCombo.FormToolTipCl()
        If Not CMBresFl = "a" Then
            CMBRes.Image = HFStart.SmT_normalR
            CMBRes.ForeColor = Vfbr
        End If
    End Sub

    Private Sub CMBsend_Click(sender As System.Object, e As System.EventArgs) Handles CMBsend.Click

        ' Runs only when not already active; the timer is stopped so that no change check runs
        ' during the send.
        If Not CMBsendFl = "a" Then

            CMBsendFl = "a"
            DatenAktual.Stop()

            Tastentimer.Start()
            CMBsend.Image = HFStart.COMBOgoR
            CMBsend.ForeColor = Bgw

            ' When RegKfA is "D", the TAPI_90 message is shown and nothing is sent; CMBorgsFl
            ' becomes "i" and the timer is restarted before returning.
            If RegKfA = "D" Then

                Msgbtxt = TAPI_90
                StepMsg.StepMsgT()

                CBPt.Refresh()
                CMBorgsFl = "i"
                DatenAktual.Start()
                Return
            End If

            ' A "FEHLER" result shows TCo_19 in the info label and sets CMBorgsFl to "i"; only a
            ' successful send sets it to "a". The timer is restarted on all three paths.
            If SendOutput() = "FEHLER" Then
                CMBInfo.Text = TCo_19
                CBPt.Refresh()
                CMBorgsFl = "i"
                DatenAktual.Start()
                Return
            End If

            CBPt.Refresh()
            CMBorgsFl = "a"
            DatenAktual.Start()

        End If


    End Sub

    Private Sub CMBsend_MouseEnter(sender As Object, e As EventArgs) Handles CMBsend.MouseEnter
        Dim X, Y As Integer

        X = CMBsend.Location.X
        Y = CMBsend.Location.Y

        FormToolTipCombo.TTa(94, X, Y)

        If Not CMBsendFl = "a" Then
            CMBsend.Image = HFStart.COMBOhooverR
            CMBsend.ForeColor = Vfbr
        End If
    End Sub

    Private Sub CMBsend_MouseLeave(sender As Object, e As EventArgs) Handles CMBsend.MouseLeave
        FormToolTipCombo.FormToolTipCl()
        If Not CMBsendFl = "a" Then
            CMBsend.Image = HFStart.SmT_normalR
            CMBsend.ForeColor = Vfbr
        End If
    End Sub
    Private Sub CMBInfo_Click(sender As System.Object, e As System.EventArgs) Handles CMBInfo.Click
        ' Clicking the info label forces a full structural output.
        CBAusg("a")
    End Sub

    Private Sub CMBTB1_Click(sender As System.Object, e As System.EventArgs) Handles CMBTB1.Click
        ' Clicking clears the field and marks it as being edited (CMBwrFl = "a") until Enter is
        ' pressed.
        CMBTB1.Text = ""
        CMBwrFl = "a"
        CBAusg("i")
    End Sub


    Private Sub CMBTB1_KeyDown(sender As Object, e As KeyEventArgs) Handles CMBTB1.KeyDown
        ' Every key marks the field as being edited; only Enter sets CMBwrFl back to "i" and takes
        ' the value.
        CMBwrFl = "a"
        If e.KeyCode = Keys.Enter Then
            CMBwrFl = "i"
            Dim cbtbl As String
            ' The tolerant parse returns an empty string for unusable input, and in that case
            ' CBSps keeps its previous value. Otherwise the absolute value is stored; for example,
            ' if Vals gives -3, CBSps becomes 3.
            cbtbl = Eingb.Eingabezahltolerant(CMBTB1.Text)
            If Not cbtbl = "" Then
                CBSps = Math.Abs(Vals(cbtbl))
            End If

            ' SuppressKeyPress keeps the Enter key out of the text box, and focus moves away so
            ' that the next keystroke does not re-enter edit mode.
            e.SuppressKeyPress = True
            LAnzT1.Focus()
        End If
        CBAusg("i")
    End Sub


    Private Sub CMBop_Click(sender As System.Object, e As System.EventArgs) Handles CMBop.Click
        ' Switching to mode "o" triggers a full output only on an actual change; clicking the
        ' active mode again does nothing.
        If Not CocFl = "o" Then
            CocFl = "o"
            CBAusg("a")
        End If
    End Sub

    Private Sub CMBop_MouseEnter(sender As Object, e As EventArgs) Handles CMBop.MouseEnter
        Dim X, Y As Integer

        X = CMBop.Location.X
        Y = CMBop.Location.Y

        FormToolTipCombo.TTa(86, X, Y)

        If Not CocFl = "o" Then
            CMBop.Image = HFStart.COMBOhooverR
            CMBop.ForeColor = Vfbr
        End If
    End Sub

    Private Sub CMBop_MouseLeave(sender As Object, e As EventArgs) Handles CMBop.MouseLeave
        FormToolTipCombo.FormToolTipCl()


        If Not CocFl = "o" Then
            CMBop.Image = HFStart.SmT_normalR
            CMBop.ForeColor = Vfbr
        End If



    End Sub

    Private Sub CMBcl_Click(sender As System.Object, e As System.EventArgs) Handles CMBcl.Click

        ' Applies the same rule for mode "c".
        If Not CocFl = "c" Then
            CocFl = "c"
            CBAusg("a")
        End If

    End Sub

    Private Sub CMBcl_MouseEnter(sender As Object, e As EventArgs) Handles CMBcl.MouseEnter
        Dim X, Y As Integer

        X = CMBcl.Location.X
        Y = CMBcl.Location.Y

        FormToolTipCombo.TTa(87, X, Y)
        If Not CocFl = "c" Then
            CMBcl.Image = HFStart.COMBOhooverR
            CMBcl.ForeColor = Vfbr
        End If
    End Sub

    Private Sub CMBcl_MouseLeave(sender As Object, e As EventArgs) Handles CMBcl.MouseLeave
        FormToolTipCombo.FormToolTipCl()

        If Not CocFl = "c" Then
            CMBcl.Image = HFStart.SmT_normalR
            CMBcl.ForeColor = Vfbr
        End If

    End Sub


    ''' <summary>
    ''' One handler serves all 16 option labels and both base labels, and picks the label by the
    ''' sender's name, which is late-bound under Option Strict Off. The hover image is applied only
    ''' when the matching row's CBTra or CBBTra is "i". Any other state leaves the label's current
    ''' image unchanged.
    ''' </summary>
    Private Sub CT1_MouseEnter(sender As Object, e As EventArgs) Handles CT16.MouseEnter, CT9.MouseEnter, CT8.MouseEnter, CT7.MouseEnter, CT6.MouseEnter, CT5.MouseEnter, CT4.MouseEnter, CT3.MouseEnter, CT2.MouseEnter, CT15.MouseEnter, CT14.MouseEnter, CT13.MouseEnter, CT12.MouseEnter, CT11.MouseEnter, CT10.MouseEnter, CT1.MouseEnter, CBT2.MouseEnter, CBT1.MouseEnter
        Dim Lname As String
        Lname = sender.name.ToString
        If (Lname = "CT1") And (GSstrukt.CBoptF(1).CBTra = "i") Then
            CT1.Image = HFStart.SMT_hooverR
            CT1.ForeColor = Vfbr
        End If
        If Lname = "CT2" And (GSstrukt.CBoptF(2).CBTra = "i") Then
            CT2.Image = HFStart.SMT_hooverR
            CT2.ForeColor = Vfbr
        End If
        If Lname = "CT3" And (GSstrukt.CBoptF(3).CBTra = "i") Then
            CT3.Image = HFStart.SMT_hooverR
            CT3.ForeColor = Vfbr
        End If
        If Lname = "CT4" And (GSstrukt.CBoptF(4).CBTra = "i") Then
            CT4.Image = HFStart.SMT_hooverR
            CT4.ForeColor = Vfbr
        End If
        If Lname = "CT5" And (GSstrukt.CBoptF(5).CBTra = "i") Then
            CT5.Image = HFStart.SMT_hooverR
            CT5.ForeColor = Vfbr
        End If
        If Lname = "CT6" And (GSstrukt.CBoptF(6).CBTra = "i") Then
            CT6.Image = HFStart.SMT_hooverR
            CT6.ForeColor = Vfbr
        End If
        If Lname = "CT7" And (GSstrukt.CBoptF(7).CBTra = "i") Then
            CT7.Image = HFStart.SMT_hooverR
            CT7.ForeColor = Vfbr
        End If
        If Lname = "CT8" And (GSstrukt.CBoptF(8).CBTra = "i") Then
            CT8.Image = HFStart.SMT_hooverR
            CT8.ForeColor = Vfbr
        End If
        If Lname = "CT9" And (GSstrukt.CBoptF(9).CBTra = "i") Then
            CT9.Image = HFStart.SMT_hooverR
            CT9.ForeColor = Vfbr
        End If
        If Lname = "CT10" And (GSstrukt.CBoptF(10).CBTra = "i") Then
            CT10.Image = HFStart.SMT_hooverR
            CT10.ForeColor = Vfbr
        End If
        If Lname = "CT11" And (GSstrukt.CBoptF(11).CBTra = "i") Then
            CT11.Image = HFStart.SMT_hooverR
            CT11.ForeColor = Vfbr
        End If
        If Lname = "CT12" And (GSstrukt.CBoptF(12).CBTra = "i") Then
            CT12.Image = HFStart.SMT_hooverR
            CT12.ForeColor = Vfbr
        End If
        If Lname = "CT13" And (GSstrukt.CBoptF(13).CBTra = "i") Then
            CT13.Image = HFStart.SMT_hooverR
            CT13.ForeColor = Vfbr
        End If
        If Lname = "CT14" And (GSstrukt.CBoptF(14).CBTra = "i") Then
            CT14.Image = HFStart.SMT_hooverR
            CT14.ForeColor = Vfbr
        End If
        If Lname = "CT15" And (GSstrukt.CBoptF(15).CBTra = "i") Then
            CT15.Image = HFStart.SMT_hooverR
            CT15.ForeColor = Vfbr
        End If
        If Lname = "CT16" And (GSstrukt.CBoptF(16).CBTra = "i") Then
            CT16.Image = HFStart.SMT_hooverR
            CT16.ForeColor = Vfbr
        End If

        If (Lname = "CBT1") And (GSstrukt.CBbswF(1).CBBTra = "i") Then
            CBT1.Image = HFStart.SMT_hooverR
            CBT1.ForeColor = Vfbr
        End If
        If Lname = "CBT2" And (GSstrukt.CBbswF(2).CBBTra = "i") Then
            CBT2.Image = HFStart.SMT_hooverR
            CBT2.ForeColor = Vfbr
        End If
    End Sub


#End Region

End Class
