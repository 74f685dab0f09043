' Event handlers for the strategy form feed typed or picked values into the rest of the program
' through Eingb.Eingabe, passing a kind letter ("K" or "B"), an index, a field name, a value and
' an extra tag. Each entry that goes through then ORs bits into GrSmARef: &H21 sets bits 0 and 5,
' &H22 bits 1 and 5, &H12 bits 1 and 4. Nothing here clears them, so they add up until other code
' resets them. The "B" controls come in pairs for index 1 and 2, and the second one is locked
' whenever EAuserlb = 1 and EAusuebg = 1. Option Strict Off lets every handler read sender.name by
' late binding to find which control raised the event.
Option Strict Off
Option Explicit On


Partial Public Class fmStrategie
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sixteen COLfzt boxes share this handler, which blanks only the box that was pressed so a new
    ''' value can be typed. When Glvar.Sht is "i" no box is cleared.
    ''' </summary>
    Private Sub COLfzt1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COLfzt1.MouseDown, COLfzt2.MouseDown, COLfzt5.MouseDown, COLfzt4.MouseDown, COLfzt3.MouseDown, COLfzt8.MouseDown, COLfzt7.MouseDown, COLfzt6.MouseDown, COLfzt15.MouseDown, COLfzt14.MouseDown, COLfzt13.MouseDown, COLfzt12.MouseDown, COLfzt11.MouseDown, COLfzt10.MouseDown, COLfzt9.MouseDown, COLfzt16.MouseDown
        If (Glvar.Sht = "i") Then Exit Sub
        ' Late-bound Name lookup on an Object sender; it compiles only because Option Strict is
        ' Off.
        Dim xRef As String = sender.name.ToString
		If xRef = "COLfzt1" Then COLfzt1.Text = ""
		If xRef = "COLfzt2" Then COLfzt2.Text = ""
		If xRef = "COLfzt3" Then COLfzt3.Text = ""
		If xRef = "COLfzt4" Then COLfzt4.Text = ""
		If xRef = "COLfzt5" Then COLfzt5.Text = ""
		If xRef = "COLfzt6" Then COLfzt6.Text = ""
		If xRef = "COLfzt7" Then COLfzt7.Text = ""
		If xRef = "COLfzt8" Then COLfzt8.Text = ""
		If xRef = "COLfzt9" Then COLfzt9.Text = ""
		If xRef = "COLfzt10" Then COLfzt10.Text = ""
		If xRef = "COLfzt11" Then COLfzt11.Text = ""
		If xRef = "COLfzt12" Then COLfzt12.Text = ""
		If xRef = "COLfzt13" Then COLfzt13.Text = ""
		If xRef = "COLfzt14" Then COLfzt14.Text = ""
		If xRef = "COLfzt15" Then COLfzt15.Text = ""
		If xRef = "COLfzt16" Then COLfzt16.Text = ""
	End Sub

    ''' <summary>
    ''' Works like the COLfzt handler for the sixteen COIV boxes, with the same Glvar.Sht = "i"
    ''' guard.
    ''' </summary>
    Private Sub COIV1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COIV1.MouseDown, COIV2.MouseDown, COIV5.MouseDown, COIV4.MouseDown, COIV3.MouseDown, COIV8.MouseDown, COIV7.MouseDown, COIV6.MouseDown, COIV15.MouseDown, COIV14.MouseDown, COIV13.MouseDown, COIV12.MouseDown, COIV11.MouseDown, COIV10.MouseDown, COIV9.MouseDown, COIV16.MouseDown
        If (Glvar.Sht = "i") Then Exit Sub
        Dim xRef As String = sender.name.ToString
		If xRef = "COIV1" Then COIV1.Text = ""
		If xRef = "COIV2" Then COIV2.Text = ""
		If xRef = "COIV3" Then COIV3.Text = ""
		If xRef = "COIV4" Then COIV4.Text = ""
		If xRef = "COIV5" Then COIV5.Text = ""
		If xRef = "COIV6" Then COIV6.Text = ""
		If xRef = "COIV7" Then COIV7.Text = ""
		If xRef = "COIV8" Then COIV8.Text = ""
		If xRef = "COIV9" Then COIV9.Text = ""
		If xRef = "COIV10" Then COIV10.Text = ""
		If xRef = "COIV11" Then COIV11.Text = ""
		If xRef = "COIV12" Then COIV12.Text = ""
		If xRef = "COIV13" Then COIV13.Text = ""
		If xRef = "COIV14" Then COIV14.Text = ""
		If xRef = "COIV15" Then COIV15.Text = ""
		If xRef = "COIV16" Then COIV16.Text = ""
	End Sub

    ''' <summary>
    ''' RWZinsCoC runs first so the ReadOnly state matches the current globals. The same lock test
    ''' is then repeated so that a locked COZins box keeps its text instead of being blanked.
    ''' </summary>
    Private Sub COZins1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles COZins1.MouseDown, COZins2.MouseDown, COZins5.MouseDown, COZins4.MouseDown, COZins3.MouseDown, COZins8.MouseDown, COZins7.MouseDown, COZins6.MouseDown, COZins15.MouseDown, COZins14.MouseDown, COZins13.MouseDown, COZins12.MouseDown, COZins11.MouseDown, COZins10.MouseDown, COZins9.MouseDown, COZins16.MouseDown
        If (Glvar.Sht = "i") Then Exit Sub
        RWZinsCoC()
		' And is not short-circuit, so both globals are always read; the condition must stay
		' identical to the one in RWZinsCoC.
		If Glvar.ECoBw(0) = 1 And Glvar.ECoc = 0 Then Exit Sub
        Dim xRef As String = sender.name.ToString
		If xRef = "COZins1" Then COZins1.Text = ""
		If xRef = "COZins2" Then COZins2.Text = ""
		If xRef = "COZins3" Then COZins3.Text = ""
		If xRef = "COZins4" Then COZins4.Text = ""
		If xRef = "COZins5" Then COZins5.Text = ""
		If xRef = "COZins6" Then COZins6.Text = ""
		If xRef = "COZins7" Then COZins7.Text = ""
		If xRef = "COZins8" Then COZins8.Text = ""
		If xRef = "COZins9" Then COZins9.Text = ""
		If xRef = "COZins10" Then COZins10.Text = ""
		If xRef = "COZins11" Then COZins11.Text = ""
		If xRef = "COZins12" Then COZins12.Text = ""
		If xRef = "COZins13" Then COZins13.Text = ""
		If xRef = "COZins14" Then COZins14.Text = ""
		If xRef = "COZins15" Then COZins15.Text = ""
		If xRef = "COZins16" Then COZins16.Text = ""
	End Sub

	''' <summary>
	''' Applies one flag to all sixteen COZins boxes: they are read-only only when ECoBw(0) is 1 and
	''' ECoc is 0, and editable in every other case. Because it is called on each press, a change to
	''' those globals takes effect at the next click.
	''' </summary>
	Private Sub RWZinsCoC()
        Dim ReadOnlyCon As Boolean = False
        If Glvar.ECoBw(0) = 1 And Glvar.ECoc = 0 Then ReadOnlyCon = True
		COZins1.ReadOnly = ReadOnlyCon
		COZins2.ReadOnly = ReadOnlyCon
		COZins3.ReadOnly = ReadOnlyCon
		COZins4.ReadOnly = ReadOnlyCon
		COZins5.ReadOnly = ReadOnlyCon
		COZins6.ReadOnly = ReadOnlyCon
		COZins7.ReadOnly = ReadOnlyCon
		COZins8.ReadOnly = ReadOnlyCon
		COZins9.ReadOnly = ReadOnlyCon
		COZins10.ReadOnly = ReadOnlyCon
		COZins11.ReadOnly = ReadOnlyCon
		COZins12.ReadOnly = ReadOnlyCon
		COZins13.ReadOnly = ReadOnlyCon
		COZins14.ReadOnly = ReadOnlyCon
		COZins15.ReadOnly = ReadOnlyCon
		COZins16.ReadOnly = ReadOnlyCon
	End Sub

    ''' <summary>
    ''' Rebuilds the drop-down on every press, so it reflects the current ETra and EObs arrays. It
    ''' starts with the "  -" entry and then lists each position 1 to 16 where ETra is "a" and EObs
    ''' is "s".
    ''' </summary>
    Private Sub CAusuebng_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CAusuebng.MouseDown
        Dim s As String = "  -"
        Dim i As Integer = 0
        CAusuebng.Items.Clear()
        CAusuebng.Items.Add(s)
        For i = 1 To 16
            If ETra(i) = "a" And EObs(i) = "s" Then
                ' Implicit Integer-to-String conversion, allowed by Option Strict Off.
                s = i
                ' Pads one-digit numbers so the list lines up: 7 becomes " 7" and 12 stays "12".
                If i < 10 Then s = " " & s
                CAusuebng.Items.Add(s)
            End If
        Next
    End Sub

    ''' <summary>
    ''' When ESeSe is "a" the selection is ignored. Otherwise the picked text is trimmed, "-"
    ''' becomes "0", and IORtn.Vali turns it into the position number. Picking " 7" gives "7", so 7
    ''' is passed with the "Pos" tag.
    ''' </summary>
    Private Sub CAusuebng_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CAusuebng.SelectedIndexChanged
        Dim xRef As String = sender.name.ToString
        If xRef <> "CAusuebng" Then Exit Sub
        If ESeSe = "a" Then Exit Sub
        Dim s As String = Trim(CAusuebng.Text)
        If s = "-" Then s = "0"
        Dim vl As Integer = IORtn.Vali(s)
        Eingb.Eingabe("K", vl, "Ausuebung", " ", "Pos")
        GrSmARef = GrSmARef Or &H12
    End Sub

    ''' <summary>
    ''' Only Enter is acted on. The chosen position is checked again against ETra and EObs, so a
    ''' number typed into the combo that is not a listed position falls back to 0. The date text is
    ''' then normalised and sent with the "Datum" tag.
    ''' </summary>
    Private Sub TAusuebng_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TAusuebng.KeyDown
        If (ESeSe = "a") Then Exit Sub
        Dim wt, il, iu As Integer
        Dim xRef As String = sender.name.ToString
        Dim ds As String
        If e.KeyCode = Keys.Enter Then
            Dim sw As String = Trim(CAusuebng.Text)
            If sw = "-" Then sw = "0"
            wt = IORtn.Vali(sw)
            iu = 0
            For il = 1 To 16
                If wt = il And ETra(il) = "a" And EObs(il) = "s" Then
                    iu = 1
                    Exit For
                End If
            Next
            ' iu stays 0 unless the loop found a matching qualifying position.
            If iu = 0 Then wt = 0

            ds = TAusuebng.Text
            ' An empty box is sent as "0"; the numeric 0 is converted to a string implicitly.
            If ds = "" Then ds = 0
            ds = Trim(ds)
            ' Normalisation trace: "12, 3/24" loses its spaces to become "12,3/24". The comma is
            ' then replaced to give "12.3/24", and the slash to give "12.3.24".
            ds = Replace(ds, " ", "")
            ds = Replace(ds, ",", ".")
            ds = Replace(ds, "/", ".")

            If xRef = "TAusuebng" Then
                Eingb.Eingabe("K", wt, "Ausuebung", ds, "Datum")
            End If
            ' Stops the Enter key from reaching the text box after it has been handled.
            e.SuppressKeyPress = True
            GrSmARef = GrSmARef Or &H22
        End If
    End Sub

    ''' <summary>
    ''' Resets the date: shows the "dd.mm.yy" hint and sends position 0 with date "0".
    ''' </summary>
    Private Sub TAusuebng_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TAusuebng.DoubleClick
        TAusuebng.Text = "dd.mm.yy"
        Eingb.Eingabe("K", 0, "Ausuebung", "0", "Datum")
    End Sub

    ''' <summary>
    ''' Clears the box for typing. A double-click raises Click first, so the hint written by the
    ''' DoubleClick handler is what stays visible.
    ''' </summary>
    Private Sub TAusuebng_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles TAusuebng.Click
        TAusuebng.Text = ""
    End Sub

    ''' <summary>
    ''' Records which of the two trade buttons was used. It then sets EkOa from IORtn.OUBK(): "e"
    ''' when that returns "K", "o" for any other result.
    ''' </summary>
    Private Sub CBTrade1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBTrade2.Click, CBTrade1.Click
        Dim xRef As String = sender.name.ToString
        If xRef = "CBTrade1" Then Eingb.Eingabe("B", 1, "Trade", " ", "")
        If xRef = "CBTrade2" Then Eingb.Eingabe("B", 2, "Trade", " ", "")
        GrSmARef = GrSmARef Or &H21

        If IORtn.OUBK() = "K" Then
            EkOa = "e"
        Else
            EkOa = "o"
        End If
    End Sub

    Private Sub CBAktion1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBAktion1.Click, CBAktion2.Click
        Dim xRef As String = sender.name.ToString
        ' Under the lock, a click on the second action button is dropped and GrSmARef is left
        ' unchanged.
        If xRef = "CBAktion2" And EAuserlb = 1 And EAusuebg = 1 Then Exit Sub
        If xRef = "CBAktion1" Then Eingb.Eingabe("B", 1, "Aktion", " ", "")
        If xRef = "CBAktion2" Then Eingb.Eingabe("B", 2, "Aktion", " ", "")
        GrSmARef = GrSmARef Or &H21
    End Sub

    ''' <summary>
    ''' Refills the underlying list on each press. T_95a is always offered, and T_95b only when
    ''' EBzvF is above 0.0001, so a zero or near-zero value hides it.
    ''' </summary>
    Private Sub CBUnderl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CBUnderl2.MouseDown, CBUnderl1.MouseDown
        Dim xRef As String = sender.name.ToString
        If xRef = "CBUnderl1" Then
            CBUnderl1.Items.Clear()
            CBUnderl1.Items.Add(Txta.T_95a)
            If EBzvF > 0.0001 Then CBUnderl1.Items.Add(Txta.T_95b)
        End If
        If xRef = "CBUnderl2" Then
            CBUnderl2.Items.Clear()
            ' Under the lock the second list is left empty, so nothing can be chosen for entry 2.
            If EAuserlb = 1 And EAusuebg = 1 Then Exit Sub
            CBUnderl2.Items.Add(Txta.T_95a)
            If EBzvF > 0.0001 Then CBUnderl2.Items.Add(Txta.T_95b)
        End If
    End Sub

    ''' <summary>
    ''' The index decides the value sent: index 0 sends "Basiswert" and any other index sends
    ''' "Future".
    ''' </summary>
    Private Sub CBUnderl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBUnderl2.SelectedIndexChanged, CBUnderl1.SelectedIndexChanged
        Dim xRef As String = sender.name.ToString
        Dim str As String = ""
        If xRef = "CBUnderl1" Then
            If CBUnderl1.SelectedIndex = 0 Then
                str = "Basiswert"
            Else
                str = "Future"
            End If
            Eingb.Eingabe("B", 1, "Underlying", str, "")
        End If
        If xRef = "CBUnderl2" Then
            If CBUnderl2.SelectedIndex = 0 Then
                str = "Basiswert"
            Else
                str = "Future"
            End If
            Eingb.Eingabe("B", 2, "Underlying", str, "")
        End If
        GrSmARef = GrSmARef Or &H21
    End Sub

    ''' <summary>
    ''' Fills the list from Hndlstasr, copying entries until the first empty string. The returned
    ''' array must contain an "" terminator, or the loop runs past its end.
    ''' </summary>
    Private Sub CBHdt1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CBHdt1.MouseDown, CBHdt2.MouseDown
        Dim xRef As String = sender.name.ToString
        Dim str() As String = Hndlstasr()
        Dim i As Integer
        If xRef = "CBHdt1" Then
            i = 0
            CBHdt1.Items.Clear()
            Do While str(i) <> ""
                CBHdt1.Items.Add(str(i))
                i = i + 1
            Loop
        End If
        If xRef = "CBHdt2" Then
            i = 0
            CBHdt2.Items.Clear()
            ' The list is cleared before this check, so under the lock the second combo ends up
            ' empty.
            If EAuserlb = 1 And EAusuebg = 1 Then Exit Sub
            Do While str(i) <> ""
                CBHdt2.Items.Add(str(i))
                i = i + 1
            Loop
        End If
    End Sub

    Private Sub CBHdt1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBHdt1.SelectedIndexChanged, CBHdt2.SelectedIndexChanged
        Dim xRef As String = sender.name.ToString
        Dim ihnd As Integer
        If xRef = "CBHdt1" Then
            ihnd = CBHdt1.SelectedIndex
            ' Str gives non-negative numbers a leading space, so index 3 is sent as " 3". An index
            ' of -1 means nothing is selected and nothing is sent.
            If ihnd <> -1 Then Eingb.Eingabe("B", 1, "Handelstag", Str(ihnd), "")
        End If
        If xRef = "CBHdt2" Then
            ihnd = CBHdt2.SelectedIndex
            If ihnd <> -1 Then Eingb.Eingabe("B", 2, "Handelstag", Str(ihnd), "")
        End If
        GrSmARef = GrSmARef Or &H22
    End Sub

    ''' <summary>
    ''' Only fills the list when the matching EBTyp entry is "F". The items come from Verfasr for
    ''' that entry's EBHdt and EBTyp, copied up to the first empty string.
    ''' </summary>
    Private Sub CBVerfl1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CBVerf1.MouseDown, CBVerf2.MouseDown
        Dim xRef As String = sender.name.ToString
        Dim str() As String
        Dim i As Integer
        If xRef = "CBVerf1" And EBTyp(1) = "F" Then
            str = Verfasr(EBHdt(1), EBTyp(1))
            ' The exit comes before Items.Clear, so when the first element equals 0 the previous
            ' list is left as it was.
            If str(0) = 0 Then Exit Sub
            i = 0
            CBVerf1.Items.Clear()
            Do While str(i) <> ""
                CBVerf1.Items.Add(str(i))
                i = i + 1
            Loop
        End If
        If xRef = "CBVerf2" And EBTyp(2) = "F" Then
            str = Verfasr(EBHdt(2), EBTyp(2))
            If str(0) = 0 Then Exit Sub
            i = 0
            CBVerf2.Items.Clear()
            Do While str(i) <> ""
                CBVerf2.Items.Add(str(i))
                i = i + 1
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Works like the Handelstag handler but sends the selected index as "Verfallstag", again
    ''' formatted with Str and skipped when it is -1.
    ''' </summary>
    Private Sub CBVerfl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CBVerf1.SelectedIndexChanged, CBVerf2.SelectedIndexChanged
        Dim xRef As String = sender.name.ToString
        Dim iVerf As Integer
        If xRef = "CBVerf1" Then
            iVerf = CBVerf1.SelectedIndex
            If iVerf <> -1 Then Eingb.Eingabe("B", 1, "Verfallstag", Str(iVerf), "")
        End If
        If xRef = "CBVerf2" Then
            iVerf = CBVerf2.SelectedIndex
            If iVerf <> -1 Then Eingb.Eingabe("B", 2, "Verfallstag", Str(iVerf), "")
        End If
        GrSmARef = GrSmARef Or &H22
    End Sub

    Private Sub CBKurs1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBKurs1.KeyDown, CBKurs2.KeyDown
        Dim xRef As String = sender.name.ToString
        ' Every key press first makes CBKurs2 editable and then locks it again when the lock
        ' holds, so its state follows the globals at each key.
        CBKurs2.ReadOnly = False
        If xRef = "CBKurs2" And EAuserlb = 1 And EAusuebg = 1 Then CBKurs2.ReadOnly = True
        If e.KeyCode = Keys.Enter Then
            If xRef = "CBKurs1" Then Eingb.Eingabe("B", 1, "Kurs", CBKurs1.Text, "")
            If xRef = "CBKurs2" Then
                ' Under the lock, Enter in CBKurs2 returns before SuppressKeyPress and before
                ' GrSmARef is touched.
                If EAuserlb = 1 And EAusuebg = 1 Then Exit Sub
                Eingb.Eingabe("B", 2, "Kurs", CBKurs2.Text, "")
            End If
            e.SuppressKeyPress = True
            GrSmARef = GrSmARef Or &H22
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the Kurs handler for "Kontraktwert", but it sets &amp;H21 rather than
    ''' &amp;H22.
    ''' </summary>
    Private Sub CBKontraktwert1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBKontraktwert2.KeyDown, CBKontraktwert1.KeyDown
        Dim xRef As String = sender.name.ToString
        CBKontraktwert2.ReadOnly = False
        If xRef = "CBKontraktwert2" And EAuserlb = 1 And EAusuebg = 1 Then CBKontraktwert2.ReadOnly = True
        If e.KeyCode = Keys.Enter Then
            If xRef = "CBKontraktwert1" Then Eingb.Eingabe("B", 1, "Kontraktwert", CBKontraktwert1.Text, "")
            If xRef = "CBKontraktwert2" Then
                If EAuserlb = 1 And EAusuebg = 1 Then Exit Sub
                Eingb.Eingabe("B", 2, "Kontraktwert", CBKontraktwert2.Text, "")
            End If
            e.SuppressKeyPress = True
            GrSmARef = GrSmARef Or &H21
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the quantity, sent as "Anzahl" with &amp;H21.
    ''' </summary>
    Private Sub CBMenge1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBMenge1.KeyDown, CBMenge2.KeyDown
        Dim xRef As String = sender.name.ToString
        CBMenge2.ReadOnly = False
        If xRef = "CBMenge2" And EAuserlb = 1 And EAusuebg = 1 Then CBMenge2.ReadOnly = True
        If e.KeyCode = Keys.Enter Then
            If xRef = "CBMenge1" Then Eingb.Eingabe("B", 1, "Anzahl", CBMenge1.Text, "")
            If xRef = "CBMenge2" Then
                If EAuserlb = 1 And EAusuebg = 1 Then Exit Sub
                Eingb.Eingabe("B", 2, "Anzahl", CBMenge2.Text, "")
            End If
            e.SuppressKeyPress = True
            GrSmARef = GrSmARef Or &H21
        End If
    End Sub

    ''' <summary>
    ''' Also sends the current quantity on mouse release, with no Enter needed. Under the lock, a
    ''' release on the second box calls Ausgabe.Ausg() instead and leaves GrSmARef unchanged.
    ''' </summary>
    Private Sub CBMenge1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CBMenge1.MouseUp, CBMenge2.MouseUp
        Dim xRef As String = sender.name.ToString
        If xRef = "CBMenge1" Then Eingb.Eingabe("B", 1, "Anzahl", CBMenge1.Text, "")
        If xRef = "CBMenge2" Then
            If EAuserlb = 1 And EAusuebg = 1 Then
                Ausgabe.Ausg()
                Exit Sub
            End If
            Eingb.Eingabe("B", 2, "Anzahl", CBMenge2.Text, "")
        End If
        GrSmARef = GrSmARef Or &H21
    End Sub

    ''' <summary>
    ''' Unlike the Kurs, Kontraktwert and Anzahl handlers, there is no lock check here, so entry 2
    ''' is always accepted.
    ''' </summary>
    Private Sub CBLfzt1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBLfzt1.KeyDown, CBLfzt2.KeyDown
        Dim xRef As String = sender.name.ToString
        If e.KeyCode = Keys.Enter Then
            If xRef = "CBLfzt1" Then Eingb.Eingabe("B", 1, "Laufzeit", CBLfzt1.Text, "")
            If xRef = "CBLfzt2" Then Eingb.Eingabe("B", 2, "Laufzeit", CBLfzt2.Text, "")
            e.SuppressKeyPress = True
            GrSmARef = GrSmARef Or &H22
        End If
    End Sub

    ''' <summary>
    ''' Like Laufzeit, the Zins handler does not check the lock for entry 2.
    ''' </summary>
    Private Sub CBZins1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CBZins2.KeyDown, CBZins1.KeyDown
        Dim xRef As String = sender.name.ToString
        If e.KeyCode = Keys.Enter Then
            If xRef = "CBZins1" Then Eingb.Eingabe("B", 1, "Zins", CBZins1.Text, "")
            If xRef = "CBZins2" Then Eingb.Eingabe("B", 2, "Zins", CBZins2.Text, "")
            e.SuppressKeyPress = True
            GrSmARef = GrSmARef Or &H22
        End If
    End Sub

    ''' <summary>
    ''' Blanks the price box on press so a new price can be typed. Under the lock, the second box
    ''' keeps its value.
    ''' </summary>
    Private Sub CBKurs1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles CBKurs1.MouseDown, CBKurs2.MouseDown
        Dim xRef As String = sender.name.ToString
        If xRef = "CBKurs1" Then CBKurs1.Text = ""
        If xRef = "CBKurs2" Then
            If EAuserlb = 1 And EAusuebg = 1 Then Exit Sub
            CBKurs2.Text = ""
        End If
    End Sub

End Class
