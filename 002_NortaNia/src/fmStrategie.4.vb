' Handles input from sixteen numbered rows of controls on the strategy form. Each handler reads
' the row number 1 to 16 from the end of the sender's control name and passes it to Eingabe with
' "O", a field name ("Trade", "Aktion", "Typ", "Handelstag" or "Kurs") and a value. Each handler
' first returns when Sht is "i", so all input is ignored in that state. After an entry, flag bits
' are ORed into GrSmARef: &H21 for Trade, Aktion and Typ clicks, and &H22 for Handelstag picks and
' Kurs entries. The COHdt boxes are refilled from Hndlstasr on each mouse-down, so a pick handled
' in SelectedIndexChanged indexes that fresh list.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Windows.Forms
Partial Public Class fmStrategie
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Shared Click handler for COTrade1 to COTrade16. The digits at the end of the sender's name
    ''' give the row passed to Eingabe, so COTrade7 records the "Trade" field of row 7 with empty
    ''' value arguments.
    ''' </summary>
    Private Sub COTrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
COTrade15.Click, COTrade16.Click, COTrade14.Click, COTrade13.Click, COTrade12.Click, COTrade11.Click, COTrade10.Click, _
COTrade9.Click, COTrade8.Click, COTrade7.Click, COTrade6.Click, COTrade5.Click, COTrade4.Click, COTrade3.Click, _
COTrade2.Click, COTrade1.Click

        ' While Sht is "i" the click changes nothing. No entry is made, no GrSmARef bits are set
        ' and EkOa is not updated.
        If Sht = "i" Then Exit Sub
        ' sender is typed Object, so .name is resolved late at run time. The comparisons below
        ' match the whole name exactly, so "COTrade1" does not also match "COTrade10".
        Dim cob As String = sender.name.ToString

        ' At most one of these sixteen tests is true for a sender. A name outside the list makes
        ' no Eingabe call, but the GrSmARef bits and EkOa below are still set.
        If cob = "COTrade1" Then Eingabe("O", 1, "Trade", "", "")
        If cob = "COTrade2" Then Eingabe("O", 2, "Trade", "", "")
        If cob = "COTrade3" Then Eingabe("O", 3, "Trade", "", "")
        If cob = "COTrade4" Then Eingabe("O", 4, "Trade", "", "")
        If cob = "COTrade5" Then Eingabe("O", 5, "Trade", "", "")
        If cob = "COTrade6" Then Eingabe("O", 6, "Trade", "", "")
        If cob = "COTrade7" Then Eingabe("O", 7, "Trade", "", "")
        If cob = "COTrade8" Then Eingabe("O", 8, "Trade", "", "")
        If cob = "COTrade9" Then Eingabe("O", 9, "Trade", "", "")
        If cob = "COTrade10" Then Eingabe("O", 10, "Trade", "", "")
        If cob = "COTrade11" Then Eingabe("O", 11, "Trade", "", "")
        If cob = "COTrade12" Then Eingabe("O", 12, "Trade", "", "")
        If cob = "COTrade13" Then Eingabe("O", 13, "Trade", "", "")
        If cob = "COTrade14" Then Eingabe("O", 14, "Trade", "", "")
        If cob = "COTrade15" Then Eingabe("O", 15, "Trade", "", "")
        If cob = "COTrade16" Then Eingabe("O", 16, "Trade", "", "")

        ' OR with &H21 sets bits &H20 and &H01 and keeps all other bits, so a repeated click adds
        ' nothing new. Example: 0 becomes &H21, and &H02 becomes &H23.
        GrSmARef = (GrSmARef Or CShort(&H21))
        ' EkOa follows whatever OUBK returns at this moment: "K" gives "e" and any other value
        ' gives "o". Of these handlers, only the Trade handler sets it.
        If OUBK() = "K" Then
            EkOa = "e"
        Else
            EkOa = "o"
        End If
    End Sub

    ''' <summary>
    ''' Same row mapping as the Trade handler, for the "Aktion" field. It sets the same &amp;H21
    ''' bits but leaves EkOa unchanged.
    ''' </summary>
    Private Sub COAktion_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
COAktion9.Click, COAktion16.Click, COAktion15.Click, COAktion14.Click, COAktion13.Click, COAktion12.Click, _
COAktion1.Click, COAktion2.Click, COAktion10.Click, COAktion11.Click, COAktion8.Click, COAktion3.Click, _
COAktion4.Click, COAktion5.Click, COAktion6.Click, COAktion7.Click
        If Sht = "i" Then Exit Sub
        Dim cob As String = sender.name.ToString

        If cob = "COAktion1" Then Eingabe("O", 1, "Aktion", "", "")
        If cob = "COAktion2" Then Eingabe("O", 2, "Aktion", "", "")
        If cob = "COAktion3" Then Eingabe("O", 3, "Aktion", "", "")
        If cob = "COAktion4" Then Eingabe("O", 4, "Aktion", "", "")
        If cob = "COAktion5" Then Eingabe("O", 5, "Aktion", "", "")
        If cob = "COAktion6" Then Eingabe("O", 6, "Aktion", "", "")
        If cob = "COAktion7" Then Eingabe("O", 7, "Aktion", "", "")
        If cob = "COAktion8" Then Eingabe("O", 8, "Aktion", "", "")
        If cob = "COAktion9" Then Eingabe("O", 9, "Aktion", "", "")
        If cob = "COAktion10" Then Eingabe("O", 10, "Aktion", "", "")
        If cob = "COAktion11" Then Eingabe("O", 11, "Aktion", "", "")
        If cob = "COAktion12" Then Eingabe("O", 12, "Aktion", "", "")
        If cob = "COAktion13" Then Eingabe("O", 13, "Aktion", "", "")
        If cob = "COAktion14" Then Eingabe("O", 14, "Aktion", "", "")
        If cob = "COAktion15" Then Eingabe("O", 15, "Aktion", "", "")
        If cob = "COAktion16" Then Eingabe("O", 16, "Aktion", "", "")

        ' The Trade, Aktion and Typ handlers set identical bits here, so these bits alone do not
        ' show which of the three fields changed.
        GrSmARef = (GrSmARef Or CShort(&H21))


    End Sub

    ''' <summary>
    ''' Row mapping for the "Typ" field, again with empty value arguments. No value is read from the
    ''' clicked control here.
    ''' </summary>
    Private Sub COTyp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
                                            COTyp9.Click, COTyp16.Click, COTyp15.Click, COTyp14.Click, _
                                            COTyp13.Click, COTyp12.Click, COTyp11.Click, COTyp10.Click, _
                                            COTyp4.Click, COTyp3.Click, COTyp2.Click, COTyp1.Click, COTyp8.Click, _
                                            COTyp7.Click, COTyp6.Click, COTyp5.Click


        If Sht = "i" Then Exit Sub
        Dim cob As String = sender.name.ToString
        If cob = "COTyp1" Then Eingabe("O", 1, "Typ", "", "")
        If cob = "COTyp2" Then Eingabe("O", 2, "Typ", "", "")
        If cob = "COTyp3" Then Eingabe("O", 3, "Typ", "", "")
        If cob = "COTyp4" Then Eingabe("O", 4, "Typ", "", "")
        If cob = "COTyp5" Then Eingabe("O", 5, "Typ", "", "")
        If cob = "COTyp6" Then Eingabe("O", 6, "Typ", "", "")
        If cob = "COTyp7" Then Eingabe("O", 7, "Typ", "", "")
        If cob = "COTyp8" Then Eingabe("O", 8, "Typ", "", "")
        If cob = "COTyp9" Then Eingabe("O", 9, "Typ", "", "")
        If cob = "COTyp10" Then Eingabe("O", 10, "Typ", "", "")
        If cob = "COTyp11" Then Eingabe("O", 11, "Typ", "", "")
        If cob = "COTyp12" Then Eingabe("O", 12, "Typ", "", "")
        If cob = "COTyp13" Then Eingabe("O", 13, "Typ", "", "")
        If cob = "COTyp14" Then Eingabe("O", 14, "Typ", "", "")
        If cob = "COTyp15" Then Eingabe("O", 15, "Typ", "", "")
        If cob = "COTyp16" Then Eingabe("O", 16, "Typ", "", "")

        GrSmARef = (GrSmARef Or CShort(&H21))

    End Sub

    ''' <summary>
    ''' On mouse-down, the pressed COHdt box is emptied and refilled from Hndlstasr. Its list
    ''' therefore reflects that function's result at each press instead of a list kept from earlier.
    ''' </summary>
    Private Sub COHdt_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles COHdt15.MouseDown, _
COHdt12.MouseDown, COHdt10.MouseDown, COHdt9.MouseDown, COHdt8.MouseDown, COHdt16.MouseDown, COHdt14.MouseDown, _
COHdt13.MouseDown, COHdt11.MouseDown, COHdt7.MouseDown, COHdt6.MouseDown, COHdt5.MouseDown, COHdt3.MouseDown, _
COHdt2.MouseDown, COHdt4.MouseDown, COHdt1.MouseDown
        If Sht = "i" Then Exit Sub
        Dim cob As String = sender.name.ToString
        ' Hndlstasr is called once per press, even when the sender matches none of the sixteen
        ' names.
        Dim ht() As String = Hndlstasr()
        ' i is shared by all sixteen branches, but only one branch runs per event, so each fill
        ' starts at index 0.
        Dim i As Integer = 0

        If cob = "COHdt1" Then
            COHdt1.Items.Clear()
            ' Entries are copied in order up to the first empty string, so the array must contain
            ' one, and anything after it is not shown. In VB, Nothing also compares equal to "",
            ' so a Nothing element ends the list too. Example: {"A","B",""} adds A at position 0
            ' and B at position 1.
            Do Until ht(i) = ""
                COHdt1.Items.Add(ht(i))
                i = i + 1
            Loop
        End If
        If cob = "COHdt2" Then
            COHdt2.Items.Clear()
            Do Until ht(i) = ""
                COHdt2.Items.Add(ht(i))
                i = i + 1
            Loop
        End If

        If cob = "COHdt3" Then
            COHdt3.Items.Clear()
            Do Until ht(i) = ""
                COHdt3.Items.Add(ht(i))
                i = i + 1
            Loop
        End If

        If cob = "COHdt4" Then
            COHdt4.Items.Clear()
            Do Until ht(i) = ""
                COHdt4.Items.Add(ht(i))
                i = i + 1
            Loop
        End If


        If cob = "COHdt5" Then
            COHdt5.Items.Clear()
            Do Until ht(i) = ""
                COHdt5.Items.Add(ht(i))
                i = i + 1
            Loop
        End If

        If cob = "COHdt6" Then
            COHdt6.Items.Clear()
            Do Until ht(i) = ""
                COHdt6.Items.Add(ht(i))
                i = i + 1
            Loop
        End If


        If cob = "COHdt7" Then
            COHdt7.Items.Clear()
            Do Until ht(i) = ""
                COHdt7.Items.Add(ht(i))
                i = i + 1
            Loop
        End If


        If cob = "COHdt8" Then
            COHdt8.Items.Clear()
            Do Until ht(i) = ""
                COHdt8.Items.Add(ht(i))
                i = i + 1
            Loop
        End If


        If cob = "COHdt9" Then
            COHdt9.Items.Clear()
            Do Until ht(i) = ""
                COHdt9.Items.Add(ht(i))
                i = i + 1
            Loop
        End If

        If cob = "COHdt10" Then
            COHdt10.Items.Clear()
            Do Until ht(i) = ""
                COHdt10.Items.Add(ht(i))
                i = i + 1
            Loop
        End If

        If cob = "COHdt11" Then
            COHdt11.Items.Clear()
            Do Until ht(i) = ""
                COHdt11.Items.Add(ht(i))
                i = i + 1
            Loop
        End If

        If cob = "COHdt12" Then
            COHdt12.Items.Clear()
            Do Until ht(i) = ""
                COHdt12.Items.Add(ht(i))
                i = i + 1
            Loop
        End If

        If cob = "COHdt13" Then
            COHdt13.Items.Clear()
            Do Until ht(i) = ""
                COHdt13.Items.Add(ht(i))
                i = i + 1
            Loop
        End If


        If cob = "COHdt14" Then
            COHdt14.Items.Clear()
            Do Until ht(i) = ""
                COHdt14.Items.Add(ht(i))
                i = i + 1
            Loop
        End If

        If cob = "COHdt15" Then
            COHdt15.Items.Clear()
            Do Until ht(i) = ""
                COHdt15.Items.Add(ht(i))
                i = i + 1
            Loop
        End If

        If cob = "COHdt16" Then
            COHdt16.Items.Clear()
            Do Until ht(i) = ""
                COHdt16.Items.Add(ht(i))
                i = i + 1
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Records the picked position in the Handelstag list for the row named by the sender. Only the
    ''' index is passed, not the item's text.
    ''' </summary>
    Private Sub COHdt_SelectedIndexChanged(sender As Object, e As System.EventArgs) Handles COHdt15.SelectedIndexChanged, _
COHdt12.SelectedIndexChanged, COHdt10.SelectedIndexChanged, COHdt9.SelectedIndexChanged, COHdt8.SelectedIndexChanged, _
COHdt16.SelectedIndexChanged, COHdt14.SelectedIndexChanged, COHdt13.SelectedIndexChanged, COHdt11.SelectedIndexChanged, _
COHdt7.SelectedIndexChanged, COHdt6.SelectedIndexChanged, COHdt5.SelectedIndexChanged, COHdt3.SelectedIndexChanged, _
COHdt2.SelectedIndexChanged, COHdt4.SelectedIndexChanged, COHdt1.SelectedIndexChanged
        ' Besides Sht, ESeSe = "a" also blocks this event, so selection changes made while ESeSe
        ' is "a" record nothing.
        If Sht = "i" Or ESeSe = "a" Then Exit Sub
        Dim cob As String = sender.name.ToString
        Dim ie As Integer

        ' The -1 test skips the no-selection state, such as after MouseDown clears the items, so
        ' Eingabe only receives a real position.
        If cob = "COHdt1" And COHdt1.SelectedIndex <> -1 Then
            ie = COHdt1.SelectedIndex
            ' Str turns the Integer into text with a leading space for non-negative values, so
            ' index 0 is passed as " 0" and index 4 as " 4". The number is the zero-based position
            ' in the order Hndlstasr returned.
            Eingabe("O", 1, "Handelstag", Str(ie), "")
        End If
        If cob = "COHdt2" And COHdt2.SelectedIndex <> -1 Then
            ie = COHdt2.SelectedIndex
            Eingabe("O", 2, "Handelstag", Str(ie), "")
        End If
        If cob = "COHdt3" And COHdt3.SelectedIndex <> -1 Then
            ie = COHdt3.SelectedIndex
            Eingabe("O", 3, "Handelstag", Str(ie), "")
        End If
        If cob = "COHdt4" And COHdt4.SelectedIndex <> -1 Then
            ie = COHdt4.SelectedIndex
            Eingabe("O", 4, "Handelstag", Str(ie), "")
        End If
        If cob = "COHdt5" And COHdt5.SelectedIndex <> -1 Then
            ie = COHdt5.SelectedIndex
            Eingabe("O", 5, "Handelstag", Str(ie), "")
        End If
        If cob = "COHdt6" And COHdt6.SelectedIndex <> -1 Then
            ie = COHdt6.SelectedIndex
            Eingabe("O", 6, "Handelstag", Str(ie), "")
        End If
        If cob = "COHdt7" And COHdt7.SelectedIndex <> -1 Then
            ie = COHdt7.SelectedIndex
            Eingabe("O", 7, "Handelstag", Str(ie), "")
        End If
        If cob = "COHdt8" And COHdt8.SelectedIndex <> -1 Then
            ie = COHdt8.SelectedIndex
            Eingabe("O", 8, "Handelstag", Str(ie), "")
        End If

        If cob = "COHdt9" And COHdt9.SelectedIndex <> -1 Then
            ie = COHdt9.SelectedIndex
            Eingabe("O", 9, "Handelstag", Str(ie), "")
        End If
        If cob = "COHdt10" And COHdt10.SelectedIndex <> -1 Then
            ie = COHdt10.SelectedIndex
            Eingabe("O", 10, "Handelstag", Str(ie), "")
        End If
        If cob = "COHdt11" And COHdt11.SelectedIndex <> -1 Then
            ie = COHdt11.SelectedIndex
            Eingabe("O", 11, "Handelstag", Str(ie), "")
        End If
        If cob = "COHdt12" And COHdt12.SelectedIndex <> -1 Then
            ie = COHdt12.SelectedIndex
            Eingabe("O", 12, "Handelstag", Str(ie), "")
        End If
        If cob = "COHdt13" And COHdt13.SelectedIndex <> -1 Then
            ie = COHdt13.SelectedIndex
            Eingabe("O", 13, "Handelstag", Str(ie), "")
        End If
        If cob = "COHdt14" And COHdt14.SelectedIndex <> -1 Then
            ie = COHdt14.SelectedIndex
            Eingabe("O", 14, "Handelstag", Str(ie), "")
        End If
        If cob = "COHdt15" And COHdt15.SelectedIndex <> -1 Then
            ie = COHdt15.SelectedIndex
            Eingabe("O", 15, "Handelstag", Str(ie), "")
        End If
        If cob = "COHdt16" And COHdt16.SelectedIndex <> -1 Then
            ie = COHdt16.SelectedIndex
            Eingabe("O", 16, "Handelstag", Str(ie), "")
        End If
        ' &H22 sets bits &H20 and &H02. It sits outside the row tests, so it is set even when no
        ' row matched or the index was -1.
        GrSmARef = (GrSmARef Or CShort(&H22))
    End Sub

    ''' <summary>
    ''' Kurs entries are taken only on Enter. Other keys let the COKurs box edit its text normally
    ''' and record nothing.
    ''' </summary>
    Private Sub COKurs_KeyDown(sender As Object, e As KeyEventArgs) Handles COKurs15.KeyDown, _
COKurs12.KeyDown, COKurs10.KeyDown, COKurs9.KeyDown, COKurs8.KeyDown, COKurs16.KeyDown, COKurs14.KeyDown, _
COKurs13.KeyDown, COKurs11.KeyDown, COKurs7.KeyDown, COKurs6.KeyDown, COKurs5.KeyDown, COKurs3.KeyDown, COKurs2.KeyDown, _
COKurs4.KeyDown, COKurs1.KeyDown
        If Sht = "i" Then Exit Sub
        Dim cob As String = sender.name.ToString
        If e.KeyCode = Keys.Enter Then


            ' The box's raw Text is passed unchanged, and no parsing or checking of the typed
            ' value happens here.
            If cob = "COKurs1" Then Eingabe("O", 1, "Kurs", COKurs1.Text, "")
            If cob = "COKurs2" Then Eingabe("O", 2, "Kurs", COKurs2.Text, "")
            If cob = "COKurs3" Then Eingabe("O", 3, "Kurs", COKurs3.Text, "")
            If cob = "COKurs4" Then Eingabe("O", 4, "Kurs", COKurs4.Text, "")
            If cob = "COKurs5" Then Eingabe("O", 5, "Kurs", COKurs5.Text, "")
            If cob = "COKurs6" Then Eingabe("O", 6, "Kurs", COKurs6.Text, "")
            If cob = "COKurs7" Then Eingabe("O", 7, "Kurs", COKurs7.Text, "")
            If cob = "COKurs8" Then Eingabe("O", 8, "Kurs", COKurs8.Text, "")

            If cob = "COKurs9" Then Eingabe("O", 9, "Kurs", COKurs9.Text, "")
            If cob = "COKurs10" Then Eingabe("O", 10, "Kurs", COKurs10.Text, "")
            If cob = "COKurs11" Then Eingabe("O", 11, "Kurs", COKurs11.Text, "")
            If cob = "COKurs12" Then Eingabe("O", 12, "Kurs", COKurs12.Text, "")
            If cob = "COKurs13" Then Eingabe("O", 13, "Kurs", COKurs13.Text, "")
            If cob = "COKurs14" Then Eingabe("O", 14, "Kurs", COKurs14.Text, "")
            If cob = "COKurs15" Then Eingabe("O", 15, "Kurs", COKurs15.Text, "")
            If cob = "COKurs16" Then Eingabe("O", 16, "Kurs", COKurs16.Text, "")
            ' SuppressKeyPress keeps the Enter from also reaching the control as a KeyPress once
            ' the entry is recorded.
            e.SuppressKeyPress = True
            ' Kurs entries share the &H22 bits with Handelstag picks. These bits are set once per
            ' Enter and not for other keys.
            GrSmARef = (GrSmARef Or CShort(&H22))
        End If
    End Sub

End Class
