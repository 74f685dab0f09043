' Manages the account panel: ten user-name and ten password boxes write into Glvar.F12UPF entries
' 1 to 10. Pressing Enter in a box stores its trimmed text, saves settings through
' HFStart.settingsstore and redraws through F12Ausg. When entry 1 has both a name and a password,
' Alfdtm first reads per-entry date text through IaufrufU, then logs in through LoginBSB, whose
' response headers set entry 1's level, OHLC flag, history date and expiry state. ELEintrag and
' ELBsEintrag scan local folders for dated .dat files, and AbosVb downloads ABO text variants and
' copies one of them to ABOKunde.txt.
Imports System.IO
Imports System.IO.Directory
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Drawing.Drawing2D

Imports System.Net
Imports System.IO.Compression
Imports System.Security.Cryptography
Imports Ionic.Zip
Imports System.Math
Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One handler serves all ten user-name boxes; the sender's control name picks which F12UPF
    ''' entry receives the text, so box n maps to entry n.
    ''' </summary>
    Private Sub F12U_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles F12U1.KeyDown, F12U2.KeyDown, F12U3.KeyDown, F12U4.KeyDown, F12U5.KeyDown, F12U6.KeyDown, F12U7.KeyDown, F12U8.KeyDown, F12U9.KeyDown, F12U10.KeyDown

        ' While Glvar.SAbruf is "a", edits are ignored and nothing is stored.
        If Glvar.SAbruf = "a" Then Exit Sub

        Dim i1 As String
        Dim i2 As String
        i1 = CType(sender, Object).name.ToString
        i2 = F12U1.Text

        If e.KeyCode = Keys.Enter Then
            If i1 = "F12U1" Then
                Glvar.F12UPF(1).UN = Trim(F12U1.Text)
                F12U1.ForeColor = Glvar.Vsf
            ElseIf i1 = "F12U2" Then
                Glvar.F12UPF(2).UN = Trim(F12U2.Text)
                F12U2.ForeColor = Glvar.Vsf
            ElseIf i1 = "F12U3" Then
                Glvar.F12UPF(3).UN = Trim(F12U3.Text)
                F12U3.ForeColor = Glvar.Vsf
            ElseIf i1 = "F12U4" Then
                Glvar.F12UPF(4).UN = Trim(F12U4.Text)
                F12U4.ForeColor = Glvar.Vsf
            ElseIf i1 = "F12U5" Then
                Glvar.F12UPF(5).UN = Trim(F12U5.Text)
                F12U5.ForeColor = Glvar.Vsf
            ElseIf i1 = "F12U6" Then
                Glvar.F12UPF(6).UN = Trim(F12U6.Text)
                F12U6.ForeColor = Glvar.Vsf
            ElseIf i1 = "F12U7" Then
                Glvar.F12UPF(7).UN = Trim(F12U7.Text)
                F12U7.ForeColor = Glvar.Vsf
            ElseIf i1 = "F12U8" Then
                Glvar.F12UPF(8).UN = Trim(F12U8.Text)
                F12U8.ForeColor = Glvar.Vsf
            ElseIf i1 = "F12U9" Then
                Glvar.F12UPF(9).UN = Trim(F12U9.Text)
                F12U9.ForeColor = Glvar.Vsf
            Else
                If i1 = "F12U10" Then Glvar.F12UPF(10).UN = Trim(F12U10.Text)
                F12U10.ForeColor = Glvar.Vsf
            End If
            ' Suppressing the key stops the Enter from reaching the text box, so no line break or
            ' beep follows the commit.
            e.SuppressKeyPress = True
            UPDATEEND.Text = ""
            ' Only entry 1 triggers an online check, and only once both its name and password are
            ' non-empty; the other nine entries are just stored.
            If i1 = "F12U1" And Glvar.F12UPF(1).UN <> "" And Glvar.F12UPF(1).PW <> "" Then
                Alfdtm()
            End If
            ' Settings are saved after Alfdtm so that any state the login wrote into F12UPF(1) is
            ' saved along with the credentials.
            HFStart.settingsstore()
            F12Ausg()
        End If

    End Sub

    ''' <summary>
    ''' Clicking a password box refreshes the display even while SAbruf is "a", because F12Ausg runs
    ''' before that check; only the clearing step is blocked.
    ''' </summary>
    Private Sub F12P1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles F12P1.Click, F12P2.Click, F12P3.Click, F12P4.Click, F12P5.Click, F12P6.Click, F12P7.Click, F12P8.Click, F12P9.Click, F12P10.Click
        F12Ausg()
        If Glvar.SAbruf = "a" Then Exit Sub

        Dim objName As String = CType(sender, Object).name.ToString
        If objName = "F12P1" Then
            ' This clears only the visible box and marks it with the Vfbr colour; the stored PW in
            ' F12UPF stays unchanged until Enter is pressed.
            F12P1.Text = ""
            F12P1.ForeColor = Glvar.Vfbr
        ElseIf objName = "F12P2" Then
            F12P2.Text = ""
            F12P2.ForeColor = Glvar.Vfbr
        ElseIf objName = "F12P3" Then
            F12P3.Text = ""
            F12P3.ForeColor = Glvar.Vfbr
        ElseIf objName = "F12P4" Then
            F12P4.Text = ""
            F12P4.ForeColor = Glvar.Vfbr
        ElseIf objName = "F12P5" Then
            F12P5.Text = ""
            F12P5.ForeColor = Glvar.Vfbr
        ElseIf objName = "F12P6" Then
            F12P6.Text = ""
            F12P6.ForeColor = Glvar.Vfbr
        ElseIf objName = "F12P7" Then
            F12P7.Text = ""
            F12P7.ForeColor = Glvar.Vfbr
        ElseIf objName = "F12P8" Then
            F12P8.Text = ""
            F12P8.ForeColor = Glvar.Vfbr
        ElseIf objName = "F12P9" Then
            F12P9.Text = ""
            F12P9.ForeColor = Glvar.Vfbr
        ElseIf objName = "F12P10" Then
            F12P10.Text = ""
            F12P10.ForeColor = Glvar.Vfbr

        End If
    End Sub


    ''' <summary>
    ''' Mirrors the user-name handler: Enter stores the trimmed password into the matching
    ''' F12UPF(n).PW, and entry 1 with both fields filled runs Alfdtm.
    ''' </summary>
    Private Sub F12P1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles F12P1.KeyDown, F12P2.KeyDown, F12P3.KeyDown, F12P4.KeyDown, F12P5.KeyDown, F12P6.KeyDown, F12P7.KeyDown, F12P8.KeyDown, F12P9.KeyDown, F12P10.KeyDown

        If Glvar.SAbruf = "a" Then Exit Sub

        Dim i1, i2 As String

        i1 = CType(sender, Object).name.ToString
        i2 = F12P1.Text
        If e.KeyCode = Keys.Enter Then
            If i1 = "F12P1" Then
                Glvar.F12UPF(1).PW = Trim(F12P1.Text)
                F12P1.ForeColor = Glvar.Vsf
            ElseIf i1 = "F12P2" Then
                Glvar.F12UPF(2).PW = Trim(F12P2.Text)
                F12P2.ForeColor = Glvar.Vsf
            ElseIf i1 = "F12P3" Then
                Glvar.F12UPF(3).PW = Trim(F12P3.Text)
                F12P3.ForeColor = Glvar.Vsf
            ElseIf i1 = "F12P4" Then
                Glvar.F12UPF(4).PW = Trim(F12P4.Text)
                F12P4.ForeColor = Glvar.Vsf
            ElseIf i1 = "F12P5" Then
                Glvar.F12UPF(5).PW = Trim(F12P5.Text)
                F12P5.ForeColor = Glvar.Vsf
            ElseIf i1 = "F12P6" Then
                Glvar.F12UPF(6).PW = Trim(F12P6.Text)
                F12P6.ForeColor = Glvar.Vsf
            ElseIf i1 = "F12P7" Then
                Glvar.F12UPF(7).PW = Trim(F12P7.Text)
                F12P7.ForeColor = Glvar.Vsf
            ElseIf i1 = "F12P8" Then
                Glvar.F12UPF(8).PW = Trim(F12P8.Text)
                F12P8.ForeColor = Glvar.Vsf
            ElseIf i1 = "F12P9" Then
                Glvar.F12UPF(9).PW = Trim(F12P9.Text)
                F12P9.ForeColor = Glvar.Vsf
            Else
                If i1 = "F12P10" Then Glvar.F12UPF(10).PW = Trim(F12P10.Text)
                F12P10.ForeColor = Glvar.Vsf
            End If
            e.SuppressKeyPress = True
            UPDATEEND.Text = ""
            If i1 = "F12P1" And Glvar.F12UPF(1).UN <> "" And Glvar.F12UPF(1).PW <> "" Then
                Alfdtm()
            End If
            HFStart.settingsstore()
            F12Ausg()
        End If
    End Sub

    Private Sub Form12_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Click
        F12Ausg()
    End Sub
    ''' <summary>
    ''' Returns "Fehler3" for an unsupported RegKfA, "" when IaufrufU signals failure through
    ''' Glvar.IVbf, and otherwise "o.k." or "Fehler2" after the login step. The key handlers ignore
    ''' this value and rely on the F12UPF fields it sets.
    ''' </summary>
    Private Function Alfdtm() As String

        Dim iak As String

        Dim ia As String

        Dim i As Integer
        Dim i1 As Integer

        Dim ABOUser As String

        Dim iar() As String

        Dim i3 As Integer

        ABOUser = Glvar.TV_BAldtS & Trim(Glvar.RegKNr)

        ' Only the registration kinds K, P and T may query the server.
        If Glvar.RegKfA <> "K" And Glvar.RegKfA <> "P" And Glvar.RegKfA <> "T" Then
            Return "Fehler3"
        End If

        iak = IaufrufU(ABOUser)
        ia = iak

        If Glvar.IVbf = "Fehler" Then

            Return ""
        End If

        ' Line breaks are removed and runs of spaces collapsed, so the markers "B1 " to "B10 " can
        ' be matched exactly with a single trailing space.
        ia = Replace(ia, Chr(13), "")
        ia = Replace(ia, Chr(10), "")

        ' The loop repeats until the length stops shrinking. For example, four spaces become two
        ' on the first pass, one on the second, and the third pass ends the loop.
        Do
            i3 = ia.Length
            ia = Replace(ia, "  ", " ")
        Loop Until ia.Length = i3

        ' Each marker becomes a line break, so after Split, element n holds the text that followed
        ' marker Bn. Element 0 holds whatever came before B1.
        ia = Replace(ia, "B1 ", vbCrLf)
        ia = Replace(ia, "B2 ", vbCrLf)
        ia = Replace(ia, "B3 ", vbCrLf)
        ia = Replace(ia, "B4 ", vbCrLf)
        ia = Replace(ia, "B5 ", vbCrLf)
        ia = Replace(ia, "B6 ", vbCrLf)
        ia = Replace(ia, "B7 ", vbCrLf)
        ia = Replace(ia, "B8 ", vbCrLf)
        ia = Replace(ia, "B9 ", vbCrLf)
        ia = Replace(ia, "B10 ", vbCrLf)

        iar = Split(ia, vbCrLf)

        ' AR is "o.k." when the date parsed by DatStI is on or after AkDtI, and "no" when it is
        ' earlier.
        For i = 0 To 10

            F12UPF(i).AD = Trim(iar(i))
            i1 = DatStI(Trim(iar(i)))

            If i1 < AkDtI Then
                F12UPF(i).AR = "no"
            Else
                F12UPF(i).AR = "o.k."
            End If

        Next i

        ' Entry 1's values from the downloaded text are discarded, and its state is rebuilt from
        ' the login answer below.
        F12UPF(1).AD = ""
        F12UPF(1).SL = ""
        If F12UPF(1).UN = "" Or F12UPF(1).PW = "" Then
            F12UPF(1).AR = "no"
            F12UPF(1).AD = ""
        Else
            Dim output() As String

            output = LoginBSB(F12UPF(1).UN, F12UPF(1).PW)
            ' Fehler1 means the server rejected the credentials, and Fehler2 means the request
            ' itself failed. Each case shows its own message in UPDATEEND and still returns
            ' "o.k.".
            If output(0) = "Fehler1" Then
                F12UPF(1).AR = "no"

                UPDATEEND.Text = Txta.TUpd_30
                Return "o.k."

            End If
            If output(0) = "Fehler2" Then
                F12UPF(1).AR = "no"

                UPDATEEND.Text = Txta.TUpd_31
                Return "o.k."

            End If
            ' The Abo header maps to KMG: UdEurErw gives "2", UdEurGes gives "3", and anything
            ' else, including UdEurDAX, keeps "1".
            F12UPF(1).KMG = "1"
            If output(1) = "UdEurDAX" Then F12UPF(1).KMG = "1"
            If output(1) = "UdEurErw" Then F12UPF(1).KMG = "2"
            If output(1) = "UdEurGes" Then F12UPF(1).KMG = "3"

            If output(3) = "YES" Then
                F12UPF(1).OHLC = "1"
            Else
                F12UPF(1).OHLC = "0"
            End If
            If output(2) = "" Then
                Return "Fehler2"
            Else
                F12UPF(1).SL = output(2)
                F12UPF(1).AD = "25.10.2015"
                i1 = DatStI(output(5))
                ' An expiry header that contains "open end" marks the entry valid with no date
                ' shown, regardless of what DatStI returned.
                If InStr(output(5), "open end") > 0 Then
                    F12UPF(1).AR = "o.k."
                    F12UPF(1).AD = ""
                    Return "o.k."
                End If
                If i1 < AkDtI Then
                    F12UPF(1).AR = "no"
                Else
                    F12UPF(1).AR = "o.k."
                End If

            End If
        End If

        Return "o.k."

    End Function
 ''' <summary>
 ''' Sends the credentials as the User and Password request headers to Glvar.BSBSCi. It returns six
 ''' strings: a status in slot 0, then the Abo, Historien_Datum, OHLC, Modus and Ablaufdatum
 ''' response headers in slots 1 to 5.
 ''' </summary>
 Public Function LoginBSB(ByVal Username As String, ByVal Password As String) As String()


        Dim dataArray(5) As String
        dataArray(0) = ""
        dataArray(1) = ""
        dataArray(2) = ""
        dataArray(3) = ""
        dataArray(4) = ""
        dataArray(5) = ""

        Dim webClient As New WebClient()

        System.Net.ServicePointManager.Expect100Continue = True
        ' ServicePointManager settings are process-wide, so TLS 1.2 and Expect100Continue also
        ' apply to every later request the application makes.
        System.Net.ServicePointManager.SecurityProtocol = SecurityProtocolType.Tls12

        webClient.Headers.Add("User", Username)
        webClient.Headers.Add("Password", Password)

        Try
            Dim Resp As String = webClient.DownloadString(Glvar.BSBSCi)

            ' The body must be exactly "User valid"; any other text, including extra whitespace,
            ' counts as rejected credentials.
            If Resp <> "User valid" Then
                dataArray(0) = "Fehler1"
                webClient.Dispose()
                Return dataArray
            End If

            Dim resHeaderColl As WebHeaderCollection

            resHeaderColl = webClient.ResponseHeaders

            Glvar.SessionCookie = ""

            ' The session cookie is kept in Glvar so that later requests elsewhere can reuse the
            ' session.
            Glvar.SessionCookie = resHeaderColl.Get("Set-Cookie")

            webClient.Headers.Add("Cookie", Glvar.SessionCookie)

            dataArray(0) = "o.k."

            dataArray(1) = resHeaderColl.Get("Abo")

            dataArray(2) = resHeaderColl.Get("Historien_Datum")
            ' A missing header compares equal to "" in VB, so the fallback also applies when the
            ' server omits Historien_Datum. DemoDt is formatted in hex, and digits 7-8, 5-6 and
            ' 1-4 are joined as day.month.year, so hex digits abcdefgh become gh.ef.abcd.
            If dataArray(2) = "" Then
                Dim Hexstr, stri As String
                Hexstr = Hex(DemoDt)
                stri = Mid(Hexstr, 7, 2) & "." & Mid(Hexstr, 5, 2) & "." & Mid(Hexstr, 1, 4)
                dataArray(2) = Trim(stri)
            End If

            dataArray(3) = resHeaderColl.Get("OHLC")
            dataArray(4) = resHeaderColl.Get("Modus")

            dataArray(5) = resHeaderColl.Get("Ablaufdatum")

            webClient.Dispose()

            Return dataArray

        Catch ex As Exception
            ' Any exception, such as a network or HTTP error, is reported as "Fehler2" with slots
            ' 1 to 5 left empty.
            dataArray(0) = "Fehler2"

            webClient.Dispose()

            Return dataArray

        End Try

    End Function


    ''' <summary>
    ''' A positive x refreshes only entry x. Zero or a negative value refreshes entries 1 to 10 in
    ''' turn.
    ''' </summary>
    Private Sub ELEintrag(ByVal x As Integer)

        Dim Reg() As String

        If x > 0 Then

            Reg = ELBsEintrag(x)
            F12UPF(x).EE = Reg(0)
            F12UPF(x).LE = Reg(1)
            F12UPF(x).LM = Reg(2)
            Exit Sub
        End If

        For i = 1 To 10

            Reg = ELBsEintrag(i)

            F12UPF(i).EE = Reg(0)
            F12UPF(i).LE = Reg(1)
            F12UPF(i).LM = Reg(2)

        Next i


    End Sub 'ELEintrag

    ''' <summary>
    ''' Returns the earliest date, the latest date and a comma-separated list of matching file names
    ''' for entry i. All three are empty when the folder has no matching files.
    ''' </summary>
    Private Function ELBsEintrag(ByVal i As Integer) As String()

        Dim Reg(2) As String
        Reg(0) = ""
        Reg(1) = ""
        Reg(2) = ""
        Dim Ordner As String
        Dim Dtn As String = Tp_10

        Dim Dn As String = "EUREX_1"

        ' Entry 1 reads the EUREX_1 folder under Tp_10, while entries 2 and above read FBRSE_
        ' followed by their number.
        If i >= 2 Then Dn = "FBRSE_" & Trim(i)
        Ordner = Dtn & Dn

        Application.DoEvents()

        Dim Dateien() As String = GetFiles(Ordner)

        Dim Max_Anz As Integer = Dateien.Length - 1

        ' An empty folder gives empty entries.
        If Max_Anz < 0 Then Return Reg

        Dim CZ As String = ""

        Dim Kern As String
        Dim Xx As String
        Dim Kern0 As String
        Dim h1 As Int32
        Dim k As Integer

        Dim AZH As Int32 = 0
        Dim ZH As Int32 = &H21001231
        Dim BZH As Int32 = ZH

        For k = 0 To Max_Anz
            Kern = Path.GetFileName(Dateien(k))

            ' A matching name is exactly 18 characters: 8 hex date digits, one separator, the
            ' two-digit entry index, then "ooo.dat". For entry 3, a name such as
            ' XXXXXXXX_03ooo.dat passes these checks if its first eight characters parse within
            ' the range.
            Kern0 = Mid(Kern, 10, 2)
            Xx = "0" & Trim(i)
            ' Entry 10 already has two digits, so it gets no leading zero.
            If i = 10 Then Xx = "10"
            If Kern0 <> Xx Then Continue For
            If Kern.Length <> 18 Then Continue For
            Kern0 = Mid(Kern, 12, 7)
            If Kern0 <> "ooo.dat" Then Continue For
            Kern0 = Mid(Kern, 1, 8)
            h1 = Vali("&H" & Kern0)
            ' Names whose first eight digits, read as a hex number, fall outside the two bounds
            ' are skipped.
            If h1 < &H19800101 Then Continue For
            If h1 > &H20503112 Then Continue For
            ' AZH tracks the largest accepted value and BZH the smallest. BZH starts at ZH, which
            ' lies above the upper bound, so any accepted file lowers it.
            If h1 > AZH Then AZH = h1
            If h1 < BZH Then BZH = h1

            CZ = CZ & Kern & ","

        Next

        If AZH = 0 Or BZH = ZH Then Return Reg



        Dim HexStr, stri As String

        HexStr = Trim(Hex(AZH))

        ' The same hex-digit layout as in LoginBSB is turned into day.month.year text.
        stri = Mid(HexStr, 7, 2) & "." & Mid(HexStr, 5, 2) & "." & Mid(HexStr, 1, 4)

        Dim HexStr2, stri2 As String


        HexStr2 = Trim(Hex(BZH))

        stri2 = Mid(HexStr2, 7, 2) & "." & Mid(HexStr2, 5, 2) & "." & Mid(HexStr2, 1, 4)


        ' Slot 0 gets the earliest date, slot 1 the latest date, and slot 2 the file list with a
        ' trailing comma.
        Reg(0) = stri2
        Reg(1) = stri
        Reg(2) = CZ

        Return Reg


    End Function 'ELBsEintrag


    ''' <summary>
    ''' Only entries 2 to 10 are handled, and only when their local ABOKunde.txt is missing, so a
    ''' folder is filled once and skipped on later runs.
    ''' </summary>
    Private Sub AbosVb()

        If Glvar.RegKfA <> "K" And Glvar.RegKfA <> "P" And Glvar.RegKfA <> "T" Then
            Return
        End If

        Dim DNo As String
        For i = 2 To 10
            ' Local paths under VLG use backslashes, while the matching remote names under VT_Dir
            ' use forward slashes.
            DNo = VLG & "FBRSE_" & Trim(i) & "\" & "ABOKunde.txt"
            If System.IO.File.Exists(DNo) = False Then
                Application.DoEvents()

                DNo = VLG & "FBRSE_" & Trim(i) & "\" & "ABO1.txt"
                Dim ABOUSER As String = VT_Dir & "FBRSE_" & Trim(i) & "/ABO1.txt"

                Dim Ia1 As String = IaufrufU(ABOUSER)
                CRLF(Ia1)

                ' Each download overwrites any earlier local copy, because the append argument is
                ' False.
                My.Computer.FileSystem.WriteAllText(DNo, Ia1, False)

                DNo = VLG & "FBRSE_" & Trim(i) & "\" & "ABO2.txt"
                ABOUSER = VT_Dir & "FBRSE_" & Trim(i) & "/ABO2.txt"

                Ia1 = IaufrufU(ABOUSER)
                CRLF(Ia1)
                My.Computer.FileSystem.WriteAllText(DNo, Ia1, False)

                DNo = VLG & "FBRSE_" & Trim(i) & "\" & "ABO3.txt"
                ABOUSER = VT_Dir & "FBRSE_" & Trim(i) & "/ABO3.txt"

                Ia1 = IaufrufU(ABOUSER)
                CRLF(Ia1)
                My.Computer.FileSystem.WriteAllText(DNo, Ia1, False)

                DNo = VLG & "FBRSE_" & Trim(i) & "\" & "ABO4.txt"
                ABOUSER = VT_Dir & "FBRSE_" & Trim(i) & "/ABO4.txt"

                Ia1 = IaufrufU(ABOUSER)
                CRLF(Ia1)
                My.Computer.FileSystem.WriteAllText(DNo, Ia1, False)

                DNo = VLG & "FBRSE_" & Trim(i) & "\" & "ABOn.txt"
                ABOUSER = VT_Dir & "FBRSE_" & Trim(i) & "/ABOn.txt"

                Ia1 = IaufrufU(ABOUSER)
                CRLF(Ia1)
                My.Computer.FileSystem.WriteAllText(DNo, Ia1, False)

                Dim fiNo As String
                Dim fiAB As String

                Dim r1 As Integer
                ' The variant is picked from the first two characters of the entry's AD text,
                ' which Alfdtm fills. If Vali gives 0, a negative number or anything above 5,
                ' ABOn.txt is used. For example, an AD starting with "03" copies ABO3.txt.
                r1 = Vali(Mid(F12UPF(i).AD, 1, 2))
                If (r1 <= 0) Or (r1 > 5) Then r1 = 5

                If r1 = 1 Then

                    fiNo = VLG & "FBRSE_" & Trim(i) & "\" & "ABO1.txt"
                    fiAB = VLG & "FBRSE_" & Trim(i) & "\" & "ABOKunde.txt"
                    FileCopy(fiNo, fiAB)

                ElseIf r1 = 2 Then

                    fiNo = VLG & "FBRSE_" & Trim(i) & "\" & "ABO2.txt"
                    fiAB = VLG & "FBRSE_" & Trim(i) & "\" & "ABOKunde.txt"
                    FileCopy(fiNo, fiAB)

                ElseIf r1 = 3 Then


                    fiNo = VLG & "FBRSE_" & Trim(i) & "\" & "ABO3.txt"
                    fiAB = VLG & "FBRSE_" & Trim(i) & "\" & "ABOKunde.txt"
                    FileCopy(fiNo, fiAB)

                ElseIf r1 = 4 Then

                    fiNo = VLG & "FBRSE_" & Trim(i) & "\" & "ABO4.txt"
                    fiAB = VLG & "FBRSE_" & Trim(i) & "\" & "ABOKunde.txt"
                    FileCopy(fiNo, fiAB)

                ElseIf r1 = 5 Then

                    fiNo = VLG & "FBRSE_" & Trim(i) & "\" & "ABOn.txt"
                    fiAB = VLG & "FBRSE_" & Trim(i) & "\" & "ABOKunde.txt"
                    FileCopy(fiNo, fiAB)


                End If
            End If

        Next

    End Sub 'AbosVb

End Class
