''' <summary>
''' Holds per-registration switches and exchange trading-day lengths. The three yes/no functions
''' compare a registration number or the FPlvgt value against fixed values. The two that take a
''' registration number return 0 on a match and 1 otherwise, while DemoAusnahme returns 1 only on
''' its match. KdspzfL reads an optional settings text file, may set the shared BildCopySpez flag as
''' a side effect, and returns either a filled branding record or an empty one. Tageshandelzeit
''' picks one Handelszeit string by exchange code and reads a per-symbol value from it, falling back
''' to the string's leading number and then to 450.
''' </summary>
Module KundenspezEinstlngn
    ''' <summary>
    ''' Set to 1 by KdspzfL when the settings file enables copying; nothing in this module sets it
    ''' back to 0, so a later call without the entry keeps 1.
    ''' </summary>
    Public BildCopySpez As Integer = 0
    ''' <summary>
    ''' Result of KdspzfL: either KdNrBand 1 with both images and the link filled, or KdNrBand 0
    ''' with Nothing and an empty link.
    ''' </summary>
    Structure KdNrSpz
        Dim KdNrBand As Integer
        Dim Bildh As Image
        Dim Bildd As Image
        Dim Link1 As String
    End Structure
    Public Function Kundenaktivitaet(RegKNrI As Integer) As Integer
        Kundenaktivitaet = 0
        If RegKNrI = 542117908 Then Exit Function
        If RegKNrI = 273682457 Then Exit Function 'Amerika
        Kundenaktivitaet = 1
    End Function
    Public Function DemoAusnahme() As Integer
        DemoAusnahme = 0
        If FPlvgt = "562CC46A" Then DemoAusnahme = 1
    End Function
    Public Function AusnKopiersch(RegKNrI As Integer) As Integer
        AusnKopiersch = 0
        If RegKNrI = 542117908 Then Exit Function
        If RegKNrI = 542118009 Then Exit Function
        If RegKNrI = 542118016 Then Exit Function
        If RegKNrI = 542117953 Then Exit Function 'Privatkunde
        If RegKNrI = 273682457 Then Exit Function
        If RegKNrI = 542118017 Then Exit Function
        AusnKopiersch = 1
    End Function
    Public Function KdspzfL() As KdNrSpz 'Kundennummer speziell ladend
        Dim i As Integer
        ' An unregistered state ("n") or RegKfA "D" skips both the file and the range test, and
        ' returns the empty record.
        If RegistrierungsErgebnis = "n" Or RegKfA = "D" Then GoTo 811 'Nicht registriert o. forcierte Betaversion
        ' RegKNr is hex text; Vali turns it into the integer tested against the range below.
        i = Vali("&H" & RegKNr)
        Dim fNam As String = Tp_19 & "KundenSpezEinstellungen.txt"
        If IO.File.Exists(fNam) Then
            Dim Eintxt As String
            Dim i3 As Integer
            Eintxt = My.Computer.FileSystem.ReadAllText(fNam)
            ' Upper-casing lets the keys and the JA/NEIN values match in any letter case.
            Eintxt = UCase(Eintxt)
            Dim x12 As String = Eintxt
            i3 = InStr(x12, "COPY:")
            If i3 > 0 Then
                ' Only the 12 characters starting at the key are searched, so "copy: ja" sets the
                ' flag but a JA further down the file does not.
                x12 = Mid(x12, i3, 12)
                If InStr(x12, "JA") > 0 Then BildCopySpez = 1
            End If
            i3 = InStr(Eintxt, "LOGO:")
            If i3 > 0 Then
                ' A NEIN within 12 characters of LOGO: gives the empty record even for numbers
                ' inside the range.
                Eintxt = Mid(Eintxt, i3, 12)
                If InStr(Eintxt, "NEIN") > 0 Then GoTo 811
            End If
        End If
        ' Both bounds are inclusive; a number outside them gets the empty record.
        If i >= &H10000000 And i <= &H40010000 Then
            KdspzfL.KdNrBand = 1
            KdspzfL.Bildh = My.Resources.LOGOLYNXh
            KdspzfL.Bildd = My.Resources.LOGOLYNXd
            KdspzfL.Link1 = "https://www.partner.example/start/"
            Exit Function
        End If
811:
        KdspzfL.KdNrBand = 0
        KdspzfL.Bildh = Nothing
        KdspzfL.Bildd = Nothing
        KdspzfL.Link1 = ""
    End Function
    ''' <summary>
    ''' Each Handelszeit string starts with a default value; Handelszeit8 then lists groups of
    ''' symbols, each group closed by ",," and the value that applies to it.
    ''' </summary>
    Public Handelszeit1 As String = "525"
    Public Handelszeit9 As String = "390"
    Public Handelszeit8 As String = "510,ETH,,1439,ES,RTY,YM,NQ,ZF,ZN,TN,DA,6A,6C,6J,6B,6E,6S,MBT,MET,,450,NG,CL,SI,GC,HG,PL,RB,,450,GF,HE,LE,,275,ZL,ZM,ZR,ZC,ZS,ZW,KE,ZO,,290,LBR,,365,BTC,,1439,"
    Public Handelszeit10 As String = "510"
    Public Function Tageshandelzeit(Boerse As String, Symbol As String) As Single
        Dim s As String
        If Boerse = "EUREX_1" Then
            s = Handelszeit1
        ElseIf Boerse = "FBRSE_7" Then
            s = Handelszeit9
        ElseIf Boerse = "FBRSE_8" Then
            s = Handelszeit8
        ElseIf Boerse = "FBRSE_9" Then
            s = Handelszeit9
        ElseIf Boerse = "FBRSE_10" Then
            s = Handelszeit10
        Else
            ' Unknown exchanges get 525 without any lookup.
            Tageshandelzeit = 525
            Exit Function
        End If
        s = Replace(s, ";", ",")
        Dim i As Integer = InStr(s, ",")
        Dim t1 As String
        If i <= 0 Then
            t1 = Trim(s)
        Else
            t1 = Trim(Mid(s, 1, i - 1))
        End If
        ' Symbol is matched as a substring at its first occurrence, and the next ",," ends its
        ' group. For ETH in Handelszeit8, the text after ",," is "1439,", which gives 1439.
        i = InStr(s, Symbol)
        If i > 0 Then
            Try
                s = Mid(s, i, s.Length)
                i = InStr(s, ",,")
                If i > 0 Then
                    Dim t2 As Single
                    ' Only a value that ends in a comma within these five characters is read;
                    ' anything else throws and falls back to the default.
                    s = Mid(s, i + 2, 5)
                    i = InStr(s, ",")
                    t2 = Vals(Mid(s, 1, i - 1))
                    ' Values outside 50 to 1500 (exclusive) are ignored, and the leading default
                    ' is used instead.
                    If t2 > 50 And t2 < 1500 Then
                        Tageshandelzeit = t2
                        Exit Function
                    End If
                End If
            Catch ex As Exception
            End Try
        End If
        ' For Handelszeit8 this default is 510; if it too is out of range, 450 is returned.
        Dim r As Single = Vali(t1)
        If r > 50 And r < 1500 Then
            Tageshandelzeit = r
            Exit Function
        End If
        Return 450
    End Function
End Module
