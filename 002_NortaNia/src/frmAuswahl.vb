' Lets the user pick an exchange, a trading day and an underlying from three linked lists, shows
' details for the current choice, and on closing either applies the choice or rolls it back. Load
' copies the current Glvar selection into CB, CH, CM and CI, fills the exchange list, then builds
' the trading-day list with f2hdt and the underlying list with f2ezt. Picking an exchange rebuilds
' both dependent lists, and picking a day rebuilds the underlyings. f2ezt records in IxAw which
' Glvar.Bet entry each visible row stands for; the filter box, its Enter key and the underlying
' list all read IxAw. On FormClosed, LadenDicht checks the selection and either restores the saved
' values or starts the follow-up recalculations, while a side panel computes a percentage through
' frmHistVola for a day count held in Glvar.VhistMa.
Imports System.Math
Imports System.Windows.Forms
Imports System.Drawing
Imports OTDatabaseModuleT
Imports System.Drawing.Color
Imports System.Environment
Imports System.Drawing.Drawing2D

Public Class frmAuswahl
    ''' <summary>
    ''' Maps each row of lstBasiswert to its index in Glvar.Bet. f2ezt fills it, and a -1 follows
    ''' the last used slot, so IxAw(0) = -1 means the filter matched nothing.
    ''' </summary>
    Dim IxAw(5000) As Integer
    ''' <summary>
    ''' Set to "A" when Enter in the filter box takes a match. LadenDicht reads it to tell that
    ''' choice apart from closing with nothing picked, because that path clears all three list
    ''' selections.
    ''' </summary>
    Dim RetCl As String = ""
    ''' <summary>
    ''' 1 after a row is clicked in lstBasiswert, 0 after any key release in the filter box. Enter
    ''' copies the first filter match into Glvar only while it is 0, so a clicked choice is not
    ''' overwritten.
    ''' </summary>
    Dim Tgl As Integer = 0
    Dim CB As String    '  Hilfsp für Börse
    Dim CH As Integer   '  und Handelstag
    Dim CM As String    '  Markt
    Dim CI As String    '  ISIN
    ''' <summary>
    ''' Date used by the volatility buttons. It is read from Glvar.EHdt when the form is built and
    ''' is updated by a day pick or a typed date.
    ''' </summary>
    Dim HdtV As Integer = Glvar.EHdt   'defaultwert
    ''' <summary>
    ''' Fade-in counter. Load sets it to 1, each tick multiplies it by 1.03, and a value of 3.5
    ''' marks the fade as finished.
    ''' </summary>
    Dim einbl As Single = 0
    Dim FensterBewegen As Boolean = False
    ''' <summary>
    ''' Cursor position inside the form at the moment the mouse button went down. The drag keeps
    ''' this point under the cursor.
    ''' </summary>
    Dim differencePoint As Point = New Point
    ''' <summary>
    ''' Exchange and day from the last f2ezt call, so that Penewe can rebuild the filtered list
    ''' without the caller passing them again.
    ''' </summary>
    Dim XBGr As String = ""
    Dim XBhdt As Integer = 0
    ''' <summary>
    ''' Date text saved when the date box is cleared for input, shown again with "(E)" if the new
    ''' date fails.
    ''' </summary>
    Dim AtDt As String = ""
    ''' <summary>
    ''' Guard for the volatility calculation. DoEvents inside that calculation can deliver another
    ''' click, and while this is 1 the second run is skipped.
    ''' </summary>
    Dim HVflg As Integer = 0

    ''' <summary>
    ''' The form is dragged by its own surface. Down, move and up share FensterBewegen and
    ''' differencePoint.
    ''' </summary>
    Private Sub Me_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown
        FensterBewegen = True
        differencePoint = e.Location
    End Sub
    Private Sub Me_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseMove
        If FensterBewegen Then
            ' For example, with the form at (100,100) and a grab at (10,10), a move to client
            ' point (15,12) puts the form at (105,102).
            Dim PX As Integer = MyBase.Location.X - differencePoint.X + e.X
            Dim PY As Integer = MyBase.Location.Y - differencePoint.Y + e.Y
            MyBase.Location = New Point(PX, PY)
        End If
    End Sub
    Private Sub Me_MouseUp(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseUp
        FensterBewegen = False
    End Sub

    ''' <summary>
    ''' Fades the form in by raising Opacity to einbl - 1. Starting from 1, the 24th tick brings
    ''' einbl to about 2.03, and the 25th tick sees a value of at least 2.0, sets full opacity,
    ''' parks einbl at 3.5 and stops the timer. Any later tick falls into the empty first branch.
    ''' </summary>
    Private Sub THFSt_Tick(sender As Object, e As EventArgs) Handles THFSt2.Tick
        If einbl >= 2.9 Then
        ElseIf einbl >= 2.0 And einbl < 2.9 Then
            MyBase.Opacity = 1.0
            einbl = 3.5
            THFSt2.Interval = 10000
            THFSt2.Stop()
        Else
            einbl = einbl * 1.03
            MyBase.Opacity = einbl - 1.0
            THFSt2.Interval = 5
        End If
    End Sub

    ''' <summary>
    ''' Minimizing gives the form a tool-window border. Restoring or maximizing always forces Normal
    ''' state with no border, so the form never stays maximized.
    ''' </summary>
    Private Sub fmStrategie_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        If MyBase.WindowState = FormWindowState.Minimized Then
            MyBase.FormBorderStyle = FormBorderStyle.FixedToolWindow
        ElseIf MyBase.WindowState = FormWindowState.Normal Or MyBase.WindowState = FormWindowState.Maximized Then
            MyBase.WindowState = FormWindowState.Normal
            MyBase.FormBorderStyle = FormBorderStyle.None
        End If
    End Sub

    Private Sub frmHandelstag_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Zllbl.Text = Glvar.AnzOTs
        MyBase.Text = Glvar.AnzOTs & "  " & MyBase.Text
        ' Opens at a fixed offset of (17,90) from the coordinates in Glvar.XForm1 and
        ' Glvar.YForm1.
        MyBase.Left = Glvar.XForm1 + 17
        MyBase.Top = Glvar.YForm1 + 90
        InfoDet.Text = ""
        Glvar.Frm2an = "a"
        ' Snapshot of the selection before any change. LadenDicht writes these back when a check
        ' fails or nothing was chosen, and compares against them to see what changed.
        CB = Glvar.EBrse : CH = Glvar.EHdt : CM = Glvar.EMarkt : CI = Glvar.EISIN
        Call Mauswahl()
        TLFilter.Text = ""
        RetCl = ""
        Tgl = 0
        Call InfDtAs(Glvar.EFxq, Glvar.EBrse, Hex(Glvar.EHdt), Glvar.EISIN)
        Dim i As Integer = 0
        lstBörse.Items.Clear()
        ' Glvar.Boegr is read as a list that ends at an empty entry, with at most 25 rows shown.
        ' Row i of lstBörse therefore matches Glvar.Boegr(i), which the selection handler relies
        ' on.
        Do Until Glvar.Boegr(i) = "" Or i >= 25
            Dim MW() As String = MauswA(Glvar.EHdt, Glvar.Boegr(i), "")
            lstBörse.Items.Add("  " & MW(1))
            i += 1
        Loop
        Call f2hdt(Glvar.EBrse, Glvar.EHdt)
        Call f2ezt(Glvar.EBrse, Glvar.EHdt)
        F2LSymb.Text = "" & Mid(Glvar.EISIN, 1, 2) & "  " & Glvar.EMarkt
        F2LISIN.Text = Glvar.EISIN
        lblBoerse.Text = Txta.TMaw_1
        lblHandelstag.Text = Txta.TMaw_2
        lblBasiswert.Text = Txta.TMaw_3
        LFilter.Text = Txta.TMaw_4
        Call APIAnb.StrMrktchange()
        F2Tbdays.Text = Format(Glvar.VhistMa, "####")
        Call LbasFbw("n")
        fmStrategie.MrktAuswAnzg.Visible = True
        fmStrategie.mrktAuswAnzg1.Visible = True
        MyBase.Refresh()
        ' Opacity starts at 0 and the timer then raises it every 5 ms.
        einbl = 1 : THFSt2.Interval = 5 : THFSt2.Start() : MyBase.Opacity = 0
    End Sub
    ''' <summary>
    ''' Fills lstHandelstag from Glvar.Bghdt, which is read as a list ending at a 0 entry. It also
    ''' makes sure Glvar.EHdt names a day in that list.
    ''' </summary>
    Private Sub f2hdt(BGr As String, hdt As Integer)
        Dim Erg As String = Bgahdt(Glvar.EFxq, BGr)
        Dim i As Integer = 0
        ' Looks for hdt. If hdt is missing, the first entry, Bghdt(0), becomes the current day, so
        ' changing exchange can move the selected day.
        Do Until Glvar.Bghdt(i) = hdt Or Glvar.Bghdt(i) = 0
            i += 1
        Loop
        Dim xx As Integer
        If Glvar.Bghdt(i) = hdt Then
            xx = i
        Else
            xx = 0
        End If
        Glvar.EHdt = Glvar.Bghdt(xx)
        i = 0
        lstHandelstag.Items.Clear()
        ' Each row holds the day formatted by DItS and a weekday abbreviation, in Bghdt order, so
        ' a row index maps straight back to Bghdt.
        Do Until Glvar.Bghdt(i) = 0 Or i >= 5000
            Dim s As String = " " & DItS(Glvar.Bghdt(i), 5)
            Dim s1 As String = DatWoTagF2(Glvar.Bghdt(i))
            s = s & "   " & s1
            lstHandelstag.Items.Add(s)
            i += 1
        Loop
    End Sub
    Function DatWoTagF2(Dtm As Integer) As String   ' Datum mit Wochentag  sun, mo, tu, we, th, fr, sa
        ' liefert für die Eingabe im Interface sun, mo, tu, we, th, fr, sa
        ' für die Eingabe Dtm: Datum zwecks Erzeugung eines Datumsobjekts

        Dim DtmI As String = Hex(Dtm)
        ' The hexadecimal text of Dtm is read as decimal digits laid out YYYYMMDD: characters 1-4
        ' give the year, 5-6 the month and 7-8 the day.
        Dim j As Integer = Val(Mid(DtmI, 1, 4))
        Dim M As Integer = Val(Mid(DtmI, 5, 2))
        Dim T As Integer = Val(Mid(DtmI, 7, 2))
        ' The DateTime constructor throws if those digits do not form a real calendar date.
        Dim DtmO As New System.DateTime(j, M, T)
        Dim tg As Integer = DtmO.DayOfWeek
        Dim erg As String = ""
        If tg = 0 Then
            erg = "sun"
        ElseIf tg = 1 Then
            erg = "mo"
        ElseIf tg = 2 Then
            ' Some abbreviations carry leading spaces, so they do not all have the same width in
            ' the list.
            erg = "  tu"
        ElseIf tg = 3 Then
            erg = "we"
        ElseIf tg = 4 Then
            erg = "  th"
        ElseIf tg = 5 Then
            erg = "   fr"
        ElseIf tg = 6 Then
            erg = "sa"
        Else
            erg = "Err"
        End If
        DatWoTagF2 = erg
    End Function
    ''' <summary>
    ''' Rebuilds lstBasiswert from Glvar.Bet, which is read as a list ending at an empty entry, and
    ''' stops after at most 4999 entries. An entry is kept only if the filter text occurs in it, and
    ''' every entry is kept when the filter is empty.
    ''' </summary>
    Private Sub f2ezt(BGr As String, Bhdt As Integer)
        XBGr = BGr : XBhdt = Bhdt
        ' Leading blanks are trimmed and the text is upper-cased, so matching ignores case.
        Dim fut As String = UCase(LTrim(TLFilter.Text))
        Dim Erg As String = Lezt(Glvar.EFxq, BGr, Bhdt)
        lstBasiswert.Items.Clear()
        Dim i As Integer = 0
        Dim n As Integer = 0
        ' Empty mapping until the first match is found.
        IxAw(0) = -1
        lstBasiswert.Items.Clear()
        Do Until Glvar.Bet(i) = "" Or i >= 4999
            Dim B As String = Mid(Glvar.BetISIN(i), 1, 2)
            Dim sw As String = STSk(Glvar.Bet(i), 1)
            Dim Aw As String = " " & B & "  " & sw
            Dim Tr As Integer = 1
            ' The search text joins name, ISIN, underlying (as passed through KvCsv) and BetUS, so
            ' the filter can hit any of these fields.
            If fut <> "" Then
                Dim Udl As String = Glvar.BetUD(i)
                Udl = KvCsv(Glvar.BetISIN(i), Udl)
                Dim Ww As String = Glvar.BetUS(i)
                Dim sfZ As String = Glvar.Bet(i) & "   " & Glvar.BetISIN(i) & "   " & Udl & "   " & Ww
                Dim sfZuC As String = UCase(sfZ)
                ' InStr gives the 1-based position of the match or 0. Tr > 0 means the entry is
                ' kept, and Tr stays 1 when no filter is set.
                Tr = InStr(sfZuC, fut, CompareMethod.Binary)
            End If
            If Tr > 0 Then
                lstBasiswert.Items.Add(Aw)
                ' If only entries 3 and 7 match, IxAw becomes {3, 7, -1}, and row 1 of the list
                ' stands for Glvar.Bet(7).
                IxAw(n) = i : n = n + 1 : IxAw(n) = -1
            End If
            i += 1
        Loop
    End Sub
    ''' <summary>
    ''' Every key release refilters the list and clears Tgl, so Enter afterwards takes the first
    ''' match.
    ''' </summary>
    Private Sub TLFilter_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TLFilter.KeyUp
        Tgl = 0
        Call Penewe()
    End Sub
    Private Sub TLFilter_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles TLFilter.DoubleClick
        TLFilter.Text = ""
        Call Penewe()
    End Sub

    ''' <summary>
    ''' KeyDown fires before KeyUp, so Enter works on IxAw as the last key release left it. With a
    ''' non-empty filter, Enter always closes the form, and it commits the first match only if one
    ''' exists.
    ''' </summary>
    Private Sub TLFilter_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles TLFilter.KeyDown
        Dim Fut As String = LTrim(TLFilter.Text)
        If e.KeyCode = Keys.Enter And Fut <> "" Then
            Dim Aw As Integer = IxAw(0)
            If Aw >= 0 Then
                RetCl = "A"
                ' Clearing the list selections keeps the form's choice out of play, and RetCl =
                ' "A" still tells LadenDicht that a choice was made.
                lstHandelstag.SelectedIndex = -1 : lstBörse.SelectedIndex = -1 : lstBasiswert.SelectedIndex = -1
                If Tgl = 0 Then
                    Glvar.EMarkt = Glvar.Bet(Aw)
                    Glvar.EISIN = Glvar.BetISIN(Aw)
                End If
            End If
            Call Close()
        End If
    End Sub

    ''' <summary>
    ''' Runs only once f2ezt has recorded an exchange and a non-zero day. It shows details for the
    ''' first match, or blanks the detail labels when nothing matches.
    ''' </summary>
    Private Sub Penewe()
        If XBGr <> "" And XBhdt <> 0 Then
            Call f2ezt(XBGr, XBhdt)
            Dim Aw As Integer = IxAw(0)
            If Aw >= 0 Then
                Call InfDtAs(Glvar.EFxq, Glvar.EBrse, Hex(Glvar.EHdt), Glvar.BetISIN(Aw))
                Exit Sub
            End If
            F2LSymb.Text = "" : F2LISIN.Text = "" : InfoDet.Text = ""
            LTrnsfm.Text = " -   -   -" : LTrnsfm.ForeColor = Glvar.Vsf
            LEAOpt.Text = " -   -   -"
            LAnzF.Text = " -   -   -"
            LAnzAO.Text = " -   -   -"
            LAnzEO.Text = " -   -   -"
        End If
    End Sub

    Private Sub lstBörse_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstBörse.SelectedIndexChanged
        If lstBörse.SelectedIndex <> -1 Then
            Dim i As Integer = lstBörse.SelectedIndex
            ' Depends on lstBörse rows being in the same order as Glvar.Boegr, as Load builds
            ' them.
            Glvar.EBrse = Glvar.Boegr(i)
            ' The order matters: f2hdt may reset Glvar.EHdt to the exchange's first day, and f2ezt
            ' must then list underlyings for that day.
            Call f2hdt(Glvar.EBrse, Glvar.EHdt)
            Call f2ezt(Glvar.EBrse, Glvar.EHdt)
            ' Setting -1 fires the other lists' handlers. lstBasiswert's handler ignores -1, and
            ' lstHandelstag's handler then only refreshes labels.
            lstHandelstag.SelectedIndex = -1
            lstBasiswert.SelectedIndex = -1
            Call BHM()
            Call LbasFbw("n")
            LMAsw.Text = ""
            Call clrZsztInfo()
        End If
    End Sub
    Private Sub lstBörse_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstBörse.DoubleClick
        Call Close()
    End Sub
    Private Sub lstHandelstag_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstHandelstag.SelectedIndexChanged
        ' alle 3 ausgewählt  ->   close Form
        If lstBasiswert.SelectedIndex = -1 Then
            Dim i As Integer = lstHandelstag.SelectedIndex
            If i <> -1 Then
                ' Row i of lstHandelstag stands for Glvar.Bghdt(i), as f2hdt fills it. HdtV
                ' follows the picked day so that the volatility buttons use it.
                Glvar.EHdt = Glvar.Bghdt(i)
                HdtV = Glvar.Bghdt(i)
                Call f2ezt(Glvar.EBrse, Glvar.EHdt)
            End If
        End If
        ' Clearing the underlying selection before the list is rebuilt for the new day keeps a
        ' stale row from being applied.
        lstBasiswert.SelectedIndex = -1
        Dim A As Integer = lstHandelstag.SelectedIndex
        If A <> -1 Then
            Glvar.EHdt = Glvar.Bghdt(A)
            HdtV = Glvar.Bghdt(A)
            Call f2ezt(Glvar.EBrse, Glvar.EHdt)
        End If
        If lstHandelstag.SelectedIndex <> -1 And lstBörse.SelectedIndex <> -1 And lstBasiswert.SelectedIndex <> -1 Then
            Call Close()
        End If
        Call BHM()
        Call InfDtAs(Glvar.EFxq, Glvar.EBrse, Hex(Glvar.EHdt), Glvar.EISIN)
        Call LbasFbw("n")
    End Sub
    Private Sub lstHandelstag_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstHandelstag.DoubleClick
        Call Close()
    End Sub
    Private Sub lstBasiswert_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles lstBasiswert.SelectedIndexChanged
        Dim i As Integer = lstBasiswert.SelectedIndex
        If i >= 0 Then
            If i >= 0 Then
                ' Converts the visible row to the Glvar.Bet index through IxAw. The row is only
                ' valid for the list f2ezt last built.
                Dim n As Integer = IxAw(i)
                Glvar.EMarkt = Glvar.Bet(n)
                Glvar.EISIN = Glvar.BetISIN(n)
                ' Marks the choice as made by click, so a later Enter in the filter box does not
                ' replace it.
                Tgl = 1
            End If
            Call BHM()
            Call InfDtAs(Glvar.EFxq, Glvar.EBrse, Hex(Glvar.EHdt), Glvar.EISIN)
            Call LbasFbw("n")
        End If
    End Sub
    Private Sub lstBasiswert_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles lstBasiswert.DoubleClick
        Call Close()
    End Sub
    Private Sub frmHandelstag_Close(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.FormClosed
        ' All results of the dialog are applied here, whatever way the form was closed.
        Call LadenDicht()
    End Sub
    Private Sub F2LISIN_DoubleClick(sender As Object, e As EventArgs) Handles F2LISIN.DoubleClick, F2LSymb.DoubleClick, InfoDet.DoubleClick
        Call Close()
    End Sub
    ''' <summary>
    ''' Checks in three stages, with Ben staying "o" until one fails: the exchange has trading days,
    ''' the chosen day is among them, and the day has data and the chosen underlying name. Any
    ''' failure restores the snapshot from Load. Ben turns "e" without a message only when Bgahdt
    ''' answers "No Data".
    ''' </summary>
    Sub LadenDicht()
        Dim Ben As Char = "o"
        Dim bgl As Char
        Dim alterBörse As String = Glvar.EBrse
        Dim alterHdt As Integer = Glvar.EHdt
        Dim alterMarkt As String = Glvar.EMarkt
        Dim alterISIN As String = Glvar.EISIN
        Glvar.Frm2an = "n"
        Dim AntRetg As String = Bgahdt(Glvar.EFxq, alterBörse)
        If AntRetg = "No Data" Then Ben = "e"
        If Ben = "o" Then
            Dim I As Integer = 0
            bgl = "e"
            ' Glvar.Bghdt is scanned up to its 0 terminator. bgl becomes "o" as soon as the old
            ' day is found.
            Do Until Glvar.Bghdt(I) = 0 Or bgl = "o"
                If Glvar.Bghdt(I) = alterHdt Then bgl = "o"
                I += 1
            Loop
            If bgl = "e" Then  '    kein gültiger Handelstag, prüfen beim Start nicht angemeldete Börse oder kein gültiger Handelstag
                Ben = "e"
                Glvar.Msgbtxt = Txta.T_40
                Call StepMsg.StepMsgT()
            End If
        End If
        If Ben = "o" Then
            Dim At As String = Lezt(Glvar.EFxq, alterBörse, alterHdt)
            If At = "No Data" Then
                Ben = "e"
                Glvar.Msgbtxt = Txta.T_50
                Call StepMsg.StepMsgT()
            End If
        End If
        If Ben = "o" Then
            Dim I As Integer = 0
            bgl = "e"
            ' Only the short name in Glvar.Bet is compared, not the ISIN.
            Do Until Glvar.Bet(I) = "" Or bgl = "o"
                If Glvar.Bet(I) = alterMarkt Then bgl = "o"
                I += 1
            Loop
            If bgl = "e" Then  '     BasiswertKurzname unbekannt
                Ben = "e"
                Glvar.Msgbtxt = Txta.T_40
                Call StepMsg.StepMsgT()
            End If
        End If
        If Ben = "e" Then
            Glvar.EBrse = CB : Glvar.EHdt = CH : Glvar.EMarkt = CM : Glvar.EISIN = CI
        End If
        ' MawShdt is called before the no-choice check below, so it runs on every close.
        Dim IvPb As Char = MawShdt()
        ' Closing with no list selection and no Enter choice rolls back to the snapshot, whatever
        ' the handlers wrote into Glvar meanwhile.
        If lstHandelstag.SelectedIndex = -1 And lstBörse.SelectedIndex = -1 And lstBasiswert.SelectedIndex = -1 And RetCl = "" Then
            Glvar.EBrse = CB : Glvar.EHdt = CH : Glvar.EMarkt = CM : Glvar.EISIN = CI
        Else
            ' Any difference from the snapshot clears Glvar.CBaltStO and Glvar.CBaltStB.
            If Glvar.EBrse <> CB Or Glvar.EHdt <> CH Or Glvar.EMarkt <> CM Or Glvar.EISIN <> CI Then
                Glvar.CBaltStO = "" : Glvar.CBaltStB = ""
            End If
            Call TgpNeuRechn(0, 0)   '  tgspkt neu rechnen
            ' The follow-up depends on MawShdt's answer and on what changed. A new market always
            ' leads to DelBov and Agaedef. A new day leads to Agaedef in "Ta" mode, and the
            ' remaining cases lead to AgaedefH. The second group of branches also resets
            ' Glvar.Estepschritt.
            If IvPb = "e" Then
                If CM <> Glvar.EMarkt Then
                    Call NeusynchrBovespa.DelBov()
                    Call Agaedef()
                ElseIf CH <> Glvar.EHdt And Glvar.EGTransform = "Ta" Then
                    Call Agaedef()
                Else
                    Call AgaedefH()
                End If
            Else
                If CM <> Glvar.EMarkt Then
                    Call NeusynchrBovespa.DelBov()
                    Call Agaedef()
                    Glvar.Estepschritt = 0
                ElseIf CH <> Glvar.EHdt And Glvar.EGTransform = "Ta" Then
                    Call NeusynchrBovespa.DelBov()
                    Call Agaedef()
                    Glvar.Estepschritt = 0
                ElseIf CM = Glvar.EMarkt And CH <> Glvar.EHdt And Glvar.EGTransform = "Ti" Then
                    Call NeusynchrBovespa.DelBov()
                    Call AgaedefH()
                    Glvar.Estepschritt = 0
                End If
            End If
        End If
        Dim f As Char = "i"
        ' f becomes "a" if any of slots 1-16 is marked "a" in Glvar.ETra and has an EIV value of
        ' at most 0. In that case a message is shown, AOZIVNb runs, and OPbGr runs for each marked
        ' slot.
        For i As Integer = 1 To 16
            If Glvar.ETra(i) = "a" And Glvar.EIV(i) <= 0 Then f = "a"
        Next
        If f = "a" Then
            Glvar.Msgbtxt = Txta.T_41 : Call StepMsg.StepMsgT()
            Call AOZIVNb(0)
            For i As Integer = 1 To 17
                If Glvar.ETra(i) = "a" Then Call OPbGr(i, "a")
            Next
        End If
        ' Elements 4 and 5 of the array returned by ContBackw are written back as the new ECtBwAEt
        ' and ECtBwAEZi.
        Glvar.ECoBw = ContBackw(Glvar.ECtBwAEt, Glvar.ECtBwAEZi, 0)
        Glvar.ECtBwAEt = Glvar.ECoBw(4) : Glvar.ECtBwAEZi = Glvar.ECoBw(5)
        Call BHM()
        Glvar.EDivVorteil = DivVorteil()
        Glvar.EAuserlb = AusuebErlbns()
        Call Ausg()
        fmStrategie.MrktAuswAnzg.Visible = False : fmStrategie.mrktAuswAnzg1.Visible = False
        ' ORing with &H22 sets bits 1 and 5 and leaves the others as they are; for example 1
        ' becomes &H23.
        Glvar.GrSmARef = Glvar.GrSmARef Or &H22
    End Sub

    ''' <summary>
    ''' Copies elements 0, 1 and 2 of MauswA's result (day, exchange, underlying) into fmStrategie's
    ''' labels, then refreshes the form's own summary.
    ''' </summary>
    Private Sub BHM()
        Dim MW() As String = MauswA(Glvar.EHdt, Glvar.EBrse, Glvar.EMarkt)
        fmStrategie.CKHandelstag.Text = MW(0)
        fmStrategie.CKBoerse.Text = MW(1)
        fmStrategie.CKBasiswert.Text = MW(2)
        Call Mauswahl()
    End Sub

    ''' <summary>
    ''' Three-line summary: exchange, day and market.
    ''' </summary>
    Private Sub Mauswahl()
        Dim S As String = "  " & STSk(Glvar.EBrse, 1) & vbNewLine
        S = S & "  " & DItS(Glvar.EHdt, 5) & vbNewLine
        S = S & "  " & Glvar.EMarkt
        LMAsw.Text = S
        Call Pelito()
    End Sub

    ''' <summary>
    ''' The checks run in order and later ones overwrite earlier ones. "Ta" wins over "STa", and the
    ''' last check relabels the "Ti"/"STi" case once the ISIN differs from the one saved at load.
    ''' </summary>
    Private Sub Pelito()
        If Glvar.EGTransform = "Ti" And Glvar.EGTransfstk = "STi" Then
            LTrnsfm.Text = "No transfrm." : LTrnsfm.ForeColor = Glvar.Vsf
        End If
        If Glvar.EGTransfstk = "STa" Then
            LTrnsfm.Text = "Strike-Transf." : LTrnsfm.ForeColor = Glvar.VHrt1
        End If
        If Glvar.EGTransform = "Ta" Then
            LTrnsfm.Text = "Time/Strike T." : LTrnsfm.ForeColor = Glvar.VHrt1
        End If
        If Glvar.EeaOT = "A" Then
            LEAOpt.Text = "Am.Opt.st.Pr." : LEAOpt.ForeColor = Glvar.Vsf
        Else
            LEAOpt.Text = "Eu.Opt.st.Pr." : LEAOpt.ForeColor = Glvar.Vsf
        End If
        If Glvar.EGTransform = "Ti" And Glvar.EGTransfstk = "STi" And Glvar.EISIN <> CI Then
            LTrnsfm.Text = "Time/Strike T." : LTrnsfm.ForeColor = Glvar.VHrt1
        End If
    End Sub
    ''' <summary>
    ''' Hdts is the hexadecimal date text in YYYYMMDD digits. All labels are cleared first, so a
    ''' result other than "Data" leaves them blank.
    ''' </summary>
    Private Sub InfDtAs(Hpf As String, Bgr As String, Hdts As String, ISIN As String)
        Dim B4 As String
        Call clrZsztInfo()
        ' Reorders the YYYYMMDD digits into DD.MM.YYYY.
        B4 = Mid(Hdts, 7, 2) & "." & Mid(Hdts, 5, 2) & "." & Mid(Hdts, 1, 4)
        F2TbDatI.Text = B4
        Dim IVö() As GSstrukt.IVATMaS = IORtn.IVATMalleSerien(Hpf, Bgr, Hdts, ISIN)
        ' Anzeige IV-Daten aller Ausübungszeitpunkte aller Typen
        lstIVAnzg1.Text = IVö(0).GTxt
        Dim DB As New OTDatabaseT  ' Initialisieren
        Dim Mrktö As GMrkt = GesMrktLadS(Hpf, Bgr, Hdts, ISIN, Glvar.RegKfA)
        Dim Bgl As String = ""
        Dim Bgx As String = ""
        Dim Bezk As String = ""
        Dim Bezl As String = ""
        Dim K As String = ""
        Dim L As String = ""
        F2LSymb.Text = "" : F2LISIN.Text = ""
        ' The warning text appears only when there is no data and Glvar.RegKfA is "D".
        If Mrktö.Erg = "No Data" And Glvar.RegKfA = "D" Then
            InfoDet.ForeColor = Glvar.VHrt1
            InfoDet.Text = Txta.TMaw_5
        Else
            InfoDet.ForeColor = Glvar.Vsf
        End If
        ' For a result that is neither "No Data" nor "Data", Bezk and L stay empty. The counts are
        ' still shown, and the symbol labels are coloured as differing from CI unless CI is also
        ' empty.
        If Mrktö.Erg <> "No Data" Then
            If Mrktö.Erg = "Data" Then
                Bgl = " " & Mrktö.oInfm.UBez : Bgl = KvCsv(Mrktö.ULI.ISIN, Bgl)
                ' Text longer than 30 characters, counting the leading space, is split into
                ' characters 1-28, a new line, and up to 31 further characters. A 40-character
                ' name gives 28 + 12.
                If Len(Bgl) > 30 Then
                    Bgl = Mid(Bgl, 1, 28) & vbNewLine & " " & Mid(Bgl, 29, 31)
                End If
                Bgx = " " & Mrktö.oInfm.USrt
                If Len(Bgx) > 30 Then
                    Bgx = Mid(Bgx, 1, 28) & vbNewLine & " " & Mid(Bgx, 29, 31)
                End If
                Bezk = Bgl & vbNewLine & Bgx
                K = Mrktö.ULI.Symb : L = Mrktö.ULI.ISIN
                F2LSymb.Text = Mid(L, 1, 2) & "  " & K
                F2LISIN.Text = L
            End If
            InfoDet.Text = Bezk
            ' The symbol and ISIN are highlighted when the underlying differs from the one
            ' selected at load.
            If L <> CI Then
                F2LSymb.ForeColor = Glvar.VHrt1
                F2LISIN.ForeColor = Glvar.VHrt1
            Else
                F2LSymb.ForeColor = Glvar.Vsf
                F2LISIN.ForeColor = Glvar.Vsf
            End If
            Dim S As String = ""
            Dim AnzF As Integer = Mrktö.KFt.Length
            ' A single entry with an empty ISIN counts as no futures.
            If AnzF = 1 And Mrktö.KFt(0).ISIN = "" Then AnzF = 0
            ' Counts below 10 get two extra spaces, so "7   Ex.Futures" lines up with "12
            ' Ex.Futures".
            If AnzF < 10 Then S = "  " Else S = ""
            LAnzF.Text = AnzF & S & " Ex.Futures"
            Dim AnzO As Integer = Mrktö.iOpt.Length
            Dim AnzEO As Integer = 0
            Dim AnzAO As Integer = 0
            If AnzO > 0 Then
                For i As Integer = 0 To AnzO - 1
                    ' The 7th character of Dtbl being "A" counts the option as American; anything
                    ' else counts as European.
                    If Mid(Mrktö.iOpt(i).Dtbl, 7, 1) = "A" Then
                        AnzAO += 1
                    Else
                        AnzEO += 1
                    End If
                Next i
            End If
            If AnzAO < 10 Then S = "  " Else S = ""
            LAnzAO.Text = AnzAO & S & " Ex.am.Opt."
            If AnzEO < 10 Then S = "  " Else S = ""
            LAnzEO.Text = AnzEO & S & " Ex.eu.Opt."
            Dim Ubj As String
            Dim Ul As Single = Vals(Mrktö.ABg.ABgl) : Dim DivP As Single
            ' Below 10 the value shows 2 to 4 decimals, from 100000 up none, and in between 2. For
            ' example, 7.5 shows as "7.50", 1234.567 as "1234.57" and 150000 as "150000".
            If Ul < 10 Then Ubj = Format(Ul, "0.00##") Else Ubj = Format(Ul, "0.00")
            If Ul >= 100000 Then Ubj = Format(Ul, "0")
            LUdl.Text = "Udl.: " & Ubj
            LUdl.ForeColor = Glvar.VHrt1
            Dim ADz As Integer = Vali(Mrktö.NDT.AnzDz)
            If ADz > 0 Then
                Dim dv As String = Mrktö.LDv.Dv(0) : Dim dvd As String = Mrktö.LDv.Dt(0)
                ' Annual yield in percent is dividend × payments per year × 100 / underlying
                ' price. A dividend of 0.5 paid 4 times on a price of 50 gives 4.00%.
                Dim Dvi As Single = Vals(dv) : DivP = Dvi * ADz * 100 / Ul
                dvd = Mid(dvd, 7, 2) & "." & Mid(dvd, 5, 2) & "." & Mid(dvd, 1, 4)
                If Dvi > 0 Then
                    LDiv.Visible = True : LDivpa.Visible = True : LDivT.Visible = True
                    LDiv.Text = "Div.: " & dv & "  x " & ADz
                    LDivpa.Text = "Div.p.a. " & Format(DivP, "0.00") & "%"
                    LDivT.Text = "DT " & dvd
                Else
                    LDiv.Visible = False : LDivpa.Visible = False : LDivT.Visible = False
                End If
            Else
                LDiv.Visible = False : LDivpa.Visible = False : LDivT.Visible = False
            End If
            Pelito()
        End If
    End Sub
    Private Sub clrZsztInfo()
        LTrnsfm.Text = ""
        LEAOpt.Text = ""
        LAnzEO.Text = ""
        LAnzAO.Text = ""
        LAnzF.Text = ""
        LUdl.Text = ""
        LDiv.Text = ""
        LDivpa.Text = ""
        LDivT.Text = ""
        lstIVAnzg1.Text = ""
    End Sub
    Private Sub CKSchliessen_Click(sender As Object, e As EventArgs) Handles CKSchliessen.Click
        Call Close()
    End Sub
    Private Sub CKSchliessen_MouseEnter(sender As Object, e As EventArgs) Handles CKSchliessen.MouseEnter
        CKSchliessen.BackgroundImage = My.Resources.C1
    End Sub
    Private Sub CKSchliessen_MouseLeave(sender As Object, e As EventArgs) Handles CKSchliessen.MouseLeave
        CKSchliessen.BackgroundImage = My.Resources.C2
    End Sub
    Private Sub LHelpMa_Click(sender As Object, e As EventArgs) Handles LHelpMa.Click
        Call DirectHelpstX("Marktauswahl.html")
    End Sub
    Private Sub LHelpMa_MouseEnter(sender As Object, e As EventArgs) Handles LHelpMa.MouseEnter
        LHelpMa.Text = "?" & "   " & "HELP"
        LHelpMa.ForeColor = Glvar.VHrt1
    End Sub
    Private Sub LHelpMa_MouseLeave(sender As Object, e As EventArgs) Handles LHelpMa.MouseLeave
        LHelpMa.Text = "?" & "   " & "Help"
        LHelpMa.ForeColor = Glvar.Vsf
    End Sub
    Private Sub F2TbDatI_Click(sender As Object, e As EventArgs) Handles F2TbDatI.Click
        ' Saves the shown date and clears the box for typing, so that a failed entry can show the
        ' old value again.
        AtDt = F2TbDatI.Text
        F2TbDatI.Text = ""
    End Sub
    Private Sub F2TbDatI_KeyDown(sender As Object, e As KeyEventArgs) Handles F2TbDatI.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim ATH As String = F2TbDatI.Text
            ' DtmAw7 must give a positive value for the input to be used. Any other input leaves
            ' the box as typed.
            Dim AtI As Integer = DtmAw7(ATH)
            If AtI > 0 Then
                Try
                    ' HdtV is set before the details are loaded, so that F2LbshvX computes for the
                    ' typed date.
                    HdtV = AtI
                    Call InfDtAs(Glvar.EFxq, Glvar.EBrse, Hex(AtI), Glvar.EISIN)
                    Call LbasFbw("n")
                    Call F2LbshvX()
                Catch ex As Exception
                    F2TbDatI.Text = "(E)  " & AtDt
                End Try
            End If
            ' Keeps the Enter key from reaching the text box.
            e.SuppressKeyPress = True
        End If
    End Sub
    Private Sub F2Lbahv_Click(sender As Object, e As EventArgs) Handles F2Lbahv.Click
        Dim Dtx, vtg, Y As Integer
        Dim vhh As Single = 0
        ' Computes for Glvar.RegaDatum over Glvar.VhistMa days. LbasFbw("a") highlights this
        ' button and records the mode in Glvar.nas, and the result is shown only if it is
        ' positive.
        If HVflg <= 0 Then
            HVflg = 1
            Try
                ' DoEvents runs after HVflg is set, so clicks processed here cannot start a second
                ' calculation.
                System.Windows.Forms.Application.DoEvents()
                Call LbasFbw("a")
                Y = Glvar.VhistMa
                Dtx = frmHistVola.TagD(Glvar.RegaDatum)
                vtg = 0
                vhh = frmHistVola.HistVolaBer(Glvar.VhistMa, Dtx, vtg, 0)
                If vhh > 0 Then
                    F2LbhvErg.Text = Format(vhh, "0.00") & "%"
                End If
            Catch ex As Exception
                Call LbasFbw("n")
            End Try
            HVflg = 0
        End If
    End Sub
    Private Sub F2Lbshv_Click(sender As Object, e As EventArgs) Handles F2Lbshv.Click
        Call F2LbshvX()
    End Sub
    ''' <summary>
    ''' Same calculation as the click above, but for the date in HdtV. The day-count box and the
    ''' date box reuse it.
    ''' </summary>
    Private Sub F2LbshvX()
        Dim Dtx, Y, vtg As Integer
        Dim vhh As Single = 0
        If HVflg <= 0 Then
            HVflg = 1
            Try
                System.Windows.Forms.Application.DoEvents()
                Call LbasFbw("s")
                Dim G As String = F2TbDatI.Text
                Dtx = frmHistVola.TagD(HdtV)
                Y = Glvar.VhistMa
                vtg = 0
                vhh = frmHistVola.HistVolaBer(Y, Dtx, vtg, 0)
                If vhh > 0 Then
                    F2LbhvErg.Text = Format(vhh, "0.00") & "%"
                End If
            Catch ex As Exception
                Call LbasFbw("n")
            End Try
            HVflg = 0
        End If
    End Sub
    Private Sub F2Tbdays_Click(sender As Object, e As EventArgs) Handles F2Tbdays.Click
        F2Tbdays.Text = ""
    End Sub
    Private Sub F2Tbdays_KeyDown(sender As Object, e As KeyEventArgs) Handles F2Tbdays.KeyDown
        Dim DT, Y, Vtg As Integer
        Dim Vhh As Single = 0
        If e.KeyCode = Keys.Enter Then
            Dim N As Integer = Vali(F2Tbdays.Text)
            ' Only 3 to 1000 days are accepted. Any other value, such as 2, puts the old count
            ' back and clears the mode. An accepted value is stored in Glvar.VhistMa and
            ' recalculated in the mode recorded in Glvar.nas, where both "n" and "s" use HdtV.
            If N < 3 Or N > 1000 Then
                F2Tbdays.Text = Format(Glvar.VhistMa, "####")
                Call LbasFbw("n")
            Else
                F2Tbdays.Text = N
                Glvar.VhistMa = N
                If Glvar.nas = "n" Then
                    System.Windows.Forms.Application.DoEvents()
                    Call LbasFbw("s")
                    Y = Glvar.VhistMa
                    DT = frmHistVola.TagD(HdtV)
                    Vtg = 0
                    Vhh = frmHistVola.HistVolaBer(Y, DT, Vtg, 0)
                    If Vhh > 0 Then
                        F2LbhvErg.Text = Format(Vhh, "0.00") & "%"
                    End If
                ElseIf Glvar.nas = "s" Then
                    System.Windows.Forms.Application.DoEvents()
                    Call LbasFbw("s")
                    Y = Glvar.VhistMa
                    DT = frmHistVola.TagD(HdtV)
                    Vtg = 0
                    Vhh = frmHistVola.HistVolaBer(Y, DT, Vtg, 0)
                    If Vhh > 0 Then
                        F2LbhvErg.Text = Format(Vhh, "0.00") & "%"
                    End If
                ElseIf Glvar.nas = "a" Then
                    System.Windows.Forms.Application.DoEvents()
                    Call LbasFbw("a")
                    Y = Glvar.VhistMa
                    DT = frmHistVola.TagD(Glvar.RegaDatum)
                    Vtg = 0
                    Vhh = frmHistVola.HistVolaBer(Glvar.VhistMa, DT, Vtg, 0)
                    If Vhh > 0 Then
                        F2LbhvErg.Text = Format(Vhh, "0.00") & "%"
                    End If
                End If
            End If
            e.SuppressKeyPress = True
            ' Focus moves away from the box so that the next click on it clears it again.
            F2Lbahv.Focus()
        End If
    End Sub
    ''' <summary>
    ''' Mode "n" highlights neither volatility button, "a" highlights F2Lbahv and "s" highlights
    ''' F2Lbshv. Each mode resets the result to "- - -" and stores itself in Glvar.nas, and any
    ''' other character changes nothing.
    ''' </summary>
    Private Sub LbasFbw(nasx As Char)
        If nasx = "n" Then
            F2Lbahv.BackColor = Glvar.VHgFas : F2Lbshv.BackColor = Glvar.VHgFas
            F2Lbahv.ForeColor = Glvar.Vsf : F2Lbshv.ForeColor = Glvar.Vsf : F2LbhvErg.Text = "- - -"
            Glvar.nas = "n"
        End If
        If nasx = "a" Then
            F2Lbahv.BackColor = Glvar.Vhgn : F2Lbshv.BackColor = Glvar.VHgFas
            F2Lbahv.ForeColor = Glvar.Vfbr : F2Lbshv.ForeColor = Glvar.Vsf : F2LbhvErg.Text = "- - -"
            Glvar.nas = "a"
        End If
        If nasx = "s" Then
            F2Lbshv.BackColor = Glvar.Vhgn : F2Lbahv.BackColor = Glvar.VHgFas
            F2Lbshv.ForeColor = Glvar.Vfbr : F2Lbahv.ForeColor = Glvar.Vsf : F2LbhvErg.Text = "- - -"
            Glvar.nas = "s"
        End If
    End Sub

End Class
