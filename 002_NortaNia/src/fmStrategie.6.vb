' Turns edits in sixteen numbered rows of input controls into calls to Eingb.Eingabe. Each call
' carries "O"c, the row number, a field name and the control's current text. Premium, contract
' count, term, volatility and interest fields pass their value on when Enter is pressed, and
' contract counts also pass it on when the mouse button is released. Price and premium fields are
' emptied on mouse down. After passing a value on, a handler ORs bits into the shared GrSmARef
' flag word, so repeated edits only build up requests, and every handler does nothing while Sht
' equals "i".
Imports System.Windows.Forms.DataVisualization.Charting

Partial Public Class fmStrategie
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Handles Enter in any of the sixteen premium fields. The row number passed to Eingabe is the
  ''' numeric suffix of the control name, so COPraemie12 always maps to row 12. Adding a row needs
  ''' both a Handles entry and a matching If line.
  ''' </summary>
  Private Sub COPraemie_KeyDown(sender As Object, e As KeyEventArgs) Handles COPraemie1.KeyDown, COPraemie2.KeyDown, COPraemie15.KeyDown, COPraemie14.KeyDown, COPraemie13.KeyDown,
  COPraemie12.KeyDown, COPraemie11.KeyDown, COPraemie10.KeyDown, COPraemie9.KeyDown, COPraemie8.KeyDown, COPraemie7.KeyDown, COPraemie6.KeyDown, COPraemie5.KeyDown, COPraemie4.KeyDown, COPraemie3.KeyDown, COPraemie16.KeyDown

    ' While Sht is "i" this handler returns before reading the control, so nothing is passed on
    ' and no flag is set.
    If Sht = "i" Then Exit Sub
    ' The Name is read through late binding on the Object sender, which the language allows only
    ' with Option Strict off. Every control in the Handles list has a Name property.
    Dim ssender = sender.name.ToString

    If e.KeyCode = Keys.Enter Then

      ' Control names are unique, so at most one of the sixteen comparisons matches and the others
      ' do nothing. Example: Enter in COPraemie4 with text "3,5" calls Eingabe("O"c, 4, "Prämie",
      ' "3,5", "").
      If ssender = "COPraemie1" Then Eingb.Eingabe("O"c, 1, "Prämie", COPraemie1.Text, "")
      If ssender = "COPraemie2" Then Eingb.Eingabe("O"c, 2, "Prämie", COPraemie2.Text, "")
      If ssender = "COPraemie3" Then Eingb.Eingabe("O"c, 3, "Prämie", COPraemie3.Text, "")
      If ssender = "COPraemie4" Then Eingb.Eingabe("O"c, 4, "Prämie", COPraemie4.Text, "")
      If ssender = "COPraemie5" Then Eingb.Eingabe("O"c, 5, "Prämie", COPraemie5.Text, "")
      If ssender = "COPraemie6" Then Eingb.Eingabe("O"c, 6, "Prämie", COPraemie6.Text, "")
      If ssender = "COPraemie7" Then Eingb.Eingabe("O"c, 7, "Prämie", COPraemie7.Text, "")
      If ssender = "COPraemie8" Then Eingb.Eingabe("O"c, 8, "Prämie", COPraemie8.Text, "")
      If ssender = "COPraemie9" Then Eingb.Eingabe("O"c, 9, "Prämie", COPraemie9.Text, "")
      If ssender = "COPraemie10" Then Eingb.Eingabe("O"c, 10, "Prämie", COPraemie10.Text, "")
      If ssender = "COPraemie11" Then Eingb.Eingabe("O"c, 11, "Prämie", COPraemie11.Text, "")
      If ssender = "COPraemie12" Then Eingb.Eingabe("O"c, 12, "Prämie", COPraemie12.Text, "")
      If ssender = "COPraemie13" Then Eingb.Eingabe("O"c, 13, "Prämie", COPraemie13.Text, "")
      If ssender = "COPraemie14" Then Eingb.Eingabe("O"c, 14, "Prämie", COPraemie14.Text, "")
      If ssender = "COPraemie15" Then Eingb.Eingabe("O"c, 15, "Prämie", COPraemie15.Text, "")
      If ssender = "COPraemie16" Then Eingb.Eingabe("O"c, 16, "Prämie", COPraemie16.Text, "")

      ' Marks the Enter key as handled, so no KeyPress event follows for it.
      e.SuppressKeyPress = True
      ' Bits 1 and 5 add 2 + 32 = 34. The OR keeps bits that are already set, so a word holding 1
      ' becomes 35, and a second Enter leaves it unchanged. The bits are set even if no name
      ' comparison above matched.
      GrSmARef = GrSmARef Or (1 << 1) Or (1 << 5)    'neu berechnen und BVA neu zeichnen

    End If


  End Sub

  ''' <summary>
  ''' The same Enter dispatch as for premiums, but for the contract-count fields under the field
  ''' name "Kontrakte" and with a different pair of flag bits.
  ''' </summary>
  Private Sub COKontrakte_KeyDown(sender As Object, e As KeyEventArgs) Handles COKontrakte1.KeyDown, COKontrakte2.KeyDown, COKontrakte15.KeyDown, COKontrakte14.KeyDown, COKontrakte13.KeyDown,
  COKontrakte12.KeyDown, COKontrakte11.KeyDown, COKontrakte10.KeyDown, COKontrakte9.KeyDown, COKontrakte8.KeyDown, COKontrakte7.KeyDown, COKontrakte6.KeyDown, COKontrakte5.KeyDown, COKontrakte4.KeyDown,
   COKontrakte3.KeyDown, COKontrakte16.KeyDown

    If Sht = "i" Then Exit Sub
    Dim ssender = sender.name.ToString

    If e.KeyCode = Keys.Enter Then

      If ssender = "COKontrakte1" Then Eingb.Eingabe("O"c, 1, "Kontrakte", COKontrakte1.Text, "")
      If ssender = "COKontrakte2" Then Eingb.Eingabe("O"c, 2, "Kontrakte", COKontrakte2.Text, "")
      If ssender = "COKontrakte3" Then Eingb.Eingabe("O"c, 3, "Kontrakte", COKontrakte3.Text, "")
      If ssender = "COKontrakte4" Then Eingb.Eingabe("O"c, 4, "Kontrakte", COKontrakte4.Text, "")
      If ssender = "COKontrakte5" Then Eingb.Eingabe("O"c, 5, "Kontrakte", COKontrakte5.Text, "")
      If ssender = "COKontrakte6" Then Eingb.Eingabe("O"c, 6, "Kontrakte", COKontrakte6.Text, "")
      If ssender = "COKontrakte7" Then Eingb.Eingabe("O"c, 7, "Kontrakte", COKontrakte7.Text, "")
      If ssender = "COKontrakte8" Then Eingb.Eingabe("O"c, 8, "Kontrakte", COKontrakte8.Text, "")
      If ssender = "COKontrakte9" Then Eingb.Eingabe("O"c, 9, "Kontrakte", COKontrakte9.Text, "")
      If ssender = "COKontrakte10" Then Eingb.Eingabe("O"c, 10, "Kontrakte", COKontrakte10.Text, "")
      If ssender = "COKontrakte11" Then Eingb.Eingabe("O"c, 11, "Kontrakte", COKontrakte11.Text, "")
      If ssender = "COKontrakte12" Then Eingb.Eingabe("O"c, 12, "Kontrakte", COKontrakte12.Text, "")
      If ssender = "COKontrakte13" Then Eingb.Eingabe("O"c, 13, "Kontrakte", COKontrakte13.Text, "")
      If ssender = "COKontrakte14" Then Eingb.Eingabe("O"c, 14, "Kontrakte", COKontrakte14.Text, "")
      If ssender = "COKontrakte15" Then Eingb.Eingabe("O"c, 15, "Kontrakte", COKontrakte15.Text, "")
      If ssender = "COKontrakte16" Then Eingb.Eingabe("O"c, 16, "Kontrakte", COKontrakte16.Text, "")

      e.SuppressKeyPress = True
      ' Contract counts set bits 0 and 4 (1 + 16 = 17) instead of 1 and 5. A word at 0 becomes 17,
      ' and an edit to a count followed by one to a premium leaves 17 Or 34 = 51.
      GrSmARef = GrSmARef Or (1 << 0) Or (1 << 4)    'neu berechnen und BVA neu zeichnen

    End If


  End Sub

  ''' <summary>
  ''' Passes the contract count on whenever a mouse button is released over the field, with no Enter
  ''' needed. It fires on every release, so the same unchanged text can be sent again and again.
  ''' </summary>
  Private Sub COKontrakte_MouseUp(sender As Object, e As MouseEventArgs) Handles COKontrakte1.MouseUp, COKontrakte2.MouseUp, COKontrakte15.MouseUp, COKontrakte14.MouseUp, COKontrakte13.MouseUp, COKontrakte12.MouseUp, COKontrakte11.MouseUp, COKontrakte10.MouseUp, COKontrakte9.MouseUp, COKontrakte8.MouseUp, COKontrakte7.MouseUp, COKontrakte6.MouseUp, COKontrakte5.MouseUp, COKontrakte4.MouseUp, COKontrakte3.MouseUp, COKontrakte16.MouseUp

    If Sht = "i" Then Exit Sub
    Dim ssender = sender.name.ToString

    ' There is no key test on this path, so the current text is passed on as it stands, even when
    ' it is an empty string.
    If ssender = "COKontrakte1" Then Eingb.Eingabe("O"c, 1, "Kontrakte", COKontrakte1.Text, "")
    If ssender = "COKontrakte2" Then Eingb.Eingabe("O"c, 2, "Kontrakte", COKontrakte2.Text, "")
    If ssender = "COKontrakte3" Then Eingb.Eingabe("O"c, 3, "Kontrakte", COKontrakte3.Text, "")
    If ssender = "COKontrakte4" Then Eingb.Eingabe("O"c, 4, "Kontrakte", COKontrakte4.Text, "")
    If ssender = "COKontrakte5" Then Eingb.Eingabe("O"c, 5, "Kontrakte", COKontrakte5.Text, "")
    If ssender = "COKontrakte6" Then Eingb.Eingabe("O"c, 6, "Kontrakte", COKontrakte6.Text, "")
    If ssender = "COKontrakte7" Then Eingb.Eingabe("O"c, 7, "Kontrakte", COKontrakte7.Text, "")
    If ssender = "COKontrakte8" Then Eingb.Eingabe("O"c, 8, "Kontrakte", COKontrakte8.Text, "")
    If ssender = "COKontrakte9" Then Eingb.Eingabe("O"c, 9, "Kontrakte", COKontrakte9.Text, "")
    If ssender = "COKontrakte10" Then Eingb.Eingabe("O"c, 10, "Kontrakte", COKontrakte10.Text, "")
    If ssender = "COKontrakte11" Then Eingb.Eingabe("O"c, 11, "Kontrakte", COKontrakte11.Text, "")
    If ssender = "COKontrakte12" Then Eingb.Eingabe("O"c, 12, "Kontrakte", COKontrakte12.Text, "")
    If ssender = "COKontrakte13" Then Eingb.Eingabe("O"c, 13, "Kontrakte", COKontrakte13.Text, "")
    If ssender = "COKontrakte14" Then Eingb.Eingabe("O"c, 14, "Kontrakte", COKontrakte14.Text, "")
    If ssender = "COKontrakte15" Then Eingb.Eingabe("O"c, 15, "Kontrakte", COKontrakte15.Text, "")
    If ssender = "COKontrakte16" Then Eingb.Eingabe("O"c, 16, "Kontrakte", COKontrakte16.Text, "")

    ' Sets the same bits 0 and 4 as the Enter path, so both ways of entering a count request the
    ' same follow-up work.
    GrSmARef = GrSmARef Or (1 << 0) Or (1 << 4)    'neu berechnen und BVA neu zeichnen


  End Sub

  ''' <summary>
  ''' Enter handler for the term fields. It passes "Laufzeit" and uses the same bit pair, 1 and 5,
  ''' as premiums.
  ''' </summary>
  Private Sub COLfzt16_KeyDown(sender As Object, e As KeyEventArgs) Handles COLfzt1.KeyDown, COLfzt2.KeyDown, COLfzt15.KeyDown, COLfzt14.KeyDown, COLfzt13.KeyDown,
  COLfzt12.KeyDown, COLfzt11.KeyDown, COLfzt10.KeyDown, COLfzt9.KeyDown, COLfzt8.KeyDown, COLfzt7.KeyDown, COLfzt6.KeyDown, COLfzt5.KeyDown, COLfzt4.KeyDown, COLfzt3.KeyDown, COLfzt16.KeyDown

    If Sht = "i" Then Exit Sub
    Dim ssender = sender.name.ToString

    If e.KeyCode = Keys.Enter Then

      If ssender = "COLfzt1" Then Eingb.Eingabe("O"c, 1, "Laufzeit", COLfzt1.Text, "")
      If ssender = "COLfzt2" Then Eingb.Eingabe("O"c, 2, "Laufzeit", COLfzt2.Text, "")
      If ssender = "COLfzt3" Then Eingb.Eingabe("O"c, 3, "Laufzeit", COLfzt3.Text, "")
      If ssender = "COLfzt4" Then Eingb.Eingabe("O"c, 4, "Laufzeit", COLfzt4.Text, "")
      If ssender = "COLfzt5" Then Eingb.Eingabe("O"c, 5, "Laufzeit", COLfzt5.Text, "")
      If ssender = "COLfzt6" Then Eingb.Eingabe("O"c, 6, "Laufzeit", COLfzt6.Text, "")
      If ssender = "COLfzt7" Then Eingb.Eingabe("O"c, 7, "Laufzeit", COLfzt7.Text, "")
      If ssender = "COLfzt8" Then Eingb.Eingabe("O"c, 8, "Laufzeit", COLfzt8.Text, "")
      If ssender = "COLfzt9" Then Eingb.Eingabe("O"c, 9, "Laufzeit", COLfzt9.Text, "")
      If ssender = "COLfzt10" Then Eingb.Eingabe("O"c, 10, "Laufzeit", COLfzt10.Text, "")
      If ssender = "COLfzt11" Then Eingb.Eingabe("O"c, 11, "Laufzeit", COLfzt11.Text, "")
      If ssender = "COLfzt12" Then Eingb.Eingabe("O"c, 12, "Laufzeit", COLfzt12.Text, "")
      If ssender = "COLfzt13" Then Eingb.Eingabe("O"c, 13, "Laufzeit", COLfzt13.Text, "")
      If ssender = "COLfzt14" Then Eingb.Eingabe("O"c, 14, "Laufzeit", COLfzt14.Text, "")
      If ssender = "COLfzt15" Then Eingb.Eingabe("O"c, 15, "Laufzeit", COLfzt15.Text, "")
      If ssender = "COLfzt16" Then Eingb.Eingabe("O"c, 16, "Laufzeit", COLfzt16.Text, "")

      e.SuppressKeyPress = True
      GrSmARef = GrSmARef Or (1 << 1) Or (1 << 5)    'neu berechnen und BVA neu zeichnen

    End If

  End Sub

  ''' <summary>
  ''' Enter handler for the volatility fields under "Vola". Its Handles list is in a different order
  ''' from the other groups, which makes no difference because dispatch goes by the control name.
  ''' </summary>
  Private Sub COIV16_KeyDown(sender As Object, e As KeyEventArgs) Handles COIV5.KeyDown, COIV1.KeyDown, COIV2.KeyDown, COIV16.KeyDown, COIV15.KeyDown, COIV14.KeyDown, COIV13.KeyDown, COIV12.KeyDown, COIV11.KeyDown, COIV10.KeyDown, COIV9.KeyDown, COIV8.KeyDown, COIV7.KeyDown, COIV6.KeyDown, COIV4.KeyDown, COIV3.KeyDown

    If Sht = "i" Then Exit Sub
    Dim ssender = sender.name.ToString

    If e.KeyCode = Keys.Enter Then

      ' Example: Enter in COIV7 with text "25" calls Eingabe("O"c, 7, "Vola", "25", ""), and the
      ' flag word then gains 34.
      If ssender = "COIV1" Then Eingb.Eingabe("O"c, 1, "Vola", COIV1.Text, "")
      If ssender = "COIV2" Then Eingb.Eingabe("O"c, 2, "Vola", COIV2.Text, "")
      If ssender = "COIV3" Then Eingb.Eingabe("O"c, 3, "Vola", COIV3.Text, "")
      If ssender = "COIV4" Then Eingb.Eingabe("O"c, 4, "Vola", COIV4.Text, "")
      If ssender = "COIV5" Then Eingb.Eingabe("O"c, 5, "Vola", COIV5.Text, "")
      If ssender = "COIV6" Then Eingb.Eingabe("O"c, 6, "Vola", COIV6.Text, "")
      If ssender = "COIV7" Then Eingb.Eingabe("O"c, 7, "Vola", COIV7.Text, "")
      If ssender = "COIV8" Then Eingb.Eingabe("O"c, 8, "Vola", COIV8.Text, "")
      If ssender = "COIV9" Then Eingb.Eingabe("O"c, 9, "Vola", COIV9.Text, "")
      If ssender = "COIV10" Then Eingb.Eingabe("O"c, 10, "Vola", COIV10.Text, "")
      If ssender = "COIV11" Then Eingb.Eingabe("O"c, 11, "Vola", COIV11.Text, "")
      If ssender = "COIV12" Then Eingb.Eingabe("O"c, 12, "Vola", COIV12.Text, "")
      If ssender = "COIV13" Then Eingb.Eingabe("O"c, 13, "Vola", COIV13.Text, "")
      If ssender = "COIV14" Then Eingb.Eingabe("O"c, 14, "Vola", COIV14.Text, "")
      If ssender = "COIV15" Then Eingb.Eingabe("O"c, 15, "Vola", COIV15.Text, "")
      If ssender = "COIV16" Then Eingb.Eingabe("O"c, 16, "Vola", COIV16.Text, "")

      e.SuppressKeyPress = True
      GrSmARef = GrSmARef Or (1 << 1) Or (1 << 5)    'neu berechnen und BVA neu zeichnen

    End If


  End Sub

  ''' <summary>
  ''' Interest fields differ from the other groups because a check runs on every key, before the
  ''' Enter test.
  ''' </summary>
  Private Sub COZins16_KeyDown(sender As Object, e As KeyEventArgs) Handles COZins1.KeyDown, COZins2.KeyDown, COZins15.KeyDown, COZins14.KeyDown, COZins13.KeyDown,
  COZins12.KeyDown, COZins11.KeyDown, COZins10.KeyDown, COZins9.KeyDown, COZins8.KeyDown, COZins7.KeyDown, COZins6.KeyDown, COZins5.KeyDown, COZins4.KeyDown, COZins3.KeyDown, COZins16.KeyDown

    If Sht = "i" Then Exit Sub

    ' RWZinsCoC is called for any key pressed in an interest field, not only for Enter, so
    ' whatever it does runs on each keystroke.
    RWZinsCoC()
    ' If ECoBw(0) is 1 while ECoc is 0, the handler stops here. Even Enter then passes no interest
    ' value on, sets no flags and is not suppressed. The test comes after RWZinsCoC, so it sees
    ' both values as they stand after that call.
    If (ECoBw(0) = 1 And ECoc = 0) Then Exit Sub

    Dim ssender = sender.name.ToString

    ' Only Enter reaches the dispatch below; other keys have already had RWZinsCoC run but do
    ' nothing more.
    If e.KeyCode = Keys.Enter Then

      If ssender = "COZins1" Then Eingb.Eingabe("O"c, 1, "Zins", COZins1.Text, "")
      If ssender = "COZins2" Then Eingb.Eingabe("O"c, 2, "Zins", COZins2.Text, "")
      If ssender = "COZins3" Then Eingb.Eingabe("O"c, 3, "Zins", COZins3.Text, "")
      If ssender = "COZins4" Then Eingb.Eingabe("O"c, 4, "Zins", COZins4.Text, "")
      If ssender = "COZins5" Then Eingb.Eingabe("O"c, 5, "Zins", COZins5.Text, "")
      If ssender = "COZins6" Then Eingb.Eingabe("O"c, 6, "Zins", COZins6.Text, "")
      If ssender = "COZins7" Then Eingb.Eingabe("O"c, 7, "Zins", COZins7.Text, "")
      If ssender = "COZins8" Then Eingb.Eingabe("O"c, 8, "Zins", COZins8.Text, "")
      If ssender = "COZins9" Then Eingb.Eingabe("O"c, 9, "Zins", COZins9.Text, "")
      If ssender = "COZins10" Then Eingb.Eingabe("O"c, 10, "Zins", COZins10.Text, "")
      If ssender = "COZins11" Then Eingb.Eingabe("O"c, 11, "Zins", COZins11.Text, "")
      If ssender = "COZins12" Then Eingb.Eingabe("O"c, 12, "Zins", COZins12.Text, "")
      If ssender = "COZins13" Then Eingb.Eingabe("O"c, 13, "Zins", COZins13.Text, "")
      If ssender = "COZins14" Then Eingb.Eingabe("O"c, 14, "Zins", COZins14.Text, "")
      If ssender = "COZins15" Then Eingb.Eingabe("O"c, 15, "Zins", COZins15.Text, "")
      If ssender = "COZins16" Then Eingb.Eingabe("O"c, 16, "Zins", COZins16.Text, "")

      e.SuppressKeyPress = True
      GrSmARef = GrSmARef Or (1 << 1) Or (1 << 5)    'neu berechnen und BVA neu zeichnen

    End If

  End Sub


  ''' <summary>
  ''' Empties the price field that was pressed, so typing starts from a blank field. This handler
  ''' passes nothing to Eingabe and sets no flag.
  ''' </summary>
  Private Sub COKurs1_MouseDown(sender As Object, e As MouseEventArgs) Handles COKurs1.MouseDown,
    COKurs2.MouseDown, COKurs3.MouseDown, COKurs4.MouseDown, COKurs5.MouseDown, COKurs6.MouseDown,
    COKurs7.MouseDown, COKurs8.MouseDown, COKurs9.MouseDown, COKurs10.MouseDown, COKurs11.MouseDown,
    COKurs12.MouseDown, COKurs13.MouseDown, COKurs14.MouseDown, COKurs15.MouseDown, COKurs16.MouseDown

    If Sht = "i" Then Exit Sub
    Dim ssender = sender.name.ToString

    ' Only the field named by the sender is cleared; the other fifteen price fields keep their
    ' text.
    If ssender = "COKurs1" Then COKurs1.Text = ""
    If ssender = "COKurs2" Then COKurs2.Text = ""
    If ssender = "COKurs3" Then COKurs3.Text = ""
    If ssender = "COKurs4" Then COKurs4.Text = ""
    If ssender = "COKurs5" Then COKurs5.Text = ""
    If ssender = "COKurs6" Then COKurs6.Text = ""
    If ssender = "COKurs7" Then COKurs7.Text = ""
    If ssender = "COKurs8" Then COKurs8.Text = ""
    If ssender = "COKurs9" Then COKurs9.Text = ""
    If ssender = "COKurs10" Then COKurs10.Text = ""
    If ssender = "COKurs11" Then COKurs11.Text = ""
    If ssender = "COKurs12" Then COKurs12.Text = ""
    If ssender = "COKurs13" Then COKurs13.Text = ""
    If ssender = "COKurs14" Then COKurs14.Text = ""
    If ssender = "COKurs15" Then COKurs15.Text = ""
    If ssender = "COKurs16" Then COKurs16.Text = ""

  End Sub

  ''' <summary>
  ''' The same clearing for premium fields. The emptied text is passed on only when Enter is later
  ''' pressed in that field, through the premium KeyDown handler. If the user clicks elsewhere
  ''' instead, no Eingabe call is made for the blank text.
  ''' </summary>
  Private Sub COPraemie1_MouseDown(sender As Object, e As MouseEventArgs) Handles COPraemie1.MouseDown,
  COPraemie2.MouseDown, COPraemie3.MouseDown, COPraemie4.MouseDown, COPraemie5.MouseDown, COPraemie6.MouseDown,
  COPraemie7.MouseDown, COPraemie8.MouseDown, COPraemie9.MouseDown, COPraemie10.MouseDown, COPraemie11.MouseDown,
  COPraemie12.MouseDown, COPraemie13.MouseDown, COPraemie14.MouseDown, COPraemie15.MouseDown, COPraemie16.MouseDown

    If Sht = "i" Then Exit Sub
    Dim ssender = sender.name.ToString

    ' Every mouse down clears the field, so clicking into it to correct one digit wipes the whole
    ' entry.
    If ssender = "COPraemie1" Then COPraemie1.Text = ""
    If ssender = "COPraemie2" Then COPraemie2.Text = ""
    If ssender = "COPraemie3" Then COPraemie3.Text = ""
    If ssender = "COPraemie4" Then COPraemie4.Text = ""
    If ssender = "COPraemie5" Then COPraemie5.Text = ""
    If ssender = "COPraemie6" Then COPraemie6.Text = ""
    If ssender = "COPraemie7" Then COPraemie7.Text = ""
    If ssender = "COPraemie8" Then COPraemie8.Text = ""
    If ssender = "COPraemie9" Then COPraemie9.Text = ""
    If ssender = "COPraemie10" Then COPraemie10.Text = ""
    If ssender = "COPraemie11" Then COPraemie11.Text = ""
    If ssender = "COPraemie12" Then COPraemie12.Text = ""
    If ssender = "COPraemie13" Then COPraemie13.Text = ""
    If ssender = "COPraemie14" Then COPraemie14.Text = ""
    If ssender = "COPraemie15" Then COPraemie15.Text = ""
    If ssender = "COPraemie16" Then COPraemie16.Text = ""

  End Sub

End Class
