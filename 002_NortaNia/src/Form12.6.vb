' Keeps local per-source list files in step with downloaded copies and deletes the .dat files of
' list lines that are new, fills the ten account rows of the form from Glvar.F12UPF, and appends
' bit-pattern whitespace to downloaded files whose names carry a date prefix. Korrli caches each
' downloaded list in Glvar.F12KorrS, so a second call for the same index works from memory. CRLF
' normalizes line endings in place and is used by Korrli before texts are compared. The KdSpLg
' handlers read the customer-specific picture and link afresh on every mouse event.
Imports System.Threading
Imports System.IO
Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' x selects a source: "1" maps to folder EUREX_1, any other value to FBRSE_ plus x. Only
    ''' indexes up to 10 are handled, and the string test x &gt; "0" also lets "10" through.
    ''' </summary>
    Public Sub Korrli(ByVal x As String)

        ' 1. Input holen und weitergeben

        Dim i As Integer
        Dim y As String = ""
        Dim U As String
        Dim EL As String
        Dim ELO As String
        Dim EA() As String
        Dim EB() As String
        Dim E As Integer
        Dim F As Integer
        Dim G As Integer
        Dim UL As Integer
        Dim FL As Integer
        Dim VPot As String
        Dim VDat As String
        Dim VKorr As String
        Dim VLgt As String

        If ((Glvar.RegKfA = "D" Or Glvar.RegKfA = "K" Or Glvar.RegKfA = "P" Or Glvar.RegKfA = "T") AndAlso x > "0") Then   ' 12.09.2019 1.4.2 Anfang
            i = Vali(x)
            If i <= 10 Then

                ' 06.07.2021 1.5.4.5 DisE wird durch EUREX_1 ersetzt

                If x = "1" Then VKorr = "EUREX_1" Else VKorr = "FBRSE_" & x

                ' An empty cache slot means nothing has been downloaded for this index yet. A
                ' download with fewer than 10 characters ends the call without caching anything,
                ' so the next call tries again.
                If Glvar.F12KorrS(i) = "" Then
                    VPot = Glvar.VT_Dir & VKorr & "/DatKorB" & x & ".txt"
                    y = Updabfr(VPot)
                    If y = "" OrElse y.Length < 10 Then Exit Sub
                    CRLF(y)
                    Glvar.F12KorrS(i) = y
                Else
                    y = Glvar.F12KorrS(i)
                End If
                VDat = Glvar.VLG & VKorr & "\DatKorB" & x & ".txt"
                EL = ""
                If File.Exists(VDat) = True Then
                    EL = My.Computer.FileSystem.ReadAllText(VDat)
                End If
                ' Both texts are normalized the same way, so a difference in line endings alone
                ' does not count as a change.
                CRLF(EL)
                If y <> EL Then
                    ' Appending vbCrLf before splitting leaves an empty last element in both
                    ' arrays. A blank line in the new list therefore always finds a match and
                    ' never leads to a delete.
                    EA = Split(y & vbCrLf, vbCrLf)
                    UL = EA.Length - 1
                    EB = Split(EL & vbCrLf, vbCrLf)
                    FL = EB.Length - 1
                    ' Each trimmed new line is looked for in the old list by a linear scan. Only
                    ' lines with no match reach the delete step.
                    For E = 0 To UL
                        U = Trim(EA(E))
                        F = 0
                        For G = 0 To FL
                            ELO = Trim(EB(G))
                            If U = ELO Then F = 1 : Exit For
                        Next
                        If F = 0 Then
                            Dim AR As String
                            ' The index is zero-padded to two digits in the file name. For x = "3"
                            ' and a line starting "ABCDEFGH", the file deleted is
                            ' ABCDEFGH_03ooo.dat under FBRSE_3, and for x = "10" it ends in
                            ' _10ooo.dat.
                            If x = "10" Then AR = "" Else AR = "0"
                            Dim VJart As String = Mid(U, 1, 8)
                            VLgt = Glvar.VLG & VKorr & "\" & VJart & "_" & AR & x & "ooo.dat"
                            If File.Exists(VLgt) = True Then My.Computer.FileSystem.DeleteFile(VLgt)
                        End If
                    Next
                    ' The stored copy is replaced only after the deletes, so the next call
                    ' compares against the list that was just handled.
                    My.Computer.FileSystem.WriteAllText(VDat, y, False)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills rows 1 to 10; entry 0 of F12UPF is never shown. A blank UN, PW or AD shows the
    ''' matching Txta placeholder. UN and PW are shown trimmed, while AD is shown as stored.
    ''' </summary>
    Private Sub F12Ausg()
        LUHELP.Visible = False
        F12U1.ForeColor = Glvar.Vsf
        F12U2.ForeColor = Glvar.Vsf
        F12U3.ForeColor = Glvar.Vsf
        F12U4.ForeColor = Glvar.Vsf
        F12U5.ForeColor = Glvar.Vsf
        F12U6.ForeColor = Glvar.Vsf
        F12U7.ForeColor = Glvar.Vsf
        F12U8.ForeColor = Glvar.Vsf
        F12U9.ForeColor = Glvar.Vsf
        F12U10.ForeColor = Glvar.Vsf
        If Trim(Glvar.F12UPF(1).UN) = "" Then F12U1.Text = Txta.Tupd_20      ' 20.04.2020  Log-in
        If Trim(Glvar.F12UPF(1).UN) <> "" Then F12U1.Text = Trim(Glvar.F12UPF(1).UN)
        If Trim(Glvar.F12UPF(2).UN) = "" Then F12U2.Text = Txta.Tupd_20
        If Trim(Glvar.F12UPF(2).UN) <> "" Then F12U2.Text = Trim(Glvar.F12UPF(2).UN)
        If Trim(Glvar.F12UPF(3).UN) = "" Then F12U3.Text = Txta.Tupd_20
        If Trim(Glvar.F12UPF(3).UN) <> "" Then F12U3.Text = Trim(Glvar.F12UPF(3).UN)
        If Trim(Glvar.F12UPF(4).UN) = "" Then F12U4.Text = Txta.Tupd_20
        If Trim(Glvar.F12UPF(4).UN) <> "" Then F12U4.Text = Trim(Glvar.F12UPF(4).UN)
        If Trim(Glvar.F12UPF(5).UN) = "" Then F12U5.Text = Txta.Tupd_20
        If Trim(Glvar.F12UPF(5).UN) <> "" Then F12U5.Text = Trim(Glvar.F12UPF(5).UN)
        If Trim(Glvar.F12UPF(6).UN) = "" Then F12U6.Text = Txta.Tupd_20
        If Trim(Glvar.F12UPF(6).UN) <> "" Then F12U6.Text = Trim(Glvar.F12UPF(6).UN)
        If Trim(Glvar.F12UPF(7).UN) = "" Then F12U7.Text = Txta.Tupd_20
        If Trim(Glvar.F12UPF(7).UN) <> "" Then F12U7.Text = Trim(Glvar.F12UPF(7).UN)
        If Trim(Glvar.F12UPF(8).UN) = "" Then F12U8.Text = Txta.Tupd_20
        If Trim(Glvar.F12UPF(8).UN) <> "" Then F12U8.Text = Trim(Glvar.F12UPF(8).UN)
        If Trim(Glvar.F12UPF(9).UN) = "" Then F12U9.Text = Txta.Tupd_20
        If Trim(Glvar.F12UPF(9).UN) <> "" Then F12U9.Text = Trim(Glvar.F12UPF(9).UN)
        If Trim(Glvar.F12UPF(10).UN) = "" Then F12U10.Text = Txta.Tupd_20
        If Trim(Glvar.F12UPF(10).UN) <> "" Then F12U10.Text = Trim(Glvar.F12UPF(10).UN)

        F12P1.ForeColor = Glvar.Vsf
        F12P2.ForeColor = Glvar.Vsf
        F12P3.ForeColor = Glvar.Vsf
        F12P4.ForeColor = Glvar.Vsf
        F12P5.ForeColor = Glvar.Vsf
        F12P6.ForeColor = Glvar.Vsf
        F12P7.ForeColor = Glvar.Vsf
        F12P8.ForeColor = Glvar.Vsf
        F12P9.ForeColor = Glvar.Vsf
        F12P10.ForeColor = Glvar.Vsf
        If Trim(Glvar.F12UPF(1).PW) = "" Then F12P1.Text = Txta.Tupd_21          ' 20.04.2020  Log-On
        If Trim(Glvar.F12UPF(1).PW) <> "" Then F12P1.Text = Trim(Glvar.F12UPF(1).PW)
        If Trim(Glvar.F12UPF(2).PW) = "" Then F12P2.Text = Txta.Tupd_21
        If Trim(Glvar.F12UPF(2).PW) <> "" Then F12P2.Text = Trim(Glvar.F12UPF(2).PW)
        If Trim(Glvar.F12UPF(3).PW) = "" Then F12P3.Text = Txta.Tupd_21
        If Trim(Glvar.F12UPF(3).PW) <> "" Then F12P3.Text = Trim(Glvar.F12UPF(3).PW)
        If Trim(Glvar.F12UPF(4).PW) = "" Then F12P4.Text = Txta.Tupd_21
        If Trim(Glvar.F12UPF(4).PW) <> "" Then F12P4.Text = Trim(Glvar.F12UPF(4).PW)
        If Trim(Glvar.F12UPF(5).PW) = "" Then F12P5.Text = Txta.Tupd_21
        If Trim(Glvar.F12UPF(5).PW) <> "" Then F12P5.Text = Trim(Glvar.F12UPF(5).PW)
        If Trim(Glvar.F12UPF(6).PW) = "" Then F12P6.Text = Txta.Tupd_21
        If Trim(Glvar.F12UPF(6).PW) <> "" Then F12P6.Text = Trim(Glvar.F12UPF(6).PW)
        If Trim(Glvar.F12UPF(7).PW) = "" Then F12P7.Text = Txta.Tupd_21
        If Trim(Glvar.F12UPF(7).PW) <> "" Then F12P7.Text = Trim(Glvar.F12UPF(7).PW)
        If Trim(Glvar.F12UPF(8).PW) = "" Then F12P8.Text = Txta.Tupd_21
        If Trim(Glvar.F12UPF(8).PW) <> "" Then F12P8.Text = Trim(Glvar.F12UPF(8).PW)
        If Trim(Glvar.F12UPF(9).PW) = "" Then F12P9.Text = Txta.Tupd_21
        If Trim(Glvar.F12UPF(9).PW) <> "" Then F12P9.Text = Trim(Glvar.F12UPF(9).PW)
        If Trim(Glvar.F12UPF(10).PW) = "" Then F12P10.Text = Txta.Tupd_21
        If Trim(Glvar.F12UPF(10).PW) <> "" Then F12P10.Text = Trim(Glvar.F12UPF(10).PW)
        If Trim(Glvar.F12UPF(1).AD) = "" Then F12A1.Text = Txta.Tupd_22          ' 20.04.2020  Log-Del
        If Trim(Glvar.F12UPF(1).AD) <> "" Then F12A1.Text = Glvar.F12UPF(1).AD
        If Trim(Glvar.F12UPF(2).AD) = "" Then F12A2.Text = Txta.Tupd_22
        If Trim(Glvar.F12UPF(2).AD) <> "" Then F12A2.Text = Glvar.F12UPF(2).AD
        If Trim(Glvar.F12UPF(3).AD) = "" Then F12A3.Text = Txta.Tupd_22
        If Trim(Glvar.F12UPF(3).AD) <> "" Then F12A3.Text = Glvar.F12UPF(3).AD
        If Trim(Glvar.F12UPF(4).AD) = "" Then F12A4.Text = Txta.Tupd_22
        If Trim(Glvar.F12UPF(4).AD) <> "" Then F12A4.Text = Glvar.F12UPF(4).AD
        If Trim(Glvar.F12UPF(5).AD) = "" Then F12A5.Text = Txta.Tupd_22
        If Trim(Glvar.F12UPF(5).AD) <> "" Then F12A5.Text = Glvar.F12UPF(5).AD
        If Trim(Glvar.F12UPF(6).AD) = "" Then F12A6.Text = Txta.Tupd_22
        If Trim(Glvar.F12UPF(6).AD) <> "" Then F12A6.Text = Glvar.F12UPF(6).AD
        If Trim(Glvar.F12UPF(7).AD) = "" Then F12A7.Text = Txta.Tupd_22
        If Trim(Glvar.F12UPF(7).AD) <> "" Then F12A7.Text = Glvar.F12UPF(7).AD
        If Trim(Glvar.F12UPF(8).AD) = "" Then F12A8.Text = Txta.Tupd_22
        If Trim(Glvar.F12UPF(8).AD) <> "" Then F12A8.Text = Glvar.F12UPF(8).AD
        If Trim(Glvar.F12UPF(9).AD) = "" Then F12A9.Text = Txta.Tupd_22
        If Trim(Glvar.F12UPF(9).AD) <> "" Then F12A9.Text = Glvar.F12UPF(9).AD
        If Trim(Glvar.F12UPF(10).AD) = "" Then F12A10.Text = Txta.Tupd_22
        If Trim(Glvar.F12UPF(10).AD) <> "" Then F12A10.Text = Glvar.F12UPF(10).AD

        ' The range label shows "EE - LE" only when both parts are non-blank; otherwise it keeps
        ' "- - -".
        F12D1.Text = "- - -"                                                     ' 20.04.2020  Log-Bezeichnung
        If Trim(Glvar.F12UPF(1).EE) <> "" And Trim(Glvar.F12UPF(1).LE) <> "" Then F12D1.Text = Glvar.F12UPF(1).EE & " - " & Glvar.F12UPF(1).LE
        F12D2.Text = "- - -"
        If Trim(Glvar.F12UPF(2).EE) <> "" And Trim(Glvar.F12UPF(2).LE) <> "" Then F12D2.Text = Glvar.F12UPF(2).EE & " - " & Glvar.F12UPF(2).LE
        F12D3.Text = "- - -"
        If Trim(Glvar.F12UPF(3).EE) <> "" And Trim(Glvar.F12UPF(3).LE) <> "" Then F12D3.Text = Glvar.F12UPF(3).EE & " - " & Glvar.F12UPF(3).LE
        F12D4.Text = "- - -"
        If Trim(Glvar.F12UPF(4).EE) <> "" And Trim(Glvar.F12UPF(4).LE) <> "" Then F12D4.Text = Glvar.F12UPF(4).EE & " - " & Glvar.F12UPF(4).LE
        F12D5.Text = "- - -"
        If Trim(Glvar.F12UPF(5).EE) <> "" And Trim(Glvar.F12UPF(5).LE) <> "" Then F12D5.Text = Glvar.F12UPF(5).EE & " - " & Glvar.F12UPF(5).LE
        F12D6.Text = "- - -"
        If Trim(Glvar.F12UPF(6).EE) <> "" And Trim(Glvar.F12UPF(6).LE) <> "" Then F12D6.Text = Glvar.F12UPF(6).EE & " - " & Glvar.F12UPF(6).LE
        F12D7.Text = "- - -"
        If Trim(Glvar.F12UPF(7).EE) <> "" And Trim(Glvar.F12UPF(7).LE) <> "" Then F12D7.Text = Glvar.F12UPF(7).EE & " - " & Glvar.F12UPF(7).LE
        F12D8.Text = "- - -"
        If Trim(Glvar.F12UPF(8).EE) <> "" And Trim(Glvar.F12UPF(8).LE) <> "" Then F12D8.Text = Glvar.F12UPF(8).EE & " - " & Glvar.F12UPF(8).LE
        F12D9.Text = "- - -"
        If Trim(Glvar.F12UPF(9).EE) <> "" And Trim(Glvar.F12UPF(9).LE) <> "" Then F12D9.Text = Glvar.F12UPF(9).EE & " - " & Glvar.F12UPF(9).LE
        F12D10.Text = "- - -"
        If Trim(Glvar.F12UPF(10).EE) <> "" And Trim(Glvar.F12UPF(10).LE) <> "" Then F12D10.Text = Glvar.F12UPF(10).EE & " - " & Glvar.F12UPF(10).LE

        F12DemoS.Text = Txta.TUpd_51
        F12Ball.Text = Txta.TUpd_60
        F12B1.Text = Txta.TUpd_60a
        F12B2.Text = Txta.TUpd_60b
        F12B3.Text = Txta.TUpd_60c
        F12B4.Text = Txta.TUpd_60d
        F12B5.Text = Txta.TUpd_60e
        F12B6.Text = Txta.TUpd_60f
        F12B7.Text = Txta.TUpd_60g
        F12B8.Text = Txta.TUpd_60h
        F12B9.Text = Txta.TUpd_60i
        F12B10.Text = Txta.TUpd_60j

    End Sub
    ''' <summary>
    ''' "No Data" has 7 characters, so an empty lookup always falls through to today's date. The
    ''' date comes from Today converted to text, with any colons turned into dots. Any other result
    ''' that is not exactly 10 characters long also gets today's date.
    ''' </summary>
    Public Function HtDat() As String
        Dim V1 As String
        Dim V2 As String
        V1 = IaufrufU(Glvar.TV_OlDat)
        If V1 = "" Then V1 = "No Data"
        V2 = Replace(V1, ":", ".")
        If V2.Length <> 10 Then V1 = Today : V2 = Replace(V1, ":", ".")
        Return V2
    End Function
    ''' <summary>
    ''' Returns silently on any exception thrown while reading, converting the prefix or
    ''' normalizing. Files without a prefix in range only get their line endings normalized. The
    ''' file is rewritten even when nothing in it changed.
    ''' </summary>
    Private Sub CopyProhibir(ByVal LAdr As String)
        Dim LFile As String = ""
        Dim kundeninfo As String
        Dim K100 As Integer = 0
        Dim Datum As String
        Dim DatumZahl As Integer
        Dim Plvg As Integer
        Dim Zahl As Integer
        Dim ZB As Integer
        Dim A As Integer
        Dim Trina As String

        kundeninfo = Path.GetFileName(LAdr)

        K100 = 0
        Datum = Mid(kundeninfo, 1, 8)
        Try
            ' The first eight characters of the file name are read as hexadecimal and compared
            ' with bounds that are also written in hex.
            DatumZahl = Vali("&H" & Datum)
            If DatumZahl >= &H20000101 And DatumZahl <= &H22001231 Then K100 = 1

            ' The short pause and the message pump run before the file is read.
            Thread.Sleep(200)
            Application.DoEvents()
            LFile = My.Computer.FileSystem.ReadAllText(LAdr)

            ' LF is tried before CR, and the GoTo skips the CR test once LF has been replaced.
            ' Text that already holds any CRLF is left as it is.
            If InStr(LFile, vbCrLf) <= 0 Then
                If InStr(LFile, vbLf) > 0 Then LFile = Replace(LFile, vbLf, vbCrLf) : GoTo 111

                ' 27.03.2019 1.3.6,S100 Anfang
                If InStr(LFile, vbCr) > 0 Then LFile = Replace(LFile, vbCr, vbCrLf) : GoTo 111
                ' 27.03.2019 1.3.6,S100 Ende

