
' Wires the sixteen expiry lists (COVerf1–16) and sixteen strike boxes (COStrike1–16) of
' fmStrategie to shared handlers. Each handler reads the row number 1 to 16 from the sending
' control's name and passes that row's choice to Eingabe with the kind "O". A mouse-down on an
' expiry list fills it from BVD. Choosing an entry passes its list position as "Verfall". A
' mouse-down on a strike box looks up the row's EVT value in BVD to pick a row of Bst and lists
' that row's nonzero values; choosing one passes its position as "Basispreis", and Enter passes
' the typed text as "StrikeVar". The handlers share BVD, Bst, EVT, EOHdt, the Sht and ESeSe mode
' flags, and the GrSmARef bit mask, into which each commit ORs its bits.
Imports Microsoft.VisualBasic.DateAndTime

Partial Public Class fmStrategie
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Rebuilds the pressed expiry list from BVD on each press, before it drops down.
    ''' </summary>
    Private Sub COVerf_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles COVerf1.MouseDown, COVerf2.MouseDown, COVerf3.MouseDown, COVerf4.MouseDown, COVerf5.MouseDown, COVerf6.MouseDown, COVerf7.MouseDown, COVerf8.MouseDown, COVerf9.MouseDown, COVerf10.MouseDown, COVerf11.MouseDown, COVerf12.MouseDown, COVerf13.MouseDown, COVerf14.MouseDown, COVerf15.MouseDown, COVerf16.MouseDown
        ' When Sht is "i", the press does nothing and the list keeps the items it already had.
        If Sht <> "i" Then
            Dim pos As String = sender.name.ToString

            ' "COVerf" has six characters, so Mid from position 7 takes the row digits: "COVerf1"
            ' gives "1" and "COVerf16" gives "16". Val turns them into the index used for EOHdt.
            Dim ii As Integer = Val(Mid(pos, 7, 2))
            Dim i As Integer
            ' If EztaTsta reports "No Data" for this row's EOHdt entry together with EFxq, EBrse,
            ' EISIN and EeaOT, text T_30 is shown through StepMsg. The handler leaves before
            ' Clear, so the list's earlier items stay visible.
            If EztaTsta(EFxq, EBrse, EOHdt(ii), EISIN, EeaOT, 0) = "No Data" Then
                Msgbtxt = T_30
                StepMsg.StepMsgT()
                Exit Sub
            End If
            ' Only the block whose control name equals pos runs; the sixteen blocks differ only in
            ' which control they fill.
            If pos = "COVerf1" Then
                COVerf1.Items.Clear()
                ' Entries are added in BVD order, so list position n stands for BVD(n) as long as
                ' the list was last filled here. The selection handler passes that position on,
                ' not the text.
                For i = 0 To 59

                    ' Stops at the first zero in BVD, which ends the used entries, or at index 59.
                    ' At most 59 entries (BVD(0) to BVD(58)) are listed even when every slot is
                    ' filled, and a zero in BVD(0) leaves the list empty.
                    If BVD(i) = 0 Or i >= 59 Then Exit For
                    ' The list shows the text DItS returns for each BVD value with argument 5, not
                    ' the raw number.
                    COVerf1.Items.Add(DItS(BVD(i), 5))
                Next i
            End If

            If pos = "COVerf2" Then
                COVerf2.Items.Clear()
                For i = 0 To 59

                    If BVD(i) = 0 Or i >= 59 Then Exit For
                    COVerf2.Items.Add(DItS(BVD(i), 5))
                Next i
            End If

            If pos = "COVerf3" Then
                COVerf3.Items.Clear()
                For i = 0 To 59

                    If BVD(i) = 0 Or i >= 59 Then Exit For
                    COVerf3.Items.Add(DItS(BVD(i), 5))
                Next i
            End If

            If pos = "COVerf4" Then
                COVerf4.Items.Clear()
                For i = 0 To 59

                    If BVD(i) = 0 Or i >= 59 Then Exit For
                    COVerf4.Items.Add(DItS(BVD(i), 5))
                Next i
            End If

            If pos = "COVerf5" Then
                COVerf5.Items.Clear()
                For i = 0 To 59

                    If BVD(i) = 0 Or i >= 59 Then Exit For
                    COVerf5.Items.Add(DItS(BVD(i), 5))
                Next i
            End If

            If pos = "COVerf6" Then
                COVerf6.Items.Clear()
                For i = 0 To 59

                    If BVD(i) = 0 Or i >= 59 Then Exit For
                    COVerf6.Items.Add(DItS(BVD(i), 5))
                Next i
            End If

            If pos = "COVerf7" Then
                COVerf7.Items.Clear()
                For i = 0 To 59

                    If BVD(i) = 0 Or i >= 59 Then Exit For
                    COVerf7.Items.Add(DItS(BVD(i), 5))
                Next i
            End If

            If pos = "COVerf8" Then
                COVerf8.Items.Clear()
                For i = 0 To 59

                    If BVD(i) = 0 Or i >= 59 Then Exit For
                    COVerf8.Items.Add(DItS(BVD(i), 5))
                Next i
            End If

            If pos = "COVerf9" Then
                COVerf9.Items.Clear()
                For i = 0 To 59

                    If BVD(i) = 0 Or i >= 59 Then Exit For
                    COVerf9.Items.Add(DItS(BVD(i), 5))
                Next i
            End If

            If pos = "COVerf10" Then
                COVerf10.Items.Clear()
                For i = 0 To 59

                    If BVD(i) = 0 Or i >= 59 Then Exit For
                    COVerf10.Items.Add(DItS(BVD(i), 5))
                Next i
            End If

            If pos = "COVerf11" Then
                COVerf11.Items.Clear()
                For i = 0 To 59

                    If BVD(i) = 0 Or i >= 59 Then Exit For
                    COVerf11.Items.Add(DItS(BVD(i), 5))
                Next i
            End If

            If pos = "COVerf12" Then
                COVerf12.Items.Clear()
                For i = 0 To 59

                    If BVD(i) = 0 Or i >= 59 Then Exit For
                    COVerf12.Items.Add(DItS(BVD(i), 5))
                Next i
            End If

            If pos = "COVerf13" Then
                COVerf13.Items.Clear()
                For i = 0 To 59

                    If BVD(i) = 0 Or i >= 59 Then Exit For
                    COVerf13.Items.Add(DItS(BVD(i), 5))
                Next i
            End If

            If pos = "COVerf14" Then
                COVerf14.Items.Clear()
                For i = 0 To 59

                    If BVD(i) = 0 Or i >= 59 Then Exit For
                    COVerf14.Items.Add(DItS(BVD(i), 5))
                Next i
            End If

            If pos = "COVerf15" Then
                COVerf15.Items.Clear()
                For i = 0 To 59

                    If BVD(i) = 0 Or i >= 59 Then Exit For
                    COVerf15.Items.Add(DItS(BVD(i), 5))
                Next i
            End If

            ' Same fill for the last row; here Mid(pos, 7, 2) yields the two digits "16".
            If pos = "COVerf16" Then
                COVerf16.Items.Clear()
                For i = 0 To 59

                    If BVD(i) = 0 Or i >= 59 Then Exit For
                    COVerf16.Items.Add(DItS(BVD(i), 5))
                Next i
            End If

        End If
    End Sub

    ''' <summary>
    ''' Stores the chosen expiry for the row whose list changed, as its zero-based position in the
    ''' list rather than its displayed text.
    ''' </summary>
    Private Sub COVerf_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles COVerf1.SelectedIndexChanged, COVerf2.SelectedIndexChanged, COVerf3.SelectedIndexChanged, COVerf4.SelectedIndexChanged, COVerf5.SelectedIndexChanged, COVerf6.SelectedIndexChanged, COVerf7.SelectedIndexChanged, COVerf8.SelectedIndexChanged, COVerf9.SelectedIndexChanged, COVerf10.SelectedIndexChanged, COVerf11.SelectedIndexChanged, COVerf12.SelectedIndexChanged, COVerf13.SelectedIndexChanged, COVerf14.SelectedIndexChanged, COVerf15.SelectedIndexChanged, COVerf16.SelectedIndexChanged
        ' No selection change made while Sht is "i" or ESeSe is "a" reaches Eingabe, including one
        ' made from code.
        If Sht <> "i" And ESeSe <> "a" Then
            Dim pos As String = sender.name.ToString
            Dim a As Integer
            ' SelectedIndex is -1 when nothing is selected, for example after the list's items
            ' were cleared. That case is skipped, so Eingabe never receives -1.
            If pos = "COVerf1" And COVerf1.SelectedIndex <> -1 Then
                a = COVerf1.SelectedIndex
                ' Str puts a leading space before a non-negative number, so position 3 arrives as
                ' " 3". The second argument is the row number, matching the control's suffix.
                Eingabe("O", 1, "Verfall", Str(a), "")
            End If

            If pos = "COVerf2" And COVerf2.SelectedIndex <> -1 Then
                a = COVerf2.SelectedIndex
                Eingabe("O", 2, "Verfall", Str(a), "")
            End If

            If pos = "COVerf3" And COVerf3.SelectedIndex <> -1 Then
                a = COVerf3.SelectedIndex
                Eingabe("O", 3, "Verfall", Str(a), "")
            End If

            If pos = "COVerf4" And COVerf4.SelectedIndex <> -1 Then
                a = COVerf4.SelectedIndex
                Eingabe("O", 4, "Verfall", Str(a), "")
            End If

            If pos = "COVerf5" And COVerf5.SelectedIndex <> -1 Then
                a = COVerf5.SelectedIndex
                Eingabe("O", 5, "Verfall", Str(a), "")
            End If

            If pos = "COVerf6" And COVerf6.SelectedIndex <> -1 Then
                a = COVerf6.SelectedIndex
                Eingabe("O", 6, "Verfall", Str(a), "")
            End If

            If pos = "COVerf7" And COVerf7.SelectedIndex <> -1 Then
                a = COVerf7.SelectedIndex
                Eingabe("O", 7, "Verfall", Str(a), "")
            End If

            If pos = "COVerf8" And COVerf8.SelectedIndex <> -1 Then
                a = COVerf8.SelectedIndex
                Eingabe("O", 8, "Verfall", Str(a), "")
            End If

            If pos = "COVerf9" And COVerf9.SelectedIndex <> -1 Then
                a = COVerf9.SelectedIndex
                Eingabe("O", 9, "Verfall", Str(a), "")
            End If

            If pos = "COVerf10" And COVerf10.SelectedIndex <> -1 Then
                a = COVerf10.SelectedIndex
                Eingabe("O", 10, "Verfall", Str(a), "")
            End If

            If pos = "COVerf11" And COVerf11.SelectedIndex <> -1 Then
                a = COVerf11.SelectedIndex
                Eingabe("O", 11, "Verfall", Str(a), "")
            End If

            If pos = "COVerf12" And COVerf12.SelectedIndex <> -1 Then
                a = COVerf12.SelectedIndex
                Eingabe("O", 12, "Verfall", Str(a), "")
            End If

            If pos = "COVerf13" And COVerf13.SelectedIndex <> -1 Then
                a = COVerf13.SelectedIndex
                Eingabe("O", 13, "Verfall", Str(a), "")
            End If

            If pos = "COVerf14" And COVerf14.SelectedIndex <> -1 Then
                a = COVerf14.SelectedIndex
                Eingabe("O", 14, "Verfall", Str(a), "")
            End If

            If pos = "COVerf15" And COVerf15.SelectedIndex <> -1 Then
                a = COVerf15.SelectedIndex
                Eingabe("O", 15, "Verfall", Str(a), "")
            End If

            If pos = "COVerf16" And COVerf16.SelectedIndex <> -1 Then
                a = COVerf16.SelectedIndex
                Eingabe("O", 16, "Verfall", Str(a), "")
            End If
            ' ORs 34, that is bits 2 and 32, into GrSmARef. This happens whenever the outer guard
            ' passes, even if the index was -1 and nothing went to Eingabe.
            GrSmARef = GrSmARef Or 34

        End If

    End Sub

    ''' <summary>
    ''' Hands every key in a strike box to Vali with the row number. On Enter it commits the box's
    ''' typed text for that row as "StrikeVar".
    ''' </summary>
    Private Sub COStrike_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles COStrike1.KeyDown, COStrike2.KeyDown, COStrike3.KeyDown, COStrike4.KeyDown, COStrike5.KeyDown, COStrike6.KeyDown, COStrike7.KeyDown, COStrike8.KeyDown, COStrike9.KeyDown, COStrike10.KeyDown, COStrike11.KeyDown, COStrike12.KeyDown, COStrike13.KeyDown, COStrike14.KeyDown, COStrike15.KeyDown, COStrike16.KeyDown
        ' In the same modes that block the selection handlers, keys reach neither Vali nor
        ' Eingabe.
        If ESeSe <> "a" And Sht <> "i" Then
            Dim pos As String = sender.name.ToString
            ' "COStrike" has eight characters, so Mid from position 9 gives the row digits as
            ' text, such as "7" or "12".
            Dim itx As String = Trim(Mid(pos, 9, 2))
            ' Vali runs on each key, before the Enter test, with the row number as a string.
            Vali(itx)
            ' Only Enter commits; any other key just reaches Vali and the box's normal editing.
            If e.KeyCode = Keys.Enter Then

                If pos = "COStrike1" Then
                    ' The box's current text is passed as typed, whether or not it matches a list
                    ' item; no list position is involved here.
                    Eingabe("O", 1, "StrikeVar", COStrike1.Text, "")
                End If
                If pos = "COStrike2" Then
                    Eingabe("O", 2, "StrikeVar", COStrike2.Text, "")
                End If
                If pos = "COStrike3" Then
                    Eingabe("O", 3, "StrikeVar", COStrike3.Text, "")
                End If
                If pos = "COStrike4" Then
                    Eingabe("O", 4, "StrikeVar", COStrike4.Text, "")
                End If
                If pos = "COStrike5" Then
                    Eingabe("O", 5, "StrikeVar", COStrike5.Text, "")
                End If
                If pos = "COStrike6" Then
                    Eingabe("O", 6, "StrikeVar", COStrike6.Text, "")
                End If
                If pos = "COStrike7" Then
                    Eingabe("O", 7, "StrikeVar", COStrike7.Text, "")
                End If
                If pos = "COStrike8" Then
                    Eingabe("O", 8, "StrikeVar", COStrike8.Text, "")
                End If
                If pos = "COStrike9" Then
                    Eingabe("O", 9, "StrikeVar", COStrike9.Text, "")
                End If
                If pos = "COStrike10" Then
                    Eingabe("O", 10, "StrikeVar", COStrike10.Text, "")
                End If
                If pos = "COStrike11" Then
                    Eingabe("O", 11, "StrikeVar", COStrike11.Text, "")
                End If
                If pos = "COStrike12" Then
                    Eingabe("O", 12, "StrikeVar", COStrike12.Text, "")
                End If
                If pos = "COStrike13" Then
                    Eingabe("O", 13, "StrikeVar", COStrike13.Text, "")
                End If
                If pos = "COStrike14" Then
                    Eingabe("O", 14, "StrikeVar", COStrike14.Text, "")
                End If
                If pos = "COStrike15" Then
                    Eingabe("O", 15, "StrikeVar", COStrike15.Text, "")
                End If
                If pos = "COStrike16" Then
                    Eingabe("O", 16, "StrikeVar", COStrike16.Text, "")
                End If
                ' Suppressing the key press keeps Enter from also reaching the combo box after the
                ' value is committed.
                e.SuppressKeyPress = True
                ' ORs 17, that is bits 1 and 16, into GrSmARef, the same value the strike
                ' selection handler uses, and only when Enter was pressed.
                GrSmARef = GrSmARef Or 17

            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the pressed strike box from Bst. It first finds which Bst row belongs to the row's EVT
    ''' value by looking that value up in BVD.
    ''' </summary>
    Sub COStrike_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) _
            Handles COStrike1.MouseDown, COStrike2.MouseDown, COStrike3.MouseDown, COStrike4.MouseDown,
            COStrike5.MouseDown, COStrike6.MouseDown, COStrike7.MouseDown, COStrike8.MouseDown,
            COStrike9.MouseDown, COStrike10.MouseDown, COStrike11.MouseDown, COStrike12.MouseDown,
            COStrike13.MouseDown, COStrike14.MouseDown, COStrike15.MouseDown, COStrike16.MouseDown
        ' All sixteen strike boxes are cleared on any press, before the guard and the no-data
        ' test. After a press in the blocked modes or with no data, every strike list is therefore
        ' empty.
        COStrike1.Items.Clear()
        COStrike2.Items.Clear()
        COStrike3.Items.Clear()
        COStrike4.Items.Clear()
        COStrike5.Items.Clear()
        COStrike6.Items.Clear()
        COStrike7.Items.Clear()
        COStrike8.Items.Clear()
        COStrike9.Items.Clear()
        COStrike10.Items.Clear()
        COStrike11.Items.Clear()
        COStrike12.Items.Clear()
        COStrike13.Items.Clear()
        COStrike14.Items.Clear()
        COStrike15.Items.Clear()
        COStrike16.Items.Clear()

        If ESeSe <> "a" And Sht <> "i" Then

            Dim pos As String = sender.name.ToString
            ' Row number from the name, position 9 onward: "COStrike12" gives 12, which indexes
            ' EOHdt and EVT.
            Dim ii As Integer = Val(Mid(pos, 9, 2))
            ' Same no-data test as for the expiry lists. On failure T_30 is shown and the lists,
            ' already cleared, stay empty.
            If EztaTsta(EFxq, EBrse, EOHdt(ii), EISIN, EeaOT, 0) = "No Data" Then
                Msgbtxt = T_30
                StepMsg.StepMsgT()
                Exit Sub
            End If
            ' Linear search for the index ij at which BVD holds this row's EVT value; ij then
            ' selects the row of Bst. Example: if EVT(4) equals BVD(2), the strikes come from
            ' Bst(2, 0), Bst(2, 1) and so on.
            Dim ij As Integer = 0
            Do
                ' BVD(ij) is compared before the zero test, so a match at index 0 is found even
                ' when BVD(0) is zero.
                If EVT(ii) = BVD(ij) Then
                    Exit Do
                Else
                    ij = ij + 1
                End If
                ' After each miss, the next slot is tested for zero. Reaching the zero end marker
                ' leaves without filling anything, so a row whose EVT value is not in BVD shows an
                ' empty list. The loop ends only on a match or on such a zero.
                If BVD(ij) = 0 Then Exit Sub
            Loop
            Dim ik As Integer = 0
            If pos = "COStrike1" Then
                COStrike1.Items.Clear()
                For ik = 0 To 999
                    ' Reads Bst row ij up to its first 0.0 or column 999, so at most 999 strikes
                    ' (columns 0 to 998) are listed, in stored order.
                    If Bst(ij, ik) = 0.0# Or ik >= 999 Then Exit For
                    ' Numbers are added as they are, so list position n stands for Bst(ij, n) of
                    ' the row found above.
                    COStrike1.Items.Add(Bst(ij, ik))
                Next
            End If
            If pos = "COStrike2" Then
                COStrike2.Items.Clear()
                For ik = 0 To 999
                    If Bst(ij, ik) = 0.0# Or ik >= 999 Then Exit For
                    COStrike2.Items.Add(Bst(ij, ik))
                Next
            End If
            If pos = "COStrike3" Then
                COStrike3.Items.Clear()
                For ik = 0 To 999
                    If Bst(ij, ik) = 0.0# Or ik >= 999 Then Exit For
                    COStrike3.Items.Add(Bst(ij, ik))
                Next
            End If
            If pos = "COStrike4" Then
                COStrike4.Items.Clear()
                For ik = 0 To 999
                    If Bst(ij, ik) = 0.0# Or ik >= 999 Then Exit For
                    COStrike4.Items.Add(Bst(ij, ik))
                Next
            End If
            If pos = "COStrike5" Then
                COStrike5.Items.Clear()
                For ik = 0 To 999
                    If Bst(ij, ik) = 0.0# Or ik >= 999 Then Exit For
                    COStrike5.Items.Add(Bst(ij, ik))
                Next
            End If
            If pos = "COStrike6" Then
                COStrike6.Items.Clear()
                For ik = 0 To 999
                    If Bst(ij, ik) = 0.0# Or ik >= 999 Then Exit For
                    COStrike6.Items.Add(Bst(ij, ik))
                Next
            End If
            If pos = "COStrike7" Then
                COStrike7.Items.Clear()
                For ik = 0 To 999
                    If Bst(ij, ik) = 0.0# Or ik >= 999 Then Exit For
                    COStrike7.Items.Add(Bst(ij, ik))
                Next
            End If
            If pos = "COStrike8" Then
                COStrike8.Items.Clear()
                For ik = 0 To 999
                    If Bst(ij, ik) = 0.0# Or ik >= 999 Then Exit For
                    COStrike8.Items.Add(Bst(ij, ik))
                Next
            End If
            If pos = "COStrike9" Then
                COStrike9.Items.Clear()
                For ik = 0 To 999
                    If Bst(ij, ik) = 0.0# Or ik >= 999 Then Exit For
                    COStrike9.Items.Add(Bst(ij, ik))
                Next
            End If
            If pos = "COStrike10" Then
                COStrike10.Items.Clear()
                For ik = 0 To 999
                    If Bst(ij, ik) = 0.0# Or ik >= 999 Then Exit For
                    COStrike10.Items.Add(Bst(ij, ik))
                Next
            End If
            If pos = "COStrike11" Then
                COStrike11.Items.Clear()
                For ik = 0 To 999
                    If Bst(ij, ik) = 0.0# Or ik >= 999 Then Exit For
                    COStrike11.Items.Add(Bst(ij, ik))
                Next
            End If
            If pos = "COStrike12" Then
                COStrike12.Items.Clear()
                For ik = 0 To 999
                    If Bst(ij, ik) = 0.0# Or ik >= 999 Then Exit For
                    COStrike12.Items.Add(Bst(ij, ik))
                Next
            End If
            If pos = "COStrike13" Then
                COStrike13.Items.Clear()
                For ik = 0 To 999
                    If Bst(ij, ik) = 0.0# Or ik >= 999 Then Exit For
                    COStrike13.Items.Add(Bst(ij, ik))
                Next
            End If
            If pos = "COStrike14" Then
                COStrike14.Items.Clear()
                For ik = 0 To 999
                    If Bst(ij, ik) = 0.0# Or ik >= 999 Then Exit For
                    COStrike14.Items.Add(Bst(ij, ik))
                Next
            End If
            If pos = "COStrike15" Then
                COStrike15.Items.Clear()
                For ik = 0 To 999
                    If Bst(ij, ik) = 0.0# Or ik >= 999 Then Exit For
                    COStrike15.Items.Add(Bst(ij, ik))
                Next
            End If
            ' Same fill for the last row; Mid(pos, 9, 2) yields "16" here.
            If pos = "COStrike16" Then
                COStrike16.Items.Clear()
                For ik = 0 To 999
                    If Bst(ij, ik) = 0.0# Or ik >= 999 Then Exit For
                    COStrike16.Items.Add(Bst(ij, ik))
                Next
            End If
        End If
    End Sub


    ''' <summary>
    ''' Stores the chosen strike for the row under "Basispreis", as its list position. The position
    ''' identifies a strike only together with the Bst row found by the last mouse-down on that box.
    ''' </summary>
    Private Sub COStrike_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles COStrike1.SelectedIndexChanged, COStrike2.SelectedIndexChanged, COStrike3.SelectedIndexChanged, COStrike4.SelectedIndexChanged, COStrike5.SelectedIndexChanged, COStrike6.SelectedIndexChanged, COStrike7.SelectedIndexChanged, COStrike8.SelectedIndexChanged, COStrike9.SelectedIndexChanged, COStrike10.SelectedIndexChanged, COStrike11.SelectedIndexChanged, COStrike12.SelectedIndexChanged, COStrike13.SelectedIndexChanged, COStrike14.SelectedIndexChanged, COStrike15.SelectedIndexChanged, COStrike16.SelectedIndexChanged
        ' Both flags are checked as in the expiry handler, so selections made in the blocked modes
        ' are not recorded.
        If Sht <> "i" And ESeSe <> "a" Then
            Dim pos As String = sender.name.ToString

            Dim a As Integer

            ' Skips -1, the state a box is in after the mouse-down handler clears every strike
            ' list.
            If pos = "COStrike1" And COStrike1.SelectedIndex <> -1 Then
                a = COStrike1.SelectedIndex
                ' The position goes through Str, so index 0 is passed as " 0", with a leading
                ' space.
                Eingabe("O", 1, "Basispreis", Str(a), "")
            End If

            If pos = "COStrike2" And COStrike2.SelectedIndex <> -1 Then
                a = COStrike2.SelectedIndex
                Eingabe("O", 2, "Basispreis", Str(a), "")
            End If

            If pos = "COStrike3" And COStrike3.SelectedIndex <> -1 Then
                a = COStrike3.SelectedIndex
                Eingabe("O", 3, "Basispreis", Str(a), "")
            End If

            If pos = "COStrike4" And COStrike4.SelectedIndex <> -1 Then
                a = COStrike4.SelectedIndex
                Eingabe("O", 4, "Basispreis", Str(a), "")
            End If

            If pos = "COStrike5" And COStrike5.SelectedIndex <> -1 Then
                a = COStrike5.SelectedIndex
                Eingabe("O", 5, "Basispreis", Str(a), "")
            End If


            If pos = "COStrike6" And COStrike6.SelectedIndex <> -1 Then
                a = COStrike6.SelectedIndex
                Eingabe("O", 6, "Basispreis", Str(a), "")
            End If

            If pos = "COStrike7" And COStrike7.SelectedIndex <> -1 Then
                a = COStrike7.SelectedIndex
                Eingabe("O", 7, "Basispreis", Str(a), "")
            End If


            If pos = "COStrike8" And COStrike8.SelectedIndex <> -1 Then
                a = COStrike8.SelectedIndex
                Eingabe("O", 8, "Basispreis", Str(a), "")
            End If

            If pos = "COStrike9" And COStrike9.SelectedIndex <> -1 Then
                a = COStrike9.SelectedIndex
                Eingabe("O", 9, "Basispreis", Str(a), "")
            End If

            If pos = "COStrike10" And COStrike10.SelectedIndex <> -1 Then
                a = COStrike10.SelectedIndex
                Eingabe("O", 10, "Basispreis", Str(a), "")
            End If

            If pos = "COStrike11" And COStrike11.SelectedIndex <> -1 Then
                a = COStrike11.SelectedIndex
                Eingabe("O", 11, "Basispreis", Str(a), "")
            End If

            If pos = "COStrike12" And COStrike12.SelectedIndex <> -1 Then
                a = COStrike12.SelectedIndex
                Eingabe("O", 12, "Basispreis", Str(a), "")
            End If


            If pos = "COStrike13" And COStrike13.SelectedIndex <> -1 Then
                a = COStrike13.SelectedIndex
                Eingabe("O", 13, "Basispreis", Str(a), "")
            End If

            If pos = "COStrike14" And COStrike14.SelectedIndex <> -1 Then
                a = COStrike14.SelectedIndex
                Eingabe("O", 14, "Basispreis", Str(a), "")
            End If

            If pos = "COStrike15" And COStrike15.SelectedIndex <> -1 Then
                a = COStrike15.SelectedIndex
                Eingabe("O", 15, "Basispreis", Str(a), "")
            End If

            ' Same branch for the last row, passing 16 as the row number.
            If pos = "COStrike16" And COStrike16.SelectedIndex <> -1 Then
                a = COStrike16.SelectedIndex
                Eingabe("O", 16, "Basispreis", Str(a), "")
            End If
            ' ORs 17 into GrSmARef, as Enter in a strike box does. It runs once per change that
            ' passes the guard, even when SelectedIndex was -1.
            GrSmARef = GrSmARef Or 17


        End If

    End Sub


End Class
