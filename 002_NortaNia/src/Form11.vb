''' <summary>
''' Shows a borderless info window whose text comes from a downloaded file and a built-in template.
''' Load reads the file and takes the first three values that follow colons. It writes them into the
''' colon-labelled lines of Txta.TE_10, replaces one line with registration details, then starts
''' THFSt, whose Tick handler fades the window in. The mouse handlers share FensterBewegen and
''' differencePoint so the window can be dragged. Load sets the shared PellaniaInfo to "a", and
''' closing sets it back to "n".
''' </summary>
Public Class Form11
    Dim Infotext As String = ""
    Dim fs As System.IO.FileStream
    Dim sw As System.IO.StreamReader
    Dim einbl As Single = 0
    Dim FensterBewegen As Boolean = False
    Dim differencePoint As New Point

    Private Sub Form11_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Zllbl.Text = AnzOTs
        Me.Text = AnzOTs & "  " & Me.Text
        PellaniaInfo = "a"
        Me.Left = XHFStart
        Me.Top = YHFStart
        InfoLabel.BackColor = Bgc
        Me.Refresh()
        ' If the file is absent, Form12.SWDld1 is asked to fetch it first, because the
        ' FileMode.Open below throws if the file still does not exist.
        If Not System.IO.File.Exists(Tp_20) Then Form12.SWDld1(TV_15S, Tp_20)     'Erststart: noch nicht geholt
        fs = New System.IO.FileStream(Tp_20, System.IO.FileMode.Open)
        sw = New System.IO.StreamReader(fs)
        ' ReadToEnd consumes the whole stream, so the body runs at most once; on an empty file
        ' Infotext stays "".
        Do While sw.Peek <> -1
            Infotext = sw.ReadToEnd
        Loop
        sw.Close()
        fs.Close()

        Dim Sna As String = ""
        Dim Get_Version As String = ""
        Dim New_Version As String = ""
        Dim zs As String
        Dim zsch As Char
        Dim zl As Integer
        Dim fi As Integer
        Dim zs20 As Integer = Len(Infotext)
        ' For each colon, the scan skips the spaces after it and collects the characters up to the
        ' next space or line break as one value; the first three values fill Sna, Get_Version and
        ' New_Version in that order. Any early end of text or line leaves Load entirely, so the
        ' label is never filled and no fade starts.
        zl = 1 : fi = 1
        Do
            If zl = zs20 Then Exit Sub
            zl += 1
            zsch = Mid(Infotext, zl, 1)
            If zsch = ":" Then
                Do
                    If zl = zs20 Then Exit Sub
                    zl += 1
                    zsch = Mid(Infotext, zl, 1)
                    If zsch = Chr(13) Or zsch = Chr(10) Then Exit Sub
                Loop Until zsch <> " "
                ' A value starting before position 5, or on the last character, also aborts Load.
                If zl < 5 Or zl >= zs20 Then Exit Sub
                zs = ""
                ' Step back so the collecting loop re-reads the first non-space character found
                ' above.
                zl -= 1
                Do
                    zl += 1
                    zsch = Mid(Infotext, zl, 1)
                    If zsch <> Chr(13) And zsch <> Chr(10) And zsch <> " " Then zs += zsch
                Loop Until zsch = Chr(13) Or zsch = Chr(10) Or zsch = " " Or zl >= zs20
                Select Case fi
                    Case 1
                        Sna = zs
                    Case 2
                        Get_Version = zs
                    Case 3
                        New_Version = zs
                End Select
                fi += 1
                If fi >= 4 Then Exit Do
            End If
        Loop

        ' The template is copied into zs character by character. At each colon the first non-space
        ' character just copied is dropped, the matching value is appended, and the template's own
        ' value is skipped. Example: "Name:  old" becomes "Name:  " & Sna.
        Infotext = Txta.TE_10
        zs20 = Len(Infotext)
        zs = ""
        zl = 0 : fi = 1
        Do
            If zl = zs20 Then Exit Do
            zl += 1
            zsch = Mid(Infotext, zl, 1)
            zs += zsch
            If zsch = ":" Then
                Do
                    If zl = zs20 Then Exit Do
                    zl += 1
                    zsch = Mid(Infotext, zl, 1)
                    zs += zsch
                    If zsch = Chr(13) Or zsch = Chr(10) Then Exit Do
                Loop Until zsch <> " "
                ' A colon followed only by spaces up to the line end stops the pass, leaving fi
                ' below 4.
                If zsch = Chr(13) Or zsch = Chr(10) Or zl < 5 Or zl >= zs20 Then Exit Do
                Dim ll As Integer = Len(zs)
                zs = Mid(zs, 1, ll - 1)
                Select Case fi
                    Case 1
                        zs += Sna
                    Case 2
                        zs += Get_Version
                    Case 3
                        zs += New_Version
                End Select
                fi += 1
                Do
                    zl += 1
                    zsch = Mid(Infotext, zl, 1)
                Loop Until zsch = Chr(13) Or zsch = Chr(10) Or zsch = " " Or zl = zs20
            End If
        Loop
        ' The label is filled and the fade started only when all three values were placed;
        ' otherwise the form shows at full opacity with its designer text.
        If fi >= 4 Then
            Infotext = zs
            Dim sZeilen() As String
            InfoLabel.TextAlign = ContentAlignment.MiddleLeft
            ' CRLF is first turned into LF, so Split gives one entry per line, including the lines
            ' of TIn_10 and RegKNr.
            sZeilen = Split(Replace(Infotext & Txta.TIn_10 & RegKNr, vbCrLf, vbLf), vbLf)
            Dim ezl As Integer = sZeilen.Length - 1
            ' With at least six lines, line index 5 becomes "valid:" plus the derived string for
            ' RegKfA "T" or "P", "Demoversion" for "D", and a single space otherwise.
            If ezl >= 5 Then
                ' The hex digits are regrouped as positions 7–8, 5–6, then 1–4; for example,
                ' "12345678" gives "78.56.1234".
                Dim s As String = Hex(RegAbfs Xor &HC63E9B24)
                s = Mid(s, 7, 2) & "." & Mid(s, 5, 2) & "." & Mid(s, 1, 4)
                If RegKfA = "T" Or RegKfA = "P" Then
                    sZeilen(5) = "           valid:                " & s
                Else
                    sZeilen(5) = " "
                End If
                If RegKfA = "D" Then
                    sZeilen(5) = "           Demoversion"
                End If

                ' Lines are rejoined with CRLF and no trailing break.
                Infotext = ""
                For i = 0 To ezl
                    Infotext += sZeilen(i)
                    If i <> ezl Then
                        Infotext += vbCrLf
                    End If
                Next
            End If

            InfoLabel.Text = Infotext

            IDlClose.Image = HFStart.CLleaveR
            Refresh()
            ' einbl = 1 corresponds to opacity 0; each tick raises it from there.
            einbl = 1
            Me.THFSt.Interval = 5
            Me.THFSt.Start()
            Me.Opacity = 0
        End If
    End Sub

    Private Sub THFSt_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles THFSt.Tick
        ' Each tick multiplies einbl by 1.02 and sets opacity to einbl − 1. It passes 2 after 36
        ' ticks (1.02^35 ≈ 1.9999), and the next tick snaps opacity to 1. That tick parks einbl at
        ' 3.5 so any late tick exits at once.
        If einbl >= 2.9 Then Exit Sub
        If einbl >= 2 And einbl < 2.9 Then
            Me.Opacity = 1
            einbl = 3.5
            Me.THFSt.Interval = 10000
            Me.THFSt.Stop()
            Exit Sub
        End If
        einbl = einbl * 1.02
        Me.Opacity = (einbl - 1)
        Me.THFSt.Interval = 5
    End Sub

    Private Sub Me_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        FensterBewegen = True
        ' differencePoint holds where the form was grabbed, in client coordinates; MouseMove
        ' shifts the form by the cursor's offset from it, so the grabbed point stays under the
        ' cursor.
        differencePoint = e.Location
    End Sub

    Private Sub Me_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If FensterBewegen Then
            Dim newLocation As Point = Me.Location
            newLocation.X = Me.Location.X - differencePoint.X + e.X
            newLocation.Y = Me.Location.Y - differencePoint.Y + e.Y
            Me.Location = newLocation
        End If
    End Sub

    Private Sub Me_MouseUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        FensterBewegen = False
    End Sub

    Private Sub Download10_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing by any route resets the flag; the close image's click handler sets it as well
        ' before calling Close.
        PellaniaInfo = "n"
    End Sub

    Private Sub LDlClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles IDlClose.Click
        PellaniaInfo = "n"
        Me.Close()
    End Sub

    Private Sub LDlClose_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles IDlClose.MouseEnter
        ' Hovering swaps in the highlighted close image; MouseLeave restores the image that Load
        ' set.
        IDlClose.Image = HFStart.CLenterR
    End Sub

    Private Sub LDlClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles IDlClose.MouseLeave
        IDlClose.Image = HFStart.CLleaveR
    End Sub

    Private Sub fmStrategie_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Minimizing switches to a tool-window border. Restoring or maximizing forces Normal and
        ' borderless, so the window never stays maximized.
        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
            Exit Sub
        End If
        If Me.WindowState = FormWindowState.Normal Or Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        End If
    End Sub
End Class