111:            If K100 = 0 Then My.Computer.FileSystem.WriteAllText(LAdr, LFile, False)
            End If
        Catch ex As Exception
            Exit Sub
        End Try

        If K100 = 0 Then Exit Sub

        ' Bei K100 Prohibir überdecken


        Zahl = 0
        ' Files that are empty, that contain "ERROR" in their first 20 characters (any case), or
        ' that are shorter than 200 characters are deleted instead of extended.
        If LFile = "" Then GoTo 112
        If InStr(UCase(Mid(LFile, 1, 20)), "ERROR") > 0 Then GoTo 112
        If LFile.Length < 200 Then GoTo 112
        GoTo 113
112:    My.Computer.FileSystem.DeleteFile(LAdr)
        Exit Sub
113:    Plvg = Vali("&H" & Glvar.FPlvgt)
        ' Each of the 32 bits, lowest first, becomes two characters: a space then a tab for 0, or
        ' a tab then a space for 1. For Zahl = 5 the first three pairs are tab-space, space-tab,
        ' tab-space. A left shift never raises an overflow, so the 32nd pass also tests the sign
        ' bit.
        Zahl = DatumZahl Xor Plvg
        ZB = 1
        Trina = ""
        For A = 1 To 32
            If (Zahl And ZB) = 0 Then Trina = Trina & " " & vbTab Else Trina = Trina & vbTab & " "
            ZB = ZB << 1
        Next A

        ' The second pass appends 32 more pairs. Altogether 128 whitespace characters go onto the
        ' normalized text before it is written back.
        Plvg = Vali("&H" & Glvar.RegKNr)
        Zahl = DatumZahl Xor Plvg
        ZB = 1
        For A = 1 To 32
            If (Zahl And ZB) = 0 Then Trina = Trina & " " & vbTab Else Trina = Trina & vbTab & " "
            ZB = ZB << 1
        Next A
        LFile = LFile & Trina
        My.Computer.FileSystem.WriteAllText(LAdr, LFile, False)
    End Sub
    ''' <summary>
    ''' Expects dd.mm.yyyy and reorders it to year, month, day before reading it as hex, the same
    ''' form as CopyProhibir's prefix. For example, "31.12.2019" becomes "20191231", which is read
    ''' as &amp;H20191231.
    ''' </summary>
    Private Function DatStI(ByVal s As String) As Integer
        Dim Trina1 As String = Mid(s, 7, 4) & Mid(s, 4, 2) & Mid(s, 1, 2)
        Return Vali("&H" & Trina1)
    End Function
    ''' <summary>
    ''' Clears entries 0 to 10, so F12UPF must reach at least index 10. UN and PW are left
    ''' untouched.
    ''' </summary>
    Private Sub F12UPFL()
        Dim Z As Integer
        For Z = 0 To 10
            Glvar.F12UPF(Z).AR = ""
            Glvar.F12UPF(Z).AD = ""
            Glvar.F12UPF(Z).EE = ""
            Glvar.F12UPF(Z).LE = ""
            Glvar.F12UPF(Z).SL = ""
            Glvar.F12UPF(Z).LM = ""
        Next
    End Sub
    ''' <summary>
    ''' Changes U in place. CR is tested before LF, so text with only CR or only LF line breaks ends
    ''' up with CRLF throughout.
    ''' </summary>
    Private Sub CRLF(ByRef U As String)
        If InStr(U, vbCrLf) > 0 Then Exit Sub
        If InStr(U, vbCr) > 0 Then U = Replace(U, vbCr, vbCrLf) : Exit Sub
        If InStr(U, vbLf) > 0 Then U = Replace(U, vbLf, vbCrLf) : Exit Sub
    End Sub
    Private Sub KdSpLg_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles KdSpLg.MouseEnter
        Dim Bf As KundenspezEinstlngn.KdNrSpz
        Bf = KundenspezEinstlngn.KdspzfL()
        KdSpLg.Image = Bf.Bildh
    End Sub

    Private Sub KdSpLg_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles KdSpLg.MouseLeave
        Dim Bf As KundenspezEinstlngn.KdNrSpz
        Bf = KundenspezEinstlngn.KdspzfL()
        KdSpLg.Image = Bf.Bildd
    End Sub

    ''' <summary>
    ''' Does nothing when no link is set. Otherwise the link is passed to Process.Start, which hands
    ''' it to the shell.
    ''' </summary>
    Private Sub KdSpLg_Click(ByVal sender As Object, ByVal e As EventArgs) Handles KdSpLg.Click
        Dim Bf As KundenspezEinstlngn.KdNrSpz
        Bf = KundenspezEinstlngn.KdspzfL()
        If Bf.Link1 = "" Then Exit Sub
        System.Diagnostics.Process.Start(Bf.Link1)
    End Sub
End Class
