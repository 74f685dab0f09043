' Handles the combination-selection form. Tile clicks toggle the selected flag of up to 16 option
' entries (CBoptF) and 2 underlying entries (CBbswF) and redraw through CBAusg, while hover
' handlers restore unselected tiles and swap the logo image. COMBOber runs an order pass in fixed
' order: ReadOrderRouting, then OrdnenOB packs and sorts the selected entries into the shared OZ
' and BZ arrays, Vorauswertung checks them against the mode in CocFl and builds the confirmation
' text, a quantity is set, EinschrBroker applies route limits and EOBswrt writes the order. The
' stages share one AErg, in which Erg 4 cancels the run and Erg 3 marks success. Later stages rely
' on OZ and BZ being packed from index 1, with unused slots flagged "i".
Option Explicit On

Partial Public Class FrmCMBO
    Inherits System.Windows.Forms.Form

    '=== FrmCombination ==========================================================================================
    '=============================================================================================================
    '========== 
    '========== Combination Selection IB
    '========== 

    '========== Common Controls
    '========== ===============
#Disable Warning IDE1006 ' Namensformate

    ''' <summary>
    ''' Shared click handler for all 16 option tiles and both underlying tiles. It flips the clicked
    ''' entry's CBTra or CBBTra between "i" (unselected) and "a" (selected) and lets CBAusg("a")
    ''' repaint; OrdnenOB later takes only entries whose flag is "a".
    ''' </summary>
    Private Sub CT1_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
                Handles CT1.Click, CT2.Click, CT3.Click, CT4.Click _
                , CT5.Click, CT6.Click, CT7.Click, CT8.Click _
                , CT9.Click, CT10.Click, CT11.Click, CT12.Click _
                , CT13.Click, CT14.Click, CT15.Click, CT16.Click _
                , CBT1.Click, CBT2.Click
        'Select/Deselect Field
        '=====================

        '== CT - Combination Tiles - 2 Zeilen und 8 Spalten
        '== HE Header-Titeln Auswahl der Spalten
        '== TB Textbox - Freitext für Allgemeine Meldungen

        If CocFl = "e" Then ' entry full access for broker positions only
            CBAusg("a") ' no selection until positions are transferred to broker
            Exit Sub
        End If


        Dim Cnt As Integer
        ' The control's Name chooses the entry, so tile names must keep the CT<n> / CBT<n> pattern
        ' for the mapping below to work.
        Dim cTi As String = sender.name.ToString

        '== SPALTE 1 -  
        '== ======
        If cTi = "CBT1" Or cTi = "CBT2" Then

            ' CBT1 maps to underlying slot 1 and CBT2 to slot 2 of CBbswF.
            If cTi = "CBT1" Then
                Cnt = 1
            Else
                Cnt = 2
            End If


            ' Any value other than "i" counts as selected and toggles back to "i".
            If CBbswF(Cnt).CBBTra = "i" Then
                CBbswF(Cnt).CBBTra = "a"
            Else
                CBbswF(Cnt).CBBTra = "i"
            End If

            CBAusg("a")


            Exit Sub
        End If

        ' Takes up to two characters after "CT", e.g. "7" from CT7 or "12" from CT12, and converts
        ' them with IORtn.Vali to the CBoptF index 1..16.
        Cnt = IORtn.Vali(Mid(cTi, 3, 2))

        If CBoptF(Cnt).CBTra = "i" Then
            CBoptF(Cnt).CBTra = "a"
        Else
            CBoptF(Cnt).CBTra = "i"
        End If

        CBAusg("a")

    End Sub
    ''' <summary>
    ''' On leaving a tile, only an unselected one (flag "i") gets back the normal image and the Vfbr
    ''' text colour. A selected tile keeps its current look, so the selection stays visible after
    ''' the pointer moves away.
    ''' </summary>
    Private Sub CT1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) _
                    Handles CT1.MouseLeave, CT2.MouseLeave, CT3.MouseLeave, CT4.MouseLeave _
                    , CT5.MouseLeave, CT6.MouseLeave, CT7.MouseLeave, CT8.MouseLeave _
                    , CT9.MouseLeave, CT10.MouseLeave, CT11.MouseLeave, CT12.MouseLeave _
                    , CT13.MouseLeave, CT14.MouseLeave, CT15.MouseLeave, CT16.MouseLeave _
                    , CBT1.MouseLeave, CBT2.MouseLeave

        Dim cTi As String = sender.name.ToString

        If cTi = "CT1" And CBoptF(1).CBTra = "i" Then
            CT1.Image = HFStart.SmT_normalR
            CT1.ForeColor = Vfbr
        End If

        If cTi = "CT2" And CBoptF(2).CBTra = "i" Then
            CT2.Image = HFStart.SmT_normalR
            CT2.ForeColor = Vfbr
        End If
        If cTi = "CT3" And CBoptF(3).CBTra = "i" Then
            CT3.Image = HFStart.SmT_normalR
            CT3.ForeColor = Vfbr
        End If
        If cTi = "CT4" And CBoptF(4).CBTra = "i" Then
            CT4.Image = HFStart.SmT_normalR
            CT4.ForeColor = Vfbr
        End If
        If cTi = "CT5" And CBoptF(5).CBTra = "i" Then
            CT5.Image = HFStart.SmT_normalR
            CT5.ForeColor = Vfbr
        End If
        If cTi = "CT6" And CBoptF(6).CBTra = "i" Then
            CT6.Image = HFStart.SmT_normalR
            CT6.ForeColor = Vfbr
        End If
        If cTi = "CT7" And CBoptF(7).CBTra = "i" Then
            CT7.Image = HFStart.SmT_normalR
            CT7.ForeColor = Vfbr
        End If
        If cTi = "CT8" And CBoptF(8).CBTra = "i" Then
            CT8.Image = HFStart.SmT_normalR
            CT8.ForeColor = Vfbr
        End If


        If cTi = "CT9" And CBoptF(9).CBTra = "i" Then
            CT9.Image = HFStart.SmT_normalR
            CT9.ForeColor = Vfbr
        End If
        If cTi = "CT10" And CBoptF(10).CBTra = "i" Then
            CT10.Image = HFStart.SmT_normalR
            CT10.ForeColor = Vfbr
        End If
        If cTi = "CT11" And CBoptF(11).CBTra = "i" Then
            CT11.Image = HFStart.SmT_normalR
            CT11.ForeColor = Vfbr
        End If
        If cTi = "CT12" And CBoptF(12).CBTra = "i" Then
            CT12.Image = HFStart.SmT_normalR
            CT12.ForeColor = Vfbr
        End If
        If cTi = "CT13" And CBoptF(13).CBTra = "i" Then
            CT13.Image = HFStart.SmT_normalR
            CT13.ForeColor = Vfbr
        End If
        If cTi = "CT14" And CBoptF(14).CBTra = "i" Then
            CT14.Image = HFStart.SmT_normalR
            CT14.ForeColor = Vfbr
        End If
        If cTi = "CT15" And CBoptF(15).CBTra = "i" Then
            CT15.Image = HFStart.SmT_normalR
            CT15.ForeColor = Vfbr
        End If
        If cTi = "CT16" And CBoptF(16).CBTra = "i" Then
            CT16.Image = HFStart.SmT_normalR
            CT16.ForeColor = Vfbr
        End If
        ' Underlying tiles test CBbswF instead of CBoptF.
        If cTi = "CBT1" And CBbswF(1).CBBTra = "i" Then
            CBT1.Image = HFStart.SmT_normalR
            CBT1.ForeColor = Vfbr
        End If
        If cTi = "CBT2" And CBbswF(2).CBBTra = "i" Then
            CBT2.Image = HFStart.SmT_normalR
            CBT2.ForeColor = Vfbr
        End If


    End Sub
    ''' <summary>
    ''' While GSentwFl is "a" the logo gets no hover image; MouseLeave below still resets it to
    ''' VFormC unconditionally.
    ''' </summary>
    Private Sub VDMlogo_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles VDMlogo.MouseEnter
        If GSentwFl = "a" Then
            Exit Sub
        End If

        VDMlogo.Image = My.Resources.VFormD

    End Sub
    Private Sub VDMlogo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles VDMlogo.MouseLeave

        VDMlogo.Image = My.Resources.VFormC

    End Sub
    ''' <summary>
    ''' Logo click starts the error-simulation flow. It is blocked when GSentwFl is "a". With ESeSe
    ''' "i" and IORtn.MawShdt returning "e" it only shows a message. Otherwise IORtn.OUBK decides
    ''' between a message (result "K") and an input request through Eingabe.
    ''' </summary>
    Private Sub VDMlogo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles VDMlogo.Click
        If GSentwFl = "a" Then
            Exit Sub
        End If

        If ESeSe = "i" Then
            If IORtn.MawShdt() = "e" Then
                Msgbtxt = TAw_10k ' "ESC=NORMAL:Ende ERROR-Simulation"
                StepMsg.StepMsgT()
                Exit Sub
            End If
        End If

        Dim Cnt As Char
        Cnt = IORtn.OUBK()

        ' EkOa records the OUBK outcome ("e" for "K", "o" otherwise) before either branch, so it
        ' is set even when the click ends with the message.
        If Cnt = "K" Then
            EkOa = "e"
        Else
            EkOa = "o"
        End If

        If Cnt = "K" Then
            Msgbtxt = TAw_10b ' "Start ERROR-Simulation 1 im Normal Modus mit CTRL+F1"
            StepMsg.StepMsgT()
            Exit Sub
        End If

        Eingabe("K", 1, "StSimulation", " ", "")

    End Sub
    Private Sub CMBTB1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMBTB1.MouseEnter
        Dim x As Integer = CMBTB1.Location.X
        Dim y As Integer = CMBTB1.Location.Y

        ' Shows tooltip text number 85 placed at the text box's location within the form;
        ' MouseLeave closes it again.
        FormToolTipCombo.TTa(85, x, y)

    End Sub
    Private Sub CMBTB1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CMBTB1.MouseLeave
        FormToolTipCombo.FormToolTipCl()
    End Sub

    '========== MAIN Programm
    '========== =============================================================================================================
    '========== 
    Private Function COMBOber() As AErg

        ' Runs before EinschrBroker, which tests OrderRoute.
        ReadOrderRouting()

        '=== Combi Ordnen
        '================

        Dim AErg As New AErg
        ' OrdnenOB fills OZ, BZ and the counts AErg.AnzO/AnzB. Vorauswertung reads those counts,
        ' so the two calls must stay in this order.
        OrdnenOB(OZ, BZ, AErg)

        '=== Auftragmengen Errechnung
        '============================


        Vorauswertung(OZ, BZ, AErg)


        '=== MengenErrechnung
        '====================


        Dim MW As Integer = GrGmTl(AErg)
        ' A quantity of 0 or above 100000 falls back to 1. For example, GrGmTl returning 0 or
        ' 250000 gives 1, while 40 stays 40.
        If MW = 0 Or MW > 100000 Then MW = 1

        'mm - Steuerung target order values
        AErg.GgT = MW
        ' The same value serves as GgT, Anz and Anzg.
        AErg.Anz = MW
        AErg.Anzg = MW

        ' The cancel check comes after the quantity step, so a rejection from Vorauswertung still
        ' runs GrGmTl before returning.
        If AErg.Erg = 4 Then Return AErg ' cancel current order run
        '=== Order schreiben
        '===================
        EinschrBroker(AErg)

        If AErg.Erg = 4 Then Return AErg
        ' EOBswrt is reached only when neither Vorauswertung nor EinschrBroker set Erg to 4. Erg
        ' is then set to 3 whatever EOBswrt left in it.
        EOBswrt(OZ, BZ, AErg)

        AErg.Erg = 3 ' succeeded
        Return AErg


    End Function
    ''' <summary>
    ''' Copies entries that are both available (CBGai "a") and selected (CBTra "a") into OZ and BZ
    ''' from index 1, keeping each one's source slot in OZnr/BZnr. It resets the remaining slots,
    ''' sorts the options, and stores the counts in AErg. OZ must hold indexes 1..16 and BZ indexes
    ''' 1..2.
    ''' </summary>
    Private Sub OrdnenOB(ByRef OZ() As GSstrukt.CBopt, ByRef BZ() As GSstrukt.CBbsw, ByRef AErg As AErg)
        'Order, and build structure ONLY with options/underlying/futures that get ordered
        'because marked by user
        ' fields changed OZnr, OZusw, BZnr

        Dim AZhzw As GSstrukt.CBopt

        Dim AStkt1, AStkt2 As Single
        Dim AVrft1, AVrft2, ic, id, i, j As Integer
        Dim PCt1, PCt2 As Char
        Dim AnzO, AnzB As Integer

        '=== Options: Combi Selektieren
        '======================
        AnzO = 0
        For ic = 1 To 16
            If CBoptF(ic).CBGai = "a" And CBoptF(ic).CBTra = "a" Then
                AnzO += 1
                ' The structures are copied by value, so sorting OZ later leaves CBoptF in its
                ' tile order.
                OZ(AnzO) = CBoptF(ic)
                OZ(AnzO).OZnr = ic
            End If
        Next
        '== OZusw auf Initialisierung von AnzO bis 16 Options
        If AnzO < 16 Then
            For ic = AnzO + 1 To 16
                ' Assigning Nothing resets the structure to its defaults. The flags are then set
                ' to "i" so that Vorauswertung's loops over all 16 slots skip these unused
                ' entries.
                OZ(ic) = Nothing
                OZ(ic).CBGai = "i"
                OZ(ic).CBTra = "i"
                OZ(ic).OZnr = 0

            Next
        End If

        '=== Sortierung - Options  
        '================


        If AnzO > 1 Then ' first : Strike ascending
            ' Exchange sort on strike: each later slot with a lower strike is swapped into
            ' position ic, and AStkt1 is refreshed. Example with strikes 110,100,105: at ic=1, 100
            ' is swapped in, giving 100,110,105; at ic=2, 105 and 110 are swapped, giving
            ' 100,105,110.
            For ic = 1 To AnzO - 1
                AStkt1 = OZ(ic).OD.Stk
                For id = ic + 1 To AnzO
                    AStkt2 = OZ(id).OD.Stk
                    If AStkt2 < AStkt1 Then
                        AZhzw = OZ(ic)
                        OZ(ic) = OZ(id)
                        OZ(id) = AZhzw
                        AStkt1 = OZ(ic).OD.Stk
                    End If
                Next
            Next
        End If

        ' At equal strike and expiration, a call at ic followed by a put is swapped so the put
        ' comes first. Only equal strikes are swapped, so the strike order from the first pass is
        ' kept.
        If AnzO > 1 Then ' second : PUT before CALL at same strike and expiration
            For ic = 1 To AnzO - 1
                AStkt1 = OZ(ic).OD.Stk
                AVrft1 = OZ(ic).OD.Vrf
                PCt1 = OZ(ic).OD.PC
                For id = ic + 1 To AnzO
                    AStkt2 = OZ(id).OD.Stk
                    AVrft2 = OZ(id).OD.Vrf
                    PCt2 = OZ(id).OD.PC

                    If AStkt2 = AStkt1 And AVrft2 = AVrft1 And _
                        PCt1 = "C" And PCt2 = "P" Then
                        AZhzw = OZ(ic)
                        OZ(ic) = OZ(id)
                        OZ(id) = AZhzw

                        AStkt1 = OZ(ic).OD.Stk
                        AVrft1 = OZ(ic).OD.Vrf
                        PCt1 = OZ(ic).OD.PC
                    End If
                Next
            Next
        End If

        ' Among legs with the same strike and the same put/call type, the earlier expiration
        ' (lower Vrf) moves forward.
        If AnzO > 1 Then ' third : Expiration ascending
            For ic = 1 To AnzO - 1
                AStkt1 = OZ(ic).OD.Stk
                AVrft1 = OZ(ic).OD.Vrf
                PCt1 = OZ(ic).OD.PC
                For id = ic + 1 To AnzO
                    AStkt2 = OZ(id).OD.Stk
                    AVrft2 = OZ(id).OD.Vrf
                    PCt2 = OZ(id).OD.PC

                    If AStkt2 = AStkt1 And PCt2 = PCt1 And _
                        AVrft2 < AVrft1 Then
                        AZhzw = OZ(ic)
                        OZ(ic) = OZ(id)
                        OZ(id) = AZhzw

                        AStkt1 = OZ(ic).OD.Stk
                        AVrft1 = OZ(ic).OD.Vrf
                        PCt1 = OZ(ic).OD.PC
                    End If
                Next
            Next
        End If



        '=== Underlying  : Combi Selektieren
        '============================


        AnzB = 0
        ' Underlying slots are packed the same way, without sorting.
        For j = 1 To 2
            If CBbswF(j).CBBGai = "a" And CBbswF(j).CBBTra = "a" Then
                AnzB += 1
                BZ(AnzB) = CBbswF(j)
                BZ(AnzB).BZnr = j
            End If
        Next

        '== BZusw auf Initialisierung von AnzB bis 2 Underlying
        If AnzB < 2 Then
            For j = AnzB + 1 To 2
                BZ(j) = Nothing
                BZ(j).CBBGai = "i"
                BZ(j).CBBTra = "i"
                BZ(j).BZnr = 0

            Next
        End If


        ' wie viele Optionen vorhanden sind, im geordneten Feld OZusw stehen sie an den ersten Stellen
        AErg.AnzO = AnzO

        ' wie viele Underlying vorhanden sind, im geordneten Feld BZusw stehen sie an den ersten Stellen
        AErg.AnzB = AnzB


    End Sub
    ''' <summary>
    ''' Checks the packed selection against the mode in CocFl and the combination rules. It stops at
    ''' the first failure with Erg 4, a message in T1 and EC "C". On success it sets Erg 3, the
    ''' confirmation text in T1 and the side in bs; EC ends as "E" for a single leg and "C" for two
    ''' or more legs.
    ''' </summary>
    Private Sub Vorauswertung(ByRef OZ() As GSstrukt.CBopt, ByRef BZ() As GSstrukt.CBbsw, ByRef AErg As AErg)

        '=== VORAUSWERTUNG -- combination selections
        '======================================

        AErg.Erg = 0
        ' Defaults before any check: Erg 0, empty texts and EC "E". A run with no selection
        ' returns with these empty texts and Erg 4.
        AErg.T1 = ""
        AErg.T2 = ""
        AErg.T3 = "b"
        AErg.EC = "E"
        AErg.Incr = 0 ' not defined here

        Dim AnzO As Integer = AErg.AnzO ' Number of options
        Dim AnzB As Integer = AErg.AnzB ' Number of underlying

        Dim PCt1, PCt2 As Char
        Dim AStkt1, AStkt2 As Single
        Dim AVrft1, AVrft2 As Integer

        Dim love As Integer = 0
        Dim i, j As Integer

        '################################################
        '== bei position order überprüfen
        'long position: altStO >= EStO
        If CocFl = "o" Then
            For i = 1 To 16

                ' Unused slots carry "i" from OrdnenOB and are skipped. In opening mode "o", any
                ' selected option whose altStO has reached EStO rejects the whole order.
                If OZ(i).CBGai <> "i" And OZ(i).CBTra <> "i" Then
                    If OZ(i).altStO >= OZ(i).EStO Then
                        love = 1
                        Exit For
                    End If
                End If
            Next i
            If love = 1 Then
                AErg.Erg = 4
                AErg.T1 = TCo_19a ' Option not permitted, StO above/equal EStO in a long position
                AErg.EC = "C"
                Exit Sub

            End If
        End If
        '################################################
        '== bei position order überprüfen
        'short position: altStO <= 0 
        If CocFl = "c" Then
            ' In closing mode "c", a selected option with altStO of zero or less rejects the
            ' order.
            For i = 1 To 16

                If OZ(i).CBGai <> "i" And OZ(i).CBTra <> "i" Then
                    If OZ(i).altStO <= 0 Then
                        love = 1
                        Exit For
                    End If
                End If
            Next i
            If love = 1 Then
                AErg.Erg = 4
                AErg.T1 = TCo_19b ' Option not permitted, StO at or below zero in a short position
                AErg.EC = "C"
                Exit Sub

            End If
        End If

        '################################################
        '== bei position order überprüfen
        'long position: altStB >= EStB

        If CocFl = "o" Then
            For i = 1 To 2

                If BZ(i).CBBGai <> "i" And BZ(i).CBBTra <> "i" Then
                    If BZ(i).altStB >= BZ(i).EStB Then
                        love = 1
                        Exit For
                    End If
                End If
            Next i
            If love = 1 Then
                AErg.Erg = 4
                ' Exit For leaves i on the failing slot, so BZnr puts the original underlying tile
                ' number (1 or 2) in the message.
                AErg.T1 = TCo_19c & BZ(i).BZnr & vbNewLine & TCo_19c1
                '"Underlying is not permitted, StU at or above EStU in a long position"
                AErg.EC = "C"
                Exit Sub

            End If
        End If
        '################################################
        '== bei position order überprüfen
        'short position: altStB <= 0 
        If CocFl = "c" Then
            For i = 1 To 2

                If BZ(i).CBBGai <> "i" And BZ(i).CBBTra <> "i" Then
                    If BZ(i).altStB <= 0 Then
                        love = 1
                        Exit For
                    End If
                End If
            Next i
            If love = 1 Then
                AErg.Erg = 4
                AErg.T1 = TCo_19d & BZ(i).BZnr & vbNewLine & TCo_19d1
                'Underlying is not permitted, StU at or below zero in a short position"
                AErg.EC = "C"
                Exit Sub

            End If
        End If

        ' More than six legs in total are rejected, e.g. five options plus two underlyings.
        If AnzB + AnzO > 6 Then
            AErg.Erg = 4
            AErg.T1 = TCo_19e
            AErg.EC = "C"
            Exit Sub

        End If

        '== Optionspaar prüfen  Contractname Underlying
        If AnzB >= 2 Then
            ' Two underlyings with identical UFDtlBl text whose fourth character is "_" are
            ' rejected. Identical texts with any other fourth character pass this check.
            Dim Vorgb As String = BZ(1).BD.UFDtlBl
            Dim Folgb As String = BZ(2).BD.UFDtlBl
            Dim CTpFb As String = Mid(Vorgb, 4, 1)
            If Vorgb = Folgb And CTpFb = "_" Then
                AErg.Erg = 4
                AErg.T1 = TCo_19f ' Option paar gleiches Underlying kann nicht bestellt werden
                AErg.EC = "C"
                Exit Sub

            End If
        End If
        '== Optionspaar prüfen  expiration day  gleicher expiration Datum nicht erlaubt
        If AnzB >= 2 Then
            ' Two underlyings with the same Vrf are rejected, whatever their contract text.
            Dim Selbb As Integer = BZ(1).BD.Vrf
            Dim Selcb As Integer = BZ(2).BD.Vrf

            If Selbb = Selcb Then
                AErg.Erg = 4
                AErg.T1 = TCo_19g '  Options paar gleiches Verfalltdatum nicht erlaubt 
                AErg.EC = "C"
                Exit Sub
            End If
        End If

        '== Optionspaar prüfen  gleicher Typ (Put/Call), gleiches Verfalldatum und gleicher Strikepreis 
        Dim love1 As Integer = 0

        ' Pairwise check for two selected options with equal put/call type, expiration and strike.
        ' Because OZ is packed, only the first AnzO slots can match. Exit For only leaves the
        ' inner loop, so love1 is tested again to leave the outer one.
        For i = 1 To 15

            If OZ(i).CBGai = "a" And OZ(i).CBTra = "a" Then
                PCt1 = OZ(i).OD.PC
                AVrft1 = OZ(i).OD.Vrf
                AStkt1 = OZ(i).OD.Stk


                For j = i + 1 To 16
                    If OZ(j).CBGai = "a" And OZ(j).CBTra = "a" Then
                        PCt2 = OZ(j).OD.PC
                        AVrft2 = OZ(j).OD.Vrf
                        AStkt2 = OZ(j).OD.Stk
                        If PCt1 = PCt2 And AVrft1 = AVrft2 And AStkt1 = AStkt2 Then
                            love1 = 1
                            Exit For
                        End If
                    End If
                Next j

                If love1 = 1 Then Exit For

            End If

        Next i
        If love1 = 1 Then
            AErg.Erg = 4
            AErg.T1 = TCo_19h
            AErg.EC = "C"
            Exit Sub

        End If

        '== Combination/(Order bestätigen)  YES/NO
        If AnzO + AnzB = 1 Then
            ' With exactly one leg, the confirmation names its side. In mode "o" the leg's own bs
            ' is used; otherwise the side is inverted, e.g. a bought option ("b") is closed with
            ' SELL and xyc "s".
            Dim AText As String = TCo_19i & vbNewLine
            'bei eine Option "Order wird angestellt"
            'bei eine Underlying "Order wird angestellt mit Limit/Stop limit"

            Dim xyc As String = ""

            '== Option
            If AErg.AnzO = 1 Then
                If CocFl = "o" Then
                    If OZ(1).OD.bs = "b" Then
                        AText &= ("BUY - Option")
                        xyc = "b"
                    Else
                        AText &= ("SELL - Option")
                        xyc = "s"
                    End If

                Else ' position close
                    If OZ(1).OD.bs = "b" Then
                        AText &= ("SELL - Option")
                        xyc = "s"
                    Else
                        AText &= ("BUY - Option")
                        xyc = "b"
                    End If

                End If
            End If

            '== Underlying
            If AErg.AnzB = 1 Then
                ' A fourth character "F" in UFDtlBl labels the leg as a Future instead of an
                ' Underlying.
                Dim cbbb As String = Mid(BZ(1).BD.UFDtlBl, 4, 1)
                Dim UFB As String = "Underlying"
                If cbbb = "F" Then
                    UFB = "Future"
                End If

                If CocFl = "o" Then
                    If BZ(1).BD.bs = "b" Then
                        AText &= "BUY - " & UFB
                        xyc = "b"
                    Else
                        AText &= "SELL - " & UFB
                        xyc = "s"
                    End If
                Else
                    If BZ(1).BD.bs = "b" Then
                        AText &= "SELL - " & UFB
                        xyc = "s"
                    Else
                        AText &= "BUY - " & UFB
                        xyc = "b"
                    End If

                End If
                AText &= vbNewLine
            End If

            AErg.T1 = AText
            AErg.Erg = 3
            AErg.bs = xyc ' defines buy sell, in case of mixed orders
            AErg.EC = "E"
            Exit Sub
        End If

        If AnzO + AnzB >= 2 Then
            Dim AText As String = TCo_19j & vbNewLine ' combi paar ist möglich 
            'bei combination "Order wird angestellt"

            Dim xyc As String = ""

            ' For two or more legs the side depends only on the mode: BUY when opening ("o"), SELL
            ' otherwise, regardless of each leg's own bs.
            If CocFl = "o" Then
                AText &= "BUY"
                xyc = "b"
            Else
                AText &= "SELL"
                xyc = "s"
            End If
            AErg.T1 = AText
            AErg.bs = xyc ' defines buy sell, in case of mixed orders
            AErg.EC = "C"
            AErg.Erg = 3
            Exit Sub

        End If


        If (AnzO + AnzB) > 0 Then
            'Combination  ungeeignet
            AErg.T1 = TCo_19k
        End If
        ' Reached only when no leg is selected, since one or more legs exit above; Erg 4 cancels
        ' the run.
        AErg.Erg = 4


    End Sub
    ''' <summary>
    ''' Applies route-specific limits after the checks in Vorauswertung. Only for the one OrderRoute
    ''' value tested here does it reject more than six options, more than one underlying, or a mix
    ''' of options and underlyings, adding the route label to the message. Any other route leaves
    ''' AErg unchanged.
    ''' </summary>
    Private Sub EinschrBroker(ByRef AErg As AErg)
        Dim aman As String

        If OrderRoute = "LYNX" Then
            aman = "LYNX - Webtrader"

            If AErg.AnzO > 6 Then
                AErg.Erg = 4
                AErg.T1 = TCo_60a & vbNewLine & aman  ' limit_06 "LYNX - Nur 6 Option pro Combination möglich "
                AErg.EC = "C"
                Exit Sub
            End If
            If AErg.AnzB > 1 Then
                AErg.Erg = 4
                AErg.T1 = TCo_60b & vbNewLine & aman  ' limit_07 "LYNX - Nur 1 Underlying pro  Combination möglich"
                AErg.EC = "C"
                Exit Sub
            End If
            ' Example: one option plus one underlying passes the two count checks above but is
            ' rejected here.
            If AErg.AnzB > 0 And AErg.AnzO > 0 Then
                AErg.Erg = 4
                AErg.T1 = TCo_60c & vbNewLine & aman  ' limit_08 "LYNX - Nur Option oder Underlying pro Combination möglich"
                AErg.EC = "C"
                Exit Sub
            End If
        End If

    End Sub


End Class
#Enable Warning IDE1006 ' Namensformate
