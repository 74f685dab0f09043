''' <summary>
''' Runs the registration dialog: the user enters a customer number or an e-mail address, the first
''' button click sends a request to a web endpoint, and the reply code typed into the second box is
''' checked locally to set the licence kind and feature flags in Glvar. Field state drives a fixed
''' order: the first click sets Clanz, a successful send runs Regbzerh and sets Rst, and only then
''' can a click or Enter reach Egbcabh. RegBer runs on load and keeps a 3-bit counter in bits 16 to
''' 18 of Glvar.RegAnz4. When that counter has reached 7, the form switches to a mode that expects a
''' numeric release code, and a matching code clears the counter. Frschanz shows the current licence
''' state, and closing a demo registration copies exchange data from a CD drive.
''' </summary>
Public Class Registrierung

    ''' <summary>
    ''' Endpoint used by absenden for customer-number registration; the query string is appended by
    ''' the caller.
    ''' </summary>
    Dim TV_10S = "http://lizenzpruefung.example/cgixbin/kontrolle.php?"
    ''' <summary>
    ''' Endpoint used by absendenD for demo requests that come from an e-mail address.
    ''' </summary>
    Dim TV_10aS = "http://lizenzpruefung.example/cgixbin/demokontr.php?"
    ''' <summary>
    ''' BReg1 turns this colour once a request has been sent, and BReg1gruen once a reply code has
    ''' been accepted.
    ''' </summary>
    Dim BReg1Gelb As Color = Color.FromArgb(248, 252, 108)
    Dim BReg1gruen As Color = Color.FromArgb(163, 255, 187)
    ''' <summary>
    ''' "r" selects the release-code mode set by Load or by entering "reset"; any other value is
    ''' normal registration.
    ''' </summary>
    Dim Bregu As Char = "s"
    ''' <summary>
    ''' Set to "1" by Regbzerh so the first-call counter is raised at most once per open dialog;
    ''' Egbcabh is only reachable from a click after this.
    ''' </summary>
    Dim Rst As Char = "0"
    ''' <summary>
    ''' Set to "1" by the first accepted click so later clicks skip the send block; reset to "0"
    ''' only when a demo request is refused.
    ''' </summary>
    Dim Clanz As Char = "0"
    ''' <summary>
    ''' Makes the Enter key in Treg2 trigger Egbcabh only once.
    ''' </summary>
    Dim Svaw As Char = "0"
    ''' <summary>
    ''' "D" after a demo request and "K" after a customer-number request; Egbcabh uses it to choose
    ''' how to check the code.
    ''' </summary>
    Dim Demov As Char = "K"
    ''' <summary>
    ''' Expected demo code digits computed by absendenD and compared in Egbcabh.
    ''' </summary>
    Dim VglFsc As String = ""
    ''' <summary>
    ''' Fade-in factor: opacity is einbl - 1 while it grows from 1 toward 2.
    ''' </summary>
    Dim einbl As Single = 0
    Dim FensterBewegen As Boolean = False
    Dim differencePoint As Point = Nothing

    ''' <summary>
    ''' Sets up the form, starts the fade-in and uses RegBer to choose between normal registration
    ''' and release-code mode.
    ''' </summary>
    Private Sub Registrierung_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        Zllbl.Text = AnzOTs
        Me.Text = AnzOTs & "  " & Me.Text
        Registraktiv = "a"
        Refresh()
        einbl = 1
        THFSt.Interval = 5
        THFSt.Start()
        ' The opacity starts at 0 so the timer can fade the form in from invisible.
        Me.Opacity = 0

        Me.Left = HFStart.Left
        Me.Top = HFStart.Top

        LReg1.BackColor = Bgc
        TReg1.BackColor = Bgw
        LReg3.BackColor = Bgc
        LReg2.BackColor = Bgc
        Treg2.BackColor = Bgc
        LGT0.BackColor = Bgc
        RegSchliessen.BackgroundImage = HFStart.C1F5R

        Me.Refresh()
        ' Shows the licence state held in Glvar before the user does anything.
        Frschanz()
        ' RegBer also rewrites and stores the Glvar.RegAnz values, so it must run exactly once per
        ' load.
        If RegBer() = "n" Then

            LGT0.Text = TReg_100
            LReg1.Text = Treg_101
            TReg1.BackColor = Bgw
            TReg1.ReadOnly = True
            ' In release-code mode the stored number itself is shown read-only, and the release
            ' code is checked against a value derived from it.
            TReg1.Text = Glvar.RegAnz4
            LReg2.Text = Treg_102
            Treg2.BackColor = Bgw
            BReg1.Text = Treg_103
            Bregu = "r"
        Else
            Dim Farbe As Color = Color.FromArgb(62, 111, 195)

            Treg2.BackColor = Farbe
            Treg2.ReadOnly = True
            LReg1.Text = TReg_11
            LReg2.Text = TReg_12
            BReg1.Text = TReg_13
            LGT0.Text = TReg_14
        End If

    End Sub
    ''' <summary>
    ''' Fades the form in at 5 ms ticks: einbl grows by 2 % per tick, so it passes 2 after about 36
    ''' ticks, when the opacity is fixed at 1 and the timer stops.
    ''' </summary>
    Private Sub THFSt_Tick(sender As Object, e As System.EventArgs) Handles THFSt.Tick

        If einbl < 2.9 Then
            If einbl >= 2 And einbl < 2.9 Then
                Me.Opacity = 1
                ' Setting 3.5 puts einbl outside the outer test, so any later tick does nothing.
                einbl = 3.5
                THFSt.Interval = 10000
                THFSt.Stop()
            Else
                einbl *= 1.02
                Me.Opacity = (einbl - 1)
                THFSt.Interval = 5
            End If
        End If

    End Sub
    ''' <summary>
    ''' Handles the main button, whose meaning depends on the mode and on Clanz, Rst and the Treg2
    ''' length.
    ''' </summary>
    Private Sub BReg1_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BReg1.Click

        Dim Registriernr As String = Trim(TReg1.Text)

        If Registriernr = "289143674852" Then    ' Spaß-Option
            Glvar.RegKfA = "."
            Frschanz()
            Glvar.RegKfA = "A"
        End If

        If Registriernr = "00000000" Then        ' Spaß-Option
            Glvar.RegKfA = "."
            Frschanz()
        End If

        ' Length counts spaces, so a code of 25 to 29 characters including spaces goes on to
        ' Egbcabh.
        Dim peigabe As Integer = Len(Treg2.Text)

        ' The reply-code check is only reached after a successful send (Rst) in normal mode.
        If Not Bregu = "r" And Clanz = "1" And Rst = "1" And peigabe >= 25 And peigabe < 30 Then
            Egbcabh()
            Exit Sub
        End If

        ' Entering "reset" switches the dialog into release-code mode without sending anything.
        If Registriernr = "reset" Then
            LGT0.Text = TReg_100
            LReg1.Text = Treg_101
            TReg1.BackColor = Bgw
            TReg1.ReadOnly = True
            Treg2.ReadOnly = False
            TReg1.Text = RegAnz4
            LReg2.Text = Treg_102
            Treg2.BackColor = Bgw
            BReg1.Text = Treg_103
            Bregu = "r"
            Exit Sub
        End If

        ' The whole block runs only while Clanz is not "1", and it sets Clanz at once. An exit
        ' inside it therefore leaves later clicks with nothing to do, unless a branch resets
        ' Clanz.
        If Not Clanz = "1" Then
            Clanz = "1"

            If Bregu = "r" Then
                Dim Pea As Integer = Len(Treg2.Text)
                If Pea > 20 Then
                    LGT0.Text = Treg_106 & Treg_105
                    Exit Sub
                End If
                ' The expected release number is derived from RegAnz4: x minus its low 4 bits
                ' minus 7, times x, minus Regabz. Example: x = 100 gives 100 - 4 - 7 = 89, and 100
                ' * 89 = 8900, minus Regabz.
                Dim Prargz As Long = Glvar.RegAnz4
                Dim Praggz As Long
                Praggz = Prargz
                Praggz = Praggz - (Prargz And 15)
                Praggz = Praggz - 7
                Prargz = Prargz * Praggz
                Prargz = Prargz - Glvar.Regabz
                Dim Pa0 As String = Treg2.Text
                If Len(Pa0) < 8 Or Pa0 = "" Then
                    LGT0.Text = Treg_105
                    Exit Sub
                End If
                Dim pli As Integer
                ' Drops up to 20 leading spaces; spaces inside the code are allowed, but every
                ' other character must be a digit.
                For pli = 1 To 20
                    If Mid(Pa0, 1, 1) = " " Then Pa0 = Mid(Pa0, 2, Len(Pa0) - 1)
                Next
                Pea = Len(Pa0)
                For pli = 1 To Pea
                    If Not Mid(Pa0, pli, 1) = " " Then
                        Dim Psm0 As Integer = Asc(Mid(Pa0, pli, 1))
                        If Psm0 < Asc("0") Or Psm0 > Asc("9") Then
                            LGT0.Text = Treg_105
                            Exit Sub
                        End If
                    End If
                Next
                Dim lvPC As Long = Vali(Pa0)
                If Prargz = lvPC Then

                    LGT0.Text = Treg_104
                    ' A matching release code clears the counter bits 16 to 18, so RegBer no
                    ' longer reports "n".
                    Glvar.RegAnz4 = Glvar.RegAnz4 And Not &H70000
                    Frschanz()
                Else
                    LGT0.Text = Treg_105
                End If
                Exit Sub
            End If

            ' A customer number or e-mail address needs at least 8 characters.
            Dim lng As Integer = Len(Registriernr)
            If lng < 8 Then
                LGT0.Text = TReg_2
                Exit Sub
            End If
            ' Input containing both "@" and "." is treated as an e-mail address and takes the demo
            ' path.
            Dim AB As Integer = InStr(Registriernr, "@")    ' Prüfung auf Email
            Dim PU As Integer = InStr(Registriernr, ".")
            Dim absendenEingabe As String = ""
            If AB > 0 And PU > 0 Then
                Dim DemoDauer As Integer = HFStart.DemoAbgelaufen()
                ' A demo result of 0 or 2 refuses the request; on 0 or 2 Clanz goes back to "0" so
                ' the user can try again.
                If DemoDauer = 0 Then
                    Glvar.Msgbtxt = TDl_31a
                    StepMsg.StepMsgT()
                    Glvar.RegKfA = "_"
                    Clanz = "0"
                    Exit Sub
                End If
                If DemoDauer = 2 Then
                    Glvar.Msgbtxt = TUpd_12 ' "Die Version ist ungültig"
                    StepMsg.StepMsgT()
                    Clanz = "0"
                    Exit Sub
                End If
                absendenEingabe = absendenD()
                Demov = "D"
            Else
                absendenEingabe = absenden()
                Demov = "K"
            End If

            BReg1.BackColor = BReg1Gelb
            ' Any non-empty web reply counts as success; the counter is then raised and Treg2
            ' opens for the reply code.
            If absendenEingabe = "o.k." Then

                Regbzerh()
                LGT0.Text = TReg_15
                TReg1.BackColor = Bgc
                Treg2.BackColor = Bgw
                Treg2.ReadOnly = False

            Else
                Glvar.Msgbtxt = TReg_117 ' "Die Verbindung ins Web wurde verweigert. Vorgang beendet"
                StepMsg.StepMsgT()
                Glvar.Registraktiv = "n"
                ' If the web call fails, Registraktiv is cleared and the dialog closes.
                Me.Close()
            End If

        End If

    End Sub
    ''' <summary>
    ''' Reads the counter from bits 16 to 18 of RegAnz4, or of Regauf4 when RegAnz1 differs from
    ''' Regauf1. Returns "n" when the counter is 7 and "o" otherwise.
    ''' </summary>
    Private Function RegBer() As Char
        '       Fuehrt die Erstaufrufe durch
        Dim i As Integer = Glvar.Regauf1
        Dim vc As Integer = Glvar.Regauf4
        Dim sv As Integer = Glvar.RegAnz1
        Dim vz As Integer = Glvar.RegAnz2
        Dim oz As Integer = Glvar.RegAnz3
        Dim pc As Integer = Glvar.RegAnz4
        Dim lz As Integer = Glvar.RegAnz5
        Dim hz As Integer = Glvar.RegAnz6
        If Not sv = i Then
            pc = vc
        End If
        Dim ER As Integer = pc >> 16               ' Erstaufrufe und Kennung
        ER = ER And &H7                            ' 0000 0000 0000 0111
        LReg3.Text = TReg_1 & ER                   '  "RV.:" & ER
        ' kt keeps only the counter bits; the rest of pc is replaced by a new value, then the
        ' counter bits are cleared and restored from kt.
        Dim kt As Integer = pc And &H70000
        pc = Zufallszahl(307697671, -1743359228)
        pc = pc And &HFFF8FFFF
        pc = pc Or kt
        sv = i
        vz = Zufallszahl(307697671, -1743359228)
        oz = Zufallszahl(307697671, -1743359228)
        lz = Zufallszahl(307697671, -1743359228)
        hz = Zufallszahl(307697671, -1743359228)
        Glvar.RegAnz1 = sv
        Glvar.RegAnz2 = vz
        Glvar.RegAnz3 = oz
        Glvar.RegAnz4 = pc
        Glvar.RegAnz5 = lz
        Glvar.RegAnz6 = hz
        ' The refreshed values are stored at once through HFStart.
        HFStart.settingsstore()
        HFStart.setles()
        If ER >= 7 Or ER < 0 Then
            RegBer = "n"                          ' nicht möglich (7 RV ) oder softwaremäßig unmöglich
        Else
            RegBer = "o"                          ' Registrierung für diesen Rechner möglich
        End If

    End Function
    ''' <summary>
    ''' Scales Rnd() linearly between min and max and clamps to them; the Single is converted to
    ''' Integer by rounding. With (0, 15) the result is a whole number 0 to 15.
    ''' </summary>
    Function Zufallszahl(ByVal min As Integer, ByVal max As Integer) As Integer
        Dim nmin As Single = min
        Dim nmax As Single = max
        Randomize()
        Dim Zf As Single
        Zf = Math.Abs(Rnd())
        Dim SA As Single
        SA = nmin + (nmax - nmin) * Zf
        If SA < nmin Then SA = nmin
        If SA > nmax Then SA = nmax
        Return CType(SA, Integer)
    End Function

    ''' <summary>
    ''' Adds 65536, which is 1 in bit 16, to count one more first call. Example: &amp;H30005 becomes
    ''' &amp;H40005 and shows 4. Rst limits this to once per dialog.
    ''' </summary>
    Private Sub Regbzerh()

        If Not Rst = "1" Then
            Dim rv As Integer = RegAnz4 + 65536                ' + Erstaufruf registrieren
            RegAnz4 = rv
            HFStart.settingsstore()
            HFStart.setles()
            Dim i = rv >> 16
            i = i And 7
            LReg3.Text = TReg_1 & i
            Rst = "1"
        End If

    End Sub
    ''' <summary>
    ''' Window dragging: the cursor offset inside the form is stored on press.
    ''' </summary>
    Private Sub Me_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        FensterBewegen = True
        differencePoint = e.Location

    End Sub
    Private Sub Me_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        If FensterBewegen Then
            ' The new position keeps the stored cursor offset, so the form follows the mouse by
            ' the distance moved.
            Dim x As Integer = Me.Location.X - differencePoint.X + e.X
            Dim y As Integer = Me.Location.Y - differencePoint.Y + e.Y
            Me.Location = New Point(x, y)
        End If

    End Sub
    Private Sub Me_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp


        FensterBewegen = False

    End Sub
    ''' <summary>
    ''' Settings are saved on every close; a demo registration then copies the exchange data and
    ''' skips the installation message.
    ''' </summary>
    Private Sub Registrierung_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        HFStart.settingsstore()
        If RegKfA = "D" Then
            DemoDatUmlad()
            Glvar.Registraktiv = "n"
            Exit Sub
        End If
        If Glvar.Installationsflag = "a" Then
            Glvar.Msgbtxt = TE_03b          '"Es fehlen Programmzeilen - Bitte neu installieren"
            StepMsg.StepMsgT()
        End If
        Glvar.Registraktiv = "n"
    End Sub

    Private Sub RegSchliessen_Click(sender As Object, e As EventArgs) Handles RegSchliessen.Click
        Glvar.Registraktiv = "n"
        Me.Close()
    End Sub

    Private Sub RegSchliessen_MouseEnter(sender As Object, e As EventArgs) Handles RegSchliessen.MouseEnter
        RegSchliessen.BackgroundImage = HFStart.C2F5R
    End Sub

    Private Sub RegSchliessen_MouseLeave(sender As Object, e As EventArgs) Handles RegSchliessen.MouseLeave
        RegSchliessen.BackgroundImage = HFStart.C1F5R
    End Sub

    ''' <summary>
    ''' A minimized form gets a tool-window border; normal or maximized states are forced back to
    ''' normal and borderless.
    ''' </summary>
    Private Sub fmStrategie_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' #######################################################################################
        ' #  Handle SizeChanged to force restore to normal when minimized or maximized.         #
        ' #######################################################################################

        If Me.WindowState = FormWindowState.Minimized Then
            Me.FormBorderStyle = FormBorderStyle.FixedToolWindow ' so it won't show in the task bar.
        ElseIf Me.WindowState = FormWindowState.Normal Or Me.WindowState = FormWindowState.Maximized Then
            Me.WindowState = FormWindowState.Normal
            Me.FormBorderStyle = FormBorderStyle.None
        End If

    End Sub
    ''' <summary>
    ''' Builds a 24-character request from 8 customer-number characters, 8 characters of FPlvgt and
    ''' 8 random hex digits in a fixed interleaved order, then sends it to the registration
    ''' endpoint.
    ''' </summary>
    Private Function absenden() As String
        Dim tmpwsp As String = Glvar.FPlvgt

        ' Removes spaces, pads with zeros and cuts to 8 characters, so "1234 56" becomes
        ' "12345600"; this value is also stored in RegKNr for the later comparison in Egbcabh.
        Dim RegKn = Mid(Replace(TReg1.Text, " ", "") & "00000000", 1, 8)
        Glvar.RegKNr = RegKn

        Dim Zeich As String                             ' Zusammenstellung
        Dim qz As String
        Dim ak As String = Mid(RegKn, 1, 1)
        Dim bk As String = Mid(RegKn, 2, 1)
        Dim ck As String = Mid(RegKn, 3, 1)
        Dim dk As String = Mid(RegKn, 4, 1)
        Dim ek As String = Mid(RegKn, 5, 1)
        Dim fk As String = Mid(RegKn, 6, 1)
        Dim gk As String = Mid(RegKn, 7, 1)
        Dim hk As String = Mid(RegKn, 8, 1)
        Dim ac As String = Mid(tmpwsp, 1, 1)
        Dim bc As String = Mid(tmpwsp, 2, 1)
        Dim cc As String = Mid(tmpwsp, 3, 1)
        Dim dc As String = Mid(tmpwsp, 4, 1)
        Dim ec As String = Mid(tmpwsp, 5, 1)
        Dim fc As String = Mid(tmpwsp, 6, 1)
        Dim gc As String = Mid(tmpwsp, 7, 1)
        Dim hc As String = Mid(tmpwsp, 8, 1)
        ' Each Zufallszahl(0, 15) gives one hex digit as padding.
        Dim ab0 As String = Hex(Val(Zufallszahl(0, 15)))
        Dim ab1 As String = Hex(Val(Zufallszahl(0, 15)))
        Dim ab2 As String = Hex(Val(Zufallszahl(0, 15)))
        Dim ab3 As String = Hex(Val(Zufallszahl(0, 15)))
        Dim ab4 As String = Hex(Val(Zufallszahl(0, 15)))
        Dim ab5 As String = Hex(Val(Zufallszahl(0, 15)))
        Dim ab6 As String = Hex(Val(Zufallszahl(0, 15)))
        Dim ab7 As String = Hex(Val(Zufallszahl(0, 15)))

        Zeich = "" & dk & dc & ak & ck & ec & ab7 & fk & gc & ab3 & cc & fc & ek & ab1 & gk & bc & ab0 & hk _
                & ab6 & ab4 & bk & hc & ab2 & ac & ab5
        qz = PIaufruf(TV_10S & "eingabe=" & Zeich & "&senden=senden")
        ' A reply starting with "1" only shows a message; it still counts as success below.
        If Trim(Mid(qz, 1, 3)) = "1" Then   ' Regerror anzeigen
            Glvar.Msgbtxt = TReg_125
            StepMsg.StepMsgT()
        End If
        If Not Len(qz) < 1 Then               'Alle Rückgaben sind positiv zu werten
            qz = "o.k."
        Else
            qz = "Fehler"
        End If
        Return qz

    End Function

    ''' <summary>
    ''' Sends a demo request with the e-mail address, FPlvgt as 8 hex digits and a random check
    ''' pair, and keeps the value the reply code must contain.
    ''' </summary>
    Private Function absendenD() As String

        Dim Registriernr As String = Trim(TReg1.Text)
        Dim tmpwsp As String = Glvar.FPlvgt
        Dim xi As Integer = Vali("&H" & tmpwsp)
        ' Left-pads with zeros and keeps the last 8 characters: &H1A2B gives "000000001A2B", and
        ' Mid from position 5 gives "00001A2B".
        Dim si0 As String = "00000000" & Hex(xi)
        Dim sic As Integer = si0.Length
        si0 = Mid(si0, sic - 7, 8)

        Dim i0 As Integer = Zufallszahl(15, 99)
        Dim ic As String = CType(i0, String)
        ' Example: i0 = 20 gives 9478 - 20 * 13 = 9218, and VglFsc becomes 9218 * 3 + 12327 =
        ' 39981.
        Dim idr As Integer = 9478 - i0 * (i0 - 7)
        Dim ie As String = CType(idr, String)
        Dim qz As String
        qz = PIaufruf(TV_10aS & "T10=" & Registriernr & "&T11=" & si0 & _
                                "&T12=" & ic & "&T13=" & ie)
        VglFsc = Trim(CType(idr * 3 + 12327, String))
        If Not Len(qz) < 1 Then               'Alle Rückgaben sind positiv zu werten
            qz = "o.k."
        Else
            qz = "Fehler"
        End If
        Return qz

    End Function

    ''' <summary>
    ''' Checks the reply code. In demo mode it compares digits with VglFsc. Otherwise it reads three
    ''' 8-character groups and a flag digit from fixed positions: one group must match RegKNr, one
    ''' relates to FPlvgt, and one is decoded into RegAbfs.
    ''' </summary>
    Private Sub Egbcabh()
        ' The "*" is appended before cutting to 25, so 24 non-space characters are enough to pass
        ' the length check.
        Dim Pkr As String = Treg2.Text & "*"
        Pkr = Replace(Pkr, " ", "")
        Pkr = Trim(Pkr)
        Pkr = Mid(Pkr, 1, 25)
        Dim Pj = Len(Pkr)
        If Pj < 25 Then
            LGT0.Text = TReg_107                     ' " Reg-Code unvollständig..."
            Exit Sub
        End If
        If Demov = "D" Then
            Dim Vgl As Integer = Len(VglFsc)
            ' The demo digits are expected from the third character onward.
            If Not Mid(Pkr, 3, Vgl) = VglFsc Then
                LGT0.Text = TReg_108a
                Exit Sub
            End If
            Glvar.RegZM = 1
            Glvar.RegRC = 1
            Glvar.RegOM = 1
            ' A demo code sets fixed registration values and kind "D" instead of decoding them
            ' from the code.
            Glvar.RegKNr = "90000001"
            Glvar.RegAbfs = -433350635
            Glvar.RegKfA = "D"
            LGT0.Text = TReg_108c
        Else
            Dim az As String = Mid(Pkr, 3, 1)
            Dim bz As String = Mid(Pkr, 20, 1)
            Dim cz As String = Mid(Pkr, 4, 1)
            Dim dz As String = Mid(Pkr, 1, 1)
            Dim ez As String = Mid(Pkr, 12, 1)
            Dim fz As String = Mid(Pkr, 7, 1)
            Dim gz As String = Mid(Pkr, 14, 1)
            Dim hz As String = Mid(Pkr, 17, 1)
            Dim Zec As String = az & bz & cz & dz & ez & fz & gz & hz
            Dim iz As String = Mid(Pkr, 23, 1)
            Dim jz As String = Mid(Pkr, 15, 1)
            Dim kz As String = Mid(Pkr, 10, 1)
            Dim lz As String = Mid(Pkr, 2, 1)
            Dim mz As String = Mid(Pkr, 5, 1)
            Dim nz As String = Mid(Pkr, 11, 1)
            Dim oz As String = Mid(Pkr, 8, 1)
            Dim pz As String = Mid(Pkr, 21, 1)
            Dim Zea As String = iz & jz & kz & lz & mz & nz & oz & pz
            Dim pp As String = Mid(Pkr, 16, 1)
            Dim qp As String = Mid(Pkr, 13, 1)
            Dim rp As String = Mid(Pkr, 22, 1)
            Dim sp As String = Mid(Pkr, 9, 1)
            Dim tp As String = Mid(Pkr, 19, 1)
            Dim up As String = Mid(Pkr, 25, 1)
            Dim vp As String = Mid(Pkr, 18, 1)
            Dim wp As String = Mid(Pkr, 6, 1)
            Dim Zep As String = pp & qp & rp & sp & tp & up & vp & wp
            ' Reorders the eight characters as 5-8, 3-4, 1-2 before parsing them as hex; Frschanz
            ' and the messages below print the pairs back in the entered order.
            Dim Pai0 As String = Mid(Zep, 5, 4)
            Dim Pai1 As String = Mid(Zep, 3, 2)
            Dim Pai2 As String = Mid(Zep, 1, 2)
            Dim Pai3 As String = Pai0 & Pai1 & Pai2
            Glvar.RegAbfs = Vali("&H" & Pai3)
            Glvar.RegAbfs = Glvar.RegAbfs Xor &HC63E9B24                  ' Verknüpfung

            Dim Pbx As Byte = 0
            Dim Pcx As String = Mid(Pkr, 24, 1)
            Pbx = Vali("&H" & Pcx)
            ' Flag digit: bit 0 gives RegZM 1, otherwise bit 1 gives 2, else 0; bit 2 and bit 3
            ' set RegRC and RegOM to 0 or 1.
            If Pbx And &H1 Then
                Glvar.RegZM = 1
            Else
                If Pbx And &H2 Then
                    Glvar.RegZM = 2
                Else
                    Glvar.RegZM = 0
                End If
            End If
            Glvar.RegRC = Pbx And &H4
            If Not Glvar.RegRC = 0 Then Glvar.RegRC = 1
            Glvar.RegOM = Pbx And &H8
            If Not Glvar.RegOM = 0 Then Glvar.RegOM = 1
            If Not Zec = Glvar.RegKNr Then           ' nicht identisch
                LGT0.Text = TReg_108a        '        Die Kennziffern überstimmen nicht'
                Exit Sub
            End If
            Dim ret As String = TReg_108b                          ' Die Kennziffern stimmen überein.
            LGT0.Text = ret
            Dim Pplf As Integer = Vali("&H" & Zea)
            Dim Pplv As Integer = Vali("&H" & Glvar.FPlvgt)      ' FirmenPlugin-Text
            ' These values would make the matching FPlvgt value zero, so they are refused first.
            If Pplf = -27812 Or Pplf = -47938 Or Pplf = -62817 Then
                LGT0.Text = TReg_108a
                Exit Sub
            End If
            ' FPlvgt must equal the decoded group plus one of three offsets; the matching offset
            ' selects kind K, P or T below.
            If Not (Pplv = (Pplf + 27812) Or Pplv = (Pplf + 47938) Or Pplv = (Pplf + 62817)) Then
                LGT0.Text = TReg_108a
                Exit Sub
            End If
            Glvar.RegKfA = "_"
            If Pplv = (Pplf + 27812) Then
                ret = ret & TReg_109b & TReg_110a
                LGT0.Text = ret
                Glvar.RegKfA = "K"
            End If
            If Pplv = (Pplf + 47938) Then
                ret = ret & TReg_109b & TReg_110b
                ret = ret & TReg_111 & "  " & Pai2 & " " & Pai1 & " " & Pai0
                LGT0.Text = ret
                Glvar.RegKfA = "P"
            End If
            If Pplv = (Pplf + 62817) Then
                ret = ret & TReg_109b & TReg_110c
                ret = ret & TReg_111 & "  " & Pai2 & " " & Pai1 & " " & Pai0
                LGT0.Text = ret
                Glvar.RegKfA = "T"
            End If
            If Glvar.RegKfA = "_" Then
                LGT0.Text = TReg_107                 ' " Reg-Code unvollständig..."

                Exit Sub
            End If
            Frschanz()
        End If
        ' Reached by both a demo code and an accepted normal code: the button turns green, FPlvgt
        ' is recorded and settings are stored.
        BReg1.BackColor = BReg1gruen
        Glvar.RegFPNr = Glvar.FPlvgt
        HFStart.settingsstore()
        HFStart.setles()

    End Sub
    ''' <summary>
    ''' Shows the licence state in LReg0; for P and T it undoes the XOR on RegAbfs and prints the
    ''' hex digits as pairs in the order they were entered.
    ''' </summary>
    Private Sub Frschanz()
        If RegKfA = "K" Then
            LReg0.Text = TReg_10b  ' "Registrierung: ist freigeschaltet"
            Exit Sub
        End If
        Dim pk As String = Hex(Glvar.RegAbfs Xor &HC63E9B24)     ' Verknüpfung
        Dim pl As String = "  " & Mid(pk, 7, 2) & " - " & Mid(pk, 5, 2) & " - " & Mid(pk, 1, 4)
        If RegKfA = "P" Then
            LReg0.Text = TReg_10c & pl
            Exit Sub
        End If
        If RegKfA = "T" Then
            LReg0.Text = TReg_10c & pl
            Exit Sub
        End If
        LReg0.Text = TReg_10a                  ' "Registrierung:  nicht freigeschaltet"
    End Sub
    ''' <summary>
    ''' Enter in Treg2 triggers the reply-code check once, outside release-code mode and only after
    ''' the first click.
    ''' </summary>
    Private Sub Treg2_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Treg2.KeyDown
        If Not Bregu = "r" Then
            If e.KeyCode = Keys.Enter Then
                If Not Clanz = "0" Then
                    If Not Svaw = "1" Then
                        Svaw = "1"
                        Treg2.ReadOnly = True
                        Egbcabh()
                        e.SuppressKeyPress = True
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns "o" for kinds K, P, T or D. P and T also need RegaDatum not greater than the decoded
    ''' RegAbfs value, otherwise a message is shown and "n" is returned.
    ''' </summary>
    Function SWRegueb() As String        ' Soft-Registrierung überprüfen
        If Not (RegKfA = "K" Or RegKfA = "P" Or RegKfA = "T" Or RegKfA = "D") Then
            Glvar.Msgbtxt = TReg_112
            StepMsg.StepMsgT()
            Return "n"
        End If
        If RegKfA = "P" Or RegKfA = "T" Then
            Dim Pdp As Integer = Glvar.RegAbfs Xor &HC63E9B24     ' Verknüpfung
            If Glvar.RegaDatum > Pdp Then                         ' Prüfung von Startdatum und Lfz
                Glvar.Msgbtxt = TReg_113 ' Die zu installierende Version ist nicht freischaltbar
                StepMsg.StepMsgT()
                Return "n"
            End If
        End If
        Return "o"
    End Function
    ''' <summary>
    ''' Copies exchange data files from the first ready CD drive folder that contains a marker file
    ''' into the program's data folders under EFxq. It skips all copying if the target marker file
    ''' already exists.
    ''' </summary>
    Private Sub DemoDatUmlad()
        '            Kopieren der Boersendaten vom CD-Laufwerk in die Verzeichnisse PELLANIA\BOERSEN
        Dim ExP As String = Trim(EFxq)

        Dim expla As Integer = Len(ExP)
        ' A path shorter than 2 characters becomes the root "\"; otherwise a trailing backslash is
        ' ensured before names are appended.
        If Len(ExP) < 2 Then
            ExP = "\"
        ElseIf Not Mid(ExP, expla, 1) = Chr(92) Then
            ExP = ExP & Chr(92)
        End If
        Try
            If System.IO.File.Exists(ExP & "PELLANIA\BOERSEN\EUREX_1\20160304_01ooo.dat") = True Then
                Exit Sub
            End If
            Dim drv As System.IO.DriveInfo
            Dim drs As String
            Dim Dr As String
            Dim Fi As String
            Dim Zi As String
            Dim lgt As Integer
            Dim dateia() As String
            Dim Dia As Integer
            Dim disp0 As Integer
            For Each drv In System.IO.DriveInfo.GetDrives()
                If drv.DriveType = System.IO.DriveType.CDRom Then    ' Laufwerk ist CD-Lw
                    If drv.IsReady = True Then
                        drs = Trim(drv.Name)
                        expla = Len(drs)
                        If Not Mid(drs, expla, 1) = Chr(92) Then drs = drs & Chr(92)
                        If System.IO.File.Exists(drs & "BOERSENDATEN\20160304_01ooo.dat") = True Then
                            dateia = System.IO.Directory.GetFiles(drs & "BOERSENDATEN")
                            Dia = dateia.Length
                            If Dia < 1 Then Exit For
                            disp0 = 0
                            For i0 = 0 To Dia - 1
                                Dr = dateia(i0)
                                lgt = Len(Dr)
                                If lgt >= 30 Then
                                    ' The file name is taken as the last 18 characters of the
                                    ' path; characters 10 and 11 of that name choose the target
                                    ' folder, and other files are skipped.
                                    Fi = Mid(Dr, lgt - 17, 18)
                                    Dim Fg As String = Mid(Fi, 10, 2)
                                    Zi = ""
                                    If Fg = "01" Then Zi = ExP & "PELLANIA\BOERSEN\EUREX_1\" & Fi
                                    If Fg = "10" Then Zi = ExP & "PELLANIA\BOERSEN\FBRSE_10\" & Fi
                                    If Len(Zi) > 10 Then
                                        ' Existing target files are not copied again; the start
                                        ' message is shown only before the first copy.
                                        If Not System.IO.File.Exists(Zi) Then
                                            disp0 += 1
                                            If disp0 = 1 Then
                                                Glvar.Msgbtxt = TReg_126 ' "Die Boersendaten werden gerade kopiert"
                                                StepMsg.StepMsgT()
                                            End If
                                            FileCopy(Dr, Zi)
                                            ' DoEvents lets the progress label repaint during the
                                            ' copy loop; the label shows the number of files in
                                            ' the source folder and the number copied so far.
                                            Application.DoEvents()
                                            LGT0.Text = vbCrLf & vbCrLf & vbCrLf & vbCrLf & "                              " & TReg_128 & "  " & Format(Dia, "####") & " / " & Format(disp0, "####")        ' "Die Boersendaten werden kopiert"
                                        End If
                                    End If
                                End If
                            Next i0
                            If disp0 > 0 Then
                                Glvar.Msgbtxt = TReg_127 ' "Die Boersendaten-Dateien wurden gerade kopiert"
                                StepMsg.StepMsgT()
                            End If
                        End If
                    End If
                End If
            Next
        Catch ie As Exception
            ' Any I/O error stops the copying and is shown as a message.
            Glvar.Msgbtxt = ie.Message
            StepMsg.StepMsgT()
        End Try
    End Sub

End Class
