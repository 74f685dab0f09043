' Ausg refreshes the strategy window fmStrategie from module-level state in one pass: header and
' status labels, the spread and dividend info, the 16 option slots, the two base-value rows,
' strategy totals, group sums, mode buttons and the API display. Data only flows from the global
' variables, through formatting and colour helpers, into control texts, colours, images and
' visibility. Later steps overwrite earlier ones, for example the exchange labels, the API badge
' and figure, and the trading-day cells, so the order of the sections matters. Sht is "i" while
' the routine runs and becomes "a" at the end. Updvbi True adds an extra API block at the end.
Option Explicit On
Partial Module Ausgabe
    Public Sub Ausg()
        'Ausgabe der Optionsscheintabelle und der wesentlichen Daten
        Static Fnt7 As New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)
        Static FntD7 As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
        Static Fntk As New Font("Microsoft Sans Serif", 7.25, FontStyle.Regular)
        Static FntD7s As New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
        ' The colour locals are rebuilt on each call. Bi, Ama and StrtegFarbe carry the same RGB
        ' value but are used in different places: Bi colours the trading-day cells in the update
        ' block, Ama colours neutral or non-negative texts, and StrtegFarbe marks the active
        ' step-sync state. DarkRd marks negative or contango values, tAma non-negative totals, and
        ' tFld live trading days.
        Dim Bi As Color = Color.FromArgb(12, 9, 157)
        Dim Weiss As Color = Color.FromArgb(255, 255, 255)
        Dim Aps As Color = Color.FromArgb(245, 245, 220)
        Dim tFld As Color = Color.FromArgb(201, 3, 7)
        Dim Ama As Color = Color.FromArgb(12, 9, 157)
        Dim tAma As Color = Color.FromArgb(10, 7, 127)
        Dim DarkRd As Color = Color.FromArgb(222, 1, 8)
        ' Despite its name, fonts is a reusable scratch Color. Each small If stores the chosen
        ' background or foreground colour in it just before assigning it to a control. Its value
        ' never carries meaning from one section into the next.
        Dim fonts As Color
        Dim Etx_BV1, Etx_BV2, Ltxt As String
        Dim EtxtV, ThvvF As Single
        Dim APPCLfl, TheTSum As Integer
        Dim ncF, HdtTx As Char
        Dim EadtC, KTTxt As String
        Dim iar() As String
        Dim Auscnt As Integer
        Dim Ftbkgd, Ftbkgdb As Color
        Dim Hg As Color
        Dim StrtegFarbe As Color = Color.FromArgb(12, 9, 157)
        Dim Baftfarbe As Color = Color.FromArgb(255, 96, 111)
        ' Sht is set to "i" before any control is touched and back to "a" only in the last line.
        ' If any step in between raises an exception, Sht stays "i".
        Sht = "i" 'Funktionen Ein/Aus
        '--------------------------------------------------------------------------------------
        If EAPIModus = "a" And EAPIOZl = "a" And EXDtngb = "d" And EXADV = "y" Then
            HdtTx = "a"
        Else
            HdtTx = "i"
        End If
        '--------------------------------------------------------------------------------------
        'Hier startet die Ausgabe
        '------------------------
        'Fenstertext zusammenstellen
        fmStrategie.Text = CStr(AnzOTs) + "  " + T_5a
        'wesentliche Anzeigen
        fmStrategie.CKFileName.Font = Fnt7
        fmStrategie.CKFileName.ForeColor = Ama
        fmStrategie.CKFileName.Text = BStrtgname
        '--------------------------------------------------------------------------------------
        'Buttontexte einstellen
        fmStrategie.COUTrade.Text = "   "
        fmStrategie.lblKontraktwert.Text = ""   'Kursanfang und Kursende  in Hauptfenster
        '--------------------------------------------------------------------------------------
        'Buttondascheinverh?ltnisse einlesen
        If F9ESprI = 1 Then
            fmStrategie.COUTrade.BackgroundImage = HFStart.OKUEdR
            If EBTra(1) = "a" Or EBTra(2) = "a" Then
                fmStrategie.CBUTrade.Visible = True
                fmStrategie.CBUTrade.BackgroundImage = HFStart.Basisz_gbR
            Else
                fmStrategie.CBUTrade.Visible = False
            End If
            If Ehve = "F" Then
                fmStrategie.lblKontraktwert.BackgroundImage = HFStart.Kopfz1_bR
            Else
                fmStrategie.lblKontraktwert.BackgroundImage = HFStart.Kopfz2_bR
            End If
        ElseIf F9ESprI = 2 Then
            fmStrategie.COUTrade.BackgroundImage = HFStart.OKUEd_enR
            If EBTra(1) = "a" Or EBTra(2) = "a" Then
                fmStrategie.CBUTrade.Visible = True
                fmStrategie.CBUTrade.BackgroundImage = HFStart.Basisz_gb_enR
            Else
                fmStrategie.CBUTrade.Visible = False
            End If
            If Ehve = "F" Then
                fmStrategie.lblKontraktwert.BackgroundImage = HFStart.Kopfz1_b_enR
            Else
                fmStrategie.lblKontraktwert.BackgroundImage = HFStart.Kopfz2_b_enR
            End If
        Else
            fmStrategie.COUTrade.BackgroundImage = HFStart.OKUEdR
            If EBTra(1) = "a" Or EBTra(2) = "a" Then
                fmStrategie.CBUTrade.Visible = True
                fmStrategie.CBUTrade.BackgroundImage = HFStart.Basisz_gbR
            Else
                fmStrategie.CBUTrade.Visible = False
            End If
            If Ehve = "F" Then
                fmStrategie.lblKontraktwert.BackgroundImage = HFStart.Kopfz1_b_enR
            Else
                fmStrategie.lblKontraktwert.BackgroundImage = HFStart.Kopfz2_b_enR
            End If
        End If
        '--------------------------------------------------------------------------------------
        'Spread dynamisch anzeigen
        Etx_BV2 = ""
        ' ECoBw is read like a small record. Index 0 switches the whole spread group on and index
        ' 1 says whether data exist. Indexes 2 and 4 are the two values shown, and index 5 decides
        ' the "m" suffix. CoofCaT shows ECoc with two decimals and a percent sign whenever the
        ' group is on, even when ECoBw(1) is 0.
        If ECoBw(0) = 1 Then        'BwdEin
            fmStrategie.CtBwEL.Visible = True
            fmStrategie.CtBwELz.Visible = True
            fmStrategie.CtBwVL.Visible = True
            fmStrategie.CtBwVT.Visible = True
            fmStrategie.CoofCaL.Visible = True
            fmStrategie.CoofCaT.Visible = True
            fmStrategie.CoofCaT.Text = Format(ECoc, "0.00") & "%"
            ' Without data, all four fields show placeholders in Vsf, and ECoBw(2), ECoBw(4) and
            ' ECoBw(5) are not read at all.
            If ECoBw(1) = 0 Then     'keine Daten
                fmStrategie.CtBwELz.Text = "n.c."
                fmStrategie.CtBwVT.Text = "n.c."
                fmStrategie.CtBwEL.Text = "---"
                fmStrategie.CtBwVL.Text = "---"
                fmStrategie.CtBwELz.ForeColor = Vsf
                fmStrategie.CtBwVT.ForeColor = Vsf
                fmStrategie.CtBwEL.ForeColor = Vsf
                fmStrategie.CtBwVL.ForeColor = Vsf

            Else
                fmStrategie.CtBwELz.Text = Format(ECoBw(2), "0.00")
                ' The "m" suffix is appended to the second value only when ECoBw(5) is exactly 0.
                ' Example: ECoBw(4) = -1.25 with ECoBw(5) = 0 gives CtBwVT "-1.25m". Any non-zero
                ' ECoBw(5) gives plain "-1.25".
                If ECoBw(5) = 0 Then
                    Etx_BV2 = "m"
                Else
                    Etx_BV2 = ""
                End If
                fmStrategie.CtBwVT.Text = Format(ECoBw(4), "0.00") & Etx_BV2
                ' The sign test is strict. A positive value gives "Ctg" in DarkRd, while zero and
                ' negative values both give "Bwd" in Vsf, so ECoBw(2) = 0 shows "0.00" labelled
                ' "Bwd". The same rule is applied separately to ECoBw(4) for the second pair, so
                ' the two labels can differ: for example +0.40 and -0.10 show "Ctg" above and
                ' "Bwd" below.
                If ECoBw(2) > 0 Then       'Cotango
                    fmStrategie.CtBwEL.Text = "Ctg"
                    fmStrategie.CtBwEL.ForeColor = DarkRd
                    fmStrategie.CtBwELz.ForeColor = DarkRd
                Else                       'Backwardation
                    fmStrategie.CtBwEL.Text = "Bwd"
                    fmStrategie.CtBwEL.ForeColor = Vsf
                    fmStrategie.CtBwELz.ForeColor = Vsf
                End If
                If ECoBw(4) > 0 Then
                    fmStrategie.CtBwVL.Text = "Ctg"
                    fmStrategie.CtBwVL.ForeColor = DarkRd
                    fmStrategie.CtBwVT.ForeColor = DarkRd
                Else
                    fmStrategie.CtBwVL.Text = "Bwd"
                    fmStrategie.CtBwVL.ForeColor = Vsf
                    fmStrategie.CtBwVT.ForeColor = Vsf
                End If
            End If
        Else
            fmStrategie.CtBwEL.Visible = False
            fmStrategie.CtBwELz.Visible = False
            fmStrategie.CtBwVL.Visible = False
            fmStrategie.CtBwVT.Visible = False
            fmStrategie.CoofCaL.Visible = False
            fmStrategie.CoofCaT.Visible = False
        End If      'Ende  BackwardationEin/Aus
        '--------------------------------------------------------------------------------------
        'DivVorteil anzeigen
        If Math.Abs(EDivVorteil) < 10000 Then
            fmStrategie.DivAtw.Text = "Da  " + Format(EDivVorteil, "0.00")
        Else
            fmStrategie.DivAtw.Text = "Da " + Format(EDivVorteil, "0")
        End If
        If EDivVorteil >= 0.0 Then
            fmStrategie.DivAtw.ForeColor = Vsf
        Else
            fmStrategie.DivAtw.ForeColor = DarkRd
        End If
        '--------------------------------------------------------------------------------------
        'Sonderausgaben oben rechts im Muster
        'Letzte Auswertungen und Daten der letzten Auswertung
        'a) Ziffer für letzte Auswertung als Hinweis
        'b) Datum, an dem die letzte Auswertung stattfand
        '   letzte Auswertüng mit Inhalt füllen und dann ausgeben
        '   wenn leer also -, dann bleibt Anzeige aus
        If EAuserlb = 1 Then
            If EGai = "a" Then
                fmStrategie.PAusuebng.BackColor = PVlt
            Else
                fmStrategie.PAusuebng.BackColor = Bgc
            End If
            fmStrategie.PAusuebng.Visible = True
            ' EAPosi of 0 or below shows "  -" instead of a number.
            If EAPosi > 0 Then
                ' Values 1 to 9 get a leading space. Values of 10 and above are written without it.
                If EAPosi < 10 Then
                    fmStrategie.CAusuebng.Text = " " + CStr(EAPosi)
                Else
                    fmStrategie.CAusuebng.Text = CStr(EAPosi)
                End If
            Else
                fmStrategie.CAusuebng.Text = "  -"
            End If
            ' EADatum is read as hexadecimal digits. Hex turns it into text, and characters 7-8,
            ' 5-6 and 3-4 are joined with dots; the first two characters are dropped. Example:
            ' &H12345678 gives "12345678" and then "78.56.34". With fewer than eight hex digits
            ' some parts come out empty, so &H1234 becomes "..34". Only an exact 0 is replaced by
            ' "- - -".
            EadtC = Hex(EADatum)
            EadtC = Mid(EadtC, 7, 2) + "." + Mid(EadtC, 5, 2) + "." + Mid(EadtC, 3, 2)
            If EADatum = 0 Then EadtC = "- - -"
            fmStrategie.TAusuebng.Text = EadtC
        Else
            fmStrategie.PAusuebng.Visible = False
        End If
        '--------------------------------------------------------------------------------------
        'Handelstags-Info einlesen
        iar = MauswA(EHdt, EBrse, EMarkt)
        fmStrategie.CKHandelstag.Text = iar(0)
        fmStrategie.CKBoerse.Text = iar(1)
        fmStrategie.CKBasiswert.Text = iar(2)
        '--------------------------------------------------------------------------------------
        'Kontraktwert (EINH) in Hauptfenster
        If EBzvO < 1000 Then
            ncF = ""
            Ltxt = Format(EBzvO, "0.##")
        Else
            ncF = ""
            Ltxt = Format(EBzvO, "0")
        End If
        fmStrategie.CKKontraktwert.Text = Ltxt
        '--------------------------------------------------------------------------------------
        'erweiterte Einzeleingabedaten anzeigen
        'Vola Vola-Tage Vortrag
        'Divid. Divid.Tage
        If ESeSe = "i" Then
            If Ehve = "F" Then
                EtxtV = EHVnF
            Else
                EtxtV = EHV
            End If
            ' The value gets two decimals and a percent sign: 23.456 becomes "23.46%". The number
            ' is shown as stored, with no scaling by 100 here.
            fmStrategie.CKVola.Text = Format(EtxtV, "0.00") + "%"
            If Ehve = "F" Then
                TheTSum = CInt(EHVnFT)
            Else
                TheTSum = CInt(EHVT)
            End If
            fmStrategie.CKVolaTage.Text = NKTb(TheTSum, 0, 1)
        Else
            ' Centred alignment is set only on this path and nowhere else in Ausg. Once these two
            ' labels have been centred, they stay centred on later calls that take the "i" path.
            fmStrategie.CKVola.TextAlign = ContentAlignment.MiddleCenter
            fmStrategie.CKVolaTage.TextAlign = ContentAlignment.MiddleCenter
            fmStrategie.CKVola.Text = "- - -"
            fmStrategie.CKVolaTage.Text = "- - -"
        End If
        ' The colour depends only on the sign, with zero counting as positive. The number format
        ' is chosen separately in the steps below.
        If EVortrag >= 0.0 Then
            fmStrategie.CKVortrag.ForeColor = Ama
        Else
            fmStrategie.CKVortrag.ForeColor = DarkRed
        End If
        ' Formatting runs in two stages. Up to one million in absolute value the text gets up to
        ' two optional decimals, and above that none. Any value under 1 in absolute value is then
        ' reformatted with up to four decimals, overriding the first result. Example: 0.123456
        ' shows "0.1235" and 2500000.7 shows "2500001". The prefix is "e  " with two spaces when
        ' EXAPIVtr is 0, otherwise "i " with one space.
        If Math.Abs(EVortrag) < 1000000 Then
            Ltxt = Format(EVortrag, "0.##")
        Else
            Ltxt = Format(EVortrag, "0")
        End If
        If Math.Abs(EVortrag) < 1 Then
            Ltxt = Format(EVortrag, "0.####")
        End If
        If EXAPIVtr = 0 Then
            fmStrategie.CKVortrag.Text = "e  " + Ltxt
        Else
            fmStrategie.CKVortrag.Text = "i " + Ltxt
        End If
        ' A zero EExDD(0) shows the fixed text T_95d instead of a date and amount. Otherwise the
        ' DItS text of the date and the NKTb text of EExD(0) are joined with " - ". The two
        ' following fields are written in every case, whether or not a date is present.
        If EExDD(0) = 0 Then
            fmStrategie.CKDivDat.Text = T_95d
        Else
            fmStrategie.CKDivDat.Text = DItS(EExDD(0), 5) + " - " + NKTb(EExD(0), 2, 3)
        End If
        fmStrategie.CKDivFut.Text = NKTb(EIDF, 2, 3)
        fmStrategie.CKLfztbisDivid.Text = NKTb(EATbeD, 0, 3)
        '--------------------------------------------------------------------------------------
        'Einzeleingabe-Status
        fmStrategie.CKESWarnung.Text = "Smile"
        If ESVergleich = "o.k." Then
            fmStrategie.CKESWarnung.ForeColor = LightBlue
            fmStrategie.CKESWarnung.BackColor = warni
        Else
            fmStrategie.CKESWarnung.ForeColor = White
            fmStrategie.CKESWarnung.BackColor = MediumVioletRed
        End If
        '--------------------------------------------------------------------------------------
        'Handelsstatus-Info Ident/Nichtident
        fmStrategie.CKHdtWarnung.Text = "St.Ex."
        If EDVstrtg = "ident" Then
            fmStrategie.CKHdtWarnung.ForeColor = LightBlue
            fmStrategie.CKHdtWarnung.BackColor = warni
        Else
            fmStrategie.CKHdtWarnung.ForeColor = White
            fmStrategie.CKHdtWarnung.BackColor = MediumVioletRed
        End If
        '--------------------------------------------------------------------------------------
        'Data für Einstandskurs-Info in Hauptfenster vorbereiten
        If EGTransform = "Ti" Then  'Ti aus !!!
            fmStrategie.CKStrtgTr.BackgroundImage = My.Resources.St1
        Else
            fmStrategie.CKStrtgTr.BackgroundImage = My.Resources.St3
        End If
        If EGTransfstk = "STi" Then  'Ti aus !!!
            fmStrategie.CKTrStrike.BackgroundImage = My.Resources.G1
        Else
            fmStrategie.CKTrStrike.BackgroundImage = My.Resources.G3
        End If
        '--------------------------------------------------------------------------------------
        '-- Ermittlung Orientierungspfeil vor und nach EA-Term
        ' Achtung!!! nach Kontraktsortierung und aktiven Kontrakten!
        For Auscnt = 1 To 16
            If ETra(Auscnt) = "a" Then            'aktiver Kontrakt?
                If Mid(EODtlbl(Auscnt), 7, 1) = "E" Then   'Terminierung erweiterte?
                    EeaOTvh = "E"           'E    EA-Termin vor T-Datum
                Else
                    EeaOTvh = "A"            'A    EA-Termin nach T-Datum
                End If
                Exit For
            End If
        Next Auscnt                 'Abfrage Auscnt=17 bedeutet kein EA-Termin
        '---------------------------------------------------------------------
        If EeaOT = "E" And EeaOTvh = "E" Then
            fmStrategie.CKEAOpt.BackgroundImage = My.Resources.EAOEE
        ElseIf EeaOT = "E" And EeaOTvh = "A" Then
            fmStrategie.CKEAOpt.BackgroundImage = My.Resources.EAOEA
        ElseIf EeaOT = "A" And EeaOTvh = "A" Then
            fmStrategie.CKEAOpt.BackgroundImage = My.Resources.EAOAA
        ElseIf EeaOT = "A" And EeaOTvh = "E" Then
            fmStrategie.CKEAOpt.BackgroundImage = My.Resources.EAOAE
        End If

        '--------------------------------------------------------------------------------------
        'Button-Text-Ausgabe
        fmStrategie.CKEinzeleingabe.TextAlign = ContentAlignment.MiddleCenter
        ' ESeSe "i" styles the single-entry button with the small regular font, DarkRed text and
        ' the hover image. Every other value uses the bold font, white text and the toggle image,
        ' and also blanks the exchange and base-value labels filled from MauswA above.
        If ESeSe = "i" Then
            fmStrategie.CKEinzeleingabe.Font = Fntk
            fmStrategie.CKEinzeleingabe.ForeColor = DarkRed
            fmStrategie.CKEinzeleingabe.BackgroundImage = My.Resources.Sondereingabe_hoover
            fmStrategie.CKEinzeleingabe.Text = Tse_01i
        Else
            fmStrategie.CKEinzeleingabe.Font = FntD7s
            fmStrategie.CKEinzeleingabe.ForeColor = Weiss
            fmStrategie.CKEinzeleingabe.BackgroundImage = My.Resources.Sondereingabe_doggle
            fmStrategie.CKEinzeleingabe.Text = Tse_01a
            'Boerse L?schen   Kontraktparameter l?schen
            fmStrategie.CKBoerse.Text = "---"
            fmStrategie.CKBasiswert.Text = "---"
        End If
        'Hintergrund der Optionskontrakte
        fmStrategie.Panel1.BackColor = panfb(1)
        fmStrategie.Panel2.BackColor = panfb(2)
        fmStrategie.Panel3.BackColor = panfb(3)
        fmStrategie.Panel4.BackColor = panfb(4)
        fmStrategie.Panel5.BackColor = panfb(5)
        fmStrategie.Panel6.BackColor = panfb(6)
        fmStrategie.Panel7.BackColor = panfb(7)
        fmStrategie.Panel8.BackColor = panfb(8)
        fmStrategie.Panel9.BackColor = panfb(9)
        fmStrategie.Panel10.BackColor = panfb(10)
        fmStrategie.Panel11.BackColor = panfb(11)
        fmStrategie.Panel12.BackColor = panfb(12)
        fmStrategie.Panel13.BackColor = panfb(13)
        fmStrategie.Panel14.BackColor = panfb(14)
        fmStrategie.Panel15.BackColor = panfb(15)
        fmStrategie.Panel16.BackColor = panfb(16)
        fmStrategie.Panel17.BackColor = panfbb(1)
        fmStrategie.Panel18.BackColor = panfbb(2)
        '--------------------------------------------------------------------------------------
        'synchron Steprichtung
        If Estepsyn = "l" Then          'aktiv
            fonts = StrtegFarbe
        Else
            fonts = Baftfarbe         'rosarot
        End If
        fmStrategie.CKStpnsyn.ForeColor = fonts
        '--------------------------------------------------------------------------------------
        'Stepkursrichtung abw?rts
        If Estepdn = "l" Then          'aktiv
            fmStrategie.CKStepdn.Image = HFStart.down1R
        Else
            fmStrategie.CKStepdn.Image = HFStart.down2R
        End If
        '--------------------------------------------------------------------------------------
        'Stepkursrichtung aufw?rts
        If Estepup = "l" Then          'aktiv
            fmStrategie.CKStepup.Image = HFStart.up1R
        Else
            fmStrategie.CKStepup.Image = HFStart.up2R
        End If
        '--------------------------------------------------------------------------------------
        'Step R set 
        If Estepr = "h" Then            'reset-History-l?schen
            fmStrategie.CKStepr.TextAlign = ContentAlignment.MiddleCenter
            fmStrategie.CKStepr.ForeColor = Baftfarbe
            fmStrategie.CKStepr.Text = "reset"
        Else                        'Differenz anzeigen
            fmStrategie.CKStepr.TextAlign = ContentAlignment.MiddleRight
            If Estepdifferenz >= 0.0 Then
                fmStrategie.CKStepr.ForeColor = Ama
            Else
                fmStrategie.CKStepr.ForeColor = DarkRed
            End If
            fmStrategie.CKStepr.Text = NKTb(Estepdifferenz, 2, 4)
        End If
        '--------------------------------------------------------------------------------------
        'CKStepschritt anzeigen
        If Estepschritt = 0.0 Then
            fmStrategie.CKStepschritt.Text = T_95c
        Else
            fmStrategie.CKStepschritt.Text = NKTb(Estepschritt, 2, 4)
        End If
        '--------------------------------------------------------------------------------------
        'Panels und einzelbuttons im Dialog auf Aktivit?t oder Unsichtbarkeit einstellen
        '--- 1
        If ETra(1) = "a" Then
            fmStrategie.Panel1.Visible = True
        Else
            fmStrategie.Panel1.Visible = False
        End If
        If ETra(1) = "a" And ESeSe = "a" Then
            fmStrategie.COSB1.Visible = True
        Else
            fmStrategie.COSB1.Visible = False
        End If
        ' Only "b" counts as buy; every other EObs value gets the sell text T_97s. The images pair
        ' buy with the call image and sell with the put image, so the same two resources serve
        ' both the action button and the type button.
        If EObs(1) = "b" Then
            Etx_BV1 = T_97b
            fmStrategie.COAktion1.BackgroundImage = My.Resources.Buy_Call_F1
        Else
            Etx_BV1 = T_97s
            fmStrategie.COAktion1.BackgroundImage = My.Resources.Sell_Put_F1
        End If
        fmStrategie.COAktion1.Text = Etx_BV1
        '---------------------------------------------------------------------------------------------------
        If EOPC(1) = "P" Then
            Etx_BV1 = "P"
            fmStrategie.COTyp1.BackgroundImage = My.Resources.Sell_Put_F1
        Else
            Etx_BV1 = "C"
            fmStrategie.COTyp1.BackgroundImage = My.Resources.Buy_Call_F1
        End If
        fmStrategie.COTyp1.Text = Etx_BV1
        '--- 2
        If ETra(2) = "a" Then
            fmStrategie.Panel2.Visible = True
        Else
            fmStrategie.Panel2.Visible = False
        End If
        If ETra(2) = "a" And ESeSe = "a" Then
            fmStrategie.COSB2.Visible = True
        Else
            fmStrategie.COSB2.Visible = False
        End If
        If EObs(2) = "b" Then
            Etx_BV1 = T_97b
            fmStrategie.COAktion2.BackgroundImage = My.Resources.Buy_Call_F1
        Else
            Etx_BV1 = T_97s
            fmStrategie.COAktion2.BackgroundImage = My.Resources.Sell_Put_F1
        End If
        fmStrategie.COAktion2.Text = Etx_BV1
        '---------------------------------------------------------------------------------------------------
        If EOPC(2) = "P" Then
            Etx_BV1 = "P"
            fmStrategie.COTyp2.BackgroundImage = My.Resources.Sell_Put_F1
        Else
            Etx_BV1 = "C"
            fmStrategie.COTyp2.BackgroundImage = My.Resources.Buy_Call_F1
        End If
        fmStrategie.COTyp2.Text = Etx_BV1
        '--- 3
        If ETra(3) = "a" Then
            fmStrategie.Panel3.Visible = True
        Else
            fmStrategie.Panel3.Visible = False
        End If
        If ETra(3) = "a" And ESeSe = "a" Then
            fmStrategie.COSB3.Visible = True
        Else
            fmStrategie.COSB3.Visible = False
        End If
        If EObs(3) = "b" Then
            Etx_BV1 = T_97b
            fmStrategie.COAktion3.BackgroundImage = My.Resources.Buy_Call_F1
        Else
            Etx_BV1 = T_97s
            fmStrategie.COAktion3.BackgroundImage = My.Resources.Sell_Put_F1
        End If
        fmStrategie.COAktion3.Text = Etx_BV1
        '---------------------------------------------------------------------------------------------------
        If EOPC(3) = "P" Then
            Etx_BV1 = "P"
            fmStrategie.COTyp3.BackgroundImage = My.Resources.Sell_Put_F1
        Else
            Etx_BV1 = "C"
            fmStrategie.COTyp3.BackgroundImage = My.Resources.Buy_Call_F1
        End If
        fmStrategie.COTyp3.Text = Etx_BV1
        '--- 4
        If ETra(4) = "a" Then
            fmStrategie.Panel4.Visible = True
        Else
            fmStrategie.Panel4.Visible = False
        End If
        If ETra(4) = "a" And ESeSe = "a" Then
            fmStrategie.COSB4.Visible = True
        Else
            fmStrategie.COSB4.Visible = False
        End If
        If EObs(4) = "b" Then
            Etx_BV1 = T_97b
            fmStrategie.COAktion4.BackgroundImage = My.Resources.Buy_Call_F1
        Else
            Etx_BV1 = T_97s
            fmStrategie.COAktion4.BackgroundImage = My.Resources.Sell_Put_F1
        End If
        fmStrategie.COAktion4.Text = Etx_BV1
        '---------------------------------------------------------------------------------------------------
        If EOPC(4) = "P" Then
            Etx_BV1 = "P"
            fmStrategie.COTyp4.BackgroundImage = My.Resources.Sell_Put_F1
        Else
            Etx_BV1 = "C"
            fmStrategie.COTyp4.BackgroundImage = My.Resources.Buy_Call_F1
        End If
        fmStrategie.COTyp4.Text = Etx_BV1
        '--- 5
        If ETra(5) = "a" Then
            fmStrategie.Panel5.Visible = True
        Else
            fmStrategie.Panel5.Visible = False
        End If
        If ETra(5) = "a" And ESeSe = "a" Then
            fmStrategie.COSB5.Visible = True
        Else
            fmStrategie.COSB5.Visible = False
        End If
        If EObs(5) = "b" Then
            Etx_BV1 = T_97b
            fmStrategie.COAktion5.BackgroundImage = My.Resources.Buy_Call_F1
        Else
            Etx_BV1 = T_97s
            fmStrategie.COAktion5.BackgroundImage = My.Resources.Sell_Put_F1
        End If
        fmStrategie.COAktion5.Text = Etx_BV1
        '---------------------------------------------------------------------------------------------------
        If EOPC(5) = "P" Then
            Etx_BV1 = "P"
            fmStrategie.COTyp5.BackgroundImage = My.Resources.Sell_Put_F1
        Else
            Etx_BV1 = "C"
            fmStrategie.COTyp5.BackgroundImage = My.Resources.Buy_Call_F1
        End If
        fmStrategie.COTyp5.Text = Etx_BV1
        '--- 6
        If ETra(6) = "a" Then
            fmStrategie.Panel6.Visible = True
        Else
            fmStrategie.Panel6.Visible = False
        End If
        If ETra(6) = "a" And ESeSe = "a" Then
            fmStrategie.COSB6.Visible = True
        Else
            fmStrategie.COSB6.Visible = False
        End If
        If EObs(6) = "b" Then
            Etx_BV1 = T_97b
            fmStrategie.COAktion6.BackgroundImage = My.Resources.Buy_Call_F1
        Else
            Etx_BV1 = T_97s
            fmStrategie.COAktion6.BackgroundImage = My.Resources.Sell_Put_F1
        End If
        fmStrategie.COAktion6.Text = Etx_BV1
        '---------------------------------------------------------------------------------------------------
        If EOPC(6) = "P" Then
            Etx_BV1 = "P"
            fmStrategie.COTyp6.BackgroundImage = My.Resources.Sell_Put_F1
        Else
            Etx_BV1 = "C"
            fmStrategie.COTyp6.BackgroundImage = My.Resources.Buy_Call_F1
        End If
        fmStrategie.COTyp6.Text = Etx_BV1
        '--- 7
        If ETra(7) = "a" Then
            fmStrategie.Panel7.Visible = True
        Else
            fmStrategie.Panel7.Visible = False
        End If
        If ETra(7) = "a" And ESeSe = "a" Then
            fmStrategie.COSB7.Visible = True
        Else
            fmStrategie.COSB7.Visible = False
        End If
        If EObs(7) = "b" Then
            Etx_BV1 = T_97b
            fmStrategie.COAktion7.BackgroundImage = My.Resources.Buy_Call_F1
        Else
            Etx_BV1 = T_97s
            fmStrategie.COAktion7.BackgroundImage = My.Resources.Sell_Put_F1
        End If
        fmStrategie.COAktion7.Text = Etx_BV1
        '---------------------------------------------------------------------------------------------------
        If EOPC(7) = "P" Then
            Etx_BV1 = "P"
            fmStrategie.COTyp7.BackgroundImage = My.Resources.Sell_Put_F1
        Else
            Etx_BV1 = "C"
            fmStrategie.COTyp7.BackgroundImage = My.Resources.Buy_Call_F1
        End If
        fmStrategie.COTyp7.Text = Etx_BV1
        '--- 8
        If ETra(8) = "a" Then
            fmStrategie.Panel8.Visible = True
        Else
            fmStrategie.Panel8.Visible = False
        End If
        If ETra(8) = "a" And ESeSe = "a" Then
            fmStrategie.COSB8.Visible = True
        Else
            fmStrategie.COSB8.Visible = False
        End If
        If EObs(8) = "b" Then
            Etx_BV1 = T_97b
            fmStrategie.COAktion8.BackgroundImage = My.Resources.Buy_Call_F1
        Else
            Etx_BV1 = T_97s
            fmStrategie.COAktion8.BackgroundImage = My.Resources.Sell_Put_F1
        End If
        fmStrategie.COAktion8.Text = Etx_BV1
        '---------------------------------------------------------------------------------------------------
        If EOPC(8) = "P" Then
            Etx_BV1 = "P"
            fmStrategie.COTyp8.BackgroundImage = My.Resources.Sell_Put_F1
        Else
            Etx_BV1 = "C"
            fmStrategie.COTyp8.BackgroundImage = My.Resources.Buy_Call_F1
        End If
        fmStrategie.COTyp8.Text = Etx_BV1
        '--- 9
        If ETra(9) = "a" Then
            fmStrategie.Panel9.Visible = True
        Else
            fmStrategie.Panel9.Visible = False
        End If
        If ETra(9) = "a" And ESeSe = "a" Then
            fmStrategie.COSB9.Visible = True
        Else
            fmStrategie.COSB9.Visible = False
        End If
        If EObs(9) = "b" Then
            Etx_BV1 = T_97b
            fmStrategie.COAktion9.BackgroundImage = My.Resources.Buy_Call_F1
        Else
            Etx_BV1 = T_97s
            fmStrategie.COAktion9.BackgroundImage = My.Resources.Sell_Put_F1
        End If
        fmStrategie.COAktion9.Text = Etx_BV1
        '---------------------------------------------------------------------------------------------------
        If EOPC(9) = "P" Then
            Etx_BV1 = "P"
            fmStrategie.COTyp9.BackgroundImage = My.Resources.Sell_Put_F1
        Else
            Etx_BV1 = "C"
            fmStrategie.COTyp9.BackgroundImage = My.Resources.Buy_Call_F1
        End If
        fmStrategie.COTyp9.Text = Etx_BV1
        '--- 10
        If ETra(10) = "a" Then
            fmStrategie.Panel10.Visible = True
        Else
            fmStrategie.Panel10.Visible = False
        End If
        If ETra(10) = "a" And ESeSe = "a" Then
            fmStrategie.COSB10.Visible = True
        Else
            fmStrategie.COSB10.Visible = False
        End If
        If EObs(10) = "b" Then
            Etx_BV1 = T_97b
            fmStrategie.COAktion10.BackgroundImage = My.Resources.Buy_Call_F1
        Else
            Etx_BV1 = T_97s
            fmStrategie.COAktion10.BackgroundImage = My.Resources.Sell_Put_F1
        End If
        fmStrategie.COAktion10.Text = Etx_BV1
        '---------------------------------------------------------------------------------------------------
        If EOPC(10) = "P" Then
            Etx_BV1 = "P"
            fmStrategie.COTyp10.BackgroundImage = My.Resources.Sell_Put_F1
        Else
            Etx_BV1 = "C"
            fmStrategie.COTyp10.BackgroundImage = My.Resources.Buy_Call_F1
        End If
        fmStrategie.COTyp10.Text = Etx_BV1
        '--- 11
        If ETra(11) = "a" Then
            fmStrategie.Panel11.Visible = True
        Else
            fmStrategie.Panel11.Visible = False
        End If
        If ETra(11) = "a" And ESeSe = "a" Then
            fmStrategie.COSB11.Visible = True
        Else
            fmStrategie.COSB11.Visible = False
        End If
        If EObs(11) = "b" Then
            Etx_BV1 = T_97b
            fmStrategie.COAktion11.BackgroundImage = My.Resources.Buy_Call_F1
        Else
            Etx_BV1 = T_97s
            fmStrategie.COAktion11.BackgroundImage = My.Resources.Sell_Put_F1
        End If
        fmStrategie.COAktion11.Text = Etx_BV1
        '---------------------------------------------------------------------------------------------------
        If EOPC(11) = "P" Then
            Etx_BV1 = "P"
            fmStrategie.COTyp11.BackgroundImage = My.Resources.Sell_Put_F1
        Else
            Etx_BV1 = "C"
            fmStrategie.COTyp11.BackgroundImage = My.Resources.Buy_Call_F1
        End If
        fmStrategie.COTyp11.Text = Etx_BV1
        '--- 12
        If ETra(12) = "a" Then
            fmStrategie.Panel12.Visible = True
        Else
            fmStrategie.Panel12.Visible = False
        End If
        If ETra(12) = "a" And ESeSe = "a" Then
            fmStrategie.COSB12.Visible = True
        Else
            fmStrategie.COSB12.Visible = False
        End If
        If EObs(12) = "b" Then
            Etx_BV1 = T_97b
            fmStrategie.COAktion12.BackgroundImage = My.Resources.Buy_Call_F1
        Else
            Etx_BV1 = T_97s
            fmStrategie.COAktion12.BackgroundImage = My.Resources.Sell_Put_F1
        End If
        fmStrategie.COAktion12.Text = Etx_BV1
        '---------------------------------------------------------------------------------------------------
        If EOPC(12) = "P" Then
            Etx_BV1 = "P"
            fmStrategie.COTyp12.BackgroundImage = My.Resources.Sell_Put_F1
        Else
            Etx_BV1 = "C"
            fmStrategie.COTyp12.BackgroundImage = My.Resources.Buy_Call_F1
        End If
        fmStrategie.COTyp12.Text = Etx_BV1
        '--- 13
        If ETra(13) = "a" Then
            fmStrategie.Panel13.Visible = True
        Else
            fmStrategie.Panel13.Visible = False
        End If
        If ETra(13) = "a" And ESeSe = "a" Then
            fmStrategie.COSB13.Visible = True
        Else
            fmStrategie.COSB13.Visible = False
        End If
        If EObs(13) = "b" Then
            Etx_BV1 = T_97b
            fmStrategie.COAktion13.BackgroundImage = My.Resources.Buy_Call_F1
        Else
            Etx_BV1 = T_97s
            fmStrategie.COAktion13.BackgroundImage = My.Resources.Sell_Put_F1
        End If
        fmStrategie.COAktion13.Text = Etx_BV1
        '---------------------------------------------------------------------------------------------------
        If EOPC(13) = "P" Then
            Etx_BV1 = "P"
            fmStrategie.COTyp13.BackgroundImage = My.Resources.Sell_Put_F1
        Else
            Etx_BV1 = "C"
            fmStrategie.COTyp13.BackgroundImage = My.Resources.Buy_Call_F1
        End If
        fmStrategie.COTyp13.Text = Etx_BV1
        '--- 14
        If ETra(14) = "a" Then
            fmStrategie.Panel14.Visible = True
        Else
            fmStrategie.Panel14.Visible = False
        End If
        If ETra(14) = "a" And ESeSe = "a" Then
            fmStrategie.COSB14.Visible = True
        Else
            fmStrategie.COSB14.Visible = False
        End If
        If EObs(14) = "b" Then
            Etx_BV1 = T_97b
            fmStrategie.COAktion14.BackgroundImage = My.Resources.Buy_Call_F1
        Else
            Etx_BV1 = T_97s
            fmStrategie.COAktion14.BackgroundImage = My.Resources.Sell_Put_F1
        End If
        fmStrategie.COAktion14.Text = Etx_BV1
        '---------------------------------------------------------------------------------------------------
        If EOPC(14) = "P" Then
            Etx_BV1 = "P"
            fmStrategie.COTyp14.BackgroundImage = My.Resources.Sell_Put_F1
        Else
            Etx_BV1 = "C"
            fmStrategie.COTyp14.BackgroundImage = My.Resources.Buy_Call_F1
        End If
        fmStrategie.COTyp14.Text = Etx_BV1
        '--- 15
        If ETra(15) = "a" Then
            fmStrategie.Panel15.Visible = True
        Else
            fmStrategie.Panel15.Visible = False
        End If
        If ETra(15) = "a" And ESeSe = "a" Then
            fmStrategie.COSB15.Visible = True
        Else
            fmStrategie.COSB15.Visible = False
        End If
        If EObs(15) = "b" Then
            Etx_BV1 = T_97b
            fmStrategie.COAktion15.BackgroundImage = My.Resources.Buy_Call_F1
        Else
            Etx_BV1 = T_97s
            fmStrategie.COAktion15.BackgroundImage = My.Resources.Sell_Put_F1
        End If
        fmStrategie.COAktion15.Text = Etx_BV1
        '---------------------------------------------------------------------------------------------------
        If EOPC(15) = "P" Then
            Etx_BV1 = "P"
            fmStrategie.COTyp15.BackgroundImage = My.Resources.Sell_Put_F1
        Else
            Etx_BV1 = "C"
            fmStrategie.COTyp15.BackgroundImage = My.Resources.Buy_Call_F1
        End If
        fmStrategie.COTyp15.Text = Etx_BV1
        '--- 16
        If ETra(16) = "a" Then
            fmStrategie.Panel16.Visible = True
        Else
            fmStrategie.Panel16.Visible = False
        End If
        If ETra(16) = "a" And ESeSe = "a" Then
            fmStrategie.COSB16.Visible = True
        Else
            fmStrategie.COSB16.Visible = False
        End If
        If EObs(16) = "b" Then
            Etx_BV1 = T_97b
            fmStrategie.COAktion16.BackgroundImage = My.Resources.Buy_Call_F1
        Else
            Etx_BV1 = T_97s
            fmStrategie.COAktion16.BackgroundImage = My.Resources.Sell_Put_F1
        End If
        fmStrategie.COAktion16.Text = Etx_BV1
        '---------------------------------------------------------------------------------------------------
        If EOPC(16) = "P" Then
            Etx_BV1 = "P"
            fmStrategie.COTyp16.BackgroundImage = My.Resources.Sell_Put_F1
        Else
            Etx_BV1 = "C"
            fmStrategie.COTyp16.BackgroundImage = My.Resources.Buy_Call_F1
        End If
        fmStrategie.COTyp16.Text = Etx_BV1
        '---------------------------------------------------------------------------------------------------
        'Daten an Eingabemuster ?bergeben
        '--- 1
        If HdtTx = "a" Then
            fmStrategie.COHdt1.Text = " realtime"
            fmStrategie.COHdt2.Text = " realtime"
            fmStrategie.COHdt3.Text = " realtime"
            fmStrategie.COHdt4.Text = " realtime"
            fmStrategie.COHdt5.Text = " realtime"
            fmStrategie.COHdt6.Text = " realtime"
            fmStrategie.COHdt7.Text = " realtime"
            fmStrategie.COHdt8.Text = " realtime"
            fmStrategie.COHdt9.Text = " realtime"
            fmStrategie.COHdt10.Text = " realtime"
            fmStrategie.COHdt11.Text = " realtime"
            fmStrategie.COHdt12.Text = " realtime"
            fmStrategie.COHdt13.Text = " realtime"
            fmStrategie.COHdt14.Text = " realtime"
            fmStrategie.COHdt15.Text = " realtime"
            fmStrategie.COHdt16.Text = " realtime"
        Else
            fmStrategie.COHdt1.Text = DItS(EOHdt(1), 5)
            fmStrategie.COHdt2.Text = DItS(EOHdt(2), 5)
            fmStrategie.COHdt3.Text = DItS(EOHdt(3), 5)
            fmStrategie.COHdt4.Text = DItS(EOHdt(4), 5)
            fmStrategie.COHdt5.Text = DItS(EOHdt(5), 5)
            fmStrategie.COHdt6.Text = DItS(EOHdt(6), 5)
            fmStrategie.COHdt7.Text = DItS(EOHdt(7), 5)
            fmStrategie.COHdt8.Text = DItS(EOHdt(8), 5)
            fmStrategie.COHdt9.Text = DItS(EOHdt(9), 5)
            fmStrategie.COHdt10.Text = DItS(EOHdt(10), 5)
            fmStrategie.COHdt11.Text = DItS(EOHdt(11), 5)
            fmStrategie.COHdt12.Text = DItS(EOHdt(12), 5)
            fmStrategie.COHdt13.Text = DItS(EOHdt(13), 5)
            fmStrategie.COHdt14.Text = DItS(EOHdt(14), 5)
            fmStrategie.COHdt15.Text = DItS(EOHdt(15), 5)
            fmStrategie.COHdt16.Text = DItS(EOHdt(16), 5)
        End If
        '--- Kurs
        fmStrategie.COKurs1.Text = UKursAusgeben(1)
        fmStrategie.COKurs2.Text = UKursAusgeben(2)
        fmStrategie.COKurs3.Text = UKursAusgeben(3)
        fmStrategie.COKurs4.Text = UKursAusgeben(4)
        fmStrategie.COKurs5.Text = UKursAusgeben(5)
        fmStrategie.COKurs6.Text = UKursAusgeben(6)
        fmStrategie.COKurs7.Text = UKursAusgeben(7)
        fmStrategie.COKurs8.Text = UKursAusgeben(8)
        fmStrategie.COKurs9.Text = UKursAusgeben(9)
        fmStrategie.COKurs10.Text = UKursAusgeben(10)
        fmStrategie.COKurs11.Text = UKursAusgeben(11)
        fmStrategie.COKurs12.Text = UKursAusgeben(12)
        fmStrategie.COKurs13.Text = UKursAusgeben(13)
        fmStrategie.COKurs14.Text = UKursAusgeben(14)
        fmStrategie.COKurs15.Text = UKursAusgeben(15)
        fmStrategie.COKurs16.Text = UKursAusgeben(16)
        '--------------------------------------------------------------------------------------
        '--- Verfall
        If EDVerf(1) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COVerf1.BackColor = fonts
        If EDVerf(2) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COVerf2.BackColor = fonts
        If EDVerf(3) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COVerf3.BackColor = fonts
        If EDVerf(4) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COVerf4.BackColor = fonts
        If EDVerf(5) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COVerf5.BackColor = fonts
        If EDVerf(6) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COVerf6.BackColor = fonts
        If EDVerf(7) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COVerf7.BackColor = fonts
        If EDVerf(8) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COVerf8.BackColor = fonts
        If EDVerf(9) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COVerf9.BackColor = fonts
        If EDVerf(10) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COVerf10.BackColor = fonts
        If EDVerf(11) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COVerf11.BackColor = fonts
        If EDVerf(12) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COVerf12.BackColor = fonts
        If EDVerf(13) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COVerf13.BackColor = fonts
        If EDVerf(14) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COVerf14.BackColor = fonts
        If EDVerf(15) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COVerf15.BackColor = fonts
        If EDVerf(16) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COVerf16.BackColor = fonts
        ' Expiry texts use DItS with the second argument 5, the same as every trading-day and
        ' dividend date in this routine, so all dates in the window share one style.
        fmStrategie.COVerf1.Text = DItS(EVT(1), 5)
        fmStrategie.COVerf2.Text = DItS(EVT(2), 5)
        fmStrategie.COVerf3.Text = DItS(EVT(3), 5)
        fmStrategie.COVerf4.Text = DItS(EVT(4), 5)
        fmStrategie.COVerf5.Text = DItS(EVT(5), 5)
        fmStrategie.COVerf6.Text = DItS(EVT(6), 5)
        fmStrategie.COVerf7.Text = DItS(EVT(7), 5)
        fmStrategie.COVerf8.Text = DItS(EVT(8), 5)
        fmStrategie.COVerf9.Text = DItS(EVT(9), 5)
        fmStrategie.COVerf10.Text = DItS(EVT(10), 5)
        fmStrategie.COVerf11.Text = DItS(EVT(11), 5)
        fmStrategie.COVerf12.Text = DItS(EVT(12), 5)
        fmStrategie.COVerf13.Text = DItS(EVT(13), 5)
        fmStrategie.COVerf14.Text = DItS(EVT(14), 5)
        fmStrategie.COVerf15.Text = DItS(EVT(15), 5)
        fmStrategie.COVerf16.Text = DItS(EVT(16), 5)
        '--------------------------------------------------------------------------------------
        'Strike
        If EDStk(1) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COStrike1.BackColor = fonts
        If EDStk(2) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COStrike2.BackColor = fonts
        If EDStk(3) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COStrike3.BackColor = fonts
        If EDStk(4) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COStrike4.BackColor = fonts
        If EDStk(5) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COStrike5.BackColor = fonts
        If EDStk(6) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COStrike6.BackColor = fonts
        If EDStk(7) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COStrike7.BackColor = fonts
        If EDStk(8) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COStrike8.BackColor = fonts
        If EDStk(9) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COStrike9.BackColor = fonts
        If EDStk(10) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COStrike10.BackColor = fonts
        If EDStk(11) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COStrike11.BackColor = fonts
        If EDStk(12) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COStrike12.BackColor = fonts
        If EDStk(13) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COStrike13.BackColor = fonts
        If EDStk(14) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COStrike14.BackColor = fonts
        If EDStk(15) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COStrike15.BackColor = fonts
        If EDStk(16) = 0 Then              'Datumsfehler
            fonts = fws
        Else
            fonts = frosa
        End If
        fmStrategie.COStrike16.BackColor = fonts
        fmStrategie.COStrike1.Text = StrikeAusgeben(1)
        fmStrategie.COStrike2.Text = StrikeAusgeben(2)
        fmStrategie.COStrike3.Text = StrikeAusgeben(3)
        fmStrategie.COStrike4.Text = StrikeAusgeben(4)
        fmStrategie.COStrike5.Text = StrikeAusgeben(5)
        fmStrategie.COStrike6.Text = StrikeAusgeben(6)
        fmStrategie.COStrike7.Text = StrikeAusgeben(7)
        fmStrategie.COStrike8.Text = StrikeAusgeben(8)
        fmStrategie.COStrike9.Text = StrikeAusgeben(9)
        fmStrategie.COStrike10.Text = StrikeAusgeben(10)
        fmStrategie.COStrike11.Text = StrikeAusgeben(11)
        fmStrategie.COStrike12.Text = StrikeAusgeben(12)
        fmStrategie.COStrike13.Text = StrikeAusgeben(13)
        fmStrategie.COStrike14.Text = StrikeAusgeben(14)
        fmStrategie.COStrike15.Text = StrikeAusgeben(15)
        fmStrategie.COStrike16.Text = StrikeAusgeben(16)
        '--------------------------------------------------------------------------------------
        'ausmultiplizierte Optionsscheinunterlegung
        fmStrategie.COStAz1.Text = EOAIM(1)
        fmStrategie.COStAz2.Text = EOAIM(2)
        fmStrategie.COStAz3.Text = EOAIM(3)
        fmStrategie.COStAz4.Text = EOAIM(4)
        fmStrategie.COStAz5.Text = EOAIM(5)
        fmStrategie.COStAz6.Text = EOAIM(6)
        fmStrategie.COStAz7.Text = EOAIM(7)
        fmStrategie.COStAz8.Text = EOAIM(8)
        fmStrategie.COStAz9.Text = EOAIM(9)
        fmStrategie.COStAz10.Text = EOAIM(10)
        fmStrategie.COStAz11.Text = EOAIM(11)
        fmStrategie.COStAz12.Text = EOAIM(12)
        fmStrategie.COStAz13.Text = EOAIM(13)
        fmStrategie.COStAz14.Text = EOAIM(14)
        fmStrategie.COStAz15.Text = EOAIM(15)
        fmStrategie.COStAz16.Text = EOAIM(16)
        '--------------------------------------------------------------------------------------
        '--- Pr?mie
        fmStrategie.COPraemie1.Text = OPrAusgeben(EPr(1))
        fmStrategie.COPraemie2.Text = OPrAusgeben(EPr(2))
        fmStrategie.COPraemie3.Text = OPrAusgeben(EPr(3))
        fmStrategie.COPraemie4.Text = OPrAusgeben(EPr(4))
        fmStrategie.COPraemie5.Text = OPrAusgeben(EPr(5))
        fmStrategie.COPraemie6.Text = OPrAusgeben(EPr(6))
        fmStrategie.COPraemie7.Text = OPrAusgeben(EPr(7))
        fmStrategie.COPraemie8.Text = OPrAusgeben(EPr(8))
        fmStrategie.COPraemie9.Text = OPrAusgeben(EPr(9))
        fmStrategie.COPraemie10.Text = OPrAusgeben(EPr(10))
        fmStrategie.COPraemie11.Text = OPrAusgeben(EPr(11))
        fmStrategie.COPraemie12.Text = OPrAusgeben(EPr(12))
        fmStrategie.COPraemie13.Text = OPrAusgeben(EPr(13))
        fmStrategie.COPraemie14.Text = OPrAusgeben(EPr(14))
        fmStrategie.COPraemie15.Text = OPrAusgeben(EPr(15))
        fmStrategie.COPraemie16.Text = OPrAusgeben(EPr(16))
        '--- Kontrakte
        fmStrategie.COKontrakte1.Text = NKTb(EKA(1), 0, 3)
        fmStrategie.COKontrakte2.Text = NKTb(EKA(2), 0, 3)
        fmStrategie.COKontrakte3.Text = NKTb(EKA(3), 0, 3)
        fmStrategie.COKontrakte4.Text = NKTb(EKA(4), 0, 3)
        fmStrategie.COKontrakte5.Text = NKTb(EKA(5), 0, 3)
        fmStrategie.COKontrakte6.Text = NKTb(EKA(6), 0, 3)
        fmStrategie.COKontrakte7.Text = NKTb(EKA(7), 0, 3)
        fmStrategie.COKontrakte8.Text = NKTb(EKA(8), 0, 3)
        fmStrategie.COKontrakte9.Text = NKTb(EKA(9), 0, 3)
        fmStrategie.COKontrakte10.Text = NKTb(EKA(10), 0, 3)
        fmStrategie.COKontrakte11.Text = NKTb(EKA(11), 0, 3)
        fmStrategie.COKontrakte12.Text = NKTb(EKA(12), 0, 3)
        fmStrategie.COKontrakte13.Text = NKTb(EKA(13), 0, 3)
        fmStrategie.COKontrakte14.Text = NKTb(EKA(14), 0, 3)
        fmStrategie.COKontrakte15.Text = NKTb(EKA(15), 0, 3)
        fmStrategie.COKontrakte16.Text = NKTb(EKA(16), 0, 3)
        '--- SH
        fmStrategie.COSH1.Text = GSHAusgeben(ESH(1))
        fmStrategie.COSH2.Text = GSHAusgeben(ESH(2))
        fmStrategie.COSH3.Text = GSHAusgeben(ESH(3))
        fmStrategie.COSH4.Text = GSHAusgeben(ESH(4))
        fmStrategie.COSH5.Text = GSHAusgeben(ESH(5))
        fmStrategie.COSH6.Text = GSHAusgeben(ESH(6))
        fmStrategie.COSH7.Text = GSHAusgeben(ESH(7))
        fmStrategie.COSH8.Text = GSHAusgeben(ESH(8))
        fmStrategie.COSH9.Text = GSHAusgeben(ESH(9))
        fmStrategie.COSH10.Text = GSHAusgeben(ESH(10))
        fmStrategie.COSH11.Text = GSHAusgeben(ESH(11))
        fmStrategie.COSH12.Text = GSHAusgeben(ESH(12))
        fmStrategie.COSH13.Text = GSHAusgeben(ESH(13))
        fmStrategie.COSH14.Text = GSHAusgeben(ESH(14))
        fmStrategie.COSH15.Text = GSHAusgeben(ESH(15))
        fmStrategie.COSH16.Text = GSHAusgeben(ESH(16))
        '--- Laufzeit
        fmStrategie.COLfzt1.Text = NKTb(ELz(1), 0, 3)
        fmStrategie.COLfzt2.Text = NKTb(ELz(2), 0, 3)
        fmStrategie.COLfzt3.Text = NKTb(ELz(3), 0, 3)
        fmStrategie.COLfzt4.Text = NKTb(ELz(4), 0, 3)
        fmStrategie.COLfzt5.Text = NKTb(ELz(5), 0, 3)
        fmStrategie.COLfzt6.Text = NKTb(ELz(6), 0, 3)
        fmStrategie.COLfzt7.Text = NKTb(ELz(7), 0, 3)
        fmStrategie.COLfzt8.Text = NKTb(ELz(8), 0, 3)
        fmStrategie.COLfzt9.Text = NKTb(ELz(9), 0, 3)
        fmStrategie.COLfzt10.Text = NKTb(ELz(10), 0, 3)
        fmStrategie.COLfzt11.Text = NKTb(ELz(11), 0, 3)
        fmStrategie.COLfzt12.Text = NKTb(ELz(12), 0, 3)
        fmStrategie.COLfzt13.Text = NKTb(ELz(13), 0, 3)
        fmStrategie.COLfzt14.Text = NKTb(ELz(14), 0, 3)
        fmStrategie.COLfzt15.Text = NKTb(ELz(15), 0, 3)
        fmStrategie.COLfzt16.Text = NKTb(ELz(16), 0, 3)
        '--- IV
        fmStrategie.COIV1.Text = NKTb(EIV(1), 2, 3)
        fmStrategie.COIV2.Text = NKTb(EIV(2), 2, 3)
        fmStrategie.COIV3.Text = NKTb(EIV(3), 2, 3)
        fmStrategie.COIV4.Text = NKTb(EIV(4), 2, 3)
        fmStrategie.COIV5.Text = NKTb(EIV(5), 2, 3)
        fmStrategie.COIV6.Text = NKTb(EIV(6), 2, 3)
        fmStrategie.COIV7.Text = NKTb(EIV(7), 2, 3)
        fmStrategie.COIV8.Text = NKTb(EIV(8), 2, 3)
        fmStrategie.COIV9.Text = NKTb(EIV(9), 2, 3)
        fmStrategie.COIV10.Text = NKTb(EIV(10), 2, 3)
        fmStrategie.COIV11.Text = NKTb(EIV(11), 2, 3)
        fmStrategie.COIV12.Text = NKTb(EIV(12), 2, 3)
        fmStrategie.COIV13.Text = NKTb(EIV(13), 2, 3)
        fmStrategie.COIV14.Text = NKTb(EIV(14), 2, 3)
        fmStrategie.COIV15.Text = NKTb(EIV(15), 2, 3)
        fmStrategie.COIV16.Text = NKTb(EIV(16), 2, 3)
        '--------------------------------------------------------------------------------------
        'Zinssatz
        fmStrategie.COZins1.Text = Zinsausgabe(1)
        fmStrategie.COZins2.Text = Zinsausgabe(2)
        fmStrategie.COZins3.Text = Zinsausgabe(3)
        fmStrategie.COZins4.Text = Zinsausgabe(4)
        fmStrategie.COZins5.Text = Zinsausgabe(5)
        fmStrategie.COZins6.Text = Zinsausgabe(6)
        fmStrategie.COZins7.Text = Zinsausgabe(7)
        fmStrategie.COZins8.Text = Zinsausgabe(8)
        fmStrategie.COZins9.Text = Zinsausgabe(9)
        fmStrategie.COZins10.Text = Zinsausgabe(10)
        fmStrategie.COZins11.Text = Zinsausgabe(11)
        fmStrategie.COZins12.Text = Zinsausgabe(12)
        fmStrategie.COZins13.Text = Zinsausgabe(13)
        fmStrategie.COZins14.Text = Zinsausgabe(14)
        fmStrategie.COZins15.Text = Zinsausgabe(15)
        fmStrategie.COZins16.Text = Zinsausgabe(16)
        '--------------------------------------------------------------------------------------
        'Delta
        fmStrategie.CODelta1.Text = DeltaAusgeben(1)
        fmStrategie.CODelta2.Text = DeltaAusgeben(2)
        fmStrategie.CODelta3.Text = DeltaAusgeben(3)
        fmStrategie.CODelta4.Text = DeltaAusgeben(4)
        fmStrategie.CODelta5.Text = DeltaAusgeben(5)
        fmStrategie.CODelta6.Text = DeltaAusgeben(6)
        fmStrategie.CODelta7.Text = DeltaAusgeben(7)
        fmStrategie.CODelta8.Text = DeltaAusgeben(8)
        fmStrategie.CODelta9.Text = DeltaAusgeben(9)
        fmStrategie.CODelta10.Text = DeltaAusgeben(10)
        fmStrategie.CODelta11.Text = DeltaAusgeben(11)
        fmStrategie.CODelta12.Text = DeltaAusgeben(12)
        fmStrategie.CODelta13.Text = DeltaAusgeben(13)
        fmStrategie.CODelta14.Text = DeltaAusgeben(14)
        fmStrategie.CODelta15.Text = DeltaAusgeben(15)
        fmStrategie.CODelta16.Text = DeltaAusgeben(16)
        '--------------------------------------------------------------------------------------
        'Gamma
        fmStrategie.COGamma1.Text = GammaAusgeben(1)
        fmStrategie.COGamma2.Text = GammaAusgeben(2)
        fmStrategie.COGamma3.Text = GammaAusgeben(3)
        fmStrategie.COGamma4.Text = GammaAusgeben(4)
        fmStrategie.COGamma5.Text = GammaAusgeben(5)
        fmStrategie.COGamma6.Text = GammaAusgeben(6)
        fmStrategie.COGamma7.Text = GammaAusgeben(7)
        fmStrategie.COGamma8.Text = GammaAusgeben(8)
        fmStrategie.COGamma9.Text = GammaAusgeben(9)
        fmStrategie.COGamma10.Text = GammaAusgeben(10)
        fmStrategie.COGamma11.Text = GammaAusgeben(11)
        fmStrategie.COGamma12.Text = GammaAusgeben(12)
        fmStrategie.COGamma13.Text = GammaAusgeben(13)
        fmStrategie.COGamma14.Text = GammaAusgeben(14)
        fmStrategie.COGamma15.Text = GammaAusgeben(15)
        fmStrategie.COGamma16.Text = GammaAusgeben(16)
        '--------------------------------------------------------------------------------------
        'Vega
        fmStrategie.COVega1.Text = VegaAusgeben(1)
        fmStrategie.COVega2.Text = VegaAusgeben(2)
        fmStrategie.COVega3.Text = VegaAusgeben(3)
        fmStrategie.COVega4.Text = VegaAusgeben(4)
        fmStrategie.COVega5.Text = VegaAusgeben(5)
        fmStrategie.COVega6.Text = VegaAusgeben(6)
        fmStrategie.COVega7.Text = VegaAusgeben(7)
        fmStrategie.COVega8.Text = VegaAusgeben(8)
        fmStrategie.COVega9.Text = VegaAusgeben(9)
        fmStrategie.COVega10.Text = VegaAusgeben(10)
        fmStrategie.COVega11.Text = VegaAusgeben(11)
        fmStrategie.COVega12.Text = VegaAusgeben(12)
        fmStrategie.COVega13.Text = VegaAusgeben(13)
        fmStrategie.COVega14.Text = VegaAusgeben(14)
        fmStrategie.COVega15.Text = VegaAusgeben(15)
        fmStrategie.COVega16.Text = VegaAusgeben(16)
        '--------------------------------------------------------------------------------------
        'Theta
        fmStrategie.COTheta1.Text = ThetaAusgeben(1)
        fmStrategie.COTheta2.Text = ThetaAusgeben(2)
        fmStrategie.COTheta3.Text = ThetaAusgeben(3)
        fmStrategie.COTheta4.Text = ThetaAusgeben(4)
        fmStrategie.COTheta5.Text = ThetaAusgeben(5)
        fmStrategie.COTheta6.Text = ThetaAusgeben(6)
        fmStrategie.COTheta7.Text = ThetaAusgeben(7)
        fmStrategie.COTheta8.Text = ThetaAusgeben(8)
        fmStrategie.COTheta9.Text = ThetaAusgeben(9)
        fmStrategie.COTheta10.Text = ThetaAusgeben(10)
        fmStrategie.COTheta11.Text = ThetaAusgeben(11)
        fmStrategie.COTheta12.Text = ThetaAusgeben(12)
        fmStrategie.COTheta13.Text = ThetaAusgeben(13)
        fmStrategie.COTheta14.Text = ThetaAusgeben(14)
        fmStrategie.COTheta15.Text = ThetaAusgeben(15)
        fmStrategie.COTheta16.Text = ThetaAusgeben(16)
        '--------------------------------------------------------------------------------------
        'Innerer Divident, N?chste Dividente
        fmStrategie.COIDivid1.Text = IDivAusgeben(1)
        fmStrategie.COIDivid2.Text = IDivAusgeben(2)
        fmStrategie.COIDivid3.Text = IDivAusgeben(3)
        fmStrategie.COIDivid4.Text = IDivAusgeben(4)
        fmStrategie.COIDivid5.Text = IDivAusgeben(5)
        fmStrategie.COIDivid6.Text = IDivAusgeben(6)
        fmStrategie.COIDivid7.Text = IDivAusgeben(7)
        fmStrategie.COIDivid8.Text = IDivAusgeben(8)
        fmStrategie.COIDivid9.Text = IDivAusgeben(9)
        fmStrategie.COIDivid10.Text = IDivAusgeben(10)
        fmStrategie.COIDivid11.Text = IDivAusgeben(11)
        fmStrategie.COIDivid12.Text = IDivAusgeben(12)
        fmStrategie.COIDivid13.Text = IDivAusgeben(13)
        fmStrategie.COIDivid14.Text = IDivAusgeben(14)
        fmStrategie.COIDivid15.Text = IDivAusgeben(15)
        fmStrategie.COIDivid16.Text = IDivAusgeben(16)
        '--------------------------------------------------------------------------------------
        'Basiswert-Optionsschein-Verh?ltnis in Vergleich Gegen?berstellung
        If EAusuebg = 1 And EAuserlb = 1 Then
            fmStrategie.CBTrade2.Visible = False
        Else
            fmStrategie.CBTrade2.Visible = True
        End If
        'Handelsbasiswert
        If EBTra(1) = "a" Then
            fmStrategie.Panel17.Visible = True
        Else
            fmStrategie.Panel17.Visible = False
        End If
        If EBbs(1) = "b" Then
            Etx_BV1 = T_97b
            fmStrategie.CBAktion1.BackgroundImage = My.Resources.Buy_Call_F1
        Else
            Etx_BV1 = T_97s
            fmStrategie.CBAktion1.BackgroundImage = My.Resources.Sell_Put_F1
        End If
        fmStrategie.CBAktion1.Text = Etx_BV1
        'Globalbasiswert
        If EBTra(2) = "a" Then
            fmStrategie.Panel18.Visible = True
        Else
            fmStrategie.Panel18.Visible = False
        End If
        If EBbs(2) = "b" Then
            Etx_BV1 = T_97b
            fmStrategie.CBAktion2.BackgroundImage = My.Resources.Buy_Call_F1
        Else
            Etx_BV1 = T_97s
            fmStrategie.CBAktion2.BackgroundImage = My.Resources.Sell_Put_F1
        End If
        fmStrategie.CBAktion2.Text = Etx_BV1
        'Handelstags-Info 
        If HdtTx = "a" Then
            fmStrategie.CBHdt1.Text = " realtime"
            fmStrategie.CBHdt2.Text = " realtime"
        Else
            fmStrategie.CBHdt1.Text = DItS(EBHdt(1), 5)
            fmStrategie.CBHdt2.Text = DItS(EBHdt(2), 5)
        End If
        '--- Typ1
        If EBTyp(1) = "U" Then
            fmStrategie.CBUnderl1.Text = T_95a
            fmStrategie.CBVerf1.Visible = False
            'Kurs 
            fmStrategie.CBKurs1.Text = UBKursAusgeben(1)
            'Kontraktwert
            If EBBzvh(1) < 1000 Then
                Ltxt = Format(EBBzvh(1), "0.##")
            Else
                Ltxt = Format(EBBzvh(1), "0")
            End If
            fmStrategie.CBKontraktwert1.Text = Ltxt
            'Menge 
            fmStrategie.CBMenge1.Text = NKTb(EBKA(1), 0, 3)
            'SH 
            fmStrategie.CBSH1.Visible = True
            fmStrategie.CBSH1.Text = GSHAusgeben(EBSH(1))
            'Lfzt 
            fmStrategie.CBLfzt1.Visible = False
            'Zins 
            fmStrategie.CBZins1.Visible = False
            'Delta 
            fmStrategie.CBDelta1.Visible = True
            fmStrategie.CBDelta1.Text = NKTb(EBwDelta(1), 4, 3)
            '' 2  Background
            fmStrategie.CBKurs1.BackColor = FbESdefX(EBKU(1), SBKU(1))
            fmStrategie.CBKontraktwert1.BackColor = FbESdefX(EBBzvh(1), SBBzvh(1))
        End If
        '--- Typ2
        If EBTyp(2) = "U" Then
            fmStrategie.CBUnderl2.Text = T_95a
            fmStrategie.CBVerf2.Visible = False
            'Kurs 
            fmStrategie.CBKurs2.Text = UBKursAusgeben(2)
            'Kontraktwert
            If EBBzvh(2) < 1000 Then
                Ltxt = Format(EBBzvh(2), "0.##")
            Else
                Ltxt = Format(EBBzvh(2), "0")
            End If
            fmStrategie.CBKontraktwert2.Text = Ltxt
            'Menge 
            fmStrategie.CBMenge2.Text = NKTb(EBKA(2), 0, 3)
            'SH 
            fmStrategie.CBSH2.Visible = True
            fmStrategie.CBSH2.Text = GSHAusgeben(EBSH(2))
            'Lfzt 
            fmStrategie.CBLfzt2.Visible = False
            'Zins 
            fmStrategie.CBZins2.Visible = False
            'Delta 
            fmStrategie.CBDelta2.Visible = True
            fmStrategie.CBDelta2.Text = NKTb(EBwDelta(2), 4, 3)
            '' 2  Background
            fmStrategie.CBKurs2.BackColor = FbESdefX(EBKU(2), SBKU(2))
            fmStrategie.CBKontraktwert2.BackColor = FbESdefX(EBBzvh(2), SBBzvh(2))
        End If
        '--- Typ1
        If EBTyp(1) = "F" Then
            fmStrategie.CBUnderl1.Text = T_95b
            fmStrategie.CBVerf1.Visible = True
            fmStrategie.CBVerf1.Text = DItS(EBVT(1), 5)
            'Kurs 
            fmStrategie.CBKurs1.Text = UBKursAusgeben(1)
            'Kontraktwert
            If EBBzvh(1) < 1000 Then
                Ltxt = Format(EBBzvh(1), "0.##")
            Else
                Ltxt = Format(EBBzvh(1), "0")
            End If
            fmStrategie.CBKontraktwert1.Text = Ltxt
            'Menge 
            fmStrategie.CBMenge1.Text = NKTb(EBKA(1), 0, 3)
            'SH 
            fmStrategie.CBSH1.Visible = False
            'Lfzt 
            fmStrategie.CBLfzt1.Visible = True
            fmStrategie.CBLfzt1.Text = NKTb(EBLz(1), 0, 3)
            'Zins 
            fmStrategie.CBZins1.Visible = True
            fmStrategie.CBZins1.Text = NKTb(EBzins(1), 4, 3)
            'Delta 
            fmStrategie.CBDelta1.Visible = True
            fmStrategie.CBDelta1.Text = NKTb(EBwDelta(1), 4, 3)
            '' 2  Background
            fmStrategie.CBKurs1.BackColor = FbESdefX(EBKU(1), SBKU(1))
            fmStrategie.CBKontraktwert1.BackColor = FbESdefX(EBBzvh(1), SBBzvh(1))
            fmStrategie.CBZins1.BackColor = FbESdefX(EBzins(1), SBzins(1))
            fmStrategie.CBLfzt1.BackColor = FbESdefX(EBLz(1), SBLz(1))
        End If
        '--- Typ2
        If EBTyp(2) = "F" Then
            fmStrategie.CBUnderl2.Text = T_95b
            fmStrategie.CBVerf2.Visible = True
            fmStrategie.CBVerf2.Text = DItS(EBVT(2), 5)
            'Kurs 
            fmStrategie.CBKurs2.Text = UBKursAusgeben(2)
            'Kontraktwert
            If EBBzvh(2) < 1000 Then
                Ltxt = Format(EBBzvh(2), "0.##")
            Else
                Ltxt = Format(EBBzvh(2), "0")
            End If
            fmStrategie.CBKontraktwert2.Text = Ltxt
            'Menge 
            fmStrategie.CBMenge2.Text = NKTb(EBKA(2), 0, 3)
            'SH 
            fmStrategie.CBSH2.Visible = False
            'Lfzt 
            fmStrategie.CBLfzt2.Visible = True
            fmStrategie.CBLfzt2.Text = NKTb(EBLz(2), 0, 3)
            'Zins 
            fmStrategie.CBZins2.Visible = True
            fmStrategie.CBZins2.Text = NKTb(EBzins(2), 4, 3)
            'Delta 
            fmStrategie.CBDelta2.Visible = True
            fmStrategie.CBDelta2.Text = NKTb(EBwDelta(2), 4, 3)
            '' 2  Background
            fmStrategie.CBKurs2.BackColor = FbESdefX(EBKU(2), SBKU(2))
            fmStrategie.CBKontraktwert2.BackColor = FbESdefX(EBBzvh(2), SBBzvh(2))
            fmStrategie.CBZins2.BackColor = FbESdefX(EBzins(2), SBzins(2))
            fmStrategie.CBLfzt2.BackColor = FbESdefX(EBLz(2), SBLz(2))
        End If
        '--- Typ1
        If EBTyp(1) = "V" Then
            fmStrategie.CBUnderl1.Text = "V-Future"
            fmStrategie.CBVerf1.Visible = True
            fmStrategie.CBVerf1.Text = DItS(EBVT(1), 5)
            'Kurs 
            fmStrategie.CBKurs1.Text = UBKursAusgeben(1)
            'Kontraktwert
            fmStrategie.CBKontraktwert1.Text = NKTb(EBBzvh(1), 2, 3)
            'Menge 
            fmStrategie.CBMenge1.Text = NKTb(EBKA(1), 0, 3)
            'SH 
            fmStrategie.CBSH1.Visible = False
            'Lfzt 
            fmStrategie.CBLfzt1.Visible = True
            fmStrategie.CBLfzt1.Text = NKTb(EBLz(1), 0, 3)
            'Zins 
            fmStrategie.CBZins1.Visible = True
            fmStrategie.CBZins1.Text = NKTb(EBzins(1), 4, 3)
            'Delta 
            fmStrategie.CBDelta1.Visible = False
        End If
        '--- Typ2
        If EBTyp(2) = "V" Then
            fmStrategie.CBUnderl2.Text = "V-Future"
            fmStrategie.CBVerf2.Visible = True
            fmStrategie.CBVerf2.Text = DItS(EBVT(2), 5)
            'Kurs 
            fmStrategie.CBKurs2.Text = UBKursAusgeben(2)
            'Kontraktwert
            fmStrategie.CBKontraktwert2.Text = NKTb(EBBzvh(2), 2, 3)
            'Menge 
            fmStrategie.CBMenge2.Text = NKTb(EBKA(2), 0, 3)
            'SH 
            fmStrategie.CBSH2.Visible = False
            'Lfzt 
            fmStrategie.CBLfzt2.Visible = True
            fmStrategie.CBLfzt2.Text = NKTb(EBLz(2), 0, 3)
            'Zins 
            fmStrategie.CBZins2.Visible = True
            fmStrategie.CBZins2.Text = NKTb(EBzins(2), 4, 3)
            'Delta 
            fmStrategie.CBDelta2.Visible = False
        End If
        '--------------------------------------------------------------------------------------
        'Gegen?berstellung Layoutsetting abhängig von Einzeleingaben
        'Einzelkontraktkurse,Kontraktwerte,Dividendenbeiträge und Zinsen anzeigen
        'OK EKJW =  EEKK * EKU - EKA*EKK*EDB(i)*ELZ(i)/36500*EZins(i)/100)
        fmStrategie.COEG1KT.Text = Format(EG1KT, "####")
        fmStrategie.COEG1SH.Text = GSHAusgeben(EG1SH)
        fmStrategie.COEG1Delta.Text = GDeltaAusgeben(EG1Delta)
        fmStrategie.COEG1Gamma.Text = GGammaAusgeben(EG1Gamma)
        fmStrategie.COEG1Vega.Text = GVegaAusgeben(EG1Vega)
        fmStrategie.COEG1Theta.Text = GThetaAusgeben(EG1Theta)
        ' The EG2 group has only SH and delta, while EG1 and EG3 show all four Greeks. Each EG3
        ' value below is coloured by its own sign: tAma for zero or positive, DarkRd for negative.
        fmStrategie.CBG2SH.Text = GSHAusgeben(EG2SH)
        fmStrategie.CBG2Delta.Text = GDeltaAusgeben(EG2Delta)
        If EG3SH >= 0 Then
            fonts = tAma
        Else
            fonts = DarkRd
        End If
        fmStrategie.CBG3SH.ForeColor = fonts
        fmStrategie.CBG3SH.Text = GSHAusgeben(EG3SH)        'EG3 Td
        If EG3Delta >= 0 Then
            fonts = tAma
        Else
            fonts = DarkRd
        End If
        fmStrategie.CBG3Delta.ForeColor = fonts
        fmStrategie.CBG3Delta.Text = GDeltaAusgeben(EG3Delta)     'EG3 Td
        If EG3Gamma >= 0 Then
            fonts = tAma
        Else
            fonts = DarkRd
        End If
        fmStrategie.CBG3Gamma.ForeColor = fonts
        fmStrategie.CBG3Gamma.Text = GGammaAusgeben(EG3Gamma)     'EG3 Td
        If EG3Vega >= 0 Then
            fonts = tAma
        Else
            fonts = DarkRd
        End If
        fmStrategie.CBG3Vega.ForeColor = fonts
        fmStrategie.CBG3Vega.Text = GVegaAusgeben(EG3Vega)        'EG3 Td
        If EG3Theta >= 0 Then
            fonts = tAma
        Else
            fonts = DarkRd
        End If
        fmStrategie.CBG3Theta.ForeColor = fonts
        fmStrategie.CBG3Theta.Text = GThetaAusgeben(EG3Theta)     'EG3 Td
        'Strategie-API-Info
        If EAPIModus = "a" Then
            fmStrategie.CGRTDAT1.Visible = True
            fmStrategie.CGRTPIC1.Visible = True
        Else
            fmStrategie.CGRTDAT1.Visible = False
            fmStrategie.CGRTPIC1.Visible = False
        End If
        ' bcwhite holds the RGB value of MediumVioletRed despite its name. btCol is white, and
        ' boCol and brCol are two light greys. So an active API badge is white on magenta, and an
        ' inactive one is light grey on a slightly lighter grey.
        Dim bcwhite As Color = Color.FromArgb(199, 21, 133)
        Dim btCol As Color = Color.FromArgb(255, 255, 255)
        Dim boCol As Color = Color.FromArgb(244, 244, 244)
        Dim brCol As Color = Color.FromArgb(230, 230, 230)
        'Achtung bei Grid keine Ein-/Ausmaskierung sondern Lazy Load Methode
        'API Modus wird im Hauptfenster als Textfarbe angezeigt
        'API Mode aktiv on/off
        If EAPIModus = "a" Then
            fmStrategie.CKAPI.Text = "API"
            fmStrategie.CKAPI.BackColor = bcwhite
            fmStrategie.CKAPI.ForeColor = btCol
        End If
        If EAPIModus = "i" Then
            fmStrategie.CKAPI.Text = "API"
            fmStrategie.CKAPI.BackColor = boCol
            fmStrategie.CKAPI.ForeColor = brCol
        End If
        ' The figure is shown only when API mode is "a" and EXDtngb is "d". EXATOGGLE "g" selects
        ' EXAAPIE, and any other value selects EXAAPID. In all other cases the field shows
        ' TAPI_20.
        If EAPIModus = "a" And EXDtngb = "d" Then
            If EXATOGGLE = "g" Then
                fmStrategie.CGRTDAT1.Text = NKTb(EXAAPIE, 2, 5)
            Else
                fmStrategie.CGRTDAT1.Text = NKTb(EXAAPID, 2, 5)
            End If
        Else
            fmStrategie.CGRTDAT1.Text = TAPI_20
        End If
        ' The icon follows EXATOGGLE regardless of API mode or EXDtngb, so it still switches when
        ' the field shows TAPI_20.
        If EXATOGGLE = "g" Then
            fmStrategie.CGRTPIC1.BackgroundImage = HFStart.SumR
        Else
            fmStrategie.CGRTPIC1.BackgroundImage = HFStart.DeltaR
        End If
        '---------------------------------------------------------------------------------
        'Background C1 Kurs-MiMa
        '----------------------
        fmStrategie.COKurs1.BackColor = FbESdef(EKU(1), SKU(1), 1, 1)     'EK1 Kurs
        fmStrategie.COKurs2.BackColor = FbESdef(EKU(2), SKU(2), 1, 2)     'EK2 Kurs
        fmStrategie.COKurs3.BackColor = FbESdef(EKU(3), SKU(3), 1, 3)     'EK3 Kurs
        fmStrategie.COKurs4.BackColor = FbESdef(EKU(4), SKU(4), 1, 4)     'EK4 Kurs
        fmStrategie.COKurs5.BackColor = FbESdef(EKU(5), SKU(5), 1, 5)     'EK5 Kurs
        fmStrategie.COKurs6.BackColor = FbESdef(EKU(6), SKU(6), 1, 6)     'EK6 Kurs
        fmStrategie.COKurs7.BackColor = FbESdef(EKU(7), SKU(7), 1, 7)     'EK7 Kurs
        fmStrategie.COKurs8.BackColor = FbESdef(EKU(8), SKU(8), 1, 8)     'EK8 Kurs
        fmStrategie.COKurs9.BackColor = FbESdef(EKU(9), SKU(9), 1, 9)     'EK9 Kurs
        fmStrategie.COKurs10.BackColor = FbESdef(EKU(10), SKU(10), 1, 10)   'EK10 Kurs
        fmStrategie.COKurs11.BackColor = FbESdef(EKU(11), SKU(11), 1, 11)   'EK11 Kurs
        fmStrategie.COKurs12.BackColor = FbESdef(EKU(12), SKU(12), 1, 12)   'EK12 Kurs
        fmStrategie.COKurs13.BackColor = FbESdef(EKU(13), SKU(13), 1, 13)   'EK13 Kurs
        fmStrategie.COKurs14.BackColor = FbESdef(EKU(14), SKU(14), 1, 14)   'EK14 Kurs
        fmStrategie.COKurs15.BackColor = FbESdef(EKU(15), SKU(15), 1, 15)   'EK15 Kurs
        fmStrategie.COKurs16.BackColor = FbESdef(EKU(16), SKU(16), 1, 16)   'EK16 Kurs
        'Background C2 Pr?miemin-max
        '---------------------------
        fmStrategie.COPraemie1.BackColor = FbESdef(EPr(1), SPr(1), 2, 1)    'EK1 Praemie
        fmStrategie.COPraemie2.BackColor = FbESdef(EPr(2), SPr(2), 2, 2)    'EK2 Praemie
        fmStrategie.COPraemie3.BackColor = FbESdef(EPr(3), SPr(3), 2, 3)    'EK3 Praemie
        fmStrategie.COPraemie4.BackColor = FbESdef(EPr(4), SPr(4), 2, 4)    'EK4 Praemie
        fmStrategie.COPraemie5.BackColor = FbESdef(EPr(5), SPr(5), 2, 5)    'EK5 Praemie
        fmStrategie.COPraemie6.BackColor = FbESdef(EPr(6), SPr(6), 2, 6)    'EK6 Praemie
        fmStrategie.COPraemie7.BackColor = FbESdef(EPr(7), SPr(7), 2, 7)    'EK7 Praemie
        fmStrategie.COPraemie8.BackColor = FbESdef(EPr(8), SPr(8), 2, 8)    'EK8 Praemie
        fmStrategie.COPraemie9.BackColor = FbESdef(EPr(9), SPr(9), 2, 9)    'EK9 Praemie
        fmStrategie.COPraemie10.BackColor = FbESdef(EPr(10), SPr(10), 2, 10) 'EK10 Praemie
        fmStrategie.COPraemie11.BackColor = FbESdef(EPr(11), SPr(11), 2, 11) 'EK11 Praemie
        fmStrategie.COPraemie12.BackColor = FbESdef(EPr(12), SPr(12), 2, 12) 'EK12 Praemie
        fmStrategie.COPraemie13.BackColor = FbESdef(EPr(13), SPr(13), 2, 13) 'EK13 Praemie
        fmStrategie.COPraemie14.BackColor = FbESdef(EPr(14), SPr(14), 2, 14) 'EK14 Praemie
        fmStrategie.COPraemie15.BackColor = FbESdef(EPr(15), SPr(15), 2, 15) 'EK15 Praemie
        fmStrategie.COPraemie16.BackColor = FbESdef(EPr(16), SPr(16), 2, 16) 'EK16 Praemie
        'Background C3 Laufzeit min-max
        '------------------------------
        fmStrategie.COLfzt1.BackColor = FbESdef(ELz(1), SLz(1), 3, 1)     'EK1  Laufzeit
        fmStrategie.COLfzt2.BackColor = FbESdef(ELz(2), SLz(2), 3, 2)     'EK2  Laufzeit
        fmStrategie.COLfzt3.BackColor = FbESdef(ELz(3), SLz(3), 3, 3)     'EK3  Laufzeit
        fmStrategie.COLfzt4.BackColor = FbESdef(ELz(4), SLz(4), 3, 4)     'EK4  Laufzeit
        fmStrategie.COLfzt5.BackColor = FbESdef(ELz(5), SLz(5), 3, 5)     'EK5  Laufzeit
        fmStrategie.COLfzt6.BackColor = FbESdef(ELz(6), SLz(6), 3, 6)     'EK6  Laufzeit
        fmStrategie.COLfzt7.BackColor = FbESdef(ELz(7), SLz(7), 3, 7)     'EK7  Laufzeit
        fmStrategie.COLfzt8.BackColor = FbESdef(ELz(8), SLz(8), 3, 8)     'EK8  Laufzeit
        fmStrategie.COLfzt9.BackColor = FbESdef(ELz(9), SLz(9), 3, 9)     'EK9  Laufzeit
        fmStrategie.COLfzt10.BackColor = FbESdef(ELz(10), SLz(10), 3, 10)   'EK10 Laufzeit
        fmStrategie.COLfzt11.BackColor = FbESdef(ELz(11), SLz(11), 3, 11)   'EK11 Laufzeit
        fmStrategie.COLfzt12.BackColor = FbESdef(ELz(12), SLz(12), 3, 12)   'EK12 Laufzeit
        fmStrategie.COLfzt13.BackColor = FbESdef(ELz(13), SLz(13), 3, 13)   'EK13 Laufzeit
        fmStrategie.COLfzt14.BackColor = FbESdef(ELz(14), SLz(14), 3, 14)   'EK14 Laufzeit
        fmStrategie.COLfzt15.BackColor = FbESdef(ELz(15), SLz(15), 3, 15)   'EK15 Laufzeit
        fmStrategie.COLfzt16.BackColor = FbESdef(ELz(16), SLz(16), 3, 16)   'EK16 Laufzeit
        'Background C4 Volatilit?ten Min-Max
        '-----------------------------------
        fmStrategie.COIV1.BackColor = FbESdef(EIV(1), SIV(1), 4, 1)     'EK1  Volatilitaet
        fmStrategie.COIV2.BackColor = FbESdef(EIV(2), SIV(2), 4, 2)     'EK2 Volatilitaet
        fmStrategie.COIV3.BackColor = FbESdef(EIV(3), SIV(3), 4, 3)     'EK3 Volatilitaet
        fmStrategie.COIV4.BackColor = FbESdef(EIV(4), SIV(4), 4, 4)     'EK4 Volatilitaet
        fmStrategie.COIV5.BackColor = FbESdef(EIV(5), SIV(5), 4, 5)     'EK5 Volatilitaet
        fmStrategie.COIV6.BackColor = FbESdef(EIV(6), SIV(6), 4, 6)     'EK6 Volatilitaet
        fmStrategie.COIV7.BackColor = FbESdef(EIV(7), SIV(7), 4, 7)     'EK7 Volatilitaet
        fmStrategie.COIV8.BackColor = FbESdef(EIV(8), SIV(8), 4, 8)     'EK8 Volatilitaet
        fmStrategie.COIV9.BackColor = FbESdef(EIV(9), SIV(9), 4, 9)     'EK9 Volatilitaet
        fmStrategie.COIV10.BackColor = FbESdef(EIV(10), SIV(10), 4, 10)  'EK10 Volatilitaet
        fmStrategie.COIV11.BackColor = FbESdef(EIV(11), SIV(11), 4, 11)  'EK11 Volatilitaet
        fmStrategie.COIV12.BackColor = FbESdef(EIV(12), SIV(12), 4, 12)  'EK12 Volatilitaet
        fmStrategie.COIV13.BackColor = FbESdef(EIV(13), SIV(13), 4, 13)  'EK13 Volatilitaet
        fmStrategie.COIV14.BackColor = FbESdef(EIV(14), SIV(14), 4, 14)  'EK14 Volatilitaet
        fmStrategie.COIV15.BackColor = FbESdef(EIV(15), SIV(15), 4, 15)  'EK15 Volatilitaet
        fmStrategie.COIV16.BackColor = FbESdef(EIV(16), SIV(16), 4, 16)  'EK16 Volatilitaet
        'Background C5 Zins min-max
        fmStrategie.COZins1.BackColor = zinsHGFarbe(1)    'EK1  Zinsatz
        fmStrategie.COZins2.BackColor = zinsHGFarbe(2)    'EK2  Zinsatz
        fmStrategie.COZins3.BackColor = zinsHGFarbe(3)    'EK3  Zinsatz
        fmStrategie.COZins4.BackColor = zinsHGFarbe(4)    'EK4  Zinsatz
        fmStrategie.COZins5.BackColor = zinsHGFarbe(5)    'EK5  Zinsatz
        fmStrategie.COZins6.BackColor = zinsHGFarbe(6)    'EK6  Zinsatz
        fmStrategie.COZins7.BackColor = zinsHGFarbe(7)    'EK7  Zinsatz
        fmStrategie.COZins8.BackColor = zinsHGFarbe(8)    'EK8  Zinsatz
        fmStrategie.COZins9.BackColor = zinsHGFarbe(9)    'EK9  Zinsatz
        fmStrategie.COZins10.BackColor = zinsHGFarbe(10) 'EK10  Zinsatz
        fmStrategie.COZins11.BackColor = zinsHGFarbe(11)  'EK11  Zinsatz
        fmStrategie.COZins12.BackColor = zinsHGFarbe(12)  'EK12  Zinsatz
        fmStrategie.COZins13.BackColor = zinsHGFarbe(13)  'EK13  Zinsatz
        fmStrategie.COZins14.BackColor = zinsHGFarbe(14)  'EK14  Zinsatz
        fmStrategie.COZins15.BackColor = zinsHGFarbe(15)  'EK15  Zinsatz
        fmStrategie.COZins16.BackColor = zinsHGFarbe(16)  'EK16  Zinsatz
        '--------------------------------------------------------------------------------------
        'Gruppendaten anzeigen
        If EGai = "a" Then
            Dim SumGr1, SumGr2, SumGr3, SumGr4 As Single
            Dim NoGr1, NoGr2, NoGr3, NoGr4 As Integer
            Dim Sumtext As String
            ' Sums and flags start from zero on every call, so nothing carries over between
            ' refreshes.
            SumGr1 = 0.0
            SumGr2 = 0.0
            SumGr3 = 0.0
            SumGr4 = 0.0
            NoGr1 = 0
            NoGr2 = 0
            NoGr3 = 0
            NoGr4 = 0
            'Einzeleingabe
            For Auscnt = 1 To 16
                If ETra(Auscnt) = "a" Then
                    If EGO(Auscnt) = 1 Then     'Gruppe 1
                        SumGr1 = SumGr1 + ESH(Auscnt)
                        NoGr1 = 1
                    End If
                    If EGO(Auscnt) = 2 Then     'Gruppe 2
                        SumGr2 = SumGr2 + ESH(Auscnt)
                        NoGr2 = 1
                    End If
                    If EGO(Auscnt) = 3 Then     'Gruppe 3
                        SumGr3 = SumGr3 + ESH(Auscnt)
                        NoGr3 = 1
                    End If
                    If EGO(Auscnt) = 4 Then     'Gruppe 4
                        SumGr4 = SumGr4 + ESH(Auscnt)
                        NoGr4 = 1
                    End If
                End If
            Next Auscnt
            '--------------------------------------------------------------------
            'Erweiterte Einzeleingabe
            For Auscnt = 1 To 2
                ' The base-value rows add into the same four sums as the option slots, so one
                ' group can mix option slots and base-value rows.
                If EBTra(Auscnt) = "a" Then
                    If EGB(Auscnt) = 1 Then     'Gruppe 1
                        SumGr1 = SumGr1 + EBSH(Auscnt)
                        NoGr1 = 1
                    End If
                    If EGB(Auscnt) = 2 Then     'Gruppe 2
                        SumGr2 = SumGr2 + EBSH(Auscnt)
                        NoGr2 = 1
                    End If
                    If EGB(Auscnt) = 3 Then     'Gruppe 3
                        SumGr3 = SumGr3 + EBSH(Auscnt)
                        NoGr3 = 1
                    End If
                    If EGB(Auscnt) = 4 Then     'Gruppe 4
                        SumGr4 = SumGr4 + EBSH(Auscnt)
                        NoGr4 = 1
                    End If
                End If
            Next Auscnt
            'Ausgabe a) Gruppe 1
            If NoGr1 = 1 Then
                If Math.Abs(SumGr1) < 1000 Then
                    Sumtext = Format(SumGr1, "0.00")
                Else
                    Sumtext = Format(SumGr1, "0")
                End If
                fmStrategie.LSGrA.Text = Sumtext
                If SumGr1 >= 0 Then        'positiv
                    fonts = tAma
                Else
                    fonts = DarkRd
                End If
                fmStrategie.LSGrA.ForeColor = fonts
                fmStrategie.PSGrA.Visible = True
            Else
                fmStrategie.PSGrA.Visible = False
            End If
            'Ausgabe b) Gruppe 2
            If NoGr2 = 1 Then
                If Math.Abs(SumGr2) < 1000 Then
                    Sumtext = Format(SumGr2, "0.00")
                Else
                    Sumtext = Format(SumGr2, "0")
                End If
                fmStrategie.LSGrB.Text = Sumtext
                If SumGr2 >= 0 Then        'positiv
                    fonts = tAma
                Else
                    fonts = DarkRd
                End If
                fmStrategie.LSGrB.ForeColor = fonts
                fmStrategie.PSGrB.Visible = True
                'sonst l?schen
            Else
                fmStrategie.PSGrB.Visible = False
            End If
            'Ausgabe c) Gruppe 3
            If NoGr3 = 1 Then
                If Math.Abs(SumGr3) < 1000 Then
                    Sumtext = Format(SumGr3, "0.00")
                Else
                    Sumtext = Format(SumGr3, "0")
                End If
                fmStrategie.LSGrC.Text = Sumtext
                If SumGr3 >= 0 Then        'positiv
                    fonts = tAma
                Else
                    fonts = DarkRd
                End If
                fmStrategie.LSGrC.ForeColor = fonts
                fmStrategie.PSGrC.Visible = True
            Else
                fmStrategie.PSGrC.Visible = False
            End If

            'Ausgabe d) Gruppe 4
            If NoGr4 = 1 Then
                If Math.Abs(SumGr4) < 1000 Then
                    Sumtext = Format(SumGr4, "0.00")
                Else
                    Sumtext = Format(SumGr4, "0")
                End If
                fmStrategie.LSGrD.Text = Sumtext
                If SumGr4 >= 0 Then        'positiv
                    fonts = tAma
                Else
                    fonts = DarkRd
                End If
                fmStrategie.LSGrD.ForeColor = fonts
                fmStrategie.PSGrD.Visible = True
            Else
                fmStrategie.PSGrD.Visible = False
            End If
        Else                'Kein Gruppenmodus
            fmStrategie.PSGrA.Visible = False
            fmStrategie.PSGrB.Visible = False
            fmStrategie.PSGrC.Visible = False
            fmStrategie.PSGrD.Visible = False
        End If
        '------------------------------------------------------------------------------
        'Button Ordnungsmechanismus Ein/Aus
        fmStrategie.OrdmB.Text = T_99
        If Updvbi = True Then 'Aufruf aus Updat bei Ausgabe OF unterdr?ckt wird RegionText unterdr?ckt
            If COMBOFl = "a" Then
                fmStrategie.OrdmB.Image = HFStart.Trade_Button_F1_aktivR
                fmStrategie.OrdmB.ForeColor = fws
            Else
                fmStrategie.OrdmB.Image = HFStart.Trade_Button_F1_normalR
                fmStrategie.OrdmB.ForeColor = Ama
            End If
        End If
        'sonst regul?r Ein/Aus
        If Updvbi = False Then
            If OrdmFl = "u" Then
                fmStrategie.OrdmB.Image = HFStart.Trade_Button_F1_inaktivR
                fmStrategie.OrdmB.ForeColor = Vbsf
            ElseIf OrdmFl = "i" Then
                fmStrategie.OrdmB.Image = HFStart.Trade_Button_F1_normalR
                fmStrategie.OrdmB.ForeColor = Ama
            Else
                fmStrategie.OrdmB.Image = HFStart.Trade_Button_F1_aktivR
                fmStrategie.OrdmB.ForeColor = fws
            End If
        End If
        '--------------------------------------------------------------------------
        'Advanced Mode
        '-------------------
        fmStrategie.AdvmB.Text = T_98
        If AdvmFl = "u" Then
            fmStrategie.AdvmB.Image = HFStart.Trade_Button_F1_inaktivR
            fmStrategie.AdvmB.ForeColor = Vbsf
        ElseIf AdvmFl = "i" Then
            fmStrategie.AdvmB.Image = HFStart.Trade_Button_F1_normalR
            fmStrategie.AdvmB.ForeColor = Ama
        Else
            fmStrategie.AdvmB.Image = HFStart.Trade_Button_F1_aktivR
            fmStrategie.AdvmB.ForeColor = fws
        End If
        '----------------------------------------------------------------------------
        'NSyn Ein/Aus
        '------------
        fmStrategie.CKNsyn.Text = T_105
        ' ENsyn and DynTgpkFl have only two states: "i" normal, and every other value active.
        ' DynTgpk gets no text here, only its image and colour.
        If ENsyn = "i" Then
            fmStrategie.CKNsyn.Image = HFStart.Trade_Button_F1_normalR
            fmStrategie.CKNsyn.ForeColor = Ama
        Else
            fmStrategie.CKNsyn.Image = HFStart.Trade_Button_F1_aktivR
            fmStrategie.CKNsyn.ForeColor = fws
        End If
        'Dynamischer Durchschnitt Ein/Aus
        '--------------------------------
        If DynTgpkFl = "i" Then
            fmStrategie.DynTgpk.Image = HFStart.Trade_Button_F1_normalR
            fmStrategie.DynTgpk.ForeColor = Ama
        Else
            fmStrategie.DynTgpk.Image = HFStart.Trade_Button_F1_aktivR
            fmStrategie.DynTgpk.ForeColor = fws
        End If
        'BovDiv 
        'diese Info nur zeigen, wenn aktiver BV amerik.
        '------------------------------------------------------------------------------------
        'führe diese Prozedur hier aus, wenn BovDivA(0) > 0  und Basiswert include Typ 3 Option
        If BovDivA(0) > 0.5 And BUlBrse = "B3" Then
            fmStrategie.LBovAz1.Visible = True
            Dim BovDAZ As String = "B3  Strike: -" + Format(BovDivA(3), "#.##")
            fmStrategie.LBovAz1.Text = BovDAZ
            ' The dividend line also needs BovDivA(2) above 0.1. Otherwise only the strike line is
            ' visible.
            If BovDivA(2) > 0.1 Then
                fmStrategie.LBovAz2.Visible = True
                BovDAZ = "Div. " + Format(BovDivA(2), "#.##")
                fmStrategie.LBovAz2.Text = BovDAZ
            Else
                fmStrategie.LBovAz2.Visible = False
            End If
        Else
            fmStrategie.LBovAz1.Visible = False
            fmStrategie.LBovAz2.Visible = False
        End If
        ' This block runs only when Updvbi is True. It clears ZsInfo and resets every trading-day
        ' colour to Bi. Then, depending on the EXAPI flags, it overrides the file name, the
        ' trading days, the API badge and the API figure set earlier in the routine.
        If Updvbi = True Then
            If EXDtngb = "g" Then
                fmStrategie.CKAPIMiMa.Visible = False
                fmStrategie.CGRTDAT1.Visible = False
                fmStrategie.CGRTPIC1.Visible = False
            End If
            'ZsInfo-Meldung
            fmStrategie.ZsInfo.Text = ""
            fmStrategie.ZsInfo.BackColor = warni
            fmStrategie.ZsInfo.ForeColor = StrtegFarbe
            'OK - EAPI 100% !!!!
            fmStrategie.COHdt1.ForeColor = Bi
            fmStrategie.COHdt2.ForeColor = Bi
            fmStrategie.COHdt3.ForeColor = Bi
            fmStrategie.COHdt4.ForeColor = Bi
            fmStrategie.COHdt5.ForeColor = Bi
            fmStrategie.COHdt6.ForeColor = Bi
            fmStrategie.COHdt7.ForeColor = Bi
            fmStrategie.COHdt8.ForeColor = Bi
            fmStrategie.COHdt9.ForeColor = Bi
            fmStrategie.COHdt10.ForeColor = Bi
            fmStrategie.COHdt11.ForeColor = Bi
            fmStrategie.COHdt12.ForeColor = Bi
            fmStrategie.COHdt13.ForeColor = Bi
            fmStrategie.COHdt14.ForeColor = Bi
            fmStrategie.COHdt15.ForeColor = Bi
            fmStrategie.COHdt16.ForeColor = Bi
            fmStrategie.CBHdt1.ForeColor = Bi
            fmStrategie.CBHdt2.ForeColor = Bi
            'OK - EAPI 100% !!!!
            'EAPIText start
            If EXAPItext <> "" Then
                fmStrategie.CKFileName.Font = FntD7
                fmStrategie.CKFileName.ForeColor = DarkRed
                Dim Lozi As String = EXAPItext
                If EXAPISim = 1 Then
                    Lozi = "API-Sim. -  " + Lozi
                End If
                fmStrategie.CKFileName.Text = Lozi
                If EXAPIVd = "a" Then
                    fmStrategie.ZsInfo.Text = EXAPITxt
                    fmStrategie.ZsInfo.BackColor = AsgSchwarz
                    fmStrategie.ZsInfo.ForeColor = fws
                    ' Only active rows get " realtime" in tFld. Inactive rows keep the text from
                    ' the HdtTx step above and the Bi colour just set, so the colour shows which
                    ' rows were switched.
                    If ETra(1) = "a" Then
                        fmStrategie.COHdt1.Text = " realtime"
                        fmStrategie.COHdt1.ForeColor = tFld
                    End If
                    If ETra(2) = "a" Then
                        fmStrategie.COHdt2.Text = " realtime"
                        fmStrategie.COHdt2.ForeColor = tFld
                    End If
                    If ETra(3) = "a" Then
                        fmStrategie.COHdt3.Text = " realtime"
                        fmStrategie.COHdt3.ForeColor = tFld
                    End If
                    If ETra(4) = "a" Then
                        fmStrategie.COHdt4.Text = " realtime"
                        fmStrategie.COHdt4.ForeColor = tFld
                    End If
                    If ETra(5) = "a" Then
                        fmStrategie.COHdt5.Text = " realtime"
                        fmStrategie.COHdt5.ForeColor = tFld
                    End If
                    If ETra(6) = "a" Then
                        fmStrategie.COHdt6.Text = " realtime"
                        fmStrategie.COHdt6.ForeColor = tFld
                    End If
                    If ETra(7) = "a" Then
                        fmStrategie.COHdt7.Text = " realtime"
                        fmStrategie.COHdt7.ForeColor = tFld
                    End If
                    If ETra(8) = "a" Then
                        fmStrategie.COHdt8.Text = " realtime"
                        fmStrategie.COHdt8.ForeColor = tFld
                    End If
                    If ETra(9) = "a" Then
                        fmStrategie.COHdt9.Text = " realtime"
                        fmStrategie.COHdt9.ForeColor = tFld
                    End If
                    If ETra(10) = "a" Then
                        fmStrategie.COHdt10.Text = " realtime"
                        fmStrategie.COHdt10.ForeColor = tFld
                    End If
                    If ETra(11) = "a" Then
                        fmStrategie.COHdt11.Text = " realtime"
                        fmStrategie.COHdt11.ForeColor = tFld
                    End If
                    If ETra(12) = "a" Then
                        fmStrategie.COHdt12.Text = " realtime"
                        fmStrategie.COHdt12.ForeColor = tFld
                    End If
                    If ETra(13) = "a" Then
                        fmStrategie.COHdt13.Text = " realtime"
                        fmStrategie.COHdt13.ForeColor = tFld
                    End If
                    If ETra(14) = "a" Then
                        fmStrategie.COHdt14.Text = " realtime"
                        fmStrategie.COHdt14.ForeColor = tFld
                    End If
                    If ETra(15) = "a" Then
                        fmStrategie.COHdt15.Text = " realtime"
                        fmStrategie.COHdt15.ForeColor = tFld
                    End If
                    If ETra(16) = "a" Then
                        fmStrategie.COHdt16.Text = " realtime"
                        fmStrategie.COHdt16.ForeColor = tFld
                    End If
                    If EBTra(1) = "a" Then
                        fmStrategie.CBHdt1.Text = " realtime"
                        fmStrategie.CBHdt1.ForeColor = tFld
                    End If
                    If EBTra(2) = "a" Then
                        fmStrategie.CBHdt2.Text = " realtime"
                        fmStrategie.CBHdt2.ForeColor = tFld
                    End If
                End If
            End If
            'EAPIText ende
            '--------------------------------------------------------------------------------------------
            If EXAPIVd = "a" Then
                fmStrategie.CKAPIMiMa.Visible = True
            Else
                fmStrategie.CKAPIMiMa.Visible = False
            End If
            If EXAPIVd = "a" Then
                fmStrategie.CKAPI.Text = "API"
                fmStrategie.CKAPI.BackColor = bcwhite
                fmStrategie.CKAPI.ForeColor = btCol
            Else
                fmStrategie.CKAPI.Text = "API"
                fmStrategie.CKAPI.BackColor = boCol
                fmStrategie.CKAPI.ForeColor = brCol
            End If
            If EXAPIVd = "a" Then
                fmStrategie.CGRTDAT1.Visible = True
                fmStrategie.CGRTPIC1.Visible = True
                ' With toggle "g" the text is EXAPIPrMo plus EVortrag, but its colour comes from
                ' the sign of EXAPIPrMo alone. Example: EXAPIPrMo = -2 and EVortrag = 5 show
                ' "3.00" in DarkRd.
                If EXATOGGLE = "g" Then
                    If EXAPIPrMo >= 0 Then
                        fonts = tAma
                    Else
                        fonts = DarkRd
                    End If
                    fmStrategie.CGRTDAT1.ForeColor = fonts
                    fmStrategie.CGRTDAT1.Text = Format(EXAPIPrMo + EVortrag, "0.00")
                Else
                    ' With any other toggle, the figure is the negated sum of EXAPIPrMo and
                    ' EXAPIPrRt, coloured by its own sign. Example: 4 and -1.5 give -2.5, shown as
                    ' "-2.50" in DarkRd. A sum of exactly 0 shows "0.00" in tAma.
                    Dim Ltext As Single
                    Ltext = -(EXAPIPrMo + EXAPIPrRt)
                    If Ltext >= 0 Then
                        fonts = tAma
                    Else
                        fonts = DarkRd
                    End If
                    fmStrategie.CGRTDAT1.ForeColor = fonts
                    fmStrategie.CGRTDAT1.Text = Format(Ltext, "0.00")
                End If
            Else
                fmStrategie.CGRTDAT1.Visible = False
                fmStrategie.CGRTPIC1.Visible = False
            End If
        End If
        Dim Regappdiv As String = RegZM
        ' Sht returns to "a" only here, after every control has been written.
        Sht = "a" 'Alles Eingabe ok! Ein !!
    End Sub
End Module
