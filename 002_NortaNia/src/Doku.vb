''' <summary>
''' Turns the current strategy, held in module-level arrays, into four documentation files under
''' Tp_15, named after BStrtgname. The first is a tab-separated .txt summary, also put on the
''' clipboard. The second is a short HTML table set saved as _min.xls, and the third a detailed HTML
''' table set with per-position greeks and group totals saved as _g.xls. The fourth is a combined
''' .htm page that also embeds any strategy and evaluation PNGs it finds. Every listing walks the 16
''' option slots whose ETra entry is "a" and then the 2 base slots whose EBTra entry is "a",
''' numbering them in one sequence. The underlying price pru is chosen once at the start and reused
''' by every output, and each HTML text is built with | in place of double quotes, which are swapped
''' in just before writing.
''' </summary>
Module Doku
    ''' <summary>
    ''' Takes no parameters and returns nothing: all input is module-level state, and the only
    ''' results are the clipboard text and the four files. The files are written in a fixed order:
    ''' .txt, _min.xls, _g.xls, then .htm. Only the clipboard call is guarded, so an exception from
    ''' a file write ends the sub, and the files after it are not written in that run.
    ''' </summary>
    Public Sub Dokumentation()
        ' Dta holds the full target path and is reassigned before each of the four writes.
        Dim Dta As String
        ' ein and ein1 are reused. Each first holds a whole document that gets written, and later
        ' only a table fragment that is appended to ws for the combined page.
        Dim ein As String = ""
        Dim ein1 As String = ""
        Dim ws As String = ""
        ' km receives the text of the current cell before it is appended. It is overwritten by
        ' each If that matches, so its content depends on the order of those tests.
        Dim km As String
        ' i1 is the running number shown in the Pos. column, k walks characters during quote
        ' replacement, and i2 indexes the slot arrays (1 to 16 for options, 1 to 2 for base
        ' slots).
        Dim k, i1, i2 As Integer

        ' HTML fragments combined cell by cell below. tdce closes both the paragraph opened inside
        ' a cell (by tdc, tdl, tdr, pc, pl or pr) and the cell itself, so it pairs only with those
        ' openers, while plain td cells close with tde.
        Dim tr As String = "<TR>"
        Dim tre As String = "</TR>"

        Dim td As String = "<TD>"
        ' Attribute values are quoted with | so the markup fits in ordinary string literals. The
        ' replacement loop before each HTML write turns every | into a real double quote.
        Dim tdc As String = "<TD><p align=|center|>"
        Dim tdl As String = "<TD><p align=|left|>"
        Dim tdr As String = "<TD><p align=|right|>"
        Dim tde As String = "</TD>"
        Dim tdce As String = "</p></TD>"

        Dim pc As String = "<p align=|center|>"
        Dim pl As String = "<p align=|left|>"
        Dim pr As String = "<p align=|right|>"
        Dim pe As String = "</p>"

        ' fr is the font for every table cell; frb, one size larger, is used only for the image
        ' captions on the combined page.
        Dim fr As String = "<font face=|Arial| color=|#000080| size=|2|>"
        Dim frb As String = "<font face=|Arial| color=|#000080| size=|3|>"
        Dim fe As String = "</font>"

        ' Background-coloured cell openers: td0 for the header block and image captions of the
        ' .htm page, td2 for the option and base totals rows, tdr0 for the overall totals row, and
        ' tdc0 for the column headings of the .htm tables.
        Dim td0 As String = "<td bgcolor=|#F0F6FA|>"  ' hellblau
        Dim td2 As String = "<td bgcolor=|#ECF8FF|>"
        Dim tdr0 As String = "<td bgcolor=|#FCEEEE|>"  ' hellfarben
        Dim tdc0 As String = "<td bgcolor=|#FDFAE7|>"

        ' Underl =================================================================================================
        Dim bzt, bzd As Integer
        ' pru ends up as the price of the active entry with the smallest date value across both
        ' slot groups. BBgndlg remains the value when no slot is active.
        Dim pru As Single = BBgndlg
        ' bzd starts at a fixed large value and is lowered to the smallest EOHdt among active
        ' option slots. An active slot whose EOHdt is not below the start value never replaces it.
        bzd = 805311025
        For i2 = 1 To 16
            ' The strict < keeps the first slot on ties. Example: slot 3 active with EOHdt 100 and
            ' EKU 50.5, and slot 7 active with EOHdt 90 and EKU 51, gives bzd = 100 then 90, so
            ' pru = 51.
            If ETra(i2) = "a" And EOHdt(i2) < bzd Then
                bzd = EOHdt(i2)
                ' The price is taken together with the date, so pru always belongs to the same
                ' slot that set bzd.
                pru = EKU(i2)
            End If
        Next
        bzt = 805311025
        ' hu starts as the option-derived price. When no base slot qualifies, bzt keeps its start
        ' value, which is never below bzd, so the test below leaves pru unchanged.
        Dim hu As Single = pru
        For i2 = 1 To 2
            If EBTra(i2) = "a" And EBHdt(i2) < bzt Then
                bzt = EBHdt(i2)
                ' Same selection over the two base slots, using EBHdt as the date and EBKU as the
                ' price.
                hu = EBKU(i2)
            End If
        Next
        ' A base slot wins only when strictly earlier. Continuing the example, base slot 1 active
        ' with EBHdt 80 and EBKU 52 gives bzt = 80 < 90, so pru = 52; with EBHdt 90 the option
        ' price 51 is kept. With no active option slot, bzd stays at its start value, and any
        ' qualifying base slot supplies pru.
        If bzt < bzd Then pru = hu

        ' Tab-separated plain-text summary. The header carries EBrse, EHdt, EMarkt and BISIN, then
        ' pru and EG3SH on labelled lines, then EVortrag on its own line with two decimals, then
        ' the column titles.
        ein = "Detailangaben der Strategie: " & vbCrLf
        ein = ein & STSk(EBrse, 1)
        ein = ein & vbTab & DItS(EHdt, 5)
        ein = ein & vbTab & "   " & STSk(EMarkt, 1)
        ein = ein & vbTab & "   " & BISIN
        ein = ein & vbCrLf & "Kurs Udrl.:" & vbTab & NKTb(pru, 2, 5)
        ein = ein & vbCrLf & "Aufwand:   " & vbTab & NKTb(EG3SH, 2, 5)
        ein = ein & vbCrLf & Format(EVortrag, "0.00") & vbCrLf
        ' Column titles in the same order as the fields appended per option row. Base rows fill
        ' only the first columns, up to the last one they write.
        ein = ein & "Pos."
        ein = ein & vbTab & " Einstieg"
        ein = ein & vbTab & "Kurs"
        ein = ein & vbTab & "Anz."
        ein = ein & vbTab & "Kf/Vk"
        ein = ein & vbTab & "H.Istr."
        ein = ein & vbTab & "Strike"
        ein = ein & vbTab & "   Verf."
        ein = ein & vbTab & "Prämie"
        ein = ein & vbTab & "I-Div."
        ein = ein & vbTab & "Zins"
        ein = ein & vbTab & "Lfzt."
        ein = ein & vbTab & "IV"
        ein = ein & vbTab & "Detailbl."
        ein = ein & vbTab & "Cont.-Id"
        ein = ein & vbCrLf

        ' i1 numbers positions consecutively over both loops. With three active option slots, the
        ' first active base slot is shown as position 4, whatever its slot index.
        i1 = 1
        For i2 = 1 To 16
            If ETra(i2) = "a" Then
                ein = ein & "  " & NKTb(i1, 0, 3)
                i1 = i1 + 1
                ein = ein & vbTab
                ein = ein & DItS(EOHdt(i2), 5)
                ' Price and count use two different routines: Format with "0.00" for the price,
                ' NKTb for the count.
                ein = ein & vbTab & Format(EKU(i2), "0.00")
                ein = ein & vbTab & "  " & NKTb(EKA(i2), 0, 3)
                ein = ein & vbTab
                ' Only "b" prints buy; any other EObs value, an empty one included, prints sell.
                ' Likewise, only "P" prints Put and every other EOPC value prints Call.
                If EObs(i2) = "b" Then km = "buy" Else km = "sell"
                ein = ein & "  " & km
                ein = ein & vbTab
                If EOPC(i2) = "P" Then km = "Put" Else km = "Call"
                ein = ein & " " & km
                ein = ein & vbTab & Format(ESt(i2), "#.##")
                ein = ein & vbTab & DItS(EVT(i2), 5)
                ' The "0.00#" pattern shows at least two and at most three decimals of the
                ' premium.
                ein = ein & vbTab & Format(EPr(i2), "0.00#")
                ein = ein & vbTab & Format(EOdiv(i2), "0.00")
                ein = ein & vbTab & Format(EZins(i2), "0.0000")
                ein = ein & vbTab & Format(ELz(i2), "0")
                ein = ein & vbTab & Format(EIV(i2), "0.0000")
                ein = ein & vbTab & EODtlbl(i2)
                ein = ein & vbTab & EIdCtr(i2)
                ein = ein & vbCrLf
            End If
        Next

        ' Base slots follow the options and continue i1. The instrument label, expiry and last
        ' column depend on EBTyp being U, F or V. Each If stands alone, so a type outside those
        ' three leaves km holding the text of the preceding step.
        For i2 = 1 To 2
            If EBTra(i2) = "a" Then
                ein = ein & "  " & NKTb(i1, 0, 3)
                i1 = i1 + 1
                ein = ein & vbTab
                ein = ein & DItS(EBHdt(i2), 5)
                ein = ein & vbTab & Format(EBKU(i2), "0.00")
                ein = ein & vbTab & "  " & NKTb(EBKA(i2), 0, 3)
                ein = ein & vbTab
                If EBbs(i2) = "b" Then km = "buy" Else km = "sell"
                ein = ein & "  " & km
                ein = ein & vbTab
                ' The labels carry a leading space here because no separating spaces are added
                ' before them, unlike the buy/sell text.
                If EBTyp(i2) = "U" Then km = " Udrl."
                If EBTyp(i2) = "F" Then km = " Future"
                If EBTyp(i2) = "V" Then km = " V-F."
                ein = ein & km
                ein = ein & vbTab
                ' Two tabs in a row leave the Strike column empty for base rows, so the expiry
                ' text lands under the Verf. heading.
                ein = ein & vbTab
                ' U has no expiry and prints a placeholder; F and V print their EBVT date.
                If EBTyp(i2) = "U" Then km = "   -o.e.-  "
                If EBTyp(i2) = "F" Then km = DItS(EBVT(i2), 5)
                If EBTyp(i2) = "V" Then km = DItS(EBVT(i2), 5)
                ein = ein & km
                ein = ein & vbTab
                ' For U the Single price is assigned straight to the string km, so it is converted
                ' without Format or NKTb. For F and V a placeholder text goes in the premium
                ' column instead.
                If EBTyp(i2) = "U" Then km = EBKU(i2)
                If EBTyp(i2) = "F" Then km = "  o.mi."
                If EBTyp(i2) = "V" Then km = "  o.mi."
                ein = ein & km
                ein = ein & vbCrLf
            End If
        Next

        ' A trailing empty line ends the text.
        ein = ein & vbCrLf
        Try
            ' Any clipboard exception is caught and ignored, so the .txt file is still written.
            Clipboard.SetText(ein)
        Catch ex As Exception
        End Try
        ' Tp_15 is joined to the name without a separator, so it must already end in one for the
        ' file to land inside that folder. WriteAllText with False replaces any earlier file of
        ' the same name.
        Dta = Tp_15 & BStrtgname & ".txt"
        My.Computer.FileSystem.WriteAllText(Dta, ein, False)

        '======== Start der minimierten Dokumentation
        ein = "<html>"
        ' Short HTML document: a centred title block ending with BStrtgname, a three-row header
        ' table, then a position table with nine columns.
        ein = ein & "<head>"
        ein = ein & "<meta http-equiv=|Content-Language| content=|de-at|>"
        ein = ein & "<meta http-equiv=|Content-Type| content=|text/html; charset=windows-1252|>"
        ein = ein & "<meta name=|GENERATOR| content=|Microsoft FrontPage 4.0|>"
        ein = ein & "<meta name=|ProgId| content=|FrontPage.Editor.Document|>"
        ein = ein & "<title>Rallenex</title>"
        ein = ein & "</head>"
        ein = ein & "<body bgcolor=|#F8F8F8|>"
        ein = ein & "<p align=|center|>&nbsp;</p><p align=|center|><font color=|#000080|>"
        ein = ein & "<font size=|7| face=|Vivaldi|>V</font><font face=|Arial| size=|5|>garvavia</font></font></p>"
        ein = ein & "<p align=|center|><font color=|#000080|><font face=|Arial| size=|3|>"
        ein = ein & "&nbsp;&nbsp;&nbsp;&nbsp;System:&nbsp;&nbsp;"
        ein = ein & BStrtgname & "</font></p>"
        ein = ein & "<p align=|center|>&nbsp;</p>"

        ' First row holds the three identifiers. The second and third rows each put a label and a
        ' right-aligned value (pru, then EG3SH) in two cells and leave the third cell as a blank
        ' spacer.
        ein = ein & "<div align=|center|><center>" & vbCrLf
        ein = ein & "<Table border=|1| cellpadding=|2| width=|300|>" & vbCrLf
        ein = ein & tr & vbCrLf
        ein = ein & "<td width=|34%|>" & fr & "&nbsp;&nbsp;" & STSk(EBrse, 1) & fe & tde & vbCrLf
        ein = ein & "<td width=|33%|>" & fr & pr & DItS(EHdt, 5) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein = ein & "<td width=|33%|>" & fr & pc & STSk(EMarkt, 1) & fe & tdce & vbCrLf
        ein = ein & tre & vbCrLf
        ein = ein & tr & vbCrLf
        ein = ein & tdl & fr & "&nbsp;&nbsp;Kurs Underl.: " & fe & tdce & vbCrLf
        ein = ein & tdr & fr & NKTb(pru, 2, 5) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein = ein & td & "&nbsp;" & tde & vbCrLf
        ein = ein & tre & vbCrLf
        ein = ein & tr & vbCrLf
        ein = ein & tdl & fr & "&nbsp;&nbsp;Aufwand:      " & fe & tdce & vbCrLf
        ein = ein & tdr & fr & NKTb(EG3SH, 2, 5) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein = ein & td & "&nbsp;" & tde & vbCrLf
        ein = ein & tre & vbCrLf
        ein = ein & "</Table>" & vbCrLf
        ein = ein & "</center></div>" & vbCrLf

        ein = ein & "<p align=|center|>&nbsp;</p>"
        ein = ein & "<p align=|center|>&nbsp;</p>"

        ein = ein & "<div align=|center|><center>" & vbCrLf
        ' Nine column headings; each option and base row below emits exactly nine cells, so values
        ' stay under their headings.
        ein = ein & "<Table border=|1| cellpadding=|2|>" & vbCrLf
        ein = ein & tr & vbCrLf
        ein = ein & tdc & fr & "Pos." & fe & tdce & vbCrLf
        ein = ein & tdc & fr & "Einstieg" & fe & tdce & vbCrLf
        ein = ein & tdc & fr & "Kurs" & fe & tdce & vbCrLf
        ein = ein & tdc & fr & "Anz." & fe & tdce & vbCrLf
        ein = ein & tdc & fr & "Buy/sell" & fe & tdce & vbCrLf
        ein = ein & tdc & fr & "Hdlsinstr." & fe & tdce & vbCrLf
        ein = ein & tdc & fr & "Strike" & fe & tdce & vbCrLf
        ein = ein & tdc & fr & "Verfall" & fe & tdce & vbCrLf
        ein = ein & tdr & fr & "Pr&auml;mie&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein = ein & tre & vbCrLf

        ' i1 restarts at 1 so the numbering here matches the text summary.
        i1 = 1
        For i2 = 1 To 16
            If ETra(i2) = "a" Then
                ein = ein & tr & vbCrLf
                ein = ein & tdc & fr & NKTb(i1, 0, 3) & fe & tdce & vbCrLf
                i1 = i1 + 1
                ein = ein & tdc & fr & DItS(EOHdt(i2), 5) & fe & tdce & vbCrLf
                ' Unlike the text summary, the price here goes through NKTb with 2 as second
                ' argument, as do strike and premium further on.
                ein = ein & tdc & fr & NKTb(EKU(i2), 2, 3) & fe & tdce & vbCrLf
                ein = ein & tdc & fr & NKTb(EKA(i2), 0, 3) & fe & tdce & vbCrLf

                ' Same b/P tests as in the text summary: anything other than "b" is sell, anything
                ' other than "P" is Call.
                If EObs(i2) = "b" Then km = "buy" Else km = "sell"
                ein = ein & tdc & fr & km & fe & tdce & vbCrLf
                If EOPC(i2) = "P" Then km = "Put" Else km = "Call"
                ein = ein & tdc & fr & km & fe & tdce & vbCrLf
                ein = ein & tdc & fr & NKTb(ESt(i2), 2, 4) & fe & tdce & vbCrLf
                ein = ein & tdc & fr & DItS(EVT(i2), 5) & fe & tdce & vbCrLf
                ein = ein & tdr & fr & NKTb(EPr(i2), 2, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein = ein & tre & vbCrLf
            End If
        Next

        ' Base rows put -- in the Strike column. A U entry shows - o.e. - as expiry and its price
        ' EBKU as premium; F and V entries show their EBVT date and -- as premium.
        For i2 = 1 To 2
            If EBTra(i2) = "a" Then
                ein = ein & tr & vbCrLf
                ein = ein & tdc & fr & NKTb(i1, 0, 3) & fe & tdce & vbCrLf
                i1 = i1 + 1
                ein = ein & tdc & fr & DItS(EBHdt(i2), 5) & fe & tdce & vbCrLf
                ein = ein & tdc & fr & NKTb(EBKU(i2), 2, 3) & fe & tdce & vbCrLf
                ein = ein & tdc & fr & NKTb(EBKA(i2), 0, 3) & fe & tdce & vbCrLf
                If EBbs(i2) = "b" Then km = "buy" Else km = "sell"
                ein = ein & tdc & fr & km & fe & tdce & vbCrLf
                ' A tab between cells is whitespace in HTML and adds no column.
                ein = ein & vbTab
                If EBTyp(i2) = "U" Then km = "Underl."
                If EBTyp(i2) = "F" Then km = "Future"
                If EBTyp(i2) = "V" Then km = "Vola-F."
                ein = ein & tdc & fr & km & fe & tdce & vbCrLf
                ein = ein & tdc & fr & " -- " & fe & tdce & vbCrLf
                If EBTyp(i2) = "U" Then km = "- o.e. -"
                If EBTyp(i2) = "F" Then km = DItS(EBVT(i2), 5)
                If EBTyp(i2) = "V" Then km = DItS(EBVT(i2), 5)
                ein = ein & tdc & fr & km & fe & tdce & vbCrLf
                If EBTyp(i2) = "U" Then km = NKTb(EBKU(i2), 2, 3)
                If EBTyp(i2) = "F" Then km = " -- "
                If EBTyp(i2) = "V" Then km = " -- "
                ein = ein & tdc & fr & km & fe & tdce & vbCrLf
                ein = ein & tre & vbCrLf
            End If
        Next

        ein = ein & "</Table>" & vbCrLf
        ein = ein & "</center></div>" & vbCrLf
        ein = ein & "</body>" & vbCrLf
        ein = ein & "</html>" & vbCrLf
        ' Mid used as a statement overwrites one character in place, so the length, and with it
        ' the bound hm, stays valid throughout the loop. Every | becomes a double quote, including
        ' any | that arrives through BStrtgname or a formatted value.
        Dim hm As Integer = Len(ein)
        For k = 1 To hm
            If (Mid(ein, k, 1) = "|") Then
                Mid(ein, k, 1) = (Chr(34))
            End If
        Next
        ' The file gets an .xls name, but its content is the HTML built above.
        Dta = Tp_15 & BStrtgname & "_min.xls"
        My.Computer.FileSystem.WriteAllText(Dta, ein, False)

        '======== Start der grösseren Dokumentation
        ein1 = "<html>"
        ' Detailed document: one table holding an option section, its totals row, a base section
        ' with its own headings and totals row, and a final overall totals row.
        ein1 = ein1 & "<head>"
        ein1 = ein1 & "<meta http-equiv=|Content-Language| content=|de-at|>"
        ein1 = ein1 & "<meta http-equiv=|Content-Type| content=|text/html; charset=windows-1252|>"
        ein1 = ein1 & "<meta name=|GENERATOR| content=|Microsoft FrontPage 4.0|>"
        ein1 = ein1 & "<meta name=|ProgId| content=|FrontPage.Editor.Document|>"
        ein1 = ein1 & "<title>Rallenex</title>"
        ein1 = ein1 & "</head>"
        ein1 = ein1 & "<body bgcolor=|#F8F8F8|>"
        ein1 = ein1 & "<p align=|center|>&nbsp;</p><p align=|center|><font color=|#000080|>"
        ein1 = ein1 & "<font size=|7| face=|Vivaldi|>V</font><font face=|Arial| size=|5|>garvavia</font></font></p>"
        ein1 = ein1 & "<p align=|center|><font color=|#000080|><font face=|Arial| size=|3|>"
        ein1 = ein1 & "&nbsp;&nbsp;&nbsp;&nbsp;System:&nbsp;&nbsp;"
        ein1 = ein1 & BStrtgname & "</font></p>"
        ein1 = ein1 & "<p align=|center|>&nbsp;</p>"
        ein1 = ein1 & "<p align=|center|>&nbsp;</p>"
        ein1 = ein1 & "<p align=|center|>&nbsp;</p>"
        ein1 = ein1 & "<div align=|center|><center>" & vbCrLf
        ' The option section has 17 columns. The base section and every totals row below are
        ' padded with empty cells to the same 17, so each value stays under the heading it belongs
        ' to.
        ein1 = ein1 & "<Table border=|1| cellpadding=|2|>" & vbCrLf
        ein1 = ein1 & tr & vbCrLf
        ein1 = ein1 & tdc & fr & "b/s" & fe & tdce & vbCrLf
        ein1 = ein1 & tdc & fr & "P/C" & fe & tdce & vbCrLf
        ein1 = ein1 & tdc & fr & "H.-Tag" & fe & tdce & vbCrLf
        ein1 = ein1 & tdc & fr & "Kurs U." & fe & tdce & vbCrLf
        ein1 = ein1 & tdc & fr & "Verfall" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr & fr & "Strike&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr & fr & "Pr&auml;mie&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr & fr & "Anz.&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr & fr & "Soll/Haben&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr & fr & "Laufz.&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr & fr & "i.Vola&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr & fr & "Zins&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr & fr & "i.Divid.&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr & fr & "Delta&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr & fr & "Gamma&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr & fr & "Vega&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr & fr & "Theta&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tre & vbCrLf

        ' One row per active option slot with the 17 values in heading order. Besides the fields
        ' of the short table, it carries ESH, ELz, EIV, EZins, EOdiv and the slot's Delta, Gamma,
        ' Vega and Theta.
        For i2 = 1 To 16
            If ETra(i2) = "a" Then
                ein1 = ein1 & tr & vbCrLf
                If EObs(i2) = "b" Then km = "buy" Else km = "sell"
                ein1 = ein1 & tdc & fr & km & fe & tdce & vbCrLf
                If EOPC(i2) = "P" Then km = "Put" Else km = "Call"
                ein1 = ein1 & tdc & fr & km & fe & tdce & vbCrLf
                ein1 = ein1 & tdc & fr & DItS(EOHdt(i2), 5) & fe & tdce & vbCrLf
                ein1 = ein1 & tdc & fr & NKTb(EKU(i2), 2, 3) & fe & tdce & vbCrLf
                ein1 = ein1 & tdc & fr & DItS(EVT(i2), 5) & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(ESt(i2), 2, 4) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(EPr(i2), 2, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(EKA(i2), 0, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(ESH(i2), 2, 5) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(ELz(i2), 0, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(EIV(i2), 2, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(EZins(i2), 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(EOdiv(i2), 2, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf

                ' The four greek columns all go through NKTb with 4 as second argument, as Zins
                ' does above, while the money columns use 2.
                ein1 = ein1 & tdr & fr & NKTb(EDelta(i2), 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(EGamma(i2), 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(EVega(i2), 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(ETheta(i2), 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tre & vbCrLf
            End If
        Next
        ' Option totals row. Eight empty cells put EG1SH in the ninth column under Soll/Haben, and
        ' four more empty cells put EG1Delta to EG1Theta under the Delta to Theta headings, giving
        ' 17 cells.
        ein1 = ein1 & tr
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & pr & fr & NKTb(EG1SH, 2, 5) & "&nbsp;&nbsp;" & fe & tdce
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & pr & fr & NKTb(EG1Delta, 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & td2 & pr & fr & NKTb(EG1Gamma, 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & td2 & pr & fr & NKTb(EG1Vega, 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & td2 & pr & fr & NKTb(EG1Theta, 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tre & vbCrLf
        ' An empty row separates the option section from the base section.
        ein1 = ein1 & tr & vbCrLf
        ein1 = ein1 & tre & vbCrLf

        ' Base headings keep the 17-column grid: Soll/Haben stays ninth and Delta fourteenth.
        ' Empty heading cells fill the places where base positions have no value, and Bzvh. takes
        ' the sixth column.
        ein1 = ein1 & tr & vbCrLf
        ein1 = ein1 & tdc & fr & "b/s" & fe & tdce & vbCrLf
        ein1 = ein1 & tdc & fr & "H.-Instr." & fe & tdce & vbCrLf
        ein1 = ein1 & tdc & fr & "H.-Tag" & fe & tdce & vbCrLf
        ein1 = ein1 & tdc & fr & "Verfall" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr & fr & "Kurs U.&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr & fr & "Bzvh.&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr & fr & "Pr&auml;mie&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr & fr & "Anz.&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr & fr & "Soll/Haben&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr & fr & "Laufz.&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & td & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdr & fr & "Zins&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & td & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdr & fr & "Delta&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & td & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tre & vbCrLf

        ' Base rows. For U, Prämie shows EBKU, Soll/Haben shows EBSH, Laufz. shows - o.e. - and
        ' Zins shows the fixed text 0.00. For F and V, Prämie and Soll/Haben show - o.m. -, while
        ' Laufz. and Zins come from EBLz and EBzins.
        For i2 = 1 To 2
            If EBTra(i2) = "a" Then
                ein1 = ein1 & tr
                If EBbs(i2) = "b" Then km = "buy" Else km = "sell"
                ein1 = ein1 & tdc & fr & km & fe & tdce & vbCrLf
                ein1 = ein1 & vbTab
                If EBTyp(i2) = "U" Then km = "Underl."
                If EBTyp(i2) = "F" Then km = "Future"
                If EBTyp(i2) = "V" Then km = "Vola-F."
                ein1 = ein1 & tdc & fr & km & fe & tdce & vbCrLf
                ein1 = ein1 & tdc & fr & DItS(EBHdt(i2), 5) & fe & tdce & vbCrLf
                If EBTyp(i2) = "U" Then km = "- o.e. -"
                If EBTyp(i2) = "F" Then km = DItS(EBVT(i2), 5)
                If EBTyp(i2) = "V" Then km = DItS(EBVT(i2), 5)
                ein1 = ein1 & tdc & fr & km & fe & tdce & vbCrLf
                ' EBKU appears under Kurs U. for every type, and EBBzvh fills the extra Bzvh.
                ' column that option rows use for Strike.
                ein1 = ein1 & tdr & fr & NKTb(EBKU(i2), 2, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(EBBzvh(i2), 2, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                If EBTyp(i2) = "U" Then km = NKTb(EBKU(i2), 2, 3)
                If EBTyp(i2) = "F" Then km = "- o.m. -"
                If EBTyp(i2) = "V" Then km = "- o.m. -"
                ein1 = ein1 & tdr & fr & km & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(EBKA(i2), 0, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf

                If EBTyp(i2) = "U" Then km = NKTb(EBSH(i2), 2, 3)
                If EBTyp(i2) = "F" Then km = "- o.m. -"
                If EBTyp(i2) = "V" Then km = "- o.m. -"
                ein1 = ein1 & tdr & fr & km & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                If EBTyp(i2) = "U" Then km = "- o.e. -"
                If EBTyp(i2) = "F" Then km = NKTb(EBLz(i2), 2, 3)
                If EBTyp(i2) = "V" Then km = NKTb(EBLz(i2), 2, 3)
                ein1 = ein1 & tdr & fr & km & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & td & "&nbsp;" & tde & vbCrLf
                If EBTyp(i2) = "U" Then km = "0.00"
                If EBTyp(i2) = "F" Then km = NKTb(EBzins(i2), 2, 3)
                If EBTyp(i2) = "V" Then km = NKTb(EBzins(i2), 2, 3)
                ein1 = ein1 & tdr & fr & km & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & td & "&nbsp;" & tde & vbCrLf
                ' Delta comes from EBwDelta for U and F; a V entry gets a blank cell so the column
                ' count stays at 17.
                If EBTyp(i2) = "U" Then km = NKTb(EBwDelta(i2), 4, 3)
                If EBTyp(i2) = "F" Then km = NKTb(EBwDelta(i2), 4, 3)
                If EBTyp(i2) = "V" Then km = " "
                ein1 = ein1 & tdr & fr & km & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ' Three empty cells after Delta complete the 17 columns.
                ein1 = ein1 & td & "&nbsp;" & tde & td & "&nbsp;" & tde & td & "&nbsp;" & tde & vbCrLf
                ein1 = ein1 & tre & vbCrLf
            End If
        Next
        ' Base totals row: EG2SH in the ninth column and EG2Delta in the fourteenth, with every
        ' other cell empty.
        ein1 = ein1 & tr

        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & pr & fr & NKTb(EG2SH, 2, 5) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & pr & fr & NKTb(EG2Delta, 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf

        ein1 = ein1 & tre & vbCrLf
        ' Empty spacer row before the overall totals.
        ein1 = ein1 & tr & tre & vbCrLf

        ' Overall totals row in the tdr0 colour. EG3SH, the same value shown as Aufwand in the
        ' header tables, sits under Soll/Haben, and EG3Delta to EG3Theta sit under the greek
        ' headings.
        ein1 = ein1 & tr & vbCrLf
        ein1 = ein1 & tdr0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdr0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdr0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdr0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdr0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdr0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdr0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdr0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdr0 & pr & fr & NKTb(EG3SH, 2, 5) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdr0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdr0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdr0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdr0 & pr & fr & NKTb(EG3Delta, 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr0 & pr & fr & NKTb(EG3Gamma, 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr0 & pr & fr & NKTb(EG3Vega, 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr0 & pr & fr & NKTb(EG3Theta, 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tre & vbCrLf
        ein1 = ein1 & "</Table>" & vbCrLf & vbCrLf
        ein1 = ein1 & vbCrLf
        ein1 = ein1 & "</center></div>" & vbCrLf
        ein1 = ein1 & "<p align=|center|><font color=|#000080|></p>" & vbCrLf
        ein1 = ein1 & "<p align=|center|>&nbsp;</p>" & vbCrLf

        ein1 = ein1 & "</body>" & vbCrLf
        ein1 = ein1 & "</html>" & vbCrLf
        ' Same in-place quote replacement as for the short document, applied to ein1.
        hm = Len(ein1)
        For k = 1 To hm
            If (Mid(ein1, k, 1) = "|") Then
                Mid(ein1, k, 1) = (Chr(34))
            End If
        Next
        ' As with _min.xls, the .xls name holds HTML content.
        Dta = Tp_15 & BStrtgname & "_g.xls"
        My.Computer.FileSystem.WriteAllText(Dta, ein1, False)

        '======== Start der GesamtDokumentation
        ws = "<html>" & vbCrLf
        ' Combined page, with a line break after each head element. It rebuilds the header block,
        ' the position table and the detailed table into ein and ein1, appends them to ws, then
        ' adds one captioned image block for each PNG found.
        ws = ws & "<head>" & vbCrLf
        ws = ws & "<meta http-equiv=|Content-Language| content=|de-at|>" & vbCrLf
        ws = ws & "<meta name=|GENERATOR| content=|Microsoft FrontPage 4.0|>" & vbCrLf
        ws = ws & "<meta name=|ProgId| content=|FrontPage.Editor.Document|>" & vbCrLf
        ws = ws & "<title>Rallenex</title>" & vbCrLf
        ws = ws & "</head>" & vbCrLf
        ws = ws & "<body bgcolor=|#F8F8F8|>" & vbCrLf
        ws = ws & "<p align=|center|>&nbsp;</p>" & vbCrLf
        ws = ws & "<p align=|center|><font color=|#000080|>" & vbCrLf
        ws = ws & "<font size=|7| face=|Vivaldi|>V</font><font face=|Arial| size=|5|>garvavia</font></font></p>" & vbCrLf
        ws = ws & "<p align=|center|><font color=|#000080|><font face=|Arial| size=|3|>" & vbCrLf
        ws = ws & "&nbsp;&nbsp;&nbsp;&nbsp;System:&nbsp;&nbsp;" & vbCrLf
        ws = ws & BStrtgname & "</font></p>" & vbCrLf
        ws = ws & "<p align=|center|>&nbsp;</p>" & vbCrLf

        ' The header table appears on this page only when ESeSe is "i". ein is reassigned from
        ' scratch here, so no text from the _min.xls document carries over.
        If ESeSe = "i" Then
            ws = ws & "<div align=|center|><center>" & vbCrLf
            ein = "<Table border=|2| cellpadding=|2| width=|300|>" & vbCrLf
            ein = ein & tr & vbCrLf
            ein = ein & "<td width=|34%| bgcolor=|F0F6FA|>" & fr & "&nbsp;&nbsp;" & STSk(EBrse, 1) & fe & tde & vbCrLf
            ein = ein & "<td width=|33%| bgcolor=|F0F6FA|>" & fr & pr & DItS(EHdt, 5) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
            ein = ein & "<td width=|33%| bgcolor=|F0F6FA|>" & fr & pc & STSk(EMarkt, 1) & fe & tdce & vbCrLf
            ein = ein & tre & vbCrLf
            ein = ein & tr & vbCrLf
            ein = ein & td0 & pl & fr & "&nbsp;&nbsp;Kurs Underl.: " & fe & tdce & vbCrLf
            ' Same pru and EG3SH values as in the other headers, so all four outputs show the same
            ' underlying price and Aufwand.
            ein = ein & td0 & pr & fr & NKTb(pru, 2, 5) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
            ein = ein & td0 & "&nbsp;" & tde & vbCrLf
            ein = ein & tre & vbCrLf
            ein = ein & tr & vbCrLf
            ein = ein & td0 & pl & fr & "&nbsp;&nbsp;Aufwand:      " & fe & tdce & vbCrLf
            ein = ein & td0 & pr & fr & NKTb(EG3SH, 2, 5) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
            ein = ein & td0 & "&nbsp;" & tde & vbCrLf
            ein = ein & tre & vbCrLf
            ein = ein & "</Table>" & vbCrLf
            ws = ws & ein
            ws = ws & "</center></div>" & vbCrLf
        End If
        ws = ws & "<p align=|center|>&nbsp;</p>"
        ws = ws & "<p align=|center|>&nbsp;</p>"

        ws = ws & "<div align=|center|><center>" & vbCrLf
        ' ein is reset here whatever ESeSe is. This position table matches the _min.xls one except
        ' for the tdc0 heading cells and a fixed width of 600.
        ein = "<Table border=|1| cellpadding=|2| width=|600|>" & vbCrLf
        ein = ein & tr & vbCrLf
        ein = ein & tdc0 & pc & fr & "Pos." & fe & tdce & vbCrLf
        ein = ein & tdc0 & pc & fr & "Einstieg" & fe & tdce & vbCrLf
        ein = ein & tdc0 & pc & fr & "Kurs" & fe & tdce & vbCrLf
        ein = ein & tdc0 & pc & fr & "Anz." & fe & tdce & vbCrLf
        ein = ein & tdc0 & pc & fr & "Kf/Vk" & fe & tdce & vbCrLf
        ein = ein & tdc0 & pc & fr & "Hdlsinstr." & fe & tdce & vbCrLf
        ein = ein & tdc0 & pc & fr & "Strike" & fe & tdce & vbCrLf
        ein = ein & tdc0 & pc & fr & "Verfall" & fe & tdce & vbCrLf
        ein = ein & tdc0 & pc & fr & "Prämie&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein = ein & tre & vbCrLf

        ' Numbering restarts at 1 for this page's position list, so it matches the other
        ' documents.
        i1 = 1
        For i2 = 1 To 16
            If ETra(i2) = "a" Then
                ein = ein & tr & vbCrLf
                ein = ein & tdc & fr & NKTb(i1, 0, 3) & fe & tdce & vbCrLf
                i1 = i1 + 1
                ein = ein & tdc & fr & DItS(EOHdt(i2), 5) & fe & tdce & vbCrLf
                ein = ein & tdc & fr & NKTb(EKU(i2), 2, 3) & fe & tdce & vbCrLf
                ein = ein & tdc & fr & NKTb(EKA(i2), 0, 3) & fe & tdce & vbCrLf

                If EObs(i2) = "b" Then km = "buy" Else km = "sell"
                ein = ein & tdc & fr & km & fe & tdce & vbCrLf
                If EOPC(i2) = "P" Then km = "Put" Else km = "Call"
                ein = ein & tdc & fr & km & fe & tdce & vbCrLf
                ein = ein & tdc & fr & NKTb(ESt(i2), 2, 4) & fe & tdce & vbCrLf
                ein = ein & tdc & fr & DItS(EVT(i2), 5) & fe & tdce & vbCrLf
                ein = ein & tdr & fr & NKTb(EPr(i2), 2, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein = ein & tre & vbCrLf
            End If
        Next

        ' Base rows are built exactly as in the short table: -- under Strike, and the U, F or V
        ' choices for expiry and premium.
        For i2 = 1 To 2
            If EBTra(i2) = "a" Then
                ein = ein & tr & vbCrLf
                ein = ein & tdc & fr & NKTb(i1, 0, 3) & fe & tdce & vbCrLf
                i1 = i1 + 1
                ein = ein & tdc & fr & DItS(EBHdt(i2), 5) & fe & tdce & vbCrLf
                ein = ein & tdc & fr & NKTb(EBKU(i2), 2, 3) & fe & tdce & vbCrLf
                ein = ein & tdc & fr & NKTb(EBKA(i2), 0, 3) & fe & tdce & vbCrLf
                If EBbs(i2) = "b" Then km = "buy" Else km = "sell"
                ein = ein & tdc & fr & km & fe & tdce & vbCrLf
                ein = ein & vbTab
                If EBTyp(i2) = "U" Then km = "Underl."
                If EBTyp(i2) = "F" Then km = "Future"
                If EBTyp(i2) = "V" Then km = "Vola-F."
                ein = ein & tdc & fr & km & fe & tdce & vbCrLf
                ein = ein & tdc & fr & " -- " & fe & tdce & vbCrLf
                If EBTyp(i2) = "U" Then km = "- o.e. -"
                If EBTyp(i2) = "F" Then km = DItS(EBVT(i2), 5)
                If EBTyp(i2) = "V" Then km = DItS(EBVT(i2), 5)
                ein = ein & tdc & fr & km & fe & tdce & vbCrLf
                If EBTyp(i2) = "U" Then km = NKTb(EBKU(i2), 2, 3)
                If EBTyp(i2) = "F" Then km = " -- "
                If EBTyp(i2) = "V" Then km = " -- "
                ein = ein & tdc & fr & km & fe & tdce & vbCrLf
                ein = ein & tre & vbCrLf
            End If
        Next

        ein = ein & "</Table>" & vbCrLf
        ws = ws & ein
        ws = ws & "</center></div>" & vbCrLf

        ws = ws & "<p align=|center|>&nbsp;</p>"
        ws = ws & "<p align=|center|>&nbsp;</p>"

        ws = ws & "<div align=|center|><center>" & vbCrLf
        ' The detailed table is rebuilt for the page with tdc0 headings and a width of 1100. Rows,
        ' column order, padding and totals follow the _g.xls table, so a change to one has to be
        ' repeated in the other to keep them alike.
        ein1 = "<Table border=|1| cellpadding=|2| width=|1100|>" & vbCrLf
        ein1 = ein1 & tr & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "b/s" & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "P/C" & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "H.-Tag" & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "Kurs U." & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "Verfall" & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "Strike" & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "Pr&auml;mie" & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "Anz." & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "Soll/Haben" & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "Laufz." & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "i.Vola" & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "Zins" & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "i.Divid." & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "Delta" & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "Gamma" & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "Vega" & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "Theta" & fe & tdce & vbCrLf
        ein1 = ein1 & tre & vbCrLf

        For i2 = 1 To 16
            If ETra(i2) = "a" Then
                ein1 = ein1 & tr & vbCrLf
                If EObs(i2) = "b" Then km = "buy" Else km = "sell"
                ein1 = ein1 & tdc & fr & km & fe & tdce & vbCrLf
                If EOPC(i2) = "P" Then km = "Put" Else km = "Call"
                ein1 = ein1 & tdc & fr & km & fe & tdce & vbCrLf
                ein1 = ein1 & tdc & fr & DItS(EOHdt(i2), 5) & fe & tdce & vbCrLf
                ein1 = ein1 & tdc & fr & NKTb(EKU(i2), 2, 3) & fe & tdce & vbCrLf
                ein1 = ein1 & tdc & fr & DItS(EVT(i2), 5) & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(ESt(i2), 2, 4) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(EPr(i2), 2, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(EKA(i2), 0, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(ESH(i2), 2, 5) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(ELz(i2), 0, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(EIV(i2), 2, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(EZins(i2), 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(EOdiv(i2), 2, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(EDelta(i2), 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(EGamma(i2), 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(EVega(i2), 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(ETheta(i2), 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tre & vbCrLf
            End If
        Next
        ein1 = ein1 & tr
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ' EG1SH again lands in the ninth column; EG1Delta to EG1Theta follow after four empty
        ' cells.
        ein1 = ein1 & td2 & pr & fr & NKTb(EG1SH, 2, 5) & "&nbsp;&nbsp;" & fe & tdce
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & pr & fr & NKTb(EG1Delta, 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & td2 & pr & fr & NKTb(EG1Gamma, 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & td2 & pr & fr & NKTb(EG1Vega, 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & td2 & pr & fr & NKTb(EG1Theta, 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tre & vbCrLf
        ein1 = ein1 & tr & vbCrLf
        ein1 = ein1 & tre & vbCrLf
        ' After the empty spacer row, this row carries the base headings in tdc0 cells, with the
        ' same empty slots as in _g.xls.
        ein1 = ein1 & tr & vbCrLf

        ein1 = ein1 & tdc0 & pc & fr & "b/s" & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "H.-instr." & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "H.-Tag" & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "Verfall" & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "Kurs U." & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "Bzvh." & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "Pr&auml;mie" & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "Anz." & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "Soll/Haben" & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "Laufz." & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "Zins" & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdc0 & pc & fr & "Delta" & fe & tdce & vbCrLf
        ein1 = ein1 & tdc0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdc0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdc0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tre & vbCrLf

        ' Same per-type choices as in the _g.xls base rows: U shows its price as premium and 0.00
        ' as Zins, F and V take EBLz and EBzins, and V leaves Delta blank.
        For i2 = 1 To 2
            If EBTra(i2) = "a" Then
                ein1 = ein1 & tr
                If EBbs(i2) = "b" Then km = "buy" Else km = "sell"
                ein1 = ein1 & tdc & fr & km & fe & tdce & vbCrLf
                ein1 = ein1 & vbTab
                If EBTyp(i2) = "U" Then km = "Underl."
                If EBTyp(i2) = "F" Then km = "Future"
                If EBTyp(i2) = "V" Then km = "Vola-F."
                ein1 = ein1 & tdc & fr & km & fe & tdce & vbCrLf
                ein1 = ein1 & tdc & fr & DItS(EBHdt(i2), 5) & fe & tdce & vbCrLf
                If EBTyp(i2) = "U" Then km = "- o.e. -"
                If EBTyp(i2) = "F" Then km = DItS(EBVT(i2), 5)
                If EBTyp(i2) = "V" Then km = DItS(EBVT(i2), 5)
                ein1 = ein1 & tdc & fr & km & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(EBKU(i2), 2, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(EBBzvh(i2), 2, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                If EBTyp(i2) = "U" Then km = NKTb(EBKU(i2), 2, 3)
                If EBTyp(i2) = "F" Then km = "- o.m. -"
                If EBTyp(i2) = "V" Then km = "- o.m. -"
                ein1 = ein1 & tdr & fr & km & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & tdr & fr & NKTb(EBKA(i2), 0, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf

                If EBTyp(i2) = "U" Then km = NKTb(EBSH(i2), 2, 3)
                If EBTyp(i2) = "F" Then km = "- o.m. -"
                If EBTyp(i2) = "V" Then km = "- o.m. -"
                ein1 = ein1 & tdr & fr & km & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                If EBTyp(i2) = "U" Then km = "- o.e. -"
                If EBTyp(i2) = "F" Then km = NKTb(EBLz(i2), 2, 3)
                If EBTyp(i2) = "V" Then km = NKTb(EBLz(i2), 2, 3)
                ein1 = ein1 & tdr & fr & km & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & td & "&nbsp;" & tde & vbCrLf
                If EBTyp(i2) = "U" Then km = "0.00"
                If EBTyp(i2) = "F" Then km = NKTb(EBzins(i2), 2, 3)
                If EBTyp(i2) = "V" Then km = NKTb(EBzins(i2), 2, 3)
                ein1 = ein1 & tdr & fr & km & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & td & "&nbsp;" & tde & vbCrLf
                If EBTyp(i2) = "U" Then km = NKTb(EBwDelta(i2), 4, 3)
                If EBTyp(i2) = "F" Then km = NKTb(EBwDelta(i2), 4, 3)
                If EBTyp(i2) = "V" Then km = " "
                ein1 = ein1 & tdr & fr & km & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
                ein1 = ein1 & td & "&nbsp;" & tde & td & "&nbsp;" & tde & td & "&nbsp;" & tde & vbCrLf
                ein1 = ein1 & tre & vbCrLf
            End If
        Next
        ein1 = ein1 & tr

        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ' Base totals: EG2SH in the ninth and EG2Delta in the fourteenth column, as in _g.xls.
        ein1 = ein1 & td2 & pr & fr & NKTb(EG2SH, 2, 5) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & pr & fr & NKTb(EG2Delta, 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & td2 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tre & vbCrLf
        ein1 = ein1 & tr & tre & vbCrLf

        ein1 = ein1 & tr & vbCrLf
        ein1 = ein1 & tdr0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdr0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdr0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdr0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdr0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdr0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdr0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdr0 & "&nbsp;" & tde & vbCrLf
        ' Overall totals with EG3SH and the four EG3 greeks, in the tdr0 colour as in _g.xls.
        ein1 = ein1 & tdr0 & pr & fr & NKTb(EG3SH, 2, 5) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdr0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdr0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdr0 & "&nbsp;" & tde & vbCrLf
        ein1 = ein1 & tdr0 & pr & fr & NKTb(EG3Delta, 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr0 & pr & fr & NKTb(EG3Gamma, 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr0 & pr & fr & NKTb(EG3Vega, 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tdr0 & pr & fr & NKTb(EG3Theta, 4, 3) & "&nbsp;&nbsp;" & fe & tdce & vbCrLf
        ein1 = ein1 & tre & vbCrLf

        ein1 = ein1 & "</Table>" & vbCrLf & vbCrLf
        ' The table is spliced into ws. The | marks inside ein and ein1 are still raw at this
        ' point and are replaced together with the rest of ws at the end.
        ws = ws & ein1 & vbCrLf
        ws = ws & "</center></div>" & vbCrLf
        ws = ws & "<p align=|center|><font color=|#000080|></p>" & vbCrLf
        ws = ws & "<p align=|center|>&nbsp;</p>" & vbCrLf

        ' Up to five strategy images (_S1 to _S5) and five evaluation images (_A1 to _A5) are
        ' added in fixed order, each only if its file exists under Tp_15, and each under a small
        ' captioned table. The img src is the fixed relative path ../DOKUMENTATION/ plus the file
        ' name, not a path built from Tp_15, so gaps in the numbering are simply skipped.
        If System.IO.File.Exists(Tp_15 & BStrtgname & "_S1.png") Then
            ws = ws & "<p>&nbsp;</p>" & vbCrLf
            ws = ws & pc & "&nbsp;" & pe & vbCrLf
            ' Caption table of width 170. Its row is opened with tr and closed with tre right
            ' after the single caption cell.
            ws = ws & "<div align=|center|><center><table border=|1| cellpadding=|2| width=|170|>" & tr
            ws = ws & td0 & pc & frb & "Strategie: Grafik 1" & fe & tdce & vbCrLf
            ws = ws & tre & "</table></center></div>"
            ' The src attribute is opened and closed with | like every other attribute, so it
            ' becomes a proper quoted value after the final replacement.
            ws = ws & pc & "<img border=|0| src=|../DOKUMENTATION/"
            ws = ws & BStrtgname & "_S1.png|></p>" & vbCrLf
            ws = ws & pc & "&nbsp;" & pe & vbCrLf
        End If
        If System.IO.File.Exists(Tp_15 & BStrtgname & "_S2.png") Then
            ws = ws & "<p>&nbsp;</p>" & vbCrLf
            ws = ws & pc & "&nbsp;" & pe & vbCrLf
            ws = ws & "<div align=|center|><center><table border=|1| cellpadding=|2| width=|170|>" & tr
            ws = ws & td0 & pc & frb & "Strategie: Grafik 2" & fe & tdce & vbCrLf
            ws = ws & tre & "</table></center></div>"
            ws = ws & pc & "<img border=|0| src=|../DOKUMENTATION/"
            ws = ws & BStrtgname & "_S2.png|></p>" & vbCrLf
            ws = ws & pc & "&nbsp;" & pe & vbCrLf
        End If
        If System.IO.File.Exists(Tp_15 & BStrtgname & "_S3.png") Then
            ws = ws & "<p>&nbsp;</p>" & vbCrLf
            ws = ws & pc & "&nbsp;" & pe & vbCrLf
            ws = ws & "<div align=|center|><center><table border=|1| cellpadding=|2| width=|170|>" & tr
            ws = ws & td0 & pc & frb & "Strategie: Grafik 3" & fe & tdce & vbCrLf
            ws = ws & tre & "</table></center></div>"
            ws = ws & pc & "<img border=|0| src=|../DOKUMENTATION/"
            ws = ws & BStrtgname & "_S3.png|></p>" & vbCrLf
            ws = ws & pc & "&nbsp;" & pe & vbCrLf
        End If
        If System.IO.File.Exists(Tp_15 & BStrtgname & "_S4.png") Then
            ws = ws & "<p>&nbsp;</p>" & vbCrLf
            ws = ws & pc & "&nbsp;" & pe & vbCrLf
            ws = ws & "<div align=|center|><center><table border=|1| cellpadding=|2| width=|170|>" & tr
            ws = ws & td0 & pc & frb & "Strategie: Grafik 4" & fe & tdce & vbCrLf
            ws = ws & tre & "</table></center></div>"
            ws = ws & pc & "<img border=|0| src=|../DOKUMENTATION/"
            ws = ws & BStrtgname & "_S4.png|></p>" & vbCrLf
            ws = ws & pc & "&nbsp;" & pe & vbCrLf
        End If
        If System.IO.File.Exists(Tp_15 & BStrtgname & "_S5.png") Then
            ws = ws & "<p>&nbsp;</p>" & vbCrLf
            ws = ws & pc & "&nbsp;" & pe & vbCrLf
            ws = ws & "<div align=|center|><center><table border=|1| cellpadding=|2| width=|170|>" & tr
            ws = ws & td0 & pc & frb & "Strategie: Grafik 5" & fe & tdce & vbCrLf
            ws = ws & tre & "</table></center></div>"
            ws = ws & pc & "<img border=|0| src=|../DOKUMENTATION/"
            ws = ws & BStrtgname & "_S5.png|></p>" & vbCrLf
            ws = ws & pc & "&nbsp;" & pe & vbCrLf
        End If

        ' Evaluation images follow all strategy images and use the same block layout with an
        ' Auswertung caption.
        If System.IO.File.Exists(Tp_15 & BStrtgname & "_A1.png") Then
            ws = ws & "<p>&nbsp;</p>" & vbCrLf
            ws = ws & pc & "&nbsp;" & pe & vbCrLf
            ws = ws & "<div align=|center|><center><table border=|1| cellpadding=|2| width=|170|>" & tr
            ws = ws & td0 & pc & frb & "Auswertung: Grafik 1" & fe & tdce & vbCrLf
            ws = ws & tre & "</table></center></div>"
            ws = ws & pc & "<img border=|0| src=|../DOKUMENTATION/"
            ws = ws & BStrtgname & "_A1.png|></p>" & vbCrLf
            ws = ws & pc & "&nbsp;" & pe & vbCrLf
        End If
        If System.IO.File.Exists(Tp_15 & BStrtgname & "_A2.png") Then
            ws = ws & "<p>&nbsp;</p>" & vbCrLf
            ws = ws & pc & "&nbsp;" & pe & vbCrLf
            ws = ws & "<div align=|center|><center><table border=|1| cellpadding=|2| width=|170|>" & tr
            ws = ws & td0 & pc & frb & "Auswertung: Grafik 2" & fe & tdce & vbCrLf
            ws = ws & tre & "</table></center></div>"
            ws = ws & pc & "<img border=|0| src=|../DOKUMENTATION/"
            ws = ws & BStrtgname & "_A2.png|></p>" & vbCrLf
            ws = ws & pc & "&nbsp;" & pe & vbCrLf
        End If
        If System.IO.File.Exists(Tp_15 & BStrtgname & "_A3.png") Then
            ws = ws & "<p>&nbsp;</p>" & vbCrLf
            ws = ws & pc & "&nbsp;" & pe & vbCrLf
            ws = ws & "<div align=|center|><center><table border=|1| cellpadding=|2| width=|170|>" & tr
            ws = ws & td0 & pc & frb & "Auswertung: Grafik 3" & fe & tdce & vbCrLf
            ws = ws & tre & "</table></center></div>"
            ws = ws & pc & "<img border=|0| src=|../DOKUMENTATION/"
            ws = ws & BStrtgname & "_A3.png|></p>" & vbCrLf
            ws = ws & pc & "&nbsp;" & pe & vbCrLf
        End If
        If System.IO.File.Exists(Tp_15 & BStrtgname & "_A4.png") Then
            ws = ws & "<p>&nbsp;</p>" & vbCrLf
            ws = ws & pc & "&nbsp;" & pe & vbCrLf
            ws = ws & "<div align=|center|><center><table border=|1| cellpadding=|2| width=|170|>" & tr
            ws = ws & td0 & pc & frb & "Auswertung: Grafik 4" & fe & tdce & vbCrLf
            ws = ws & tre & "</table></center></div>"
            ws = ws & pc & "<img border=|0| src=|../DOKUMENTATION/"
            ws = ws & BStrtgname & "_A4.png|></p>" & vbCrLf
            ws = ws & pc & "&nbsp;" & pe & vbCrLf
        End If

        If System.IO.File.Exists(Tp_15 & BStrtgname & "_A5.png") Then
            ws = ws & "<p>&nbsp;</p>" & vbCrLf
            ws = ws & pc & "&nbsp;" & pe & vbCrLf
            ws = ws & "<div align=|center|><center><table border=|1| cellpadding=|2| width=|170|>" & tr
            ws = ws & td0 & pc & frb & "Auswertung: Grafik 5" & fe & tdce & vbCrLf
            ws = ws & tre & "</table></center></div>"
            ws = ws & pc & "<img border=|0| src=|../DOKUMENTATION/"
            ws = ws & BStrtgname & "_A5.png|></p>" & vbCrLf
            ws = ws & pc & "&nbsp;" & pe & vbCrLf
        End If

        ws = ws & "</body>" & vbCrLf
        ws = ws & "</html>" & vbCrLf
        ' One final replacement covers the page text and the embedded table fragments together.
        hm = Len(ws)
        For k = 1 To hm
            If (Mid(ws, k, 1) = "|") Then
                Mid(ws, k, 1) = (Chr(34))
            End If
        Next
        ' The .htm is written last, after every image file has been checked, so its image list
        ' reflects the PNGs present at that moment.
        Dta = Tp_15 & BStrtgname & ".htm"
        My.Computer.FileSystem.WriteAllText(Dta, ws, False)


    End Sub

End Module
