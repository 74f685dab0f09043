' Turns the per-row option values held in module-wide parallel arrays (interest, dividend, delta,
' gamma, vega, theta, strike and underlying price) into display strings, and picks background
' colors for panel rows and value cells. The row functions take an index i into those arrays and
' first check the row's ETra flag: Zinsausgabe formats only when the flag is "a", while the other
' row formatters return "0" when it is "i". The G-prefixed functions, OPrAusgeben and GSHAusgeben
' take the value directly and widen or narrow the decimals by magnitude, adding a scale suffix for
' very large numbers. The color functions read shared flags such as ESeSe, EGai and COMBOFl, so
' those must be set before the display is refreshed.
Partial Module Ausgabe

    Private Function Zinsausgabe(ByVal i As Integer) As String
        ' Rows not flagged "a" skip all formatting and return "0.00".
        If ETra(i) = "a"c Then
            ' When ECoBw(0) is 1 and ECoc is 0, the value gets a "0#" prefix and one or two
            ' decimals, e.g. 5.25 gives "0#5.25" and 12.345 gives "0#12.3"; in every other case
            ' four decimals are shown below 10 and two from 10 up.
            If ECoBw(0) = 1.0 Then
                If ECoc = 0.0 Then
                    If EZins(i) >= 10.0 Then
                        Return "0#" & Format(EZins(i), "00.0")
                    Else
                        Return "0#" & Format(EZins(i), "0.00")
                    End If
                Else
                    'Zinsausgabe mit 4. Stellen
                    'Inversberechnung
                    If EZins(i) >= 10.0 Then
                        Return Format(EZins(i), "00.00")
                    Else
                        Return Format(EZins(i), "0.0000")
                    End If
                End If
            Else
                If EZins(i) >= 10.0 Then
                    Return Format(EZins(i), "00.00")
                Else
                    Return Format(EZins(i), "0.0000")
                End If
            End If
        Else
            Return "0.00"
        End If
    End Function
    ''' <summary>
    ''' A row not flagged "a" always gets warni. Under ECoBw(0) = 1 with ESeSe "i", FbES1 appears
    ''' only when ECoc is nonzero and UnterschiedEundS is negative. Otherwise FbESdef decides, and
    ''' since it is passed type 5 its MMFehler override, which needs type 2, never applies here.
    ''' </summary>
    Private Function zinsHGFarbe(ByVal i As Integer) As Color
        If ETra(i) <> "a"c Then
            Return warni
        ElseIf ECoBw(0) = 1.0 And ESeSe = "i"c Then
            If ECoc = 0.0 Then
                Return warni
            ElseIf UnterschiedEundS(EZins(i), SZins(i)) < 0 Then
                Return FbES1
            Else
                Return warni
            End If
        Else
            Return FbESdef(EZins(i), SZins(i), 5, i)
        End If
    End Function
    Private Function IDivAusgeben(ByVal i As Integer) As String
        If ETra(i) = "i"c Then Return "0"
        Dim ausg As String
        ' The decimals shrink as the value grows so the panel field keeps about four digits, e.g.
        ' 123.6 formats as "124" and 12.34 as "12.3".
        If EOdiv(i) >= 1000 Then
            'Zahlendarstellung Hauptpanel 4stellig
            ausg = Format(EOdiv(i), "0000")
        ElseIf EOdiv(i) >= 100 Then
            ' 3stellig
            ausg = Format(EOdiv(i), "00")
        ElseIf EOdiv(i) >= 10 Then
            '2stellig
            ausg = Format(EOdiv(i), "00.0")
        Else
            '1stellig
            ausg = Format(EOdiv(i), "0.00")
        End If
        Trim(ausg)
        Return ausg
    End Function
    Private Function DeltaAusgeben(ByVal i As Integer) As String
        If ETra(i) = "i"c Then Return "0"
        Dim ausg As String = Format(EDelta(i), "0.0000")
        Trim(ausg)
        Return ausg
    End Function
    Private Function GDeltaAusgeben(ByVal EGDelta As Single) As String
        Dim ausg As String = "0"
        If Math.Abs(EGDelta) >= 1000 Then
            ausg = Format(EGDelta, "0")
        ElseIf Math.Abs(EGDelta) >= 10 Then
            ausg = Format(EGDelta, "0.00")
        Else
            ausg = Format(EGDelta, "0.0000")
        End If
        Trim(ausg)
        Return ausg
    End Function
    Private Function GammaAusgeben(ByVal i As Integer) As String
        If ETra(i) = "i"c Then Return "0"
        Dim ausg As String = Format(EGamma(i), "0.0000")
        ' Very small gammas are scaled by 1000 and marked " t", e.g. 0.00042 becomes "0.4200 t"; a
        ' gamma of exactly 0 also takes this branch and shows "0.0000 t".
        If Math.Abs(EGamma(i)) < 0.001 Then
            ausg = Format(EGamma(i) * 1000, "0.0000") & " t"
        End If
        Trim(ausg)
        Return ausg
    End Function
    Private Function GGammaAusgeben(ByVal EGGamma As Single) As String
        Dim ausg As String = "0"
        ' Math.Abs picks the branch by magnitude, so negative totals get the same number of
        ' decimals as positive ones.
        If Math.Abs(EGGamma) >= 1000 Then
            ausg = Format(EGGamma, "0")
        ElseIf Math.Abs(EGGamma) >= 10 Then
            ausg = Format(EGGamma, "0.00")
        Else
            ausg = Format(EGGamma, "0.0000")
            If Math.Abs(EGGamma) < 0.001 Then
                ausg = Format(EGGamma * 1000, "0.0000") & " t"
            End If
        End If

        Trim(ausg)
        Return ausg
    End Function
    Private Function VegaAusgeben(ByVal i As Integer) As String
        If ETra(i) = "i"c Then Return "0"
        Dim ausg As String = Format(EVega(i), "0.0000")
        Trim(ausg)
        Return ausg
    End Function
    Private Function GVegaAusgeben(ByVal EGVega As Single) As String
        Dim ausg As String = "0"
        ' From 100000 up the value is shown in thousands with a " T" suffix, e.g. 250000 becomes
        ' "250 T".
        If Math.Abs(EGVega) >= 100000 Then
            ausg = Format(EGVega / 1000, "0") & " T"
        ElseIf Math.Abs(EGVega) >= 1000 Then
            ausg = Format(EGVega, "0")
        ElseIf Math.Abs(EGVega) >= 10 Then
            ausg = Format(EGVega, "0.00")
        Else
            ausg = Format(EGVega, "0.0000")
        End If
        Trim(ausg)
        Return ausg
    End Function
    Private Function ThetaAusgeben(ByVal i As Integer) As String
        If ETra(i) = "i"c Then Return "0"
        Dim ausg As String = Format(ETheta(i), "0.0000")
        Trim(ausg)
        Return ausg
    End Function
    Private Function GThetaAusgeben(ByVal EGTheta As Single) As String
        Dim ausg As String = "0"
        ' Uses the same thresholds and " T" scaling as GVegaAusgeben, e.g. -150000 becomes "-150
        ' T".
        If Math.Abs(EGTheta) >= 100000 Then
            ausg = Format(EGTheta / 1000, "0") & " T"
        ElseIf Math.Abs(EGTheta) >= 1000 Then
            ausg = Format(EGTheta, "0")
        ElseIf Math.Abs(EGTheta) >= 10 Then
            ausg = Format(EGTheta, "0.00")
        Else
            ausg = Format(EGTheta, "0.0000")
        End If
        Trim(ausg)
        Return ausg
    End Function
    Private Function OPrAusgeben(ByVal Pr As Single) As String
        Dim ausg As String = "0"
        ' Each tenfold drop in magnitude adds a decimal so small prices keep significant digits,
        ' e.g. 0.5 gives "0.500" and 0.0345 gives "0.0345". From 100000000 up the value is shown
        ' in thousands with " T", and a value of 0 falls through to the last branch and shows
        ' "0.00".
        If Math.Abs(Pr) >= 100000000 Then
            ausg = Format(Pr / 1000, "0") & " T"
        ElseIf Math.Abs(Pr) >= 10000 Then
            ausg = Format(Pr, "0")
        ElseIf Math.Abs(Pr) >= 1.0 Then   'noch i.O.
            ausg = Format(Pr, "0.00")
        ElseIf Math.Abs(Pr) >= 0.1 Then
            ausg = Format(Pr, "0.000")
        ElseIf Math.Abs(Pr) >= 0.01 Then
            ausg = Format(Pr, "0.0000")
        ElseIf Math.Abs(Pr) >= 0.001 Then
            ausg = Format(Pr, "0.00000")
        ElseIf Math.Abs(Pr) >= 0.0001 Then
            ausg = Format(Pr, "0.000000")
        ElseIf Math.Abs(Pr) >= 0.00001 Then
            ausg = Format(Pr, "0.000000")
        Else
            ' The optional "#" places show up to six decimals without trailing zeros, e.g.
            ' 0.000003 gives "0.000003".
            ausg = Format(Pr, "0.00####")
        End If
        Trim(ausg)
        Return ausg
    End Function
    Private Function GSHAusgeben(ByVal EGSH As Single) As String
        Dim ausg As String = "0"
        ' From one billion up the value is shown in millions with " M". Between 10000000 and that
        ' limit it is shown as a whole number, and from 10 up to 10000000 with two decimals.
        If Math.Abs(EGSH) >= 1000000000.0 Then
            ausg = Format(EGSH / 1000000, "0") & " M"
        ElseIf Math.Abs(EGSH) >= 10000000 Then
            ausg = Format(EGSH, "0")
        ElseIf Math.Abs(EGSH) >= 10 Then
            ausg = Format(EGSH, "0.00")
        Else
            ausg = Format(EGSH, "0.0000")
        End If
        Trim(ausg)
        Return ausg
    End Function
    Private Function StrikeAusgeben(ByVal i As Integer) As String
        If ETra(i) = "i"c Then Return "0"
        Dim ausg As String
        ' "0.##" drops trailing zeros (25.50 gives "25.5"), "0.00##" keeps at least two decimals
        ' (1.5 gives "1.50"), and values below 1, negatives included, show up to six decimals
        ' (0.125 gives "0.125").
        If ESt(i) >= 100000 Then
            ausg = Format(ESt(i), "0")
        ElseIf ESt(i) >= 10 Then
            ausg = Format(ESt(i), "0.##")
        ElseIf ESt(i) >= 1 Then
            ausg = Format(ESt(i), "0.00##")
        Else
            ausg = Format(ESt(i), "0.######")
        End If
        Trim(ausg)
        Return ausg
    End Function
    Private Function UKursAusgeben(ByVal i As Integer) As String
        If ETra(i) = "i"c Then Return "0"
        Dim ausg As String
        ' Follows the StrikeAusgeben layout except that values from 10 to below 100000 always show
        ' exactly two decimals.
        If EKU(i) >= 100000 Then
            ausg = Format(EKU(i), "0")
        ElseIf EKU(i) >= 10 Then
            ausg = Format(EKU(i), "0.00")
        ElseIf EKU(i) >= 1 Then
            ausg = Format(EKU(i), "0.00##")
        Else
            ausg = Format(EKU(i), "0.######")
        End If
        Trim(ausg)
        Return ausg
    End Function
    Private Function UBKursAusgeben(ByVal i As Integer) As String
        ' Same layout as UKursAusgeben but reads the second set of arrays, EBTra and EBKU.
        If EBTra(i) = "i"c Then Return "0"
        Dim ausg As String
        If EBKU(i) >= 100000 Then
            ausg = Format(EBKU(i), "0")
        ElseIf EBKU(i) >= 10 Then
            ausg = Format(EBKU(i), "0.00")
        ElseIf EBKU(i) >= 1 Then
            ausg = Format(EBKU(i), "0.00##")
        Else
            ausg = Format(EBKU(i), "0.######")
        End If
        Trim(ausg)
        Return ausg
    End Function

    ''' <summary>
    ''' The COMBOFl check comes first, so a row whose CBoptF entry is also flagged "a" stays errot
    ''' whatever its group. Next, EGai set to "i" forces the default color for every row. Otherwise
    ''' EGO(zlnr) values 1 to 4 each pick one fixed color, and any other value gives the default
    ''' ehs1.
    ''' </summary>
    Public Function panfb(ByVal zlnr As Integer) As Color
        Dim ehs1 As Color = Color.FromArgb(216, 228, 248)
        Dim erot As Color = Color.FromArgb(238, 178, 213)
        Dim egru As Color = Color.FromArgb(167, 249, 211)
        Dim eblau As Color = Color.FromArgb(177, 188, 255)
        Dim egelb As Color = Color.FromArgb(248, 239, 122)
        Dim errot As Color = Color.FromArgb(255, 104, 107)

        If COMBOFl = "a" And CBoptF(zlnr).CBTra = "a" Then
            Return errot
        ElseIf EGai = "i" Then
            Return ehs1
        ElseIf EGO(zlnr) = 1 Then
            Return erot
        ElseIf EGO(zlnr) = 2 Then
            Return egru
        ElseIf EGO(zlnr) = 3 Then
            Return eblau
        ElseIf EGO(zlnr) = 4 Then
            Return egelb
        Else
            Return ehs1
        End If
    End Function
    ''' <summary>
    ''' Mirrors panfb for the second row set, reading CBbswF(zlnr).CBBTra and the group codes in
    ''' EGB.
    ''' </summary>
    Public Function panfbb(ByVal zlnr As Integer) As Color
        Dim ehs1 As Color = Color.FromArgb(216, 228, 248)
        Dim erot As Color = Color.FromArgb(238, 178, 213)
        Dim egru As Color = Color.FromArgb(167, 249, 211)
        Dim eblau As Color = Color.FromArgb(177, 188, 255)
        Dim egelb As Color = Color.FromArgb(248, 239, 122)
        Dim errot As Color = Color.FromArgb(255, 104, 107)

        If COMBOFl = "a" And CBbswF(zlnr).CBBTra = "a" Then
            Return errot
        ElseIf EGai = "i" Then
            Return ehs1
        ElseIf EGB(zlnr) = 1 Then
            Return erot
        ElseIf EGB(zlnr) = 2 Then
            Return egru
        ElseIf EGB(zlnr) = 3 Then
            Return eblau
        ElseIf EGB(zlnr) = 4 Then
            Return egelb
        Else
            Return ehs1
        End If
    End Function
    Private Function FbESdef(ByVal Wrt1 As Single, ByVal Wrt2 As Single, ByVal Tp As Integer, ByVal ZNr As Integer) As Color
        Dim wert As Color
        ' The base color is FbES1 when UnterschiedEundS reports a negative result for the two
        ' values, and FbES2 otherwise.
        If UnterschiedEundS(Wrt1, Wrt2) < 0 Then
            wert = FbES1
        Else
            wert = FbES2
        End If
        ' VB's And and Or evaluate every operand, so SiPr(ZNr) is read even when ESeSe or Tp
        ' already rule the override out.
        If ESeSe = "i"c And Tp = 2 And SiPr(ZNr) <> 0 And (EBrse = "FBRSE_10" Or BUlBrse = "B3") Then 'Gamma eingeblendet
            wert = MMFehler
            Return wert
        Else
            Return wert
        End If

    End Function
    ''' <summary>
    ''' Compares two values with a tolerance relative to the larger magnitude. A difference above
    ''' one thousandth of it gives FbES1, e.g. 100 vs 100.2 (difference 0.2, limit 0.1). A smaller
    ''' one gives FbES2, e.g. 100 vs 100.05.
    ''' </summary>
    Private Function FbESdefX(ByVal Wrt1 As Single, ByVal Wrt2 As Single) As Color
        If ESeSe = "a"c Then
            Return FbES2
        End If
        Dim unter As Single = Math.Abs(Wrt1 - Wrt2)
        Dim wablb1 As Single = Math.Abs(Wrt1)
        Dim wablb2 As Single = Math.Abs(Wrt2)
        Dim ablb As Single
        ' If either value's magnitude is below 0.0001, the relative limit would shrink toward
        ' zero, so such pairs always return FbES2.
        If wablb1 < 0.0001 Or wablb2 < 0.0001 Then
            Return FbES2
        End If
        If wablb1 > wablb2 Then
            ablb = wablb1 / 1000
        Else
            ablb = wablb2 / 1000
        End If
        If unter > ablb Then
            Return FbES1
        Else
            Return FbES2
        End If
    End Function
    Public Function MauswA(ByVal Hdt As Integer, ByVal Brse As String, ByVal Markt As String) As String()
        ' The result always holds three entries: the text from DItS, the exchange display name and
        ' the market.
        ' Codes not listed here pass through unchanged.
        If Brse = "EUREX_1" Then Brse = "EUREX"
        ' Each check stands alone, so a code that has already been renamed cannot match a later
        ' line. Brse is passed ByVal, so the caller's string is not changed.
        If Brse = "FBRSE_8" Then Brse = "CME"
        If Brse = "FBRSE_9" Then Brse = "CBOE"
        If Brse = "FBRSE_10" Then Brse = "B3 - BVS."
        Return New String() {DItS(Hdt, 5), Brse, Markt}
    End Function
End Module
