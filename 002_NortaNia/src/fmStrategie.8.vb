' Handles the mouse events of a strategy form: combo boxes that clear themselves when pressed,
' buttons that show a hover image and tooltip and start actions through Eingabe, and drag-and-drop
' among sixteen trade buttons that moves or copies an option row across the E* parallel arrays.
' Two timers poll files: each compares a file's LastWriteTime with a stored baseline and reads the
' file again when it changes. Launch buttons set a Glvar flag to "a", and Tastentimer_Tick clears
' it, so a second click made before the timer fires is ignored. ApiFwI and AdvFwI must set the
' watched file name and the baseline before their tick handlers run, because the ticks only
' compare against that baseline.
Partial Public Class fmStrategie
    Inherits System.Windows.Forms.Form

    '---- File Watcher ------------------------
    '-------------------------------

    Private Sub CBKontraktwert1_MouseDown(sender As Object, e As MouseEventArgs) Handles CBKontraktwert2.MouseDown, CBKontraktwert1.MouseDown
        ' One handler serves both boxes and tells them apart by the sender's control name, read
        ' through late binding, so renaming a control stops its box from being cleared.
        Dim you As String
        you = sender.name.ToString
        If (you = "CBKontraktwert1") Then
            CBKontraktwert1.Text = ""
        End If
        If (you = "CBKontraktwert2") Then
            ' The second box keeps its text only when both flags equal 1; for example, EAuserlb =
            ' 1 with EAusuebg = 0 still clears it.
            If (Not (Glvar.EAuserlb = 1 And Glvar.EAusuebg = 1)) Then
                CBKontraktwert2.Text = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same name-based dispatch as the contract-value boxes, with no extra condition.
    ''' </summary>
    Private Sub CBLfzt1_MouseDown(sender As Object, e As MouseEventArgs) Handles CBLfzt1.MouseDown, CBLfzt2.MouseDown
        Dim you As String
        you = sender.name.ToString
        If (you = "CBLfzt1") Then
            CBLfzt1.Text = ""
        End If
        If (you = "CBLfzt2") Then
            CBLfzt2.Text = ""
        End If
    End Sub


    ''' <summary>
    ''' Same pattern again for the two interest boxes.
    ''' </summary>
    Private Sub CBZins1_MouseDown(sender As Object, e As MouseEventArgs) Handles CBZins1.MouseDown, CBZins2.MouseDown
        Dim you As String
        you = sender.name.ToString
        If (you = "CBZins1") Then
            CBZins1.Text = ""
        End If
        If (you = "CBZins2") Then
            CBZins2.Text = ""
        End If
    End Sub


    Private Sub LHlpUst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LHlpUst.Click
        IORtn.DHlpMw()
    End Sub

    ''' <summary>
    ''' The mode is chosen by Glvar.Updvbi: when True, a click sends a "COMBO" entry for row 1;
    ''' otherwise it starts the order module once per Tastentimer cycle.
    ''' </summary>
    Private Sub OrdmB_Click(sender As Object, e As EventArgs) Handles OrdmB.Click
        If Glvar.Updvbi = True Then
            Eingabe("K", 1, "COMBO", "0", "")
        Else
            ' OrdmFl "a" means the start is pending; repeat clicks return here until
            ' Tastentimer_Tick sets the flag back to "i", so the start entry is not sent twice.
            If Glvar.OrdmFl = "a" Then Exit Sub
            Glvar.OrdmFl = "a"
            ' Ausg redraws with the new flag, the timer is armed to clear it, and DoEvents handles
            ' pending window messages such as the repaint before Eingabe runs.
            Ausg()
            Tastentimer.Start()
            Application.DoEvents()
            Eingabe("K", 0, "Ordermodul", "Start", "")
        End If
    End Sub

    ''' <summary>
    ''' In Updvbi mode tooltip 25 is always shown, but the hover colours are applied only when RegZM
    ''' is not 2 and COMBOFl is not "a"; in the other mode nothing is shown while the module flag is
    ''' "u" or "a".
    ''' </summary>
    Private Sub OrdmB_MouseEnter(sender As Object, e As EventArgs) Handles OrdmB.MouseEnter
        If Glvar.Updvbi = True Then
            Dim X = OrdmB.Location.X
            ' The tooltip is placed 50 pixels above the button's top-left corner; a button at
            ' (300, 120) puts it at (300, 70).
            Dim Y = OrdmB.Location.Y - 50
            FormToolTip.TTa(25, X, Y)
            If Glvar.RegZM <> 2 Then
                If Glvar.COMBOFl <> "a" Then
                    OrdmB.Image = HFStart.Trade_Button_F1_hooverR
                    OrdmB.ForeColor = Glvar.Vsf
                End If
            End If
        Else
            If Glvar.OrdmFl = "u" Or Glvar.OrdmFl = "a" Then Exit Sub
            OrdmB.Image = HFStart.Trade_Button_F1_hooverR
            Dim X = OrdmB.Location.X
            Dim Y = OrdmB.Location.Y - 50
            FormToolTip.TTa(29, X, Y)
        End If
    End Sub

    ''' <summary>
    ''' The image is reset under the same RegZM/COMBOFl conditions as on enter; the other branch
    ''' does not reset the image itself and calls Ausg instead.
    ''' </summary>
    Private Sub OrdmB_MouseLeave(sender As Object, e As EventArgs) Handles OrdmB.MouseLeave
        If Glvar.Updvbi = True Then
            FormToolTip.FormToolTipCl()
            If Glvar.RegZM <> 2 Then
                If Glvar.COMBOFl <> "a" Then
                    OrdmB.Image = HFStart.Trade_Button_F1_normalR
                    OrdmB.ForeColor = Glvar.Vsf
                End If
            End If
        Else
            Ausg()
            FormToolTip.FormToolTipCl()
        End If
    End Sub
    ''' <summary>
    ''' Same one-shot launch as the order button, guarded by AdvmFl and cleared by Tastentimer_Tick.
    ''' </summary>
    Private Sub AdvmB_Click(sender As Object, e As EventArgs) Handles AdvmB.Click
        If Glvar.AdvmFl = "a" Then Exit Sub
        Glvar.AdvmFl = "a"
        Ausg()
        Tastentimer.Start()
        Application.DoEvents()
        Eingabe("K", 0, "Advisor", "Start", "")
    End Sub
    ''' <summary>
    ''' While the advisor start is pending there is no hover image and no tooltip.
    ''' </summary>
    Private Sub AdvmB_MouseEnter(sender As Object, e As EventArgs) Handles AdvmB.MouseEnter
        If Glvar.AdvmFl = "a" Then Exit Sub
        AdvmB.Image = HFStart.Trade_Button_F1_hooverR
        Dim X = AdvmB.Location.X
        Dim Y = AdvmB.Location.Y - 50
        FormToolTip.TTa(30, X, Y)
    End Sub
    Private Sub AdvmB_MouseLeave(sender As Object, e As EventArgs) Handles AdvmB.MouseLeave
        Ausg()
        FormToolTip.FormToolTipCl()
    End Sub

    ''' <summary>
    ''' Left click sends "D" as the last argument of the resync entry and right click sends "S"; any
    ''' other button, such as the middle one, also sends "D".
    ''' </summary>
    Private Sub CKNsyn_Click(sender As Object, e As MouseEventArgs) Handles CKNsyn.MouseClick
        Dim merk As String = "D"
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            merk = "S"
        End If
        ' ENsyn stays "a" until Tastentimer_Tick sets it to "i"; unlike the module buttons,
        ' nothing here blocks a repeat click.
        Glvar.ENsyn = "a"
        Ausg()
        Tastentimer.Start()
        Eingabe("K", 1, "Neusynchronisation", " ", merk)
        ' Sets bits 2 and 32 (value 34) in GrSmARef; the OR keeps any bits already set, and "+ 0"
        ' adds nothing.
        Glvar.GrSmARef = Glvar.GrSmARef Or (2 + 32 + 0)
    End Sub

    Private Sub CKNsyn_MouseEnter(sender As Object, e As EventArgs) Handles CKNsyn.MouseEnter
        CKNsyn.Image = HFStart.Trade_Button_F1_hooverR
        Dim X = CKNsyn.Location.X
        Dim Y = CKNsyn.Location.Y - 50
        FormToolTip.TTa(32, X, Y)
    End Sub
    Private Sub CKNsyn_MouseLeave(sender As Object, e As EventArgs) Handles CKNsyn.MouseLeave
        Ausg()
        FormToolTip.FormToolTipCl()
    End Sub

    ''' <summary>
    ''' Same sequence as the resync button, without telling the mouse buttons apart.
    ''' </summary>
    Private Sub DynTgpk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DynTgpk.Click
        Glvar.DynTgpkFl = "a"
        Ausg()
        Tastentimer.Start()
        Eingabe("K", 1, "DynTagespaket", " ", "")
        Glvar.GrSmARef = Glvar.GrSmARef Or (2 + 32 + 0)
    End Sub
    Private Sub DynTgpk_MouseEnter(sender As Object, e As EventArgs) Handles DynTgpk.MouseEnter
        DynTgpk.Image = HFStart.Trade_Button_F1_hooverR
        Dim X = DynTgpk.Location.X
        Dim Y = DynTgpk.Location.Y - 50
        FormToolTip.TTa(33, X, Y)
    End Sub
    Private Sub DynTgpk_MouseLeave(sender As Object, e As EventArgs) Handles DynTgpk.MouseLeave
        Ausg()
        FormToolTip.FormToolTipCl()
    End Sub

    ''' <summary>
    ''' The row number comes from the control name: Mid(rf, 5, 2) takes the characters after "COSB",
    ''' so "COSB7" gives "7" and "COSB12" gives "12", and Val turns these into 7 and 12.
    ''' </summary>
    Private Sub COSB1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
   COSB15.Click, COSB16.Click, COSB14.Click, COSB13.Click, COSB12.Click, COSB11.Click, COSB10.Click, COSB9.Click, COSB8.Click, _
   COSB1.Click, COSB2.Click, COSB3.Click, COSB4.Click, COSB5.Click, COSB6.Click, COSB7.Click
        Dim rf As String = sender.name.ToString()
        Dim mrk As Integer = Val(Mid(rf, 5, 2))
        Eingabe("O", mrk, "Se", " ", "")
        Glvar.GrSmARef = Glvar.GrSmARef Or (2 + 32 + 0)
    End Sub
    Private Sub COTheta1_Click(ByVal sender As Object, e As EventArgs) Handles _
    COTheta15.Click, COTheta16.Click, COTheta14.Click, COTheta13.Click, COTheta12.Click, COTheta11.Click, COTheta10.Click, COTheta9.Click, COTheta8.Click, _
    COTheta1.Click, COTheta2.Click, COTheta3.Click, COTheta4.Click, COTheta5.Click, COTheta6.Click, COTheta7.Click

        ' "COTheta" is seven characters, so the number starts at position 8: "COTheta3" gives 3
        ' and "COTheta15" gives 15.
        Dim rf As String = sender.name.ToString()
        Dim mrk As Integer = Val(Mid(rf, 8, 2))
        Eingabe("O", mrk, "DBPreise", " ", "")
    End Sub
    ''' <summary>
    ''' Turns Glvar.Bghdt into strings with IORtn.DItS(…, 5) up to the first zero entry or 4999
    ''' entries, whichever comes first, and marks the end with an empty string. If Bghdt(0) is 0,
    ''' only W(0) = "" is set.
    ''' </summary>
    Private Function Hndlstasr() As String()
        Dim i As Integer
        Dim W(5001) As String
        i = 0
        While (Glvar.Bghdt(i) <> 0) And (i < 4999)
            W(i) = IORtn.DItS(Glvar.Bghdt(i), 5)
            i += 1
        End While
        W(i) = ""
        Hndlstasr = W
    End Function
    ''' <summary>
    ''' Loads the daily series for hdt through Stinit.EztaTsta using the current instrument globals.
    ''' The returned text is checked only for "No Data".
    ''' </summary>
    Private Function Verfasr(hdt As Integer, Typ As Char) As String()
        Dim i As Integer
        Dim rtix As String
        Dim W(5001) As String
        i = 0
        ''*****************************************************************************************************
        ''*****************************************************************************************************
        ''Aufrufen der geforderten historischen Tageszeitreihe
        ''*****************************************************************************************************
        ''*****************************************************************************************************
        rtix = Stinit.EztaTsta(Glvar.EFxq, Glvar.EBrse, hdt, Glvar.EISIN, Glvar.EeaOT, 0)
        ' On "No Data" a message is shown and W(0) receives the number 0, which becomes the string
        ' "0" rather than the empty end marker.
        If (rtix = "No Data") Then
            Glvar.Msgbtxt = Txta.T_30 '"!!Keine weiteren Daten verfügbar"
            Call StepMsg.StepMsgT()
            W(0) = 0
            Verfasr = W
            Exit Function
        End If
        ' Only Typ "F" fills the list, from Glvar.BFVD, stopping at the first zero or after 58
        ' entries; any other Typ returns just the empty marker in W(0).
        If (Typ = "F") Then
            While (Glvar.BFVD(i) <> 0) And (i < 58)
                W(i) = IORtn.DItS(Glvar.BFVD(i), 5)
                i += 1
            End While
        End If
        W(i) = ""
        Verfasr = W
    End Function

    Private Sub COTrade_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles _
     COTrade15.MouseDown, COTrade16.MouseDown, COTrade14.MouseDown, COTrade13.MouseDown, COTrade12.MouseDown, COTrade11.MouseDown, COTrade10.MouseDown, COTrade9.MouseDown, COTrade8.MouseDown, _
    COTrade1.MouseDown, COTrade2.MouseDown, COTrade3.MouseDown, COTrade4.MouseDown, COTrade5.MouseDown, COTrade6.MouseDown, COTrade7.MouseDown
        ' For either button, a rectangle of the system drag size, centred on the press point, is
        ' stored in dragBox. For example, a 4×4 drag size and a press at (10, 20) give a box at
        ' (8, 18). The drag starts only after the pointer leaves this box.
        If e.Button = MouseButtons.Right Then
            ' Remember the point where the mouse down occurred. The 
            ' DragSize indicates the size that the mouse can move 
            ' before a drag event should be started.
            Dim dragSize As Size = SystemInformation.DragSize

            ' Create a rectangle using the DragSize, with the mouse position being
            ' at the center of the rectangle.
            dragBox = New Rectangle(New Point(CInt(e.X - (dragSize.Width / 2)),
                                              CInt(e.Y - (dragSize.Height / 2))), dragSize)
        ElseIf e.Button = MouseButtons.Left Then
            Dim dragSize As Size = SystemInformation.DragSize
            dragBox = New Rectangle(New Point(CInt(e.X - (dragSize.Width / 2)),
                                              CInt(e.Y - (dragSize.Height / 2))), dragSize)
        End If
    End Sub

    Private Sub COTrade_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles _
     COTrade2.MouseMove, COTrade3.MouseMove, COTrade4.MouseMove, COTrade5.MouseMove, COTrade6.MouseMove, COTrade7.MouseMove, COTrade1.MouseMove, COTrade8.MouseMove, COTrade9.MouseMove, COTrade10.MouseMove, COTrade11.MouseMove, COTrade12.MouseMove, COTrade13.MouseMove, COTrade14.MouseMove, COTrade15.MouseMove, COTrade16.MouseMove

        ' The button decides the operation through the sign of the data: a right drag sends the
        ' negated Tag (copy) and a left drag sends the Tag (move). A Tag of 0 sends 0 either way
        ' and is handled as a move.
        If (e.Button = System.Windows.Forms.MouseButtons.Right) Then
            If ((dragBox <> Rectangle.Empty) AndAlso (Not dragBox.Contains(e.X, e.Y))) Then

                ' Create Dummy Index and clear drag Rectangle
                Dim _index As Integer = CType(CType(sender, Button).Tag, Integer)
                ' Clearing the box before DoDragDrop stops further moves during the same press
                ' from starting a second drag.
                dragBox = Rectangle.Empty

                ' Start Drag and Drop
                sender.DoDragDrop(-_index, DragDropEffects.Copy)
            End If
        ElseIf (e.Button = System.Windows.Forms.MouseButtons.Left) Then
            If ((dragBox <> Rectangle.Empty) AndAlso (Not dragBox.Contains(e.X, e.Y))) Then
                Dim _index As Integer = CType(CType(sender, Button).Tag, Integer)
                dragBox = Rectangle.Empty
                sender.DoDragDrop(_index, DragDropEffects.Move)
            End If
        End If
    End Sub
    Private Sub COTrade_DragOver(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles _
        COTrade2.DragOver, COTrade3.DragOver, COTrade4.DragOver, COTrade5.DragOver, _
        COTrade6.DragOver, COTrade7.DragOver, COTrade1.DragOver, COTrade8.DragOver, COTrade9.DragOver, COTrade10.DragOver, COTrade11.DragOver, COTrade12.DragOver, COTrade13.DragOver, COTrade14.DragOver, COTrade15.DragOver, COTrade16.DragOver
        ' The effect follows the sign set in COTrade_MouseMove. Data that holds no Integer gives
        ' Nothing, which CType turns into 0, so it shows as a move.
        If e.Data IsNot Nothing Then
            Dim _index As Integer = CType(e.Data.GetData(GetType(Integer)), Integer)
            If _index < 0 Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.Move
            End If
        End If
    End Sub
    Private Sub COTrade_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles _
       COTrade2.DragDrop, COTrade3.DragDrop, COTrade4.DragDrop, COTrade5.DragDrop, _
       COTrade6.DragDrop, COTrade7.DragDrop, COTrade1.DragDrop, COTrade8.DragDrop, COTrade9.DragDrop, COTrade10.DragDrop, COTrade11.DragDrop, COTrade12.DragDrop, COTrade13.DragDrop, COTrade14.DragDrop, COTrade15.DragDrop, COTrade16.DragDrop

        ' StrMrktchange runs before any row data is changed.
        Call StrMrktchange()

        ' i is the source row (negative for a copy) and J is the target row from the drop button's
        ' Tag.
        Dim i As Integer = CType(e.Data.GetData(GetType(Integer)), Integer)
        Dim J As Integer = CType(CType(sender, Button).Tag, Integer)
        ' reset drag Rectangle in any case
        dragBox = Rectangle.Empty
        If (i < 0) Then
            ' A right-button drag of row 3 onto row 7 arrives as i = -3 and copies row 3 over row
            ' 7.
            CopyOptionRow(-i, J)
        Else
            MoveOptionRow(i, J)
        End If
        ' After the rows change, GesPoGr, EwritesS("") and Ausg run in that order, and then the
        ' same GrSmARef bits 2 and 32 are set.
        Call GesPoGr()
        Call EwritesS("")
        Call Ausg()
        Glvar.GrSmARef = Glvar.GrSmARef Or (2 + 32 + 0)
    End Sub 'COTrade_DragDrop

    ''' <summary>
    ''' Moves a row by swapping neighbours, so the rows in between each shift one place. From 2 to 5
    ''' it swaps (2,3), (3,4), (4,5): the old row 2 ends at 5 and old rows 3–5 become 2–4. From 5 to
    ''' 2 it swaps (5,4), (4,3), (3,2). Equal indices change nothing.
    ''' </summary>
    Sub MoveOptionRow(ByVal fromIdx As Integer, ByVal toIdx As Integer)
        If fromIdx < toIdx Then
            For i As Integer = fromIdx To toIdx - 1
                SwapOptionRows(i, i + 1)
            Next i
        ElseIf fromIdx > toIdx Then
            For i As Integer = fromIdx To toIdx + 1 Step -1
                SwapOptionRows(i, i - 1)
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Overwrites all 27 row arrays at toIdx with the values from fromIdx, EIdCtr included, so both
    ''' rows then carry the same record ID. The source row and Glvar.EAPosi are left unchanged.
    ''' </summary>
    Sub CopyOptionRow(ByVal fromIdx As Integer, ByVal toIdx As Integer)
        ETra(toIdx) = ETra(fromIdx)				' Write Buy/Sell
        EObs(toIdx) = EObs(fromIdx)				' Option/Stock
        EOPC(toIdx) = EOPC(fromIdx)				' PUT oder CALL
        EOHdt(toIdx) = EOHdt(fromIdx)			' Kontraktdatum
        EKU(toIdx) = EKU(fromIdx)					' Unterkontrakttyp
        EVT(toIdx) = EVT(fromIdx)					' Verfalltag
        EVTM(toIdx) = EVTM(fromIdx)					' Verfalltermin
        ESt(toIdx) = ESt(fromIdx)						' Strikepreis 
        EPr(toIdx) = EPr(fromIdx)						' KontraktPreis 
        EKA(toIdx) = EKA(fromIdx)					' KontraktAnzahl  
        ESH(toIdx) = ESH(fromIdx)					' Short halten 
        ELz(toIdx) = ELz(fromIdx)				' LaufzeitInMinuten"   
        EIV(toIdx) = EIV(fromIdx)					' ImpliziteVolalität 
        EZins(toIdx) = EZins(fromIdx)				' Zinssatz 
        EODtlbl(toIdx) = EODtlbl(fromIdx)			' Label Datum/tt.mm.jjjj/")
        EDelta(toIdx) = EDelta(fromIdx)			' Delta
        EGamma(toIdx) = EGamma(fromIdx)			' Gamma
        EVega(toIdx) = EVega(fromIdx)				' Vega
        ETheta(toIdx) = ETheta(fromIdx)				' Theta
        EOdiv(toIdx) = EOdiv(fromIdx)				' Dividende
        EGO(toIdx) = EGO(fromIdx)
        EOAIM(toIdx) = EOAIM(fromIdx)		' Ausübung im Modell 
        EseHSt(toIdx) = EseHSt(fromIdx)
        EseHPr(toIdx) = EseHPr(fromIdx)
        EseLSt(toIdx) = EseLSt(fromIdx)
        EseLPr(toIdx) = EseLPr(fromIdx)
        EIdCtr(toIdx) = EIdCtr(fromIdx)							' Satzkennung 
    End Sub

    Sub SwapOptionRows(ByVal fromIdx As Integer, ByVal toIdx As Integer)
        ' EAPosi follows its row: the row at fromIdx takes it to toIdx, and the row at toIdx takes
        ' it back to fromIdx. Across the chain of swaps in MoveOptionRow, it stays on its row.
        If (Glvar.EAPosi = fromIdx) Then Glvar.EAPosi = toIdx Else If (Glvar.EAPosi = toIdx) Then Glvar.EAPosi = fromIdx
        ' Each temporary's declared type sets what the swap keeps: the value moving from toIdx to
        ' fromIdx passes through it and is converted to that type. Any new per-row array has to be
        ' added here and in CopyOptionRow.
        Dim HVETra As Char					' Write Buy/Sell
        Dim HVEObs As Char					' Option/Stock
        Dim HVEOPC As Char					' PUT oder CALL
        Dim HVEOHdt As Integer			' Kontraktdatum
        Dim HVEKU As Single					' Unterkontrakttyp
        Dim HVEVT As Integer					' Verfalltag
        Dim HVEVTM As Integer					' Verfalltermin
        Dim HVESt As Single						' Strikepreis 
        Dim HVEPr As Single						' KontraktPreis 
        Dim HVEKA As Integer					' KontraktAnzahl  
        Dim HVESH As Single					' Short halten 
        Dim HVELz As Integer				' LaufzeitInMinuten"   
        Dim HVEIV As Single					' ImpliziteVolalität 
        Dim HVEZins As Single				' Zinssatz 
        Dim HVEODtlbl As String			' Label Datum/tt.mm.jjjj/")
        Dim HVEDelta As Single			' Delta
        Dim HVEGamma As Single			' Gamma
        Dim HVEVega As Single				' Vega
        Dim HVETheta As Single				' Theta
        Dim HVEOdiv As Single				' Dividende
        Dim HVEGO As Integer
        Dim HVEOAIM As Char		' Ausübung im Modell 
        Dim HVEseHSt As Single
        Dim HVEseHPr As Single
        Dim HVEseLSt As Single
        Dim HVEseLPr As Single
        Dim HVEIdCtr As String							' Satzkennung 

        ' The toIdx value is saved first, then overwritten from fromIdx, then written back to
        ' fromIdx; in any other order one of the two values would be lost.
        HVEIdCtr = EIdCtr(toIdx)
        EIdCtr(toIdx) = EIdCtr(fromIdx)
        EIdCtr(fromIdx) = HVEIdCtr

        HVETra = ETra(toIdx)
        ETra(toIdx) = ETra(fromIdx)
        ETra(fromIdx) = HVETra

        HVEObs = EObs(toIdx)
        EObs(toIdx) = EObs(fromIdx)
        EObs(fromIdx) = HVEObs

        HVEOPC = EOPC(toIdx)
        EOPC(toIdx) = EOPC(fromIdx)
        EOPC(fromIdx) = HVEOPC

        HVEOHdt = EOHdt(toIdx)
        EOHdt(toIdx) = EOHdt(fromIdx)			' Kontraktdatum
        EOHdt(fromIdx) = HVEOHdt

        HVEKU = EKU(toIdx)
        EKU(toIdx) = EKU(fromIdx)
        EKU(fromIdx) = HVEKU

        HVEVT = EVT(toIdx)
        EVT(toIdx) = EVT(fromIdx)					' Verfalltag
        EVT(fromIdx) = HVEVT

        HVEVTM = EVTM(toIdx)
        EVTM(toIdx) = EVTM(fromIdx)					' Verfalltermin
        EVTM(fromIdx) = HVEVTM

        HVESt = ESt(toIdx)
        ESt(toIdx) = ESt(fromIdx)						' Strikepreis 
        ESt(fromIdx) = HVESt

        HVEPr = EPr(toIdx)
        EPr(toIdx) = EPr(fromIdx)						' KontraktPreis 
        EPr(fromIdx) = HVEPr

        HVEKA = EKA(toIdx)
        EKA(toIdx) = EKA(fromIdx)					' KontraktAnzahl  
        EKA(fromIdx) = HVEKA

        HVESH = ESH(toIdx)
        ESH(toIdx) = ESH(fromIdx)					' Short halten 
        ESH(fromIdx) = HVESH

        HVELz = ELz(toIdx)
        ELz(toIdx) = ELz(fromIdx)				' LaufzeitInMinuten"   
        ELz(fromIdx) = HVELz

        HVEIV = EIV(toIdx)
        EIV(toIdx) = EIV(fromIdx)					' ImpliziteVolalität 
        EIV(fromIdx) = HVEIV

        HVEZins = EZins(toIdx)
        EZins(toIdx) = EZins(fromIdx)				' Zinssatz 
        EZins(fromIdx) = HVEZins

        HVEODtlbl = EODtlbl(toIdx)
        EODtlbl(toIdx) = EODtlbl(fromIdx)			' Label Datum/tt.mm.jjjj/")
        EODtlbl(fromIdx) = HVEODtlbl

        HVEDelta = EDelta(toIdx)
        EDelta(toIdx) = EDelta(fromIdx)			' Delta
        EDelta(fromIdx) = HVEDelta

        HVEGamma = EGamma(toIdx)
        EGamma(toIdx) = EGamma(fromIdx)			' Gamma
        EGamma(fromIdx) = HVEGamma

        HVEVega = EVega(toIdx)
        EVega(toIdx) = EVega(fromIdx)				' Vega
        EVega(fromIdx) = HVEVega

        HVETheta = ETheta(toIdx)
        ETheta(toIdx) = ETheta(fromIdx)				' Theta
        ETheta(fromIdx) = HVETheta

        HVEOdiv = EOdiv(toIdx)
        EOdiv(toIdx) = EOdiv(fromIdx)				' Dividende
        EOdiv(fromIdx) = HVEOdiv

        HVEGO = EGO(toIdx)
        EGO(toIdx) = EGO(fromIdx)
        EGO(fromIdx) = HVEGO

        HVEOAIM = EOAIM(toIdx)
        EOAIM(toIdx) = EOAIM(fromIdx)		' Ausübung im Modell 
        EOAIM(fromIdx) = HVEOAIM

        HVEseHSt = EseHSt(toIdx)
        EseHSt(toIdx) = EseHSt(fromIdx)
        EseHSt(fromIdx) = HVEseHSt

        HVEseHPr = EseHPr(toIdx)
        EseHPr(toIdx) = EseHPr(fromIdx)
        EseHPr(fromIdx) = HVEseHPr

        HVEseLSt = EseLSt(toIdx)
        EseLSt(toIdx) = EseLSt(fromIdx)
        EseLSt(fromIdx) = HVEseLSt

        HVEseLPr = EseLPr(toIdx)
        EseLPr(toIdx) = EseLPr(fromIdx)
        EseLPr(fromIdx) = HVEseLPr

    End Sub
    ''' <summary>
    ''' Acts as a one-shot timer: it stops on its first tick. OrdmFl and AdvmFl become "i" unless
    ''' they are "u", so any other value is normalised. ENsyn and DynTgpkFl change only from "a".
    ''' The IB_1 image is restored and the form redrawn.
    ''' </summary>
    Private Sub Tastentimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tastentimer.Tick
        Tastentimer.Stop()
        If Glvar.OrdmFl <> "u" Then Glvar.OrdmFl = "i"
        If Glvar.AdvmFl <> "u" Then Glvar.AdvmFl = "i"
        If Glvar.ENsyn = "a" Then Glvar.ENsyn = "i"
        If Glvar.DynTgpkFl = "a" Then Glvar.DynTgpkFl = "i"
        CBIB.BackgroundImage = My.Resources.IB_1
        Ausg()

    End Sub
    Private Sub CBIB_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CBIB.MouseDown

        ' WaitAPI is a reentry guard: it is 1 while the API entry runs, so a press handled during
        ' DoEvents or Eingabe does nothing.
        If WaitAPI = 0 Then
            WaitAPI = 1
            ' Left button sets ZtAPIFlag "i"; any other button sets "a".
            If e.Button = System.Windows.Forms.MouseButtons.Left Then
                Glvar.ZtAPIFlag = "i"
            Else
                Glvar.ZtAPIFlag = "a"
            End If
            ' IB_3 is shown while the entry runs, and DoEvents paints it before the work starts.
            CBIB.BackgroundImage = My.Resources.IB_3
            Application.DoEvents()
            ' When GSentwFl is "a", the GSentw refresh timer is stopped, APIpermanent is zeroed
            ' and GSeagb is called before the API entry is sent.
            If (Glvar.GSentwFl = "a") Then
                GSentw.GrRTgrzn.Stop()
                Glvar.APIpermanent = 0
                GSentw.GSeagb()
            End If
            ' ApiFwI records the watched file and its current write time before Eingabe, so
            ' TFileW_Tick compares later writes against this baseline.
            ApiFwI()
            Eingabe("K", 0, "API", "DATENEINGABE", "")
            WaitAPI = 0
            ' The timer later restores the IB_1 image.
            Tastentimer.Start()
        End If

    End Sub
    Private Sub CKAPI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CKAPI.Click
        Eingabe("K", 0, "API", "TRENNEN", "")
    End Sub
    Private Sub CGRTPIC1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CGRTPIC1.Click
        Eingabe("K", 0, "API", "TGDIFFDELTA", "")
    End Sub
    ''' <summary>
    ''' Tooltip 18 is placed at the button's corner, without the 50-pixel upward offset the other
    ''' buttons use.
    ''' </summary>
    Private Sub CBIB_MouseEnter(sender As Object, e As EventArgs) Handles CBIB.MouseEnter
        Dim X = CBIB.Location.X
        Dim Y = CBIB.Location.Y
        CBIB.BackgroundImage = My.Resources.IB_2
        FormToolTip.TTa(18, X, Y) 'TT18-ZeileSt 
    End Sub

    Private Sub CBIB_MouseLeave(sender As Object, e As EventArgs) Handles CBIB.MouseLeave
        CBIB.BackgroundImage = My.Resources.IB_1
        FormToolTip.FormToolTipCl()
    End Sub
    Private Sub AdvFwI()
        ' The file name uses the count in AnzOTs; a value of 3 gives Tp_12 + "StrAdv_3.txt".
        AdvWatchFile = Glvar.Tp_12 + "StrAdv_" + Glvar.AnzOTs.ToString + ".txt"
        ' The first check comes 3 s after start, and AFileW_Tick then shortens the interval to 150
        ' ms. The timer ticks on the UI thread, so the baseline below is taken before the first
        ' tick.
        AFileW.Interval = 3000
        AFileW.Start()
        ' FileInfo on a missing file returns a fixed placeholder time instead of throwing, so
        ' creating the file later counts as a change.
        Dim fInfo As New IO.FileInfo(AdvWatchFile)
        AdvLastAccess = fInfo.LastWriteTime
    End Sub
    Private Sub AFileW_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AFileW.Tick
        ' While Advbusy is 1 the tick does nothing and the timer keeps running.
        If Advbusy = 1 Then Exit Sub
        AFileW.Interval = 150   'Change to next interval
        ' Stopping the timer during the read and restarting it afterwards makes the 150 ms wait
        ' start after the read.
        AFileW.Stop()
        Try
            Dim fInfo As New System.IO.FileInfo(AdvWatchFile)
            Dim fLastAccess = fInfo.LastWriteTime
            ' The file is read only when its write time differs from the baseline, and the
            ' baseline moves only after a successful read.
            If (fLastAccess <> AdvLastAccess) Then
                Strategiefilelesen(AdvWatchFile, 0)
                Glvar.GrSmARef = Glvar.GrSmARef Or (2 + 32 + 0)
                AdvLastAccess = fLastAccess
            End If
        Catch ex As Exception
        End Try
        AFileW.Start()
        Advbusy = 0

    End Sub

    Public Sub ApiFwI()
        ' When Updvbi is 0 it watches Tp_12 + "StrAPIout_N.txt" and starts TFileW at 3 s.
        ' Otherwise the name is Tp_52 + N + ".txt" and the timer is not started here. Both
        ' branches record the current write time as the baseline.
        If Glvar.Updvbi = 0 Then
            ApiWatchFile = Glvar.Tp_12 + "StrAPIout_" + Glvar.AnzOTs.ToString + ".txt"
            TFileW.Interval = 3000
            TFileW.Start()
        Else
            ApiWatchFile = Glvar.Tp_52 + Trim(CStr(Glvar.AnzOTs)) + ".txt"
        End If
        Dim fInfo As New IO.FileInfo(ApiWatchFile)
        lastAccess = fInfo.LastWriteTime

    End Sub
    Private Sub TFileW_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TFileW.Tick
        ' Mode 0 polls without end, like AFileW_Tick, reading with ApiDatenLesen. GrSmARef bits
        ' are set only when EXDtngb is "d".
        If Glvar.Updvbi = 0 Then
            If APIbusy = 1 Then Exit Sub
            TFileW.Interval = 150   'Change to next interval
            TFileW.Stop()
            Try
                Dim fInfo As New System.IO.FileInfo(ApiWatchFile)
                APIFaZ = fInfo.LastWriteTime
                If (APIFaZ <> lastAccess) Then
                    ApiDatenLesen(ApiWatchFile)
                    If Glvar.EXDtngb = "d" Then Glvar.GrSmARef = Glvar.GrSmARef Or (2 + 32 + 0)
                    lastAccess = APIFaZ
                End If
            Catch ex As Exception
            End Try
            TFileW.Start()
            APIbusy = 0
        Else
            ' The other mode stops the timer on every tick. A detected change is read once with
            ' ExtApiDatLes and returns without restarting, so one start yields at most one read.
            TFileW.Stop()
            Try
                Dim fInfo As New System.IO.FileInfo(ApiWatchFile)
                If fInfo.Exists = True Then
                    APIFaZ = fInfo.LastWriteTime
                    If (APIFaZ <> lastAccess) Then
                        Call ExtApiDatLes(Glvar.EXDtngb, ApiWatchFile)
                        If Glvar.EXDtngb = "d" Then Glvar.GrSmARef = Glvar.GrSmARef Or (2 + 32 + 0)
                        lastAccess = APIFaZ
                        Exit Sub
                    End If
                End If
            Catch ex As Exception
            End Try
            ' Each tick without a new file, including ticks that raised an error, counts as a
            ' miss. With EXAPItoutz = 20, ticks 1–20 restart the timer and tick 21 ends polling.
            ' The counter is reset only in CKFileName_Click.
            Glvar.EXAPIcountTc = Glvar.EXAPIcountTc + 1
            If Glvar.EXAPIcountTc > Glvar.EXAPItoutz Then
                ' On timeout the "no data" text is shown. In graph mode ("g") with GSentwFl "a",
                ' the graph timer is stopped, APIpermanent is zeroed, and GSeagb and GeGraus are
                ' called.
                Glvar.EXAPItext = Txta.TAPI_75 '"*No Data*"
                Call Ausg()
                If Glvar.Updvbi And Glvar.EXDtngb = "g" And Glvar.GSentwFl = "a" Then
                    GSentw.GrRTgrzn.Stop()
                    Glvar.APIpermanent = 0
                    If Glvar.GSentwFl = "a" Then Call GSentw.GSeagb()
                    Call GeGraus()
                End If
            Else
                TFileW.Start()
            End If
        End If
    End Sub
    Private Sub CKFileName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CKFileName.Click
        ' Cancels a pending external wait: clears the flag and text, stops polling and, in graph
        ' mode, the graph timer, then resets the miss counter so the next wait gets the full
        ' timeout.
        If Glvar.Updvbi Then 'Start
            Glvar.EXAPIVd = "i"
            Glvar.EXAPItext = ""
            TFileW.Stop()
            If Glvar.Updvbi And Glvar.EXDtngb = "g" And Glvar.GSentwFl = "a" Then
                GSentw.GrRTgrzn.Stop()
            End If
            Glvar.EXAPIcountTc = 0
            Call Ausg()
        End If
    End Sub
    Private Sub CKAPIMiMa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CKAPIMiMa.Click
        ' Cycles mid → mkb → mks → mid. Any other value, including an empty one, becomes "mid".
        ' The new value is shown on the button and sent as the "MarketMiddle" entry.
        If Glvar.EXAPIMIF = "mid" Then
            Glvar.EXAPIMIF = "mkb"
        Else
            If Glvar.EXAPIMIF = "mkb" Then
                Glvar.EXAPIMIF = "mks"
            Else
                If Glvar.EXAPIMIF = "mks" Then
                    Glvar.EXAPIMIF = "mid"
                Else
                    Glvar.EXAPIMIF = "mid"
                End If
            End If
        End If
        CKAPIMiMa.Text = Glvar.EXAPIMIF
        Eingabe("K", 1, "MarketMiddle", Glvar.EXAPIMIF, "")
    End Sub
    ''' <summary>
    ''' Applies the hover image and colour.
    ''' </summary>
    Private Sub CKAPIMiMa_MouseEnter(sender As Object, e As EventArgs) Handles CKAPIMiMa.MouseEnter
        CKAPIMiMa.Image = HFStart.Trade_Button_F1_hooverR
        CKAPIMiMa.ForeColor = Glvar.Vsf
    End Sub

End Class
