' Computes price sums and quantities for the entries of OZ (indexes 1 to 16) and BZ (indexes 1 to
' 2) into an AErg, and redraws the combination panel of the form from an AErg result. EOBswrt
' depends on the form-wide flag CocFl. With "o", each entry's quantity is EStO/EStB minus
' altStO/altStB. With "c", it is altStO/altStB. Any other value leaves the price sums at zero.
' CBAusg reads CocFl, CMBorgsFl, CMBwrFl and Straktiv to choose captions, images and colours,
' stores a result whose Erg is 3 in AErgG, and calls AusgSend with "a" or "i" to match.
Imports OTDatabaseModuleT

Partial Public Class FrmCMBO
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills AErg in place with a tick per side, offsets of five ticks, four signed price sums, the
    ''' per-unit values Bi and Te scaled by AErg.GgT, fees and counts. An entry takes part only when
    ''' neither of its Gai and Tra flags is "i".
    ''' </summary>
    Private Sub EOBswrt(ByRef OZ() As GSstrukt.CBopt, ByRef BZ() As GSstrukt.CBbsw, ByRef AErg As AErg) ' BL
        Dim BidBset, AskBset, AnzBset, GrndBsetI, GrndBsetU As Single
        Dim EOPTICKPREIS, EBSSTR, BIdBdiff, Rest As Single
        Dim RefAktStk As Single
        Dim Bhwrt As Single
        Dim YY, TL As Integer

        Dim OptBsp, REfAktSpannen, Teiler As Single
        BidBset = 0
        AskBset = 0
        Bhwrt = 0
        RefAktStk = 0
        ' Teiler starts at 1 so that, when no multiplier above 1 is found, the divisions in the
        ' "U" branches leave amounts unchanged.
        Teiler = 1

        If AErg.AnzO > 0 Then
            Bhwrt = OZ(1).OD.BzvhO
        End If
        ' RefAktStk takes Bzvh from the first BZ entry whose two flags are both "a" and whose
        ' BD.Typ is "F". It stays 0 when none matches.
        If AErg.AnzB > 0 Then
            For YY = 1 To 2
                If BZ(YY).CBBGai = "a" And BZ(YY).CBBTra = "a" And BZ(YY).BD.Typ = "F" Then
                    RefAktStk = BZ(YY).BD.Bzvh
                    Exit For
                End If
            Next
        End If
        If Bhwrt > RefAktStk Then
            OptBsp = Bhwrt
        Else
            OptBsp = RefAktStk
        End If
        ' Teiler is the larger of the two multipliers and is used only when it is above 1. For
        ' example, BzvhO 100 and RefAktStk 1 give Teiler 100. OptBsp is reused below as a
        ' quantity.
        If OptBsp > 1 Then
            Teiler = OptBsp
        End If

        EOPTICKPREIS = 0
        If AErg.AnzO > 0 Then
            Dim B1 As String
            Dim OZNR As Integer

            B1 = OZ(1).OD.ODtlbl
            B1 = Mid(B1, 7, 1)
            OZNR = OZ(1).OZnr
            ' The record for OZ(1) carries the tick in field 21 only when field 0 is "Data".
            ' Otherwise 0.01 is used, and a tick at or below zero also falls back to 0.01.
            Dim Fld() As String = OptDbEh(EOHdt(OZNR), EVT(OZNR), ESt(OZNR), B1, EOPC(OZNR), OZNR)
            If Fld(0) = "Data" Then
                EOPTICKPREIS = Vals(Fld(21))
            Else
                EOPTICKPREIS = 0.01
            End If

            If EOPTICKPREIS <= 0 Then
                EOPTICKPREIS = 0.01
            End If
        End If

        EBSSTR = 0
        If AErg.AnzB > 0 Then
            For YY = 1 To 2
                If BZ(YY).CBBGai <> "i" AndAlso BZ(YY).CBBTra <> "i" Then
                    TL = BZ(YY).BZnr

                    ' Only BZ entries with "F" as the fourth character of UFDtlBl query market
                    ' data. EBSSTR keeps the largest MinPrv found, or 0.01 if none is positive.
                    ' With AnzB at 0 it stays 0, so Incr comes from the OZ side alone.
                    If Mid(BZ(YY).BD.UFDtlBl, 4, 1) = "F" Then
                        Acbat = GesMrktLadS(EFxq, EBrse, Trim(Hex(EBHdt(TL))), EISIN, RegKfA)
                        If Acbat.Erg = "Data" Then
                            Rest = Vals(Acbat.KFt(0).MinPrv)

                            If Rest > EBSSTR Then EBSSTR = Rest
                        Else
                            Rest = 0.01
                        End If
                    End If
                End If
            Next

            If EBSSTR = 0 Then EBSSTR = 0.01
        End If

        ' Incr is the coarser of the two ticks; for example, 0.05 and 0.01 give 0.05.
        If EOPTICKPREIS > EBSSTR Then
            Rest = EOPTICKPREIS
        Else
            Rest = EBSSTR
        End If
        AErg.Incr = Rest
        ' Each offset is five ticks of its side. A tick of 0.05 gives BidBset 0.25, so a bid of
        ' 1.00 is priced at 0.75 and an ask of 1.10 at 1.35.
        BidBset = EOPTICKPREIS * 5
        AskBset = EBSSTR * 5

        ' With EXAPIVd "a" both offsets are dropped and bakr is "r". Otherwise the offsets stay
        ' and bakr is "k".
        If EXAPIVd = "a"c Then
            AErg.bakr = "r"
            BidBset = 0
            AskBset = 0
        Else
            AErg.bakr = "k"
        End If

        GrndBsetI = 0
        AnzBset = 0
        GrndBsetU = 0
        BIdBdiff = 0
        'Aktuelle Stände in Übersicht und Detailanfangswerte übertragen
        If CocFl = "o" Then ' close
            For YY = 1 To 16
                If OZ(YY).CBGai <> "i" AndAlso OZ(YY).CBTra <> "i" Then
                    OptBsp = OZ(YY).EStO - OZ(YY).altStO 'OptBsp ist Anzahl
                    REfAktSpannen = OZ(YY).Bid - BidBset   '  refaktspannen ist geSchätzter preis
                    If REfAktSpannen < 0.01 Then REfAktSpannen = 0.01
                    If OZ(YY).OD.bs = "b" Then
                        GrndBsetI = GrndBsetI + OptBsp * REfAktSpannen
                        GrndBsetU = GrndBsetU + OptBsp * REfAktSpannen * OZ(YY).OD.BzvhO
                        AnzBset = AnzBset + ((OZ(YY).Ask + BidBset) * OptBsp)
                        BIdBdiff = BIdBdiff + ((OZ(YY).Ask + BidBset) * OptBsp * OZ(YY).OD.BzvhO)
                    Else
                        GrndBsetI = GrndBsetI - ((OZ(YY).Ask + BidBset) * OptBsp)
                        GrndBsetU = GrndBsetU - ((OZ(YY).Ask + BidBset) * OptBsp * OZ(YY).OD.BzvhO)
                        AnzBset = AnzBset - (REfAktSpannen * OptBsp)
                        BIdBdiff = BIdBdiff - (REfAktSpannen * OptBsp * OZ(YY).OD.BzvhO)

                    End If
                    ' CInt rounds the Single difference to the nearest integer, sending halves to
                    ' the even value.
                    OZ(YY).StrAnz = CInt(OptBsp)
                End If
            Next
        End If
        ' Uses the same sums as the "o" case, but with altStO as the quantity, which also goes
        ' into StrAnz.
        If CocFl = "c" Then ' open ofnen
            For YY = 1 To 16
                If OZ(YY).CBGai <> "i" AndAlso OZ(YY).CBTra <> "i" Then
                    REfAktSpannen = OZ(YY).Bid - BidBset   '  refaktspannen ist geSchätzter preis

                    If REfAktSpannen < 0.01 Then REfAktSpannen = 0.01
                    If OZ(YY).OD.bs = "b" Then
                        GrndBsetI = GrndBsetI + REfAktSpannen * OZ(YY).altStO
                        GrndBsetU = GrndBsetU + REfAktSpannen * OZ(YY).altStO * OZ(YY).OD.BzvhO
                        AnzBset = AnzBset + ((OZ(YY).Ask + BidBset) * OZ(YY).altStO)
                        BIdBdiff = BIdBdiff + ((OZ(YY).Ask + BidBset) * OZ(YY).altStO * OZ(YY).OD.BzvhO)
                    Else
                        GrndBsetI = GrndBsetI - ((OZ(YY).Ask + BidBset) * OZ(YY).altStO)
                        GrndBsetU = GrndBsetU - ((OZ(YY).Ask + BidBset) * OZ(YY).altStO * OZ(YY).OD.BzvhO)
                        AnzBset = AnzBset - REfAktSpannen * OZ(YY).altStO
                        BIdBdiff = BIdBdiff - ((REfAktSpannen * OZ(YY).altStO) * OZ(YY).OD.BzvhO)
                    End If
                    OZ(YY).StrAnz = OZ(YY).altStO
                End If

            Next
        End If


        Dim FSfkz As String = ""
        If CocFl = "o" Then ' close
            ' BZ entries split on the fourth character of UFDtlBl into "F" and "U" (anything
            ' else). "F" adds to GrndBsetI and AnzBset at face value and never to the U sums. "U"
            ' enters GrndBsetI and AnzBset divided by Teiler, and the U sums multiplied by Bzvh.
            ' Example: a "U" buy of 200 with Bid 50, offset 0.05 and Teiler 100 adds 49.95*200/100
            ' = 99.9 to GrndBsetI.
            For YY = 1 To 2
                If BZ(YY).CBBGai <> "i" AndAlso BZ(YY).CBBTra <> "i" Then
                    FSfkz = BZ(YY).BD.UFDtlBl
                    FSfkz = Mid(FSfkz, 4, 1)
                    If FSfkz = "F" Then
                        FSfkz = "F"
                    Else
                        FSfkz = "U"
                    End If
                    OptBsp = BZ(YY).EStB - BZ(YY).altStB
                    REfAktSpannen = BZ(YY).Bid - AskBset   '  refaktspannen ist geSchätzter preis
                    If REfAktSpannen < 0.01 Then REfAktSpannen = 0.01
                    If BZ(YY).BD.bs = "b" Then
                        If FSfkz = "F" Then GrndBsetI = GrndBsetI + REfAktSpannen * OptBsp
                        If FSfkz = "U" Then GrndBsetI = GrndBsetI + REfAktSpannen * OptBsp / Teiler
                        If FSfkz = "U" Then GrndBsetU = GrndBsetU + REfAktSpannen * OptBsp * BZ(YY).BD.Bzvh
                        If FSfkz = "F" Then AnzBset = AnzBset + ((BZ(YY).Ask + AskBset) * OptBsp)
                        If FSfkz = "U" Then AnzBset = AnzBset + ((BZ(YY).Ask + AskBset) * OptBsp / Teiler)
                        If FSfkz = "U" Then BIdBdiff = BIdBdiff + ((BZ(YY).Ask + AskBset) * OptBsp * BZ(YY).BD.Bzvh)
                    Else
                        If FSfkz = "F" Then GrndBsetI = GrndBsetI - ((BZ(YY).Ask + AskBset) * OptBsp)
                        If FSfkz = "U" Then GrndBsetI = GrndBsetI - ((BZ(YY).Ask + AskBset) * OptBsp / Teiler)
                        If FSfkz = "U" Then GrndBsetU = GrndBsetU - ((BZ(YY).Ask + AskBset) * OptBsp * BZ(YY).BD.Bzvh)
                        If FSfkz = "F" Then AnzBset = AnzBset - REfAktSpannen * OptBsp
                        If FSfkz = "U" Then AnzBset = AnzBset - REfAktSpannen * OptBsp / Teiler
                        If FSfkz = "U" Then BIdBdiff = BIdBdiff - REfAktSpannen * OptBsp * BZ(YY).BD.Bzvh
                    End If
                    BZ(YY).StrAnz = CInt(OptBsp)
                End If
            Next
        End If
        ' Repeats the "F"/"U" split with altStB as the quantity, which is also stored in StrAnz.
        If CocFl = "c" Then ' open
            For YY = 1 To 2
                If BZ(YY).CBBGai <> "i" AndAlso BZ(YY).CBBTra <> "i" Then
                    FSfkz = BZ(YY).BD.UFDtlBl
                    FSfkz = Mid(FSfkz, 4, 1)

                    If FSfkz = "F" Then
                        FSfkz = "F"
                    Else
                        FSfkz = "U"
                    End If
                    REfAktSpannen = BZ(YY).Bid - AskBset   '  refaktspannen ist geSchätzter preis
                    If REfAktSpannen < 0.01 Then REfAktSpannen = 0.01
                    If BZ(YY).BD.bs = "b" Then
                        If FSfkz = "F" Then GrndBsetI = GrndBsetI + REfAktSpannen * BZ(YY).altStB
                        If FSfkz = "U" Then GrndBsetI = GrndBsetI + REfAktSpannen * BZ(YY).altStB / Teiler
                        If FSfkz = "U" Then GrndBsetU = GrndBsetU + REfAktSpannen * BZ(YY).altStB * BZ(YY).BD.Bzvh
                        If FSfkz = "F" Then AnzBset = AnzBset + ((BZ(YY).Ask + AskBset) * BZ(YY).altStB)
                        If FSfkz = "U" Then AnzBset = AnzBset + ((BZ(YY).Ask + AskBset) * BZ(YY).altStB / Teiler)
                        If FSfkz = "U" Then BIdBdiff = BIdBdiff + ((BZ(YY).Ask + AskBset) * BZ(YY).altStB * BZ(YY).BD.Bzvh)
                    Else
                        If FSfkz = "F" Then GrndBsetI = GrndBsetI - ((BZ(YY).Ask + AskBset) * BZ(YY).altStB)
                        If FSfkz = "U" Then GrndBsetI = GrndBsetI - ((BZ(YY).Ask + AskBset) * BZ(YY).altStB / Teiler)
                        If FSfkz = "U" Then GrndBsetU = GrndBsetU - ((BZ(YY).Ask + AskBset) * BZ(YY).altStB * BZ(YY).BD.Bzvh)
                        If FSfkz = "F" Then AnzBset = AnzBset - (REfAktSpannen * BZ(YY).altStB)
                        If FSfkz = "U" Then AnzBset = AnzBset - (REfAktSpannen * BZ(YY).altStB / Teiler)
                        If FSfkz = "U" Then BIdBdiff = BIdBdiff - ((REfAktSpannen * BZ(YY).altStB) * BZ(YY).BD.Bzvh)
                    End If
                    BZ(YY).StrAnz = BZ(YY).altStB
                End If
            Next
        End If


        ' Bi and Te are the two sums per unit of GgT, while GBi and GTe stay unscaled. GSpes
        ' charges CBSps once per entry counted in AnzO and AnzB, as a negative amount.
        AErg.Bi = GrndBsetI / AErg.GgT
        AErg.Te = AnzBset / AErg.GgT
        AErg.GBi = GrndBsetU
        AErg.GTe = BIdBdiff
        AErg.GSpes = -(CBSps * (AErg.AnzO + AErg.AnzB))
        AErg.CMBLimP = CMBLimP

        Dim Strick As Integer

        Strick = 0
        ' With exactly one entry, Bi and Te are replaced by that entry's own bid less the offset
        ' and ask plus the offset, without the 0.01 floor, and the quantity is the entry's own.
        ' OZ(1) is used when AnzO is 1, else BZ(1). With more entries, the quantity is GgT.
        If AErg.AnzO + AErg.AnzB = 1 Then 'Heikel wenn nur eine komponente
            If AErg.AnzO = 1 Then
                If CocFl = "o" Then
                    Strick = OZ(1).EStO - OZ(1).altStO
                Else
                    Strick = OZ(1).altStO
                End If
                AErg.Bi = OZ(1).Bid - BidBset
                AErg.Te = OZ(1).Ask + BidBset
            Else
                If CocFl = "o" Then
                    Strick = BZ(1).EStB - BZ(1).altStB 'bei option ist sowohl bid als auch geldstücke
                Else
                    Strick = BZ(1).altStB 'bei option ist sowohl bid als auch geldstücke
                End If
                AErg.Bi = BZ(1).Bid - AskBset
                AErg.Te = BZ(1).Ask + AskBset
            End If
        Else
            Strick = AErg.GgT
        End If

        AErg.Anz = Strick
        AErg.Anzg = Strick
        Dim DSumE As Integer
        'detailfenster
        DSumE = 0
        ' AnzAK totals units over all entries that take part, using the same quantity rule as
        ' CocFl. BZ entries with "_" as the fourth character of UFDtlBl are left out, so unlike
        ' the price sums this count does not split by "F" or "U".
        For YY = 1 To 16
            If OZ(YY).CBGai <> "i" AndAlso OZ(YY).CBTra <> "i" Then
                If CocFl = "o" Then
                    DSumE = DSumE + (OZ(YY).EStO - OZ(YY).altStO)
                Else
                    DSumE = DSumE + OZ(YY).altStO
                End If
            End If
        Next
        For YY = 1 To 2
            If BZ(YY).CBBGai <> "i" AndAlso BZ(YY).CBBTra <> "i" Then
                If Mid(BZ(YY).BD.UFDtlBl, 4, 1) <> "_" Then
                    If CocFl = "o" Then
                        DSumE = DSumE + (BZ(YY).EStB - BZ(YY).altStB)
                    Else
                        DSumE = DSumE + BZ(YY).altStB
                    End If
                End If
            End If
        Next

        AErg.AnzAK = DSumE
    End Sub


    ''' <summary>
    ''' Redraws the panel. A CMBorgsFl of "a" shows message TCo_19l once, resets the flag to "i",
    ''' and returns before anything is recomputed.
    ''' </summary>
    Sub CBAusg(ByVal ch As Char) ' BL Eingg
        If CMBorgsFl = "a" Then
            CBInfo = Txta.TCo_19l
            CMBInfo.Text = CBInfo
            CMBorgsFl = "i"
            Exit Sub
        End If

        Dim AErg As AErg
        ' COMBOber supplies the result, and its T1 becomes the info text. In "e" mode TCo_14
        ' replaces it, and an empty text hides the label.
        AErg = COMBOber()
        CBInfo = AErg.T1
        CMBInfo.BackColor = HgTl1
        CMBInfo.TextAlign = ContentAlignment.MiddleLeft

        CMBInfo.ForeColor = Vsf
        If CocFl = "e" Then CBInfo = Txta.TCo_14

        If CBInfo = "" Then
            CMBInfo.Visible = False
        Else
            CMBInfo.Visible = True
        End If
        If CBInfo = "" Then
            CMBInfo.ForeColor = Vsf
        Else
            CMBInfo.ForeColor = Vfbr
        End If
        CMBInfo.Text = CBInfo


        CMBop.Text = Txta.TCo_7
        CMBcl.Text = Txta.TCo_8
        ' The button that matches CocFl gets the go image and Bgw text ("o" for CMBop, "c" for
        ' CMBcl), and the other button gets the stop image.
        If CocFl = "o" Then
            CMBop.Image = HFStart.COMBOgoR
            CMBop.ForeColor = Bgw
        Else
            CMBop.Image = HFStart.COMBOstopR
            CMBop.ForeColor = Vfbr
        End If

        If CocFl = "c" Then
            CMBcl.Image = HFStart.COMBOgoR
            CMBcl.ForeColor = Bgw
        Else
            CMBcl.Image = HFStart.COMBOstopR
            CMBcl.ForeColor = Vfbr
        End If
        CMBLtop.Text = Txta.TCo_4
        CMBLtcl.Text = Txta.TCo_5
        If CocFl = "c" Then
            CMBLtcl.ForeColor = Vfbr
        Else
            CMBLtcl.ForeColor = Vsf
        End If
        If CocFl <> "o" Then
            CMBLtop.ForeColor = Vsf
        Else
            CMBLtop.ForeColor = Vfbr
        End If

        CMBLtSpK.Text = Txta.TCo_3
        ' CBSps is written into CMBTB1 only when CMBwrFl is "i". Otherwise the box keeps its text
        ' and only switches to white on black.
        If CMBwrFl = "i" Then
            CMBTB1.Text = Format(CBSps, "0.00")
            CMBTB1.ForeColor = Vfbr
            CMBTB1.BackColor = HgTl1
        Else
            CMBTB1.ForeColor = Weiss
            CMBTB1.BackColor = Schwarz
        End If
        CMBRes.Text = Txta.TCo_1a
        CMBResT.Text = Txta.TCo_19m
        CMBLtUeb.Text = Txta.TCo_1
        If AErg.EC = "E" Then
            CMBLCoSi.Text = "Single"
        Else
            CMBLCoSi.Text = "Combo"
        End If
        CBX1.Text = " A       B         C           D            Bid            Ask"
        CBX4.Text = Txta.TCo_20d
        CBX5.Text = Txta.TCo_20e
        CBFeinjust.Text = Txta.TCo_20f
        LAnzT1.Text = Txta.TCo_20g
        ButtonsSiUs()

        ' Only a result with Erg 3 outside "e" mode is copied into AErgG. With ch "i" the previous
        ' AErgG.Anzg is restored after the copy, so that quantity survives. FrgbUebtrgn gets the
        ' copy before AusgSend("a"); every other outcome calls AusgSend("i").
        If AErg.Erg = 3 And CocFl <> "e" Then
            Dim gaa As Integer = AErgG.Anzg
            AErgG = AErg
            If ch = "i" Then AErgG.Anzg = gaa
            FrgbUebtrgn(AErgG)
            AusgSend("a")
        Else
            AusgSend("i")
        End If
        ' Ausg runs only while Straktiv is "a", and CBPt is repainted last, after every value is
        ' set.
        If Straktiv = "a" Then
            Ausg()
        End If

        CBPt.Refresh()
    End Sub

End Class
