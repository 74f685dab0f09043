Partial Public Class FrmCMBO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Tiles CT1..CT16 and CBT1..CBT2: a leg without contracts (CBGai "i") shows the inaktiv image,
    ''' a selected leg (CBTra "a") the aktiv image, every other the normal one. The hover handlers
    ''' change only unselected tiles, so the selection stays visible.
    ''' </summary>
    Private Sub ButtonsSiUs()
        Dim i As Integer, Ga, Tr As Char, L As Label
        For i = 1 To 18
            If i <= 16 Then
                L = Controls("CT" & i) : Ga = CBoptF(i).CBGai : Tr = CBoptF(i).CBTra
            Else
                L = Controls("CBT" & (i - 16)) : Ga = CBbswF(i - 16).CBBGai : Tr = CBbswF(i - 16).CBBTra
            End If
            If Ga = "i" Then
                L.Image = HFStart.SMT_inaktivR : L.ForeColor = Vfbr
            ElseIf Tr = "a" Then
                L.Image = HFStart.SMT_aktivR : L.ForeColor = Bgw
            Else
                L.Image = HFStart.SmT_normalR : L.ForeColor = Vfbr
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Transfers a released order (Erg 3) into the fine-adjustment column. The limit lies
    ''' CMBLimP % of the way from bid to ask and is rounded to the tick Incr; SendOutput sends it.
    ''' Below are the order text and the account movement at that limit for Anzg units (debit
    ''' negative when opening) with the fees for the contracts AnzAK of Anz units.
    ''' </summary>
    Private Sub FrgbUebtrgn(ByRef A As AErg)
        If A.Anz < 1 Then Exit Sub
        A.Limit = A.Bi + (A.Te - A.Bi) * A.CMBLimP / 100
        If A.Incr > 0 Then A.Limit = CSng(Math.Round(A.Limit / A.Incr) * A.Incr)
        LBidZl1.Text = ZlFtL(A.Bi) : LAskZl1.Text = ZlFtL(A.Te) : LBAZl1.Text = ZlFtL(A.Limit)
        TrBr.Value = Math.Max(0, Math.Min(100, CInt(A.CMBLimP)))
        AnzUD.Value = Math.Min(A.Anzg, AnzUD.Maximum) : altKaes = CInt(AnzUD.Value)
        CMBLKto.Text = If(A.bs = "b", TCo_17a, TCo_17b) & If(A.EC = "C", TCo_17c, "") & A.Anzg & " " & TCo_20g
        Dim Bw As Single = (A.GBi + (A.GTe - A.GBi) * A.CMBLimP / 100) * A.Anzg / A.Anz
        CMBKbB.Text = ZlFt(If(CocFl = "o", -Bw, Bw))
        CMBKbS.Text = ZlFt(-CBSps * A.AnzAK * A.Anzg / A.Anz)
    End Sub

    ''' <summary>
    ''' "a": the order is released and the send button shows; "i": it is hidden. OFrgai keeps the
    ''' state.
    ''' </summary>
    Private Sub AusgSend(ByVal ch As Char)
        OFrgai = ch
        CMBsend.Visible = (ch = "a")
    End Sub

    ''' <summary>
    ''' The count typed into AnzUD, from 1 to Anz (the full open amount). Anything else returns the
    ''' last count shown, altKaes.
    ''' </summary>
    Private Function KAEs() As Integer
        Dim k As Integer = CInt(AnzUD.Value)
        If k < 1 Or k > AErgG.Anz Then Return altKaes
        altKaes = k
        Return k
    End Function
End Class
