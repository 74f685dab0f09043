' Drives a combo-order panel: a quantity spinner and a limit trackbar feed the shared AErgG
' record, and each committed change recolors the spinner and repaints CBPt. The Paint handler then
' draws one row of eight cells for each active option leg (OZ, up to 16) and each active
' underlying leg (BZ, up to 2). The quantities shown and sent scale each leg's StrAnz by
' AErgG.Anzg over the common divisor AErgG.GgT, and GrGmTl computes such a divisor from the legs'
' positions. SendOutput turns the same legs into a text order file at AdrOrdW, then books the sent
' quantities into altStO/altStB and the CBaltStO/CBaltStB strings. Throughout, CocFl "o" or "c"
' decides whether each leg's stored side is used as is or flipped.
Partial Public Class FrmCMBO
    Inherits System.Windows.Forms.Form


    Private Sub AnzUD_KeyDown(sender As Object, e As KeyEventArgs) Handles AnzUD.KeyDown
        ' Any key restores the black-on-white look that AnzUDFu may have replaced.
        AnzUD.ForeColor = Schwarz
        AnzUD.BackColor = Weiss
        ' Only Enter commits: the count is stored and AnzUDFu recolors the box against AErgG.Anz.
        ' CBPt.Refresh then raises CBPt_Paint, which redraws every quantity and value cell with
        ' the new count.
        If e.KeyCode = Keys.Enter Then
            LAnzT1.Focus()
            AErgG.Anzg = KAEs()
            AnzUDFu(AErgG)
            FrgbUebtrgn(AErgG)
            CBPt.Refresh()
        End If
    End Sub


    ''' <summary>
    ''' Writes the committed count back into the spinner, dropping any uncommitted edit, then calls
    ''' CBAusg with "a".
    ''' </summary>
    Private Sub LAnzT1_Click(sender As Object, e As EventArgs) Handles LAnzT1.Click
        AnzUD.Value = AErgG.Anzg
        CBAusg("a"c)
    End Sub

    ''' <summary>
    ''' A press on the spinner (its arrows change Value first) takes the count as Enter does in
    ''' AnzUD_KeyDown.
    ''' </summary>
    Private Sub AnzUD_MouseDown(sender As Object, e As MouseEventArgs) Handles AnzUD.MouseDown
        AErgG.Anzg = KAEs()
        AnzUDFu(AErgG)
        FrgbUebtrgn(AErgG)
        CBPt.Refresh()
    End Sub

    ''' <summary>
    ''' Ask, bid or mid of row 1 into the limit: the trackbar goes to 100, 0 or 50.
    ''' </summary>
    Private Sub LAskZl1_Click(sender As Object, e As EventArgs) Handles LAskZl1.Click, LBidZl1.Click, LBAZl1.Click
        If sender Is LAskZl1 Then TrBr.Value = 100 Else If sender Is LBidZl1 Then TrBr.Value = 0 Else TrBr.Value = 50
    End Sub

    ''' <summary>
    ''' Fine adjustment: the limit lies TrBr.Value % of the way from bid to ask.
    ''' </summary>
    Private Sub TrBr_ValueChanged(sender As Object, e As EventArgs) Handles TrBr.ValueChanged
        ' The value (0 to 100, also set directly by the three labels above) goes into both CMBLimP
        ' and AErgG, and Grafikout reads it there when pricing each option leg.
        CMBLimP = TrBr.Value : AErgG.CMBLimP = CMBLimP
        FrgbUebtrgn(AErgG)
        CBPt.Refresh()
    End Sub
    

    ''' <summary>
    ''' Highlights the box when the stored count Anzg equals Anz; otherwise it is shown white on
    ''' black.
    ''' </summary>
    Private Sub AnzUDFu(ByVal AErgFu As AErg)
        If AErgFu.Anzg = AErgFu.Anz Then
            AnzUD.ForeColor = Vfbr
            AnzUD.BackColor = HgLSp
        Else
            AnzUD.ForeColor = Weiss
            AnzUD.BackColor = Schwarz
        End If
    End Sub

    Private Sub CBPt_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles CBPt.Paint
        Dim AHgFarbe As Color = Color.FromArgb(208, 225, 253)
        CBPt.BackColor = AHgFarbe

        ' The paint args are kept in the field es. PageScale DPISkF in pixel units multiplies
        ' every coordinate Grafikzn uses, so with 1.5 a 17-pixel cell becomes 25.5 device pixels.
        es = e
        es.Graphics.PageScale = DPISkF
        es.Graphics.PageUnit = GraphicsUnit.Pixel

        Grafikout(es)
    End Sub
    
    Private Sub Grafikout(ByVal es As PaintEventArgs)
        ' Nothing is drawn until the single/combo kind is set and the divisor is nonzero; GgT
        ' divides every combo quantity below.
        If AErgG.EC = Nothing Then Exit Sub
        If AErgG.GgT = 0 Then Exit Sub
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        Dim OZnr As Integer
        Dim BZnr As Integer
        Dim OZWt As Single
        Dim Zn As Integer
        Dim GrAnz As Integer
        Dim CBNull As Single
        Dim Tx As String

        ' Legs with "i" in either flag are skipped. The rest are drawn at the row number stored in
        ' the leg, not at the loop index.
        For OZnr = 1 To 16
            If OZ(OZnr).CBGai = "i" OrElse OZ(OZnr).CBTra = "i" Then
                Continue For
            End If
            Zn = OZ(OZnr).OZnr
            '+++++++++++++++++++++++++++++++++++++++
            Dim OB As String = ""
            ' With CocFl "o" the stored side is shown; otherwise buy and sell are swapped,
            ' matching SendOutput, which subtracts from the held position in that case.
            If CocFl = "o" Then
                OB = OZ(OZnr).OD.bs
            Else
                If OZ(OZnr).OD.bs = "s" Then
                    OB = "b"
                Else
                    OB = "s"
                End If
            End If
            Grafikzn("O"c, Zn, 1, UCase(OB), es)
            '+++++++++++++++++++++++++++++++++++++++
            Tx = Format(OZ(OZnr).EStO, "0")
            Grafikzn("O"c, Zn, 2, Tx, es)
            '+++++++++++++++++++++++++++++++++++++++
            Tx = Format(OZ(OZnr).altStO, "0")
            Grafikzn("O"c, Zn, 3, Tx, es)
            '+++++++++++++++++++++++++++++++++++++++
            If AErgG.EC = "E" Then
                GrAnz = AErgG.Anzg
            Else
                GrAnz = CInt((OZ(OZnr).StrAnz * AErgG.Anzg) / AErgG.GgT)
            End If
            Tx = Format(GrAnz, "0")
            If OZ(OZnr).StrAnz > 0 Then
                Grafikzn("O"c, Zn, 4, Tx, es)
            End If
            '+++++++++++++++++++++++++++++++++++++++
            Tx = ZlFt(OZ(OZnr).Bid)
            Grafikzn("O"c, Zn, 5, Tx, es)
            '+++++++++++++++++++++++++++++++++++++++
            Tx = ZlFt(OZ(OZnr).Ask)
            Grafikzn("O"c, Zn, 6, Tx, es)
            '+++++++++++++++++++++++++++++++++++++++
            Dim Zll As Single
            ' Each leg's limit is interpolated between bid and ask by CMBLimP percent. For
            ' example, bid 1.00, ask 1.20 and CMBLimP 25 give (1.20*25 + 1.00*75)/100 = 1.05.
            Zll = (OZ(OZnr).Ask * AErgG.CMBLimP + OZ(OZnr).Bid * (100 - AErgG.CMBLimP)) / 100
            ' The value is limit price × shown quantity × BzvhO; a buy leg with a positive value
            ' is shown with a leading minus.
            If AErgG.EC = "E" Then
                OZWt = Zll * AErgG.Anzg * OZ(OZnr).OD.BzvhO
            Else
                OZWt = Zll * OZ(OZnr).StrAnz * OZ(OZnr).OD.BzvhO * AErgG.Anzg / AErgG.GgT
            End If
            Tx = ZlFt(OZWt)
            If OB = "b" And OZWt > 0 Then Tx = "-" & Tx
            Grafikzn("O"c, Zn, 7, Tx, es)
            '+++++++++++++++++++++++++++++++++++++++
            If AErgG.EC = "E" Then
                GrAnz = AErgG.Anzg
            Else
                GrAnz = CInt(OZ(OZnr).StrAnz / AErgG.GgT * AErgG.Anzg)
            End If
            ' Column 8 is CBSps times the quantity, negated: CBSps 1.5 and quantity 6 give
            ' "-9.00".
            CBNull = CBSps * GrAnz * -1
            Tx = ZlFt(CBNull)
            Grafikzn("O"c, Zn, 8, Tx, es)
        Next OZnr
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        For BZnr = 1 To 2
            If BZ(BZnr).CBBGai = "i" OrElse BZ(BZnr).CBBTra = "i" Then
                Continue For
            End If
            Zn = BZ(BZnr).BZnr
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            Dim BB As String = ""
            If CocFl = "o" Then
                BB = BZ(BZnr).BD.bs
            Else
                If BZ(BZnr).BD.bs = "s" Then
                    BB = "b"
                Else
                    BB = "s"
                End If
            End If
            Grafikzn("B"c, Zn, 1, UCase(BB), es)
            '+++++++++++++++++++++++++++++++++++++++Anzg
            Tx = Format(BZ(BZnr).EStB, "0")
            Grafikzn("B"c, Zn, 2, Tx, es)
            '+++++++++++++++++++++++++++++++++++++++
            Tx = Format(BZ(BZnr).altStB, "0")
            Grafikzn("B"c, Zn, 3, Tx, es)
            '+++++++++++++++++++++++++++++++++++++++
            If AErgG.EC = "E" Then
                GrAnz = AErgG.Anzg
            Else
                GrAnz = CInt(BZ(BZnr).StrAnz / AErgG.GgT * AErgG.Anzg)
            End If
            Tx = Format(GrAnz, "0")
            If BZ(BZnr).StrAnz > 0 Then
                Grafikzn("B"c, Zn, 4, Tx, es)
            End If
            '+++++++++++++++++++++++++++++++++++++++
            Tx = ZlFt(BZ(BZnr).Bid)
            Grafikzn("B"c, Zn, 5, Tx, es)
            '+++++++++++++++++++++++++++++++++++++++
            Tx = ZlFt(BZ(BZnr).Ask)
            Grafikzn("B"c, Zn, 6, Tx, es)
            '+++++++++++++++++++++++++++++++++++++++
            If AErgG.EC = "E" Then
                GrAnz = AErgG.Anzg
            Else
                GrAnz = CInt(BZ(BZnr).StrAnz / AErgG.GgT * AErgG.Anzg)
            End If
            CBNull = CBSps * GrAnz * -1
            If Mid(BZ(BZnr).BD.UFDtlBl, 4, 1) = "_" Then CBNull = 0
            Tx = ZlFt(CBNull)
            Grafikzn("B"c, Zn, 8, Tx, es)
            '+++++++++++++++++++++++++++++++++++++++
            Dim BZwt As Single
            ' For example, bid 99, ask 101, quantity 10 and Bzvh 1 give 1000, shown by ZlFt as
            ' "1000". A buy is negated whatever the sign.
            If AErgG.EC = "E" Then
                BZwt = ((BZ(BZnr).Bid + BZ(BZnr).Ask) / 2) * AErgG.Anzg * BZ(BZnr).BD.Bzvh
            Else
                BZwt = ((BZ(BZnr).Bid + BZ(BZnr).Ask) / 2) * BZ(BZnr).StrAnz * BZ(BZnr).BD.Bzvh * AErgG.Anzg / AErgG.GgT
            End If
            If BB = "b" Then BZwt = -BZwt
            Tx = ZlFt(BZwt)
            Grafikzn("B"c, Zn, 7, Tx, es)
        Next BZnr
    End Sub

    ''' <summary>
    ''' Draws one cell: Sp picks the column (1 to 8 here), Zn the row, and OB the block ("B" starts
    ''' at y 500, anything else at y 3).
    ''' </summary>
    Private Sub Grafikzn(ByVal OB As Char, ByVal Zn As Integer, ByVal Sp As Integer,
                         ByVal Text As String, ByVal e As PaintEventArgs)
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Dim AHgFarbe As Color = Color.FromArgb(208, 225, 253)
        Dim BHgFarbe As Color = Color.FromArgb(214, 245, 255)
        Dim LColor2 As Color = Color.FromArgb(175, 175, 175)
        Dim LColor1 As Color = Color.FromArgb(255, 255, 255)
        Dim UColor2 As Color = Color.FromArgb(172, 168, 153)
        Dim UColor1 As Color = Color.FromArgb(255, 255, 255)
        Dim fnt1 As New Font("Microsoft Sans serif", 9.75, FontStyle.Regular)
        Dim Color1 As System.Drawing.Color = Color.FromArgb(12, 9, 157)
        Dim Color2 As System.Drawing.Color = Color.FromArgb(182, 34, 122)
        Dim SolidBrush1 As New SolidBrush(Color1)
        Dim SolidBrush2 As New SolidBrush(Color2)
        ' Column widths indexed by Sp; Br(0) is 0 so the loop below can always add the width of
        ' the previous column.
        Dim Br() As Integer = {0, 12, 32, 32, 32, 50, 50, 61, 47, 5, 5}

        Dim i As Integer
        Dim spX As Integer
        Dim brX As Integer
        Dim brY As Integer
        Dim iR As Integer = 3
        Dim iZ As Integer = 3
        If OB = "B" Then
            iZ = 500
        End If

        Dim bHe As Integer = 17
        Dim bAbst As Integer = 4
        spX = 0 - bAbst

        ' The x offset is the sum of the earlier widths plus a 4-pixel gap for each. Sp 1 gives 0,
        ' Sp 2 gives 0+4+12 = 16 and Sp 3 gives 16+4+32 = 52; brX then adds the 3-pixel margin.
        For i = 1 To Sp
            spX = spX + bAbst + Br(i - 1)
        Next i

        brX = iR + spX
        ' Rows are 27 pixels apart and cells 17 pixels high, leaving 10 pixels between rows; row 2
        ' of the option block starts at y 30.
        brY = iZ + (Zn - 1) * 27
        Using HgBrush As New SolidBrush(BHgFarbe)
            e.Graphics.FillRectangle(HgBrush, brX, brY, Br(Sp), bHe)
        End Using
        ' Top and left edges are drawn gray and right and bottom edges white, which gives the cell
        ' a sunken edge.
        Using PenL2 As New Pen(LColor2, 1), PenU1 As New Pen(UColor1, 1), PenL1 As New Pen(LColor1, 1), PenU2 As New Pen(UColor2, 1)
            e.Graphics.DrawLine(PenL2, brX, brY, brX + Br(Sp), brY)
            e.Graphics.DrawLine(PenU1, brX + Br(Sp), brY, brX + Br(Sp), brY + bHe)
            e.Graphics.DrawLine(PenL1, brX, brY + bHe, brX + Br(Sp), brY + bHe)
            e.Graphics.DrawLine(PenU2, brX, brY, brX, brY + bHe)
        End Using
        Dim brX1 As Integer = brX 'links
        Dim sf As New System.Drawing.StringFormat
        ' Column 1 (the side letter) is centered in its cell. All other columns are right-aligned,
        ' anchored one pixel past the right edge.
        If Sp <= 1 Then
            sf.Alignment = StringAlignment.Center
            brX1 = brX + Br(Sp) \ 2 'Mitte
        Else
            sf.Alignment = StringAlignment.Far
            brX1 = brX + Br(Sp) + 1                'rechts
        End If
        e.Graphics.DrawString(Text, fnt1, SolidBrush1, brX1, brY + 1, sf)
        ' The font, brushes and string format are created on each call and released here, once per
        ' cell drawn.
        sf.Dispose()
        SolidBrush1.Dispose()
        SolidBrush2.Dispose()
        fnt1.Dispose()
    End Sub

    Private Function ZlFt(ByVal Zl As Single) As String
        ' Shows two decimals, but at a magnitude of 1000 or more the decimals are dropped: 12.3
        ' gives "12.30" and -1234.6 gives "-1235". The decimal separator follows the current
        ' culture.
        ZlFt = Format(Zl, "0.00")
        If Math.Abs(Zl) >= 1000 Then ZlFt = Format(Zl, "0")
    End Function
    Private Function ZlFtL(ByVal Zl As Single) As String
        ' Uses three tiers: no decimals from 1000 up, two from 100 up, and two to four below 100,
        ' so 0.125 gives "0.125".
        If Math.Abs(Zl) >= 1000 Then
            ZlFtL = Format(Zl, "0")
        ElseIf Math.Abs(Zl) >= 100 Then
            ZlFtL = Format(Zl, "0.00")
        Else
            ZlFtL = Format(Zl, "0.00##")
        End If
    End Function

    ''' <summary>
    ''' Returns "o.k." after writing the order file and booking the quantities. It returns "FEHLER"
    ''' when a leg line cannot be built, and that exit jumps past the file write and all bookings,
    ''' so no position changes.
    ''' </summary>
    Private Function SendOutput() As String
        'es wird aus den BZ- OZ-Feld (BZ(2), OZ(16)
        'und AErg(Anzg) ein Order-Arrey(AErg) geformt und an 
        'Optionsbuch übergeben

        Dim OAr As String = ""
        Dim OBx As Integer
        Dim OZnr As Integer
        Dim BZnr As Integer
        Dim OZn As Integer
        Dim BZn As Integer
        Dim i As Integer
        Dim BxKz As String
        Dim OEnr As String
        Dim OAz As Integer
        Dim OAzS As String
        Dim OG() As String
        Dim LiO As String
        Dim AbAr As String
        Dim WSt As String
        Dim ZwStOo As Integer
        Dim ZwStBo As Integer

        ' A single order takes its side from the first option leg when AnzB is 0, otherwise from
        ' the first underlying, and flips it when CocFl is "c". A combo header reads buy for "o"
        ' and sell otherwise, and each leg line carries its own side.
        If AErgG.EC = "E" Then
            If AErgG.AnzB = 0 Then
                BxKz = OZ(1).OD.bs
            Else
                BxKz = BZ(1).BD.bs
            End If
            If CocFl = "c" Then
                If BxKz = "b" Then
                    BxKz = "s"
                Else
                    BxKz = "b"
                End If
            End If
            If BxKz = "b" Then
                BxKz = "buy"
            Else
                BxKz = "sell"
            End If
            OAr = BxKz & vbCrLf
            OAr = OAr & "SINGLE-ORDER" & vbCrLf
            OAr = OAr & "Number: " & AErgG.Anzg & vbCrLf
        Else
            If CocFl = "o" Then
                OAr = "buy"
            Else
                OAr = "sell"
            End If
            OAr = OAr & vbCrLf
            OAr = OAr & "COMBO-ORDER" & vbCrLf
            Dim OAz1 As Integer = AErgG.Anzg
            OAr = OAr & "Number: " & OAz1 & vbCrLf
        End If


        ' The limit gets two to six decimals, and any comma becomes a point, so the file uses a
        ' point whichever culture formatted the number.
        AbAr = Format(AErgG.Limit, "0.00####")
        AbAr = Replace(AbAr, ",", ".")
        OAr = OAr & "Limit:  " & AbAr & vbCrLf
        WSt = "GTC"
        ' Validity is GTC unless RBGTCDAY is 0.
        If RBGTCDAY = 0 Then WSt = "DAY"
        OAr = OAr & "Valid:  " & WSt & vbCrLf
        OAr = OAr & vbCrLf
        OAr = OAr & vbCrLf
        '1. Option
        OAr = OAr & "options:" & vbCrLf
        ' OBx numbers the written legs 1, 2, 3 in output order, regardless of skipped rows, and is
        ' passed to OrderOutOpt as the "n;" prefix.
        OBx = 1
        For OZnr = 1 To 16
            If OZ(OZnr).CBGai = "i" OrElse OZ(OZnr).CBTra = "i" Then
                Continue For
            End If
            OZn = OZ(OZnr).OZnr
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            OEnr = Trim(OBx) & ";"
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            LiO = OrderOutOpt(OZn, OEnr)
            If LiO = "FEHLER" Or LiO = "" Then GoTo FehlerA
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            OG = Split(LiO, ";")
            If AErgG.EC = "E" Then
                OAz = AErgG.Anzg
            Else
                ' A combo leg's quantity is the ratio StrAnz/GgT, converted to Integer on
                ' assignment with halves rounded to even: StrAnz 6 and GgT 2 give 3. The count
                ' itself goes in the header's Number line.
                OAz = OZ(OZnr).StrAnz / AErgG.GgT
            End If

            OAzS = OAz
            OG(18) = OAzS
            ' Single legs flip their side for "c" as the header does; combo legs keep their stored
            ' side.
            If AErgG.EC = "E" Then
                If CocFl = "o" Then
                    If OZ(OZnr).OD.bs = "b" Then
                        OAzS = "buy"
                    Else
                        OAzS = "sell"
                    End If
                Else
                    If OZ(OZnr).OD.bs = "b" Then
                        OAzS = "sell"
                    Else
                        OAzS = "buy"
                    End If
                End If
                OG(17) = OAzS
            End If
            If AErgG.EC = "C" Then
                If OZ(OZnr).OD.bs = "b" Then
                    OAzS = "buy"
                Else
                    OAzS = "sell"
                End If
                OG(17) = OAzS
            End If
            OAzS = ""
            ' Rejoins the patched fields with ";" and no trailing separator.
            For i = 0 To OG.Length - 1
                OAzS = OAzS & OG(i)
                If i < OG.Length - 1 Then OAzS = OAzS & ";"
            Next i

            OAr = OAr & OAzS & vbCrLf
            OBx = OBx + 1
        Next OZnr
        '**
        OAr = OAr & "**"
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        '2. Option
        OAr = OAr & vbCrLf & vbCrLf & "Underlying:" & vbCrLf
        ' The underlying section restarts numbering at 1 and patches fields 15 and 14 instead of
        ' 18 and 17.
        OBx = 1
        For BZnr = 1 To 2
            If BZ(BZnr).CBBGai = "i" OrElse BZ(BZnr).CBBTra = "i" Then
                Continue For
            End If
            BZn = BZ(BZnr).BZnr
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            OEnr = Trim(OBx) & ";"
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            LiO = OrderOutUnd(BZn, OEnr)
            If LiO = "FEHLER" Or LiO = "" Then GoTo FehlerA
            '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
            OG = Split(LiO, ";")
            If AErgG.EC = "E" Then
                OAz = AErgG.Anzg
            Else
                OAz = BZ(BZnr).StrAnz / AErgG.GgT
            End If

            OAzS = OAz
            OG(15) = OAzS
            If AErgG.EC = "E" Then
                If CocFl = "o" Then
                    If BZ(BZnr).BD.bs = "b" Then
                        OAzS = "buy"
                    Else
                        OAzS = "sell"
                    End If
                Else
                    If BZ(BZnr).BD.bs = "b" Then
                        OAzS = "sell"
                    Else
                        OAzS = "buy"
                    End If
                End If
                OG(14) = OAzS
            End If
            If AErgG.EC = "C" Then
                If BZ(BZnr).BD.bs = "b" Then
                    OAzS = "buy"
                Else
                    OAzS = "sell"
                End If
                OG(14) = OAzS
            End If

            OAzS = ""
            For i = 0 To OG.Length - 1
                OAzS = OAzS & OG(i)
                If i < OG.Length - 1 Then OAzS = OAzS & ";"
            Next i

            OAr = OAr & OAzS & vbCrLf
            OBx = OBx + 1
        Next BZnr
        '**
        OAr = OAr & "**"

        ' The file is overwritten rather than appended, so it holds only the latest order.
        My.Computer.FileSystem.WriteAllText(AdrOrdW, OAr, False)


        '+++++++++++++++++++++++++++++++++++++++++++
        For OZnr = 1 To 16
            If OZ(OZnr).CBGai = "a" And OZ(OZnr).CBTra = "a" Then
                If CocFl = "o" Then
                    If AErgG.EC = "E" Then
                        OZ(OZnr).altStO = OZ(OZnr).altStO + AErgG.Anzg
                    Else
                        OZ(OZnr).altStO = CInt(OZ(OZnr).altStO + (OZ(OZnr).StrAnz * AErgG.Anzg) / (AErgG.GgT))
                    End If
                    OZ(OZnr).StrAnz = 0
                Else
                    If AErgG.EC = "E" Then
                        OZ(OZnr).altStO = OZ(OZnr).altStO - AErgG.Anzg
                    Else
                        OZ(OZnr).altStO = CInt(OZ(OZnr).altStO - (OZ(OZnr).StrAnz * AErgG.Anzg) / (AErgG.GgT))
                    End If
                    OZ(OZnr).StrAnz = 0
                End If
            End If
        Next OZnr

        ' Positions start from CBoptF for all 16 rows; each booked leg then overwrites the slot at
        ' its own row number OZnr.
        Dim OaltSt(17) As Integer
        '+++++++++++++++++++++++++++++++++++++++++++++
        For OZnr = 1 To 16
            OaltSt(OZnr) = 0
        Next OZnr
        For OZnr = 1 To 16
            OaltSt(OZnr) = CBoptF(OZnr).altStO
        Next OZnr
        For OZnr = 1 To 16
            If OZ(OZnr).CBGai = "a" And OZ(OZnr).CBTra = "a" Then
                ZwStOo = OZ(OZnr).altStO
                OZn = OZ(OZnr).OZnr
                OaltSt(OZn) = ZwStOo
            End If
        Next OZnr
        ' Serialized as "0;" followed by 16 values, each ending in ";", such as "0;8;0;...;0;".
        CBaltStO = "0;"
        For OZnr = 1 To 16
            CBaltStO = CBaltStO & Trim(OaltSt(OZnr)) & ";"
        Next OZnr
        '+++++++++++++++++++++++++++++++++++++++++++
        For BZnr = 1 To 2
            If BZ(BZnr).CBBGai = "a" And BZ(BZnr).CBBTra = "a" Then
                If CocFl = "o" Then
                    If AErgG.EC = "E" Then
                        BZ(BZnr).altStB = BZ(BZnr).altStB + AErgG.Anzg
                    Else
                        BZ(BZnr).altStB = CInt(BZ(BZnr).altStB + (BZ(BZnr).StrAnz * AErgG.Anzg) / (AErgG.GgT))
                    End If
                    BZ(BZnr).StrAnz = 0
                Else
                    If AErgG.EC = "E" Then
                        BZ(BZnr).altStB = BZ(BZnr).altStB - AErgG.Anzg
                    Else
                        BZ(BZnr).altStB = CInt(BZ(BZnr).altStB - (BZ(BZnr).StrAnz * AErgG.Anzg) / (AErgG.GgT))
                    End If
                    BZ(BZnr).StrAnz = 0
                End If
            End If
        Next BZnr

        ' Underlyings are serialized the same way into CBaltStB, with two values after the leading
        ' "0;".
        Dim BaltSt(17) As Integer
        '+++++++++++++++++++++++++++++++++++++++++++++
        For BZnr = 1 To 2
            BaltSt(BZnr) = 0
        Next BZnr
        For BZnr = 1 To 2
            BaltSt(BZnr) = CBbswF(BZnr).altStB
        Next BZnr
        For BZnr = 1 To 2
            If BZ(BZnr).CBBGai = "a" And BZ(BZnr).CBBTra = "a" Then
                ZwStBo = BZ(BZnr).altStB
                BZn = BZ(BZnr).BZnr
                BaltSt(BZn) = ZwStBo
            End If
        Next BZnr
        CBaltStB = "0;"
        For BZnr = 1 To 2
            CBaltStB = CBaltStB & Trim(BaltSt(BZnr)) & ";"
        Next BZnr

        ' StratMod runs only after a successful write and booking.
        StratMod()

        SendOutput = "o.k."
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Exit Function
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
FehlerA:
        SendOutput = "FEHLER"
    End Function
    ''' <summary>
    ''' Sets EC to "C" when Ax.AnzO + Ax.AnzB is two or more and to "E" otherwise, on both Ax and
    ''' AErgG, then returns the common trading unit.
    ''' </summary>
    Private Function GrGmTl(ByRef Ax As AErg) As Integer
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'Berechnen des gr.gem.Teilers (GgT), der "üblichen"
        'Handelseinheit
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
        If Ax.AnzO + Ax.AnzB >= 2 Then
            Ax.EC = "C"
            AErgG.EC = "C"
        Else
            Ax.EC = "E"
            AErgG.EC = "E"
        End If
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
        'Bei einzelnen Aufträgen ist AErg.Anzg gleich der 
        'Standard Einheit (GgT)
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
        If AErgG.EC = "E" Then
            ' A single order's count of 0, or of 50000 and above, is reset to 1, and that count is
            ' itself the unit.
            If AErgG.Anzg = 0 Or AErgG.Anzg >= 50000 Then
                AErgG.Anzg = 1
            End If
            GrGmTl = AErgG.Anzg
        Else
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            'Bei Combo-Aufträgen wird erst aus den Quantity-Angaben
            'der Teilaufträge der ggT gesucht
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            Dim Wert(20) As Integer
            Dim OZnr As Integer
            Dim WrtI As Integer
            ' For "o", each leg with both flags "a" contributes what remains to open: target EStO
            ' minus held altStO. For "c", it contributes the held altStO alone.
            If CocFl = "o" Then
                WrtI = -1
                For OZnr = 1 To 16
                    If OZ(OZnr).CBGai = "a" And OZ(OZnr).CBTra = "a" Then
                        WrtI = WrtI + 1
                        Wert(WrtI) = OZ(OZnr).EStO - OZ(OZnr).altStO
                    End If
                Next OZnr
                For OZnr = 1 To 2
                    If BZ(OZnr).CBBGai = "a" And BZ(OZnr).CBBTra = "a" Then
                        WrtI = WrtI + 1
                        Wert(WrtI) = BZ(OZnr).EStB - BZ(OZnr).altStB
                    End If
                Next OZnr
            End If
            If CocFl = "c" Then
                WrtI = -1
                For OZnr = 1 To 16
                    If OZ(OZnr).CBGai = "a" And OZ(OZnr).CBTra = "a" Then
                        WrtI = WrtI + 1
                        Wert(WrtI) = OZ(OZnr).altStO
                    End If
                Next OZnr
                For OZnr = 1 To 2
                    If BZ(OZnr).CBBGai = "a" And BZ(OZnr).CBBTra = "a" Then
                        WrtI = WrtI + 1
                        Wert(WrtI) = BZ(OZnr).altStB
                    End If
                Next OZnr
            End If
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            'Anhand der Array "Wert(0 bis WrtI)" wird der ggT ermittelt
            '+++++++++++++++++++++++++++++++++++++++++++++++++++++++
            Dim Teiler As Integer
            Dim ggT As Integer
            Dim WrtMin As Integer = 10000000
            Dim WrtMax As Integer = 0
            For Teiler = 0 To WrtI
                If Wert(Teiler) < WrtMin Then WrtMin = Wert(Teiler)
                If Wert(Teiler) > WrtMax Then WrtMax = Wert(Teiler)
            Next Teiler
            ' When any value exceeds 50000, the search is skipped and the unit is 1.
            If WrtMax > 50000 Then
                'bei grossen Mengen einfach ggT = 1 setzen
                GrGmTl = 1
                Exit Function
            End If
            'ggT ist max = WrtMin
            For Teiler = WrtMin To 1 Step -1
                ggT = 0
                For OZnr = 0 To WrtI
                    If Wert(OZnr) Mod Teiler <> 0 Then
                        ggT = 1
                        Exit For
                    End If
                Next OZnr
                If ggT = 0 Then
                    GrGmTl = Teiler
                    Exit For
                End If
            Next Teiler
        End If
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    End Function

End Class
