' Fills and runs a borderless combination-order window: on the first Load after a close it fades
' the form in, copies the 16 option legs and 2 underlying legs from shared arrays into the CBoptF
' and CBbswF records with their quantities and bid/ask prices, and then calls CBAusg. COMBOFl is
' the shared flag that decides whether Load does this setup: Load moves it from "n" to "a", and
' the close button and FormClosed set it back to "n". KtrktAnzLes runs before BidAskLes and
' CBAusg, so the leg records are filled before prices are added and output runs. Timers drive the
' fade-in, a refresh every 5 seconds and a one-shot reset of the button states.
Option Strict Off
Option Explicit On
Imports System.Math
Imports OptBrchngn

Partial Public Class FrmCMBO
    Inherits System.Windows.Forms.Form

    Private Sub FrmCMBO_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Zllbl.Text = AnzOTs
        Me.Text = AnzOTs & "  " & Me.Text
        ' Places the form 523 units, scaled by DPISkF, to the right of XForm1 at the same height
        ' YForm1.
        Location = New Point(XForm1 + CInt(523 * DPISkF), YForm1 + 0)
        ' The setup runs only when COMBOFl is "n", so a Load while it is already "a" keeps the
        ' existing leg data.
        If COMBOFl = "n" Then
            COMBOFl = "a"
            Refresh()
            ' einbl starts at 1 so that the fade opacity, einbl - 1, begins at 0.
            einbl = 1
            THFSt.Interval = 5
            THFSt.Start()
            Opacity = 0
            Tastentimer.Interval = 500

            Dim I1 As Integer
            ' Every leg starts with CBTra "i"; KtrktAnzLes only sets "i" again for inactive legs,
            ' so after it all CBTra values are still "i".
            For I1 = 1 To 16
                CBoptF(I1).CBTra = "i"
            Next I1
            For I1 = 1 To 2
                CBbswF(I1).CBBTra = "i"
            Next I1
            Call KtrktAnzLes()
            Call BidAskLes()
            For I1 = 1 To 16
                CBTra(I1) = "i"
            Next I1
            For I1 = 1 To 2
                CBBTra(I1) = "i"
            Next I1
            CocFl = "e"
            Call CBAusg("a")
        End If
        ' RBGTCDAY of 0 selects DAY, and any other value selects GTC.
        If RBGTCDAY = 0 Then
            RBGTC.Checked = False : RBDAY.Checked = True
        Else
            RBGTC.Checked = True : RBDAY.Checked = False
        End If
        Call ReadOrderRouting()
        Call UndrlUmstellen()
        Call DHlpMwFa()
        DatenAktual.Interval = 5000
        DatenAktual.Start()
    End Sub 'FrmCMBO_Load
    Private Sub THFSt_Tick(ByVal sender As System.Object, ByVal e As EventArgs) Handles THFSt.Tick
        ' Fade-in: each tick multiplies einbl by 1.02, so from 1 it takes about 36 ticks to pass
        ' 2, and the next tick then fixes the opacity at 1 and stops the timer.
        If einbl < 2.9 Then
            If einbl >= 2 And einbl < 2.9 Then
                ' Setting einbl to 3.5 puts it above 2.9, so any later tick leaves the opacity
                ' alone.
                Me.Opacity = 1 : einbl = 3.5 : THFSt.Interval = 10000
                THFSt.Stop()
            Else
                einbl = einbl * 1.02
                Me.Opacity = einbl - 1 : THFSt.Interval = 5
            End If
        End If
    End Sub 'THFSt_Tick
    Private Sub FrmCMBO_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Resetting COMBOFl makes the next Load run the full setup again.
        COMBOFl = "n"
        Tastentimer.Stop() : Tastentimer.Dispose() : DatenAktual.Stop() : DatenAktual.Dispose() : Datenakt = 0 : Call Ausg()
        fmStrategie.OrdmB.Image = HFStart.Trade_Button_F1_normalR : fmStrategie.OrdmB.ForeColor = Vsf
    End Sub 'FrmCMBO_FormClosed
    Private Sub CKClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FCMBClose.Click 'Close Form
        COMBOFl = "n"
        Me.Close()
    End Sub 'CKClose_Click
    Private Sub CKClose_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FCMBClose.MouseEnter
        FCMBClose.BackgroundImage = My.Resources.C2
    End Sub 'CKClose_MouseEnter
    Private Sub CKClose_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FCMBClose.MouseLeave
        FCMBClose.BackgroundImage = My.Resources.C1
    End Sub 'CKClose_MouseLeave
    Private Sub CKMiniM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FCMBMiniM.Click 'Minimize Form
        Me.WindowState = FormWindowState.Minimized
    End Sub 'CKMiniM_Click
    Private Sub CKMiniM_MouseEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FCMBMiniM.MouseEnter
        FCMBMiniM.BackgroundImage = My.Resources.M2
    End Sub 'CKMiniM_MouseEnter
    Private Sub CKMiniM_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FCMBMiniM.MouseLeave
        FCMBMiniM.BackgroundImage = My.Resources.M1
    End Sub 'CKMiniM_MouseLeave

    ''' <summary>
    ''' A maximize request is turned back into Normal, so the borderless form keeps its size; only
    ''' the minimized state gets a tool-window border.
    ''' </summary>
    Private Sub fmStrategie_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Or Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
            Me.FormBorderStyle = FormBorderStyle.None
        End If
    End Sub 'fmStrategie_SizeChanged
    '‐------Begin Move Form without Border----------------------
    Private Sub Me_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        FensterBewegen = True
        differencePoint = e.Location
    End Sub 'Me_MouseDown
    Private Sub Me_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ''MoveForm
        If (FensterBewegen) Then
            ' The form moves by however far the mouse has moved from the press point, e.g.
            ' Location.X 100, pressed at X 20, mouse now at X 30 gives a new X of 110.
            Me.Location = New Point((Me.Location.X - differencePoint.X + e.X), (Me.Location.Y - differencePoint.Y + e.Y))
        End If
    End Sub 'Me_MouseMove
    Private Sub Me_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        FensterBewegen = False
    End Sub 'Me_MouseUp
    '‐------End Move Form without Border----------------------

    Private Sub Tastentimer_Tick(sender As Object, e As EventArgs) Handles Tastentimer.Tick
        ' One-shot: the timer stops on its first tick and resets the result, realtime and, if
        ' active, send buttons to the stop state.
        Tastentimer.Stop()
        CMBresFl = "i" : CMBRes.Image = HFStart.COMBOstopR : CMBRes.ForeColor = Vfbr
        CMBRealtFl = "i" : CMBrealt.Image = HFStart.COMBOstopR : CMBrealt.ForeColor = Vfbr
        If CMBsendFl = "a" Then
            CMBsendFl = "i" : CMBsend.Image = HFStart.COMBOstopR : CMBsend.ForeColor = Vfbr : CMBsend.Visible = False
        End If
    End Sub 'Tastentimer_Tick
    Private Sub KtrktAnzLes()
        Dim I1 As Integer : Dim helpPa() As String = Nothing : Dim altS As String
        For I1 = 1 To 16
            CBoptF(I1).CBGai = ETra(I1)
            If EKA(I1) <= 0 Then CBoptF(I1).CBGai = "i"
            ' In this single-line If, the Else part covers both statements, so an inactive leg
            ' gets quantity 0 and CBTra "i".
            If CBoptF(I1).CBGai = "a" Then CBoptF(I1).EStO = EKA(I1) Else CBoptF(I1).EStO = 0 : CBoptF(I1).CBTra = "i"
            CBoptF(I1).altStO = 0 : CBoptF(I1).StrAnz = 0 : CBoptF(I1).OD = OpzinStrukt(I1) : CBoptF(I1).OZnr = I1
        Next I1

        For I1 = 1 To 2
            CBbswF(I1).CBBGai = EBTra(I1)
            If EBKA(I1) <= 0 Then CBbswF(I1).CBBGai = "i"
            If CBbswF(I1).CBBGai = "a" Then CBbswF(I1).EStB = EBKA(I1) Else CBbswF(I1).EStB = 0 : CBbswF(I1).CBBTra = "i"
            CBbswF(I1).altStB = 0 : CBbswF(I1).StrAnz = 0 : CBbswF(I1).BD = BwzinStrukt(I1)
            ' Mid takes characters 3 and 4 of UFDtlBl as a two-character code.
            altS = CBbswF(I1).BD.UFDtlBl : altS = Mid(altS, 3, 2)
            If altS = "E_" Or altS = "C_" Or altS = "A_" Then
                ' For these codes the multiplier is folded into the quantity, e.g. EBKA 2 and
                ' EBBzvh 100 give Ka and EStB 200, with Bzvh set to 1.
                CBbswF(I1).BD.Ka = EBKA(I1) * CInt(EBBzvh(I1)) : CBbswF(I1).EStB = EBKA(I1) * CInt(EBBzvh(I1)) : CBbswF(I1).BD.Bzvh = 1
            End If
            CBbswF(I1).BZnr = I1
        Next I1
        If CBaltStO = "" And CBaltStB = "" Then Exit Sub
        If CBaltStO <> "" Then
            helpPa = Split(CBaltStO, ";")
            ' With fewer than 16 fields the Sub exits here, which also skips the CBaltStB part.
            If helpPa.Length < 16 Then Exit Sub
            For I1 = 1 To 16  'K_Ktrkte
                ' Fields are read from index 1, so field 0 is ignored. Only legs with ETra "a"
                ' take a value, checked on ETra rather than on CBGai.
                If I1 < helpPa.Length AndAlso ETra(I1) = "a" Then CBoptF(I1).altStO = Vali(helpPa(I1))
            Next I1
        End If
        If CBaltStB <> "" Then
            helpPa = Split(CBaltStB, ";")
            ' E.g. "x;5" has length 2, so leg 1 gets Vali("5") and leg 2 is skipped by the length
            ' check.
            If helpPa.Length < 2 Then Exit Sub
            For I1 = 1 To 2 'K_Basiswerte
                If I1 < helpPa.Length AndAlso EBTra(I1) = "a" Then CBbswF(I1).altStB = Vali(helpPa(I1))
            Next I1
        End If
    End Sub 'KtrktAnzLes

    Private Sub BidAskLes()
        Dim IK As Integer
        ' When EXAPIVd is "i", bid and ask are both set to the stored price, giving a zero spread.
        ' Otherwise the quotes come from the APIOawx and APIBawx records.
        If EXAPIVd = "i"c Then
            For IK = 1 To 16
                ' Legs with ETra "i" get 0 for bid and ask in both branches.
                If ETra(IK) = "i" Then CBoptF(IK).Bid = 0 : CBoptF(IK).Ask = 0 Else CBoptF(IK).Bid = EPr(IK) : CBoptF(IK).Ask = EPr(IK)
            Next IK
            For IK = 1 To 2
                If EBTra(IK) = "i" Then CBbswF(IK).Bid = 0 : CBbswF(IK).Ask = 0 Else CBbswF(IK).Bid = EBKU(IK) : CBbswF(IK).Ask = EBKU(IK)
            Next IK
        Else
            For IK = 1 To 16
                If ETra(IK) = "i" Then CBoptF(IK).Bid = 0 : CBoptF(IK).Ask = 0 Else CBoptF(IK).Bid = APIOawx(IK).OBid : CBoptF(IK).Ask = APIOawx(IK).OAsk
            Next IK
            For IK = 1 To 2
                If EBTra(IK) = "i" Then CBbswF(IK).Bid = 0 : CBbswF(IK).Ask = 0 Else CBbswF(IK).Bid = APIBawx(IK).Ubid : CBbswF(IK).Ask = APIBawx(IK).Uask
            Next IK
        End If

    End Sub 'BidAskLes

End Class 'FrmCMBO
