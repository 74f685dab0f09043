' Edits one row of the strategy table in a borderless popup placed next to that row of the main
' strategy window. Sondereing copies the row's global arrays into the working ESe variables, and
' Sozas writes those variables into the labels. Each label clears itself on click, and on Enter it
' parses the typed text back into a working variable; invalid input either keeps the previous
' value or falls back to the row's original. SeUebern_Click checks the term, rebuilds the dividend
' schedule, writes everything back into the row, snapshots it with kopieren and starts
' recalculation. SeInsert_Click restores the last snapshot. Sndrngb is "a" while the form is open
' and "n" once it closes.
Imports System.Drawing.Font
Imports System.Drawing.Text


Public Class Sondereingabe

    ''' <summary>
    ''' Screen position computed in Sondereing and only applied in the Load handler, so Sondereing
    ''' must set it before the form is shown.
    ''' </summary>
    Public Ftx, Fty As Integer                                'Left und top von Sondereing
    ''' <summary>
    ''' Row index read at opening; the Enter handlers use it to fall back to the row's original
    ''' values, and accept writes back into it.
    ''' </summary>
    Public Soz As Integer                                     'Sondereingabezeilennr.
    ''' <summary>
    ''' ODtlbl1 is a copy of EODtlbl for the row, whose 7th character holds the A/E style letter.
    ''' UDtlbl1 is a copy of EBDtlbl, whose 3rd character holds the underlying type letter. The
    ''' globals change only on accept.
    ''' </summary>
    Public UDtlbl1, ODtlbl1 As String                         '(neue) anteil.Variable
    ''' <summary>
    ''' Fade-in counter: Load sets it to 1, each tick multiplies it by 1.04 and sets opacity to
    ''' einbl - 1, and any value of 2.9 or more means the fade is finished.
    ''' </summary>
    Private einbl As Single = 0                               'Einblenden Sndrngb
    ''' <summary>
    ''' State of the help toggle: 0 shows the dividend values, 1 shows the placeholder captions.
    ''' </summary>
    Private HlH As Integer = 0                                'Hilfswort
    ''' <summary>
    ''' The bold and regular fonts are swapped on the insert and accept labels as the mouse enters
    ''' and leaves.
    ''' </summary>
    Private fnaB As Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Bold)
    Private fnaR As Font = New Font("Microsoft Sans Serif", 8.25, FontStyle.Regular)

    'Sub neu mit neuer Basis:
    Public Sub Sondereing(ByVal zlnr As Integer)
        Dim Faktx, Fakty As Integer
        Dim fex, fey As Integer
        Dim Ftest As String = "Fehler"

        ' The main window's position is the base for placing the popup beside the chosen row.
        Faktx = fmStrategie.Location.X
        Fakty = fmStrategie.Location.Y
        'Funktionstest
        If (Fakty >= -730 AndAlso Fakty <= 4000 AndAlso Faktx >= -1000 AndAlso Faktx <= 30000) Then Ftest = "o.k."
        ' The check above accepts X from -1000 to 30000 and Y from -730 to 4000; outside those
        ' ranges the base falls back to 50,50, so the popup is placed near the screen corner
        ' instead.
        If Ftest = "Fehler" Then Faktx = 50 : Fakty = 50            '192762 o.ä. Ungültigkeit

        ' Kept so every later handler and the accept step address the same row.
        Soz = zlnr
        '  Übernahme komplette Zeile (zlnr)
        ESeObs = EObs(zlnr)
        ESeOPC = EOPC(zlnr)
        ESeOHdt = EOHdt(zlnr)
        ESeKU = EKU(zlnr)
        ESeVT = EVT(zlnr)
        '
        ESeSt = ESt(zlnr)            'Strike
        ESePr = EPr(zlnr)            'Preis
        ESeKA = EKA(zlnr)            'KontrAnz
        '
        ESelz = 0                    'Laufzeit
        ESeZinsen = EZins(zlnr)      'Zins
        '
        ODtlbl1 = EODtlbl(zlnr)    'Eing.Artvariable aus Zeile
        ' The type letter is the 3rd character of the global EBDtlbl, converted to a Char.
        ESebur1 = CChar(Mid(EBDtlbl, 3, 1))      'seltsamerweise kann man Gleichung aus 177, 10 nicht bilden. Deshalb lieber diesen Umweg über 2 Variable
        ' Type changes made in SeUlTyp_KeyDown go into this copy; EBDtlbl itself is replaced only
        ' in SeUebern_Click.
        UDtlbl1 = EBDtlbl          '(neue) anteil.Variable
        For q = 0 To 5
            'ESeCDiv7 Dividende, ESeCDiv7 Dividendentermin Array das eine erstellen und Array das andere wäre sortieren
            ESeCDiv7(q) = EExD(q)
            ESeCDivT7(q) = EExDD(q)
        Next
        'für Berechnung der Anzahl Dividendenzahlungen
        Dim Az As Integer = 0
        ' Counts the leading positive dividend dates and stops at the first zero or negative one;
        ' dates [d1, d2, 0, d4, 0, 0] give 2.
        For q = 0 To 5
            If EExDD(q) <= 0 Then Exit For
            Az += 1
        Next
        ESeDivAz = Az
        'weitere Variable
        If EExDD(0) > 0 Then
            ' Only the first date is carried into the form; on accept the later dates are
            ' regenerated from this date and the payment count.
            ESeDiTrm = EExDD(0)     'nur ersten Dividendenterm mit Dividendenhöhe übertragen
            ESeDivid = EOdiv(zlnr)     'Betrag für diesen Dividendenetrm
        Else
            ESeDiTrm = 0
            ' The amount is taken from EOdiv even when there is no dividend date.
            ESeDivid = EOdiv(zlnr)
        End If

        ' Labels are filled before Show, so the form never appears with empty captions.
        Sozas()

        fex = 69
        ' Rows are 27 design pixels apart starting at 114, scaled by DPISkF; for row 3 with DPISkF
        ' 1.25, fey = 168, so Fty = Fakty + 210 and Ftx = Faktx + 86.
        fey = 114 + (zlnr - 1) * 27
        Ftx = Faktx + CInt(fex * DPISkF)
        Fty = Fakty + CInt(fey * DPISkF)
        ' The first Show raises Load, which reads Ftx and Fty.
        Me.Show()
    End Sub


    Private Sub Sondereingabe_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Global flag set to "a" while the popup is open and reset to "n" in FormClosing.
        Sndrngb = "a"c                              'sobald sie funktioniert setzen
        Me.TopMost = True
        Me.Left = Ftx
        Me.Top = Fty
        ' Repaints at the new position before the fade starts.
        Me.Refresh()                                'Fensterpos. aktualisieren, da Verschiebung.
        '
        'Einblenden 
        einbl = 1
        ' The form starts fully transparent and the 5 ms timer raises its opacity step by step in
        ' THFSt_Tick.
        THFSt.Interval = 5
        THFSt.Start()
        Me.Opacity() = 0
        '
        'Hilfen
        Dim THSe As New System.Windows.Forms.ToolTip
        ' The tooltip shows after 100 ms and hides after 2.5 s; ShowAlways lets it appear even
        ' when the form is not active.
        THSe.AutoPopDelay = 2500
        THSe.InitialDelay = 100
        THSe.ReshowDelay = 100
        THSe.ShowAlways = True
        '
        THSe.SetToolTip(SeKV, "K: buy - V: sell")
        THSe.SetToolTip(SePC, "C: Call - P: Put")
        THSe.SetToolTip(SeHdt, "Tradingday")
        THSe.SetToolTip(SeKurs, "Price Underlying")
        THSe.SetToolTip(SeVerf, "Expiration Date")
        THSe.SetToolTip(SeStrike, "Strike")
        THSe.SetToolTip(SePraemie, "Option Value")
        THSe.SetToolTip(SeKta, "Number of contracts")
        THSe.SetToolTip(SeDSt, "Dividend amount")
        THSe.SetToolTip(SeDPr, "Date next dividendpayment")
        THSe.SetToolTip(SeUSt, "Number dividendpayments/year")
        THSe.SetToolTip(SeUPr, "A: american style - E: european style")
        ' Multiline tooltip for the type letters; SeUlTyp_KeyDown additionally accepts G and H.
        Dim SThulp As String = "Type of underlying" & vbCrLf & "E: Performance Index" & vbCrLf & "C: Price Index" &
            vbCrLf & "F: Future" & vbCrLf & "A: Stock"
        THSe.SetToolTip(SeUlTyp, SThulp)
        THSe.SetToolTip(SeZins, "Interest Rate in % p.a.")
    End Sub

    Private Sub THFSt_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles THFSt.Tick
        ' After the fade has finished (einbl = 3.5), any further tick does nothing.
        If einbl >= 2.9 Then Return
        ' Once einbl reaches 2, the opacity is set to exactly 1 and the timer stops; 3.5 marks the
        ' fade as done.
        If einbl >= 2 And einbl < 2.9 Then
            Me.Opacity = 1
            einbl = 3.5
            THFSt.Interval = 10000
            THFSt.Stop()
            Return
        End If

        ' Growing by 4% per tick takes 18 ticks to go from 1 past 2 (1.04^17 ≈ 1.948, 1.04^18 ≈
        ' 2.026), so opacity rises 0.04, 0.0816, … toward 1.
        einbl = einbl * 1.04F
        Me.Opacity = einbl - 1
        THFSt.Interval = 5
    End Sub

    Private Sub Sondereingabe_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Clears the open flag however the form is closed.
        Sndrngb = "n"c
    End Sub

    ''' <summary>
    ''' Minimizing switches to a tool-window border; a normal or maximized state is forced back to
    ''' Normal with no border, so the popup cannot stay maximized.
    ''' </summary>
    Private Sub fmStrategie_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = FormBorderStyle.FixedToolWindow
            Return
        End If
        If Me.WindowState = FormWindowState.Normal Or Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
            Me.FormBorderStyle = FormBorderStyle.None
        End If
    End Sub
    'Sub hier

    Private Sub Sozas()
        '   Eingabefeldbeschriftung auswechseln
        Dim Sthlp As String = ""
        'K/V:
        If ESeObs = "b" Then SeKV.Text = "K" Else SeKV.Text = "V"
        'CoP:
        If ESeOPC = "P" Then SePC.Text = "P" Else SePC.Text = "C"
        '
        SeHdt.Text = DItS(ESeOHdt, 5)
        ' Sozas rewrites every label from the working variables. Each handler calls it after a
        ' change, which also replaces any text typed but not confirmed with Enter.
        SeKurs.Text = Format(ESeKU, "0.00")
        SeVerf.Text = DItS(ESeVT, 5)
        ' Strikes below 1000 show two decimals; from 1000 on, trailing zeros are dropped: 95.5 →
        ' "95.50", 1250.5 → "1250.5", 1250 → "1250".
        If ESeSt < 1000 Then Sthlp = Format(ESeSt, "0.00") Else Sthlp = Format(ESeSt, "0.##")
        SeStrike.Text = Sthlp
        ' Premiums of 1000 or more are rounded to whole numbers, so 1234.56 shows as "1235".
        If ESePr < 1000 Then Sthlp = Format(ESePr, "0.00") Else Sthlp = Format(ESePr, "0")
        SePraemie.Text = Sthlp
        SeKta.Text = Format(ESeKA, "0")
        '
        If ESeDivid = 0 Then SeDSt.Text = "Divid." Else SeDSt.Text = Format(ESeDivid, "0.00")
        If ESeDiTrm = 0 Then SeDPr.Text = "Dv.Dt." Else SeDPr.Text = DItS(ESeDiTrm, 5)
        If ESeDivAz = 0 Then SeUSt.Text = "Dv.Nr." Else SeUSt.Text = Format(ESeDivAz, "0")
        'weitere
        'Am/Eur
        SeUPr.Text = Mid(ODtlbl1, 7, 1) & " .Opt."
        SeZins.Text = Format(ESeZinsen, "0.00")
        ' Shows the type letter at position 3 of UDtlbl1.
        SeUlTyp.Text = "Typ " & Mid(UDtlbl1, 3, 1)
        ' Captions with a leading space are the idle state; the hover handlers remove the space
        ' and switch to bold.
        SeInsert.Text = " insert"
        SeUebern.Text = " accept"
    End Sub

    Private Sub ESeHlp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ESeHlp.Click
        'Hilfswörter komplett ein -oder ausblenden
        If HlH = 0 Then
            HlH = 1
            SeDSt.Text = "Divid." : SeDPr.Text = "Dv.Dt." : SeUSt.Text = "Dv.Nr."
        Else : HlH = 0 : Sozas()
        End If
    End Sub

    ''' <summary>
    ''' Parses a field into a Single and accepts it only within [ug, og] with a tolerance of 0.0001.
    ''' Otherwise it shows message TSe_20 and returns -1, which callers reject with their "&gt;= 0"
    ''' checks. With og = 50, "50.00005" passes and "50.001" fails.
    ''' </summary>
    Private Function EgSI(ByVal Zl As String, ug As Single, og As Single) As Single
        'Eingabefeld auf Single überprüfen
        Dim Brg As Single
        Dim Fehl As Boolean = False
        ' Empty input is flagged, but parsing still runs; the parsed value is then ignored because
        ' Fehl is set.
        If Zl = "" Then Fehl = True
        Dim Zl2 As String = Eingabezahltolerant(Zl)     'z.B. , und . machen nix, Leertasten raus
        If Zl2 = "" Then Fehl = True
        Dim pok As Single = Vals(Zl2)
        If Fehl = False And pok >= ug - 0.0001 And pok <= og + 0.0001 Then
            Brg = pok
        Else
            Glvar.Msgbtxt = Txta.TSe_20
            StepMsg.StepMsgT()
            Brg = -1
        End If
        Return Brg
    End Function

    '
    'Labels:
    Private Sub SeInsert_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles SeInsert.MouseEnter
        ' The hover styling only changes the caption and font; clicking the label does the work.
        SeInsert.Text() = "insert"
        SeInsert.Font = fnaB
    End Sub

    Private Sub SeInsert_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SeInsert.MouseLeave
        SeInsert.Font = fnaR
        SeInsert.Text() = " insert"
    End Sub

    Private Sub SeUebern_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles SeUebern.MouseEnter
        SeUebern.Text = "accept"
        SeUebern.Font = fnaB
    End Sub

    Private Sub SeUebern_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles SeUebern.MouseLeave
        SeUebern.Font = fnaR
        SeUebern.Text = " accept"
    End Sub

    Private Sub CKSchliessen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CKSchliessen.Click
        ' Closing with this button snapshots the current working values via kopieren, even though
        ' they were not accepted into the row, so insert can bring them back later.
        kopieren()
        Me.Close()
    End Sub
    Private Sub CKSchliessen_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CKSchliessen.MouseEnter
        ' Swaps the button image on hover.
        CKSchliessen.BackgroundImage() = My.Resources.C1F5
    End Sub

    Private Sub CKSchliessen_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CKSchliessen.MouseLeave
        CKSchliessen.BackgroundImage() = My.Resources.C2F5
    End Sub


    Private Sub SeKV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SeKV.Click
        'Sondereing
        If ESeObs = "b" Then ESeObs = "s"c Else ESeObs = "b"c
        Sozas()
    End Sub

    Private Sub SePC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SePC.Click
        'Sondereing
        If ESeOPC = "P" Then ESeOPC = "C"c Else ESeOPC = "P"c
        Sozas()
    End Sub

    Private Sub SeHdt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SeHdt.Click
        ' Clicking clears the field for a fresh entry; nothing changes until Enter is pressed.
        SeHdt.Text = ""
    End Sub
    Private Sub SeHdt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SeHdt.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            ' DtmAw7 turns the text into the integer date form; a result of 0 or less leaves the
            ' date unchanged, and Sozas then shows the old date again.
            Dim Zl As Integer = DtmAw7(SeHdt.Text)
            If Zl > 0 Then ESeOHdt = Zl
            Sozas()
            ' Swallows the Enter key so the control does not process it further.
            e.SuppressKeyPress = True
        End If
    End Sub


    Private Sub SeKurs_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SeKurs.Click
        SeKurs.Text = ""
    End Sub


    Private Sub SeKurs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SeKurs.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            ' Valid range is 0.01 to 300000. On failure the price reverts to the row's original
            ' EKU(Soz), not to an earlier edit: if it was edited to 101.5 and then given bad
            ' input, it returns to the opening value.
            Dim Zl As Single = EgSI(SeKurs.Text, 0.01, 300000)
            If Zl >= 0.001 Then
                ESeKU = Zl
            Else
                ESeKU = EKU(Soz)            'Urwert, nichts geändert
            End If
            Sozas()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub SeVerf_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SeVerf.Click
        SeVerf.Text = ""
    End Sub
    Private Sub SeVerf_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SeVerf.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            Dim Zl As Integer = DtmAw7(SeVerf.Text)
            If Zl > 0 Then ESeVT = Zl
            Sozas()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub SeStrike_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SeStrike.Click
        SeStrike.Text = ""
    End Sub

    Private Sub SeStrike_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SeStrike.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            ' On failure EgSI returns -1, so the strike reverts to the row's original ESt(Soz).
            Dim Zl As Single = EgSI(SeStrike.Text, 1, 100000)
            If Zl >= 0.0 Then
                ESeSt = Zl
            Else
                ESeSt = ESt(Soz)  'Urwert, sonst greift bei der überprüfung der INT dann im Fehlerfall nicht
            End If
            '    wenn ESt ins selbe Sub eingearbeitet wird , Urwert gleich ok
            Sozas()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub SePraemie_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SePraemie.Click
        SePraemie.Text = ""
    End Sub
    Private Sub SePraemie_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SePraemie.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            ' Premium range is 0.01 to 100000; bad input restores the row's original EPr(Soz).
            Dim Zl As Single = EgSI(SePraemie.Text, 0.01, 100000)
            If Zl >= 0 Then
                ESePr = Zl
            Else
                ESePr = EPr(Soz)        'Urwert
            End If
            Sozas()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub SeKta_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SeKta.Click
        SeKta.Text = ""
    End Sub
    Private Sub SeKta_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SeKta.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            ' CInt rounds to even, so 2.5 → 2 and 3.5 → 4. On failure -1 stays negative, and the
            ' previous count is kept rather than the original.
            Dim Zl As Integer = CInt(EgSI(SeKta.Text, 1, 10000))
            If Zl >= 0 Then ESeKA = Zl
            Sozas()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub SeDSt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SeDSt.Click
        'Sondereing
        SeDSt.Text = ""
    End Sub
    Private Sub SeDSt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SeDSt.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            ' 0 is a valid amount and makes Sozas show the "Divid." placeholder.
            Dim Zl As Single = EgSI(SeDSt.Text, 0, 10000)
            If Zl >= 0 Then ESeDivid = Zl
            Sozas()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub SeDPr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SeDPr.Click
        'Sondereing
        SeDPr.Text = ""
    End Sub
    Private Sub SeDPr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SeDPr.KeyDown
        If (e.KeyCode = Keys.Enter) Then

            Dim athlp As String = Trim(SeDPr.Text)
            ' Blank input or "0" removes the dividend date.
            If athlp = "" Or athlp = "0" Then
                'leere Eingabe = 0
                ESeDiTrm = 0
                Sozas()
                e.SuppressKeyPress = True
                Return
            End If
            '
            Dim Zl As Integer = DtmAw7(SeDPr.Text)
            If Zl >= 0 Then ESeDiTrm = Zl
            Sozas()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub SeUSt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SeUSt.Click
        'Sondereing
        SeUSt.Text = ""
    End Sub
    Private Sub SeUSt_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SeUSt.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            ' Allows 0 to 4 payments per year; 3.5 becomes 4, while 4.6 fails the range check and
            ' keeps the old count.
            Dim Zl As Integer = CInt(EgSI(SeUSt.Text, 0, 4))
            If Zl >= 0 Then ESeDivAz = Zl
            Sozas()
            e.SuppressKeyPress = True
        End If
    End Sub


    Private Sub SeUPr_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SeUPr.Click
        'Sondereing
        Dim eintest As String = Mid(ODtlbl1, 7, 1)       'Sondereingabespeicher
        Dim Zlhlp As String = Mid(ODtlbl1, 1, 6)
        Dim Endhlp As String = Mid(ODtlbl1, 8, 3)
        If eintest = "E" Then
            ODtlbl1 = Zlhlp & "A" & Endhlp
        Else
            ODtlbl1 = Zlhlp & "E" & Endhlp
        End If
        Sozas()
    End Sub

    Private Sub SeZins_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SeZins.Click
        SeZins.Text = ""
    End Sub
    Private Sub SeZins_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SeZins.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            ' Interest rate is accepted from 0 to 50 percent.
            Dim Zl As Single = EgSI(SeZins.Text, 0, 50)
            If Zl >= 0 Then ESeZinsen = Zl
            Sozas()
            e.SuppressKeyPress = True
        End If
    End Sub

    Private Sub SeUlTyp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SeUlTyp.Click
        SeUlTyp.Text = ""
    End Sub
    Private Sub SeUlTyp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SeUlTyp.KeyDown
        If (e.KeyCode = Keys.Enter) Then
            '
            Dim Zl As String = Trim(UCase(SeUlTyp.Text))
            ' Each accepted letter maps to a fixed 10-character code with the letter at position 3
            ' and "0" (A, C, E) or "1" (F, G, H) at position 9. Any other input shows TSe_80 and
            ' keeps UDtlbl1 unchanged.
            If Zl = "A" Or Zl = "C" Or Zl = "E" Or Zl = "F" Or Zl = "G" Or Zl = "H" Then
                'UlTyp an richtiger Wertstelle  
                If Zl = "A" Then UDtlbl1 = "DEA_____0A"
                If Zl = "C" Then UDtlbl1 = "DEC_____0A"
                If Zl = "E" Then UDtlbl1 = "DEE_____0A"
                If Zl = "F" Then UDtlbl1 = "DEF_____1A"
                If Zl = "G" Then UDtlbl1 = "DEG_____1A"
                If Zl = "H" Then UDtlbl1 = "DEH_____1A"
            Else
                Glvar.Msgbtxt = Txta.Tse_80
                StepMsg.StepMsgT()
            End If
            Sozas()
            e.SuppressKeyPress = True
        End If
    End Sub


    Private Sub SeInsert_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SeInsert.Click
        '   ESweSoinsert
        ESeObs = ESeCObs
        ESeOPC = ESeCOPC
        ESeOHdt = ESeCOHdt
        ESeKU = ESeCKU
        ESeVT = ESeCVT
        ESeSt = ESeCSt
        ESePr = ESeCPr
        ESeKA = ESeCKA
        ESelz = ESeClz
        ESeZinsen = ESeCZinsen
        ESebur1 = ESeCbur1
        ESeDivid = ESeCDivid
        ESeDiTrm = ESeCDiTrm
        ESeDivAz = ESeCDivAz
        For q = 0 To 5
            EExD(q) = ESeCDiv7(q)
            EExDD(q) = ESeCDivT7(q)
        Next
        Sozas()


    End Sub

    ''' <summary>
    ''' Copies all working values and the global dividend arrays into the ESeC snapshot that
    ''' SeInsert_Click reads back; the returned "o.k." is constant and callers ignore it.
    ''' </summary>
    Private Function kopieren() As String
        '  Temp kopieren
        ESeCObs = ESeObs
        ESeCOPC = ESeOPC
        ESeCOHdt = ESeOHdt
        ESeCKU = ESeKU
        ESeCVT = ESeVT
        ESeCSt = ESeSt
        ESeCPr = ESePr
        ESeCKA = ESeKA
        ESeClz = ESelz
        ESeCZinsen = ESeZinsen
        ESeCbur1 = ESebur1
        ESeCDivid = ESeDivid
        ESeCDiTrm = ESeDiTrm
        ESeCDivAz = ESeDivAz
        For q = 0 To 5
            ESeCDiv7(q) = EExD(q)
            ESeCDivT7(q) = EExDD(q)
        Next

        Return "o.k."
    End Function

    '' end subs

    Private Sub SeUebern_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SeUebern.Click
        '   Sondereingabe : abspeichern
        Dim Laufz As Integer = Dtdf(ESeOHdt, ESeVT)
        ' Laufz is the Dtdf result for trading day to expiry. A negative value or one above 3650
        ' shows a message and returns with nothing written, so the form stays open. A term of 30
        ' days is stored as 30.
        If Laufz < 0 Then                   'Verfallstag < Handelstag muss raus
            Glvar.Msgbtxt = Txta.TSe_30
            StepMsg.StepMsgT()
            Return
        ElseIf Laufz > 3650 Then        'Laufzeit < 10 Jahre
            Glvar.Msgbtxt = Txta.TSe_40
            StepMsg.StepMsgT()
            Return
        End If
        ESelz = Laufz
        '
        For q = 0 To 5
            ' All six global dividend slots are cleared before the schedule is rebuilt for the
            ' type below.
            EExDD(q) = 0
            EExD(q) = 0
        Next
        'Dividende abarbeiten
        Dim TY7 As String = Mid(UDtlbl1, 3, 1)
        ' The type letter at position 3 decides the dividends. E, F, G and H drop all dividend
        ' data, C keeps only the amount, and A builds a schedule; any other letter leaves the
        ' working fields as they are.
        If TY7 = "E" Then
            ESeDivid = 0
            ESeDiTrm = 0
            ESeDivAz = 0
        ElseIf TY7 = "C" Then
            ESeDiTrm = 0
            ESeDivAz = 0
        ElseIf TY7 = "F" Or TY7 = "G" Or TY7 = "H" Then
            ESeDivid = 0
            ESeDiTrm = 0
            ESeDivAz = 0
        ElseIf TY7 = "A" Then
            ' For type A, no date means no dividend, so the amount is cleared as well.
            If ESeDiTrm = 0 Then
                'bei leere Eingabe wird auf 0 gesetzt
                ESeDivid = 0
                ESeDiTrm = 0
            Else
                ' A date with a count of 0 is treated as one payment. Counts 2, 3 and 4 add
                ' payments at DtneE offsets 183; 122/244; and 91/182/273, each with the same
                ' amount. A count above 4 matches no branch and leaves all slots zero.
                If ESeDivAz = 0 Then ESeDivAz = 1
                If ESeDivAz = 1 Then
                    EExDD(0) = ESeDiTrm
                    EExD(0) = ESeDivid
                ElseIf ESeDivAz = 2 Then
                    EExDD(0) = ESeDiTrm
                    EExD(0) = ESeDivid
                    Dim t2 As Integer = DtneE(ESeDiTrm, 183)
                    EExDD(1) = t2
                    EExD(1) = ESeDivid
                ElseIf ESeDivAz = 3 Then
                    EExDD(0) = ESeDiTrm
                    EExD(0) = ESeDivid
                    Dim t2 As Integer = DtneE(ESeDiTrm, 122)
                    EExDD(1) = t2
                    EExD(1) = ESeDivid
                    Dim t3 As Integer = DtneE(ESeDiTrm, 244)
                    EExDD(2) = t3
                    EExD(2) = ESeDivid
                ElseIf ESeDivAz = 4 Then
                    EExDD(0) = ESeDiTrm
                    EExD(0) = ESeDivid
                    Dim t2 As Integer = DtneE(ESeDiTrm, 91)
                    EExDD(1) = t2
                    EExD(1) = ESeDivid
                    Dim t3 As Integer = DtneE(ESeDiTrm, 182)
                    EExDD(2) = t3
                    EExD(2) = ESeDivid
                    Dim t4 As Integer = DtneE(ESeDiTrm, 273)
                    EExDD(3) = t4
                    EExD(3) = ESeDivid
                End If
            End If
        End If
        'weitere Variable
        'atl land für Zeile(Global) überschreiben.
        'Dividendensätze in eins geschrieben -> EODiv(ac) als einziger Task
        EOdiv(Soz) = ESeDivid            'Betrag für diesen Dividendenterm und Abruf sobald Funktion mit NW fährt
        EBDtlbl = UDtlbl1     '(xyz....)  Global zur Anteil. 6,1
        'ODtlbl1 in EODtlbl eintragen   können nur max.3Stellen sein: hier reinschreiben
        Dim thlp As String = Mid(UDtlbl1, 3, 1)
        ' Writes the type letter into position 3 of ODtlbl1 and keeps characters 1–2 and 4–10; for
        ' UDtlbl1 = "DEF_____1A", position 3 becomes "F".
        ODtlbl1 = Mid(ODtlbl1, 1, 2) & thlp & Mid(ODtlbl1, 4, 7)
        EODtlbl(Soz) = ODtlbl1
        '      die Sonderzellen Global füllen:
        EObs(Soz) = ESeObs
        EOPC(Soz) = ESeOPC
        EOHdt(Soz) = ESeOHdt
        EKU(Soz) = ESeKU
        EVT(Soz) = ESeVT
        '
        ESt(Soz) = ESeSt            'Strike
        EPr(Soz) = ESePr            'Preis
        EKA(Soz) = ESeKA            'KontrAnz
        '
        ELz(Soz) = ESelz            'Laufzeit
        EZins(Soz) = ESeZinsen      'Zins
        '
        ESebur1 = CChar(thlp)
        EBUr1 = ESebur1
        'Daten für die Sondereingabe kopieren
        kopieren()
        'Strukturen fuellen
        GSstrukt.OPbIV(Soz)
        GSstrukt.OPbGr(Soz, "a"c)
        AGIT.GesPoGr()
        AGIT.EwritesS("")
        Ausgabe.Ausg()
        '   Hautausfenster verstecken
        Me.Close()

    End Sub

End Class
