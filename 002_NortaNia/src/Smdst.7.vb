' Computes the axis ranges and the zoom window for a chart of up to 16 series, plus an ordering of
' those series for the curves. Grag asks PGe for the data extents of the selected series, rounds
' each axis to whole intervals with skalier (which gets its step from skogr), stores the result
' both as the full axis (AlX, ArX, AuY, AoY) and as the current window (ZlX, ZrX, ZuY, ZoY), then
' calls SmarR and VDMChartf. Zoomaenderung later narrows or widens only the window and redraws.
' Series take part only where their flag in Esmasm or ETra is "a".
Imports System.Windows.Forms.DataVisualization.Charting
Partial Public Class Smdst
    Inherits Form

    ''' <summary>
    ''' Any ae other than "k" zooms in. The scan first finds the lowest Y among the A, B and C
    ''' values of every selected point whose X lies in the current window, and sets j = 1 when at
    ''' least one such point exists. j starts at 0 as a VB local, so with no points in the window
    ''' the repositioning at the end is skipped.
    ''' </summary>
    Private Sub Zoomaenderung(ByVal ae As Char)

        Dim WwMin, WwMax, WwAkt As Single
        Dim wZu, wZo As Single
        Dim y1, y2, y3 As Single
        Dim MMin, MMax As Single
        Dim i, j, k As Integer

        WwMin = 1000000
        WwMax = 0

        For i = 1 To 16
            If Esmasm(i) = "a" Then
                k = 0
                ' A zero in ESmStA ends a series, but the first entry is always read before that
                ' test, so each selected series gives at least one point.
                Do
                     WwAkt = ESmStA(i, k)
                     If WwAkt >= ZlX And WwAkt <= ZrX Then
                         y1 = ESmSAY(i, k)
                         y2 = ESmSBY(i, k)
                         y3 = ESmSCY(i, k)
                         If y1 > y2 Then
                             MMax = y1
                         Else
                             MMax = y2
                         End If
                         If y3 > MMax Then MMax = y3
                         If MMax > WwMax Then WwMax = MMax
                         If y1 < y2 Then
                             MMin = y1
                         Else
                             MMin = y2
                         End If
                         If y3 < MMin Then MMin = y3
                         If MMin < WwMin Then WwMin = MMin
                         j = 1
                     End If
                     k = k + 1
                Loop Until ESmStA(i, k) = 0
            End If
        Next i

        Dim FX, FY, FuY, FoY As Single

        wZu = ZlX
        wZo = ZrX
        FoY = ZoY
        FuY = ZuY

        ' FX holds the full axis height and FY the full axis width. The limits below let the
        ' window reach at most one full axis span beyond the axis.
        FX = AoY - AuY
        FY = ArX - AlX

        If ae = "k" Then  'Zoom kleiner
            ' Zooming out widens each side by an eighth of the window. For example, ZlX = 0 and
            ' ZrX = 80 give y1 = 10 and a new window of -10..90.
            y1 = (wZo - wZu) / 8
            wZu = wZu - y1
            wZo = wZo + y1
            ' Any Exit Sub here leaves ZlX, ZrX, ZuY and ZoY unchanged and skips the redraw.
            If (wZu < (AlX - FY) Or wZo > (ArX + FY)) Then Exit Sub

            y2 = (FoY - FuY) / 8
            FuY = FuY - y2
            FoY = FoY + y2
            If (FuY < (AuY - FX) Or (FoY > (AoY + FX))) Then Exit Sub
        Else                       '          Zoom größer
            ' Zooming in trims an eighth from each side, so 0..80 becomes 10..70. The step is
            ' refused once the width would drop below BBgndlg / 20.
            y1 = (wZo - wZu) / 8
            wZu = wZu + y1
            wZo = wZo - y1
            y3 = BBgndlg / 20
            If (wZo - wZu) < y3 Then Exit Sub   'Zoom kleiner als Plotbereich verhindern
            y2 = (FoY - FuY) / 8
            FuY = FuY + y2
            FoY = FoY - y2
            If FoY < FuY Then Exit Sub
        End If
        ZlX = wZu
        ZrX = wZo
        ZoY = FoY
        ZuY = FuY

        ' After the zoom, the Y window keeps its new height but moves so its lower edge sits 10 %
        ' of that height below the lowest value in the X window. If no selected point lies between
        ' ZlX and ZrX, the Y window stays where the zoom step put it.
        FX = ZoY - ZuY
        y1 = FX / 10
        If j = 1 Then
            ZuY = WwMin - y1
            ZoY = ZuY + FX
        End If

        VDMChartf()

    End Sub

    Private Sub LHlpUst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LHlpUst.Click
        Call DHlpMw()
    End Sub

    Public Sub Grag()

        Dim AGr() As Single
        Dim UbpWe() As Single
        If Grakt = "a" Then Exit Sub  'Rekusion abfangen!

        ReDim AGr(10)
        ReDim UbpWe(10)

        If ESmSKE = "a" Then

            ' PGe fills the array as X min, X max, Y min and Y max. On any failure it returns all
            ' zeros, which the PrX = 0 test below catches and replaces with 0..100 on both axes.
            AGr = PGe(AGr)

            PlX = AGr(0)
            PrX = AGr(1)
            PuY = AGr(2)
            PoY = AGr(3)
            If PrX = 0 Then
                PrX = 100
                PoY = 100
            End If
            UbpWe(0) = PlX
            UbpWe(1) = PrX
            UbpWe(2) = 0
            UbpWe(3) = 0
            UbpWe(4) = 0

            UbpWe = skalier(UbpWe)

            AlX = UbpWe(2)
            ' Each full-axis value is copied into its zoom counterpart, so a rebuild always resets
            ' the window to the whole axis.
            ZlX = AlX
            ArX = UbpWe(3)
            ZrX = ArX
            AgX = UbpWe(4)
            ZgX = AgX

            UbpWe(0) = PuY
            UbpWe(1) = PoY
            UbpWe(2) = 0
            UbpWe(3) = 0
            UbpWe(4) = 0

            UbpWe = skalier(UbpWe)

            AuY = UbpWe(2)
            ZuY = AuY
            AoY = UbpWe(3)
            ZoY = AoY
            AgY = UbpWe(4)
            ZgY = AgY

            Skakin = "a"
        End If
        SmGFarbe = SmarR()

        Call VDMChartf()

    End Sub
    ''' <summary>
    ''' PGe writes into the same array it returns, so the caller's array is filled as well.
    ''' </summary>
    Private Function PGe(ByVal PGr() As Single) As Single()
        'Parameter Minimum, Maximum der x-Achse sowie  der y-Achse ermitteln
        Dim PXmn, PXmx, PYmn, PYmx As Single
        Dim i, k As Integer
        Dim wPXmn, wPXmx, wPX As Single
        Dim wPY1, wPY2, wPY3 As Single

        ' wPXmx serves only as a terminator: a value below it ends a series, as does reaching
        ' index 998. PXmx and PYmx start at 0, so a maximum is never reported below zero.
        wPXmn = 1000000
        wPXmx = -999999
        PXmn = wPXmn
        PXmx = 0

        For i = 1 To 16
        If Esmasm(i) = "a" Then
            k = 0
            Do Until ESmSAX(i, k) < wPXmx Or k >= 998
                wPX = ESmSAX(i, k)
                If wPX < PXmn Then PXmn = wPX
                If wPX > PXmx Then PXmx = wPX
                k = k + 1
            Loop
        End If
        Next i
        ' k holds the count of the last selected series only. No value found, or a last series
        ' that ran almost to the index limit, counts as failure.
        If PXmn = wPXmn Or k > 995 Then
            PGr(0) = 0
            PGr(1) = 0
            PGr(2) = 0
            PGr(3) = 0
            GoTo PGex
        End If
        If PXmx = 0 Or k > 990 Or PXmx < PXmn Then
            PGr(0) = 0
            PGr(1) = 0
            PGr(2) = 0
            PGr(3) = 0
            GoTo PGex
        End If

        PYmn = wPXmn
        PYmx = 0

        For i = 1 To 16
        If Esmasm(i) = "a" Then
            k = 0
            ' The Y end of a series is detected on ESmSAY alone, while the minimum and maximum
            ' cover all three Y arrays at each index.
            Do Until ESmSAY(i, k) < wPXmx Or k >= 998
                wPY1 = ESmSAY(i, k)
                wPY2 = ESmSBY(i, k)
                wPY3 = ESmSCY(i, k)
                If wPY1 < PYmn Then PYmn = wPY1
                If wPY2 < PYmn Then PYmn = wPY2
                If wPY3 < PYmn Then PYmn = wPY3
                If wPY1 > PYmx Then PYmx = wPY1
                If wPY2 > PYmx Then PYmx = wPY2
                If wPY3 > PYmx Then PYmx = wPY3
                k = k + 1
            Loop
        End If
        Next i

        If PYmn = wPXmn Or k > 990 Then
            PGr(0) = 0
            PGr(1) = 0
            PGr(2) = 0
            PGr(3) = 0
            GoTo PGex
        End If
        If PYmx = 0 Or k > 990 Then
            PGr(0) = 0
            PGr(1) = 0
            PGr(2) = 0
            PGr(3) = 0
            GoTo PGex
        End If
        If PYmx < PYmn Then
            PGr(0) = 0
            PGr(1) = 0
            PGr(2) = 0
            PGr(3) = 0
            GoTo PGex
        End If

        PGr(0) = PXmn
        PGr(1) = PXmx
        PGr(2) = PYmn
        PGr(3) = PYmx
    PGex:
        Return PGr
    End Function
    ''' <summary>
    ''' The returned bounds always enclose the input and fall on multiples of the interval, in one
    ''' of three sign cases. For example, 20..87: 20/87 is 0.23 &gt; fhlr, so skogr(67) gives Itv 7.
    ''' Then koObg = CInt(87/7) * 7 = 84, which is raised to 91. Next koUtg = 91 - 7 * CInt(71/7) =
    ''' 21, which is lowered to 14. The result is 14..91 in steps of 7.
    ''' </summary>
    Public Function skalier(ByVal Uebgf() As Single) As Single()
        'Parameterübergabe
        'Uebgf(0) = Untergrenze, Uebgf(1) = Obergrenze
        'Rückgabe :Uebgf(2,3,4) : Untergrenze, Obergrenze, Intervall
        Dim Utg, Obg, koUtg, koObg, Itv As Single
        Dim Ob, fhlr As Single
        Dim iFkt As Integer
        Dim ExtWrt() As Single
        ReDim ExtWrt(4)
        Dim WwFKtnMAx As Single

        fhlr = 0.15
        Utg = Uebgf(0)
        Obg = Uebgf(1)
        If (Utg > Obg) Then
            Utg = Uebgf(1)
            Obg = Uebgf(0)
        End If
        ' A span of at least 0.0001 keeps skogr and the divisions below off a zero width.
        If Obg < (Utg + 0.0001) Then Obg = Obg + 0.0001
        If Obg >= 0 And Utg >= 0 Then
            ' When the lower bound is small against the upper one, the else branch scales from the
            ' upper bound alone, so the axis can reach down to zero. For example, 0..87 gives
            ' skogr(87) = 90 with step 10, and koUtg = 90 - 10 * 9 = 0.
            If (Utg / Obg) > fhlr Then

                Ob = Obg - Utg

                ExtWrt(0) = Ob
                ExtWrt = skogr(ExtWrt)
                koObg = ExtWrt(1)
                Itv = ExtWrt(2)

                ' CInt rounds to the nearest integer, with halves going to even, so the bound can
                ' land one step inside the value. The If on the next line pushes it back out.
                iFkt = CInt(Obg / Itv)
                koObg = iFkt * Itv
                If koObg < Obg Then koObg = koObg + Itv 'addiert wird der Intervall  

            Else
                ExtWrt(0) = Obg
                ExtWrt = skogr(ExtWrt)
                koObg = ExtWrt(1)
                Itv = ExtWrt(2)
            End If
            iFkt = CInt((koObg - Utg) / Itv)
            koUtg = koObg - Itv * iFkt
            If (koUtg > Utg) Then koUtg = koUtg - Itv   'subtrahiert wird der Intervall
        End If
        ' For a range that crosses zero, both ends are rounded outward from zero to multiples of
        ' the interval taken from the full span.
        If (Obg >= 0) And (Utg < 0) Then

            Ob = Obg - Utg

            ExtWrt(0) = Ob
            ExtWrt = skogr(ExtWrt)
            koObg = ExtWrt(1)
            Itv = ExtWrt(2)

            iFkt = CInt(Obg / Itv)
            koObg = iFkt * Itv
            If koObg < Obg Then koObg = koObg + Itv 'addiert wird der Intervall  

            iFkt = CInt(Utg / Itv)
            koUtg = iFkt * Itv
            If (koUtg > Utg) Then koUtg = koUtg - Itv   'subtrahiert wird der Intervall
        End If

        ' For an all-negative range, the range is mirrored to positive values, handled as in the
        ' first case, and mirrored back with the ends swapped.
        If Obg < 0 And Utg < 0 Then      'negativer Vorzeichenbereich
            WwFKtnMAx = Utg
            Utg = -Obg
            Obg = -WwFKtnMAx

            If (Utg / Obg) > fhlr Then

                Ob = Obg - Utg

                ExtWrt(0) = Ob
                ExtWrt = skogr(ExtWrt)
                koObg = ExtWrt(1)
                Itv = ExtWrt(2)

                iFkt = CInt(Obg / Itv)
                koObg = iFkt * Itv
                If koObg < Obg Then koObg = koObg + Itv 'addiert wird der Intervall 
            Else
                ExtWrt(0) = Obg
                ExtWrt = skogr(ExtWrt)
                koObg = ExtWrt(1)
                Itv = ExtWrt(2)
            End If
            iFkt = CInt((koObg - Utg) / Itv)
            koUtg = koObg - Itv * iFkt
            If (koUtg > Utg) Then koUtg = koUtg - Itv   'subtrahiert wird der Intervall
            WwFKtnMAx = koUtg
            koUtg = -koObg
            koObg = -WwFKtnMAx
        End If


        'Rückgabewerte
        Uebgf(2) = koUtg
        Uebgf(3) = koObg
        Uebgf(4) = Itv
        Return Uebgf

    End Function
    ''' <summary>
    ''' eing(0) is scaled to a mantissa wFkt in [1, 10] times a power of ten, Agwert. The table then
    ''' gives the next larger round value in eing(1) and a tick interval in eing(2), both scaled
    ''' back. For example, 0.37 gives wFkt 3.7 and Agwert 0.1, so the result is 0.4 with a step of
    ''' 0.05. A magnitude below 0.001 returns 0.001 with a step of 0.0001.
    ''' </summary>
    Public Function skogr(ByVal eing() As Single) As Single()    'liefert Vor- und Rückskalierungswert
        Dim wEntst As Single
        Dim wFkt, Agwert As Single
        wEntst = eing(0)
        If wEntst < 0 Then wEntst = -wEntst
        wFkt = wEntst
        Agwert = 1
        If wEntst < 0.001 Then
            eing(1) = 0.001
            eing(2) = 0.0001
            skogr = eing
            Exit Function
        End If
        If wFkt >= 10 Then
            Do Until wFkt <= 10
                wFkt /= 10
                Agwert *= 10
            Loop
        Else
            ' Agwert starts one power too high because the loop overshoots to at least 10, and the
            ' division after the loop undoes that overshoot.
            Agwert = 10
            Do Until wFkt >= 10
                wFkt *= 10
                Agwert /= 10
            Loop
            wFkt /= 10
        End If
        ' A negative input makes both returned values negative.
        If eing(0) < 0 Then Agwert = -Agwert
        If wFkt >= 1.0 And wFkt < 1.2 Then
            eing(1) = Agwert * 1.2
            eing(2) = Agwert * 0.2
            skogr = eing
            Exit Function
        End If
        If wFkt >= 1.2 And wFkt < 1.4 Then
            eing(1) = Agwert * 1.4
            eing(2) = Agwert * 0.2
            skogr = eing
            Exit Function
        End If
        If wFkt >= 1.4 And wFkt < 1.5 Then
            eing(1) = Agwert * 1.5
            eing(2) = Agwert * 0.25
            skogr = eing
            Exit Function
        End If
        If wFkt >= 1.5 And wFkt < 1.6 Then
            eing(1) = Agwert * 1.6
            eing(2) = Agwert * 0.2
            skogr = eing
            Exit Function
        End If
        If wFkt >= 1.6 And wFkt < 1.8 Then
            eing(1) = Agwert * 1.8
            eing(2) = Agwert * 0.2
            skogr = eing
            Exit Function
        End If
        If wFkt >= 1.8 And wFkt < 2.0 Then
            eing(1) = Agwert * 2.0
            eing(2) = Agwert * 0.25
            skogr = eing
            Exit Function
        End If
        If wFkt >= 2.0 And wFkt < 2.2 Then
            eing(1) = Agwert * 2.2
            eing(2) = Agwert * 0.2
            skogr = eing
            Exit Function
        End If
        If wFkt >= 2.2 And wFkt < 2.4 Then
            eing(1) = Agwert * 2.4
            eing(2) = Agwert * 0.2
            skogr = eing
            Exit Function
        End If
        If wFkt >= 2.4 And wFkt < 2.5 Then
            eing(1) = Agwert * 2.5
            eing(2) = Agwert * 0.25
            skogr = eing
            Exit Function
        End If
        If wFkt >= 2.5 And wFkt < 2.8 Then
            eing(1) = Agwert * 2.8
            eing(2) = Agwert * 0.4
            skogr = eing
            Exit Function
        End If
        If wFkt >= 2.8 And wFkt < 3.0 Then
            eing(1) = Agwert * 3.0
            eing(2) = Agwert * 0.5
            skogr = eing
            Exit Function
        End If
        If wFkt >= 3.0 And wFkt < 3.5 Then
            eing(1) = Agwert * 3.5
            eing(2) = Agwert * 0.5
            skogr = eing
            Exit Function
        End If
        If wFkt >= 3.5 And wFkt < 4.0 Then
            eing(1) = Agwert * 4.0
            eing(2) = Agwert * 0.5
            skogr = eing
            Exit Function
        End If
        If wFkt >= 4.0 And wFkt < 4.5 Then
            eing(1) = Agwert * 4.5
            eing(2) = Agwert * 0.5
            skogr = eing
            Exit Function
        End If
        If wFkt >= 4.5 And wFkt < 5.0 Then
            eing(1) = Agwert * 5.0
            eing(2) = Agwert * 0.5
            skogr = eing
            Exit Function
        End If
        If wFkt >= 5.0 And wFkt < 5.5 Then
            eing(1) = Agwert * 5.5
            eing(2) = Agwert * 0.5
            skogr = eing
            Exit Function
        End If
        If wFkt >= 5.5 And wFkt < 6.0 Then
            eing(1) = Agwert * 6.0
            eing(2) = Agwert * 0.6
            skogr = eing
            Exit Function
        End If
        If wFkt >= 6.0 And wFkt < 6.6 Then
            eing(1) = Agwert * 6.6
            eing(2) = Agwert * 0.6
            skogr = eing
            Exit Function
        End If
        If wFkt >= 6.6 And wFkt < 7.0 Then
            eing(1) = Agwert * 7.0
            eing(2) = Agwert * 0.7
            skogr = eing
            Exit Function
        End If
        If wFkt >= 7.0 And wFkt < 8.0 Then
            eing(1) = Agwert * 8.0
            eing(2) = Agwert * 1.0
            skogr = eing
            Exit Function
        End If
        If wFkt >= 8.0 And wFkt < 9.0 Then
            eing(1) = Agwert * 9.0
            eing(2) = Agwert * 1.0
            skogr = eing
            Exit Function
        End If
        If wFkt >= 9.0 And wFkt <= 10.0 Then
            eing(1) = Agwert * 10.0
            eing(2) = Agwert * 1.0
            skogr = eing
            Exit Function
        End If
        ' A mantissa that matches no band leaves eing(1) and eing(2) with the values the caller
        ' passed in.
        skogr = eing
    End Function
    ''' <summary>
    ''' Gives each series with ETra "a" and a positive EVT its rank by ascending EVT, starting at 1.
    ''' Equal EVT values share a rank, the ranks have no gaps, and every other series gets 0. For
    ''' example, EVT 30, 10 and 20 for series 1 to 3 give 3, 1 and 2. Index 0 and index 17 stay 0.
    ''' </summary>
    Private Function SmarR() As Integer()
        Dim Fb(17) As Integer 'Farbcode der Kurven in Zeitreihenfolge
        Dim SmFarb(17) As Integer
        Dim i, j, k As Integer
        For i = 1 To 16
            If ETra(i) = "a" Then
                Fb(i) = EVT(i)
            Else
                Fb(i) = 0
            End If
            SmFarb(i) = 0
        Next i
        j = 1
        For k = 1 To 16
            ' The search restarts from this ceiling on every pass. Once all series are ranked, no
            ' Fb value matches it, so the remaining passes change nothing.
            Dim wFrbnmmr As Integer = 805306368
            For i = 1 To 16
                If Fb(i) > 0 And EVT(i) < wFrbnmmr Then wFrbnmmr = EVT(i)
            Next i
            For i = 1 To 16
                ' Clearing Fb removes the series from later passes, and every series sharing the
                ' minimum gets the same j.
                If Fb(i) = wFrbnmmr Then
                    Fb(i) = 0
                    SmFarb(i) = j
                End If
            Next i
            j = j + 1
        Next k
        Return SmFarb
    End Function

End Class
