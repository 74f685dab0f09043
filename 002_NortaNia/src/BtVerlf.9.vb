' Helpers for the chart form: converting between pixel columns and data indices within the visible
' range UTP..OTP, scaling a min/max pair into rounded axis bounds and a step, formatting dates and
' numbers, and tooltip handlers for the labels. DtAzHgTr uses the same UTP/OTP index range and
' each panel's YUd/YOd value bounds to decide whether plotted data runs under a panel title.
' dGskalier hands the choice of a round span to dGskogr and writes its results back into the
' caller's array. All tooltip handlers route through TTAH and ClTlTp, which do nothing while Brt
' is 0.
Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Math
Partial Public Class BtVerlf
   Inherits System.Windows.Forms.Form

   ''' <summary>
   ''' Colours the back of chart title l: fully transparent when any data point between screen
   ''' positions li and re rises into the top 18 pixels of panel Zfld, else the default colour. li
   ''' and re are scaled by GBrAzPix1p into a percentage of the visible index span; e.g. UTP=100,
   ''' OTP=300 and a scaled 25 give index 100 + 200*25\100 = 150.
   ''' </summary>
   Private Sub DtAzHgTr(ByVal li As Single, ByVal re As Single, ByVal Zfld As Integer, ByVal l As Integer)
      Dim SGr As Color = Color.FromArgb(175, 198, 245)
      Dim SWe As Color = Color.FromArgb(240, 240, 240)
      Dim SFF As Color = SGr
      ' The default title colour is the light blue, or the light grey when GP4linai is "i".
      If GP4linai = "i" Then SFF = SWe
      ' The same blue with alpha 0, so an overlapped title lets the data show through.
      Dim SZW As Color = Color.FromArgb(0, 175, 198, 245)
      ' A panel number of 0 or less only resets the title to the default colour.
      If Zfld <= 0 Then dChart.Titles(l).BackColor = SFF : Exit Sub
      ' Throttle: a working call resets the counter to 2, and the next two calls count it down and
      ' return at once, so the scan runs on one call in three.
      If ZlHgTr <= 0 Then ZlHgTr = 2 Else ZlHgTr -= 1 : Exit Sub

      Dim ilii As Single = (li - 8) * GBrAzPix1p
      Dim ireig As Single = (re - 8) * GBrAzPix1p
      Dim lii As Integer = UTP + (OTP - UTP) * CInt(ilii) \ 100
      Dim rei As Integer, ys As Single, yb As Single
      ' UiHgTrAlt keeps the unclamped left index per title; while it has not moved the scan is
      ' skipped and the last colour stays.
      If UiHgTrAlt(l) <> lii Then
         UiHgTrAlt(l) = lii
         rei = UTP + (OTP - UTP) * CInt(ireig) \ 100
         ' Both ends are clamped into the visible range before the scan.
         If lii < UTP Then lii = UTP
         If lii > OTP Then lii = OTP
         If rei < UTP Then rei = UTP
         If rei > OTP Then rei = OTP
         ' Only panels 1 to 5 with a non-empty span are checked; panel 5 has no series scan below,
         ' so its title gets the default colour.
         If rei > lii And Zfld >= 1 And Zfld <= 5 Then
            ' Fraction of the panel height below the 18-pixel title strip; with a panel 180 pixels
            ' high agw = 162/180 = 0.9, so a value above 90 % of the YUd..YOd range counts as
            ' overlapping.
            Dim agw As Single = (uypx(Zfld) - oypx(Zfld) - 18) / (uypx(Zfld) - oypx(Zfld))
            Dim ind As Integer = 0
            Dim x As Integer
            Dim yw As Single
            If Zfld = 1 Then
               For x = lii To rei
                  ' Panel 1 compares the larger of YH0Hi and YH0Bg when dChBCLB is "B", only YH0Hi
                  ' for "C" and only YH0Bg for "L"; a series not read keeps its value from the
                  ' previous pass, starting at 0.
                  If dChBCLB = "B" Or dChBCLB = "C" Then ys = YH0Hi(x)
                  If dChBCLB = "B" Or dChBCLB = "L" Then yb = YH0Bg(x)
                  If ys > yb Then yw = ys Else yw = yb
                  ' The first index whose normalised value exceeds agw ends the scan.
                  If (yw - YUd(1)) / (YOd(1) - YUd(1)) > agw Then ind = 1 : Exit For
               Next
            End If
            If Zfld = 2 Then
               For x = lii To rei
                  If (YH0G(x) - YUd(2)) / (YOd(2) - YUd(2)) > agw Then ind = 1 : Exit For
               Next
            End If
            If Zfld = 3 Then
               For x = lii To rei
                  ' Panel 3 tests the higher of the two series YH0IA and YH0IB.
                  ys = YH0IA(x) : yb = YH0IB(x)
                  If ys > yb Then yw = ys Else yw = yb
                  If (yw - YUd(3)) / (YOd(3) - YUd(3)) > agw Then ind = 1 : Exit For
               Next
            End If
            If Zfld = 4 Then
               For x = lii To rei
                  If (YH0Id(x) - YUd(4)) / (YOd(4) - YUd(4)) > agw Then ind = 1 : Exit For
               Next
            End If
            If ind = 1 Then dChart.Titles(l).BackColor = SZW Else dChart.Titles(l).BackColor = SFF
         End If
      End If
   End Sub             ' Ende DtAzHgTr
   ''' <summary>
   ''' Formats a packed date and a weekday as the Wth entry, " - ", then dd.mm.yyyy. Dtm holds the
   ''' date digits as hex nibbles, so &amp;H20240305 gives "20240305", year 2024, month 3, day 5,
   ''' and the text ends "05.03.2024". The weekday index comes from XH0Wtg(WtgI); outside 0..6 the
   ''' result is "ERROR".
   ''' </summary>
   Private Function DtWTges(ByVal Dtm As Integer, ByVal WtgI As Integer) As String
      Dim s20 As String = Hex(Dtm)
      Dim J As Integer = Val(Mid(s20, 1, 4))
      Dim m As Integer = Val(Mid(s20, 5, 2))
      Dim t As Integer = Val(Mid(s20, 7, 2))
      ' Constructing the Date throws for an impossible month or day before any text is built.
      Dim dt As Date = New Date(J, m, t)
      Dim d As Integer = XH0Wtg(WtgI)
      If d < 0 Or d > 6 Then DtWTges = "ERROR" : Exit Function
      Dim s1 As String = CStr(t)
      Dim s2 As String = CStr(m)
      Dim s3 As String = CStr(J)
      If t < 10 Then s1 = "0" & s1
      If m < 10 Then s2 = "0" & s2
      DtWTges = Wth(d) & " - " & s1 & "." & s2 & "." & s3
   End Function                ' Ende DtWTges
   ''' <summary>
   ''' Converts a pixel column to a data index. The plot width RZX-LZX counts as at least 100 and
   ''' spans OTP-UTP+2 slots, one spare at each side; e.g. LZX=50, RZX=450, UTP=0, OTP=98 and
   ''' Xpx=250 give -1 + 100*0.5 = 49. The result is rounded and kept within 0..XH0eIx and then
   ''' UTP..OTP.
   ''' </summary>
   Private Function PixIx(ByVal Xpx As Integer) As Integer
      Dim chspi As Single = RZX - LZX
      If chspi <= 100 Then chspi = 100
      Dim ixr As Single = (Xpx - LZX) / chspi
      Dim rszj As Single = UTP - 1 + (OTP - UTP + 2) * ixr
      If rszj < 0 Then rszj = 0
      If rszj > XH0eIx Then rszj = XH0eIx
      PixIx = CInt(rszj)
      If PixIx < UTP Then PixIx = UTP
      If PixIx > OTP Then PixIx = OTP
   End Function          'Ende Function   PixIx 
   ''' <summary>
   ''' Inverse of PixIx: spreads the index over the plot width less one slot width rba at each side,
   ''' so with the numbers above rba = 4 and index 49 maps to 50 + 4 + 392*0.5 = 250. An empty or
   ''' reversed range returns LZX instead of dividing by zero, and results stay within LZX..RZX.
   ''' </summary>
   Private Function IxPix(ByVal Ix As Integer) As Single
      If OTP - UTP <= 0 Then IxPix = LZX : Exit Function
      Dim ixw As Single = (CSng(Ix) - CSng(UTP)) / (OTP - UTP)
      Dim rba As Single = (RZX - LZX) / (OTP - UTP + 2)
      Dim yds As Single = LZX + rba + (RZX - LZX - rba - rba) * ixw
      If yds < LZX Then IxPix = LZX : Exit Function
      If yds > RZX Then IxPix = RZX : Exit Function
      IxPix = yds
   End Function          'Ende Function   IxPix 
   ''' <summary>
   ''' Any combination other than both zero or both positive, such as one of them zero or negative,
   ''' yields 3.
   ''' </summary>
   Private Function WeFeZg() As Integer
      If YH0OpA = 0 And YH0OpB = 0 Then WeFeZg = 2 : Exit Function            ' close Value
      If YH0OpA > 0 And YH0OpB > 0 Then WeFeZg = 4 : Exit Function           ' open und close
      WeFeZg = 3                                                         ' open Value
   End Function          'Ende Function   WeFeZg
   ''' <summary>
   ''' CStr follows the current culture, so a decimal comma is turned into a point; 1,5 becomes
   ''' "1.5".
   ''' </summary>
   Private Function SiToStr(ByVal si As Single) As String      'Formatierung
      Dim s1 As String = CStr(si)
      SiToStr = Trim(Replace(s1, ",", "."))
   End Function          'Ende Function   SiToStr 
   ''' <summary>
   ''' Uppercase hex without prefix; a negative value gives its 32-bit two's complement, so -1
   ''' becomes "FFFFFFFF".
   ''' </summary>
   Private Function HItStr(ByVal si As Integer) As String      'Formatierung
      HItStr = Trim(Hex(si))
   End Function          'Ende Function   HItStr 

   ''' <summary>
   ''' Turns the data bounds in Uebgf(0) and Uebgf(1), given in either order, into a rounded lower
   ''' bound, upper bound and step stored in Uebgf(2), Uebgf(3) and Uebgf(4). The array needs at
   ''' least five elements; it is changed in place and also returned. The step is twice the base
   ''' step dGskogr picks for the span.
   ''' </summary>
   Public Function dGskalier(ByVal Uebgf() As Single) As Single()
      Dim aw As Single, te As Single, ua As Single, ha As Single, hs As Single, hilf As Single, hasu As Single
      Dim ilha As Integer
      Dim Ugf(4) As Single
      aw = Uebgf(0) : te = Uebgf(1)
      If aw > te Then aw = Uebgf(1) : te = Uebgf(0)
      ' Equal ends are widened by 0.0001, or by a ten-thousandth of the value where rounding
      ' swallows that, so the span is never zero.
      If te < aw + 0.0001 Then te = te + 0.0001F
      If te <= aw Then te = aw + Abs(aw) * 0.0001F
      ' Non-negative data far from zero (lower end above 15 % of the upper) is rounded by its span
      ' and the top snapped to a multiple of the step; e.g. 100..130 gives span 30, nice value 35,
      ' base 5, step 10 and bounds 100..130.
      If te >= 0 And aw >= 0 Then
         If aw / te > 0.15 Then
            hilf = te - aw
            Ugf(0) = hilf : Ugf = dGskogr(Ugf)
            ha = Ugf(1) : hs = Ugf(2) * 2
            ilha = CInt(te / hs)
            ha = ilha * hs
            ' CInt rounds to nearest, so the multiple may fall below te and is then raised by one
            ' step.
            If ha < te Then ha = ha + hs
         Else
            ' Data starting near zero takes the rounded value of te itself as the top, e.g. 2..47
            ' gives top 50 and step 10.
            Ugf(0) = te : Ugf = dGskogr(Ugf)
            ha = Ugf(1) : hs = Ugf(2) * 2
         End If
         ' The lower bound is whole steps down from the top, lowered once more if still above aw;
         ' for 2..47 CInt(4.8) = 5 steps give 0.
         ilha = CInt((ha - aw) / hs)
         ua = ha - hs * ilha
         If ua > aw Then ua = ua - hs
      End If

      ' Mixed signs: the step comes from the full span, the top is rounded up and the bottom down
      ' to multiples of it; -3..12 gives span 15, base 2, step 4 and bounds -4..12.
      If te >= 0 And aw < 0 Then
         hilf = te - aw
         Ugf(0) = hilf : Ugf = dGskogr(Ugf)
         ha = Ugf(1) : hs = Ugf(2) * 2
         ilha = CInt(te / hs)
         ha = ilha * hs
         If ha < te Then ha = ha + hs
         ilha = CInt(aw / hs)
         ua = ilha * hs
         If ua > aw Then ua = ua - hs
      End If

      ' All negative: the ends are negated and swapped, the positive rule above is applied, and
      ' the results are negated and swapped back.
      If te < 0 And aw < 0 Then
         hasu = aw
         aw = -te : te = -hasu
         If aw / te > 0.15 Then
            hilf = te - aw
            Ugf(0) = hilf : Ugf = dGskogr(Ugf)
            ha = Ugf(1) : hs = Ugf(2) * 2
            ilha = CInt(te / hs)
            ha = ilha * hs
            If ha < te Then ha = ha + hs
         Else
            Ugf(0) = te : Ugf = dGskogr(Ugf)
            ha = Ugf(1) : hs = Ugf(2) * 2
         End If
         ilha = CInt((ha - aw) / hs)
         ua = ha - hs * ilha
         If ua > aw Then ua = ua - hs
         hasu = ua
         ua = -ha : ha = -hasu
      End If
      Uebgf(2) = ua : Uebgf(3) = ha : Uebgf(4) = hs
      dGskalier = Uebgf
   End Function    'Ende dGskalier
   ''' <summary>
   ''' Rounds the magnitude of eing(0) up to the next value of the series 1.2, 1.4, 1.5, 1.6, 1.8,
   ''' 2, 2.2, 2.4, 2.5, 2.8, 3, 3.5 and so on up to 10, times a power of ten, writing it to eing(1)
   ''' and a base step to eing(2); the passed array itself is changed and returned.
   ''' </summary>
   Private Function dGskogr(ByVal eing() As Single) As Single()
      'Benennung        eing(0) aw       eing(1) te       eing(2) hs
      'Vorgabe          eing(0) ist der Differenzwert,   hs ist der Schrittwert
      ' ACHTUNG neg Vorzeichen moeglich !
      Dim aw As Single = eing(0), wt As Single, zw As Single = 1, gr As Single = 10
      If aw < 0 Then aw = -aw
      wt = aw
      ' Values below 0.001 get the fixed top 0.001 and step 0.0001.
      If aw < 0.001 Then eing(1) = 0.001 : eing(2) = 0.0001 : dGskogr = eing : Exit Function
      ' Scales wt into about 1..10 with zw the matching power of ten: 30 gives wt 3 and zw 10,
      ' 0.47 gives wt 4.7 and zw 0.1, and 10 stays wt 10 with zw 1.
      If wt >= gr Then
         While Not wt <= gr : wt = wt / 10 : zw = zw * gr : End While
      Else
         zw = 10 : While Not wt >= gr : wt = wt * 10 : zw = zw / gr : End While : wt = wt / gr
      End If
      ' A negative input makes both results negative.
      If eing(0) < 0 Then zw = -zw
      ' Each band maps wt to its upper end plus a step, e.g. 3.0 to below 3.5 gives 3.5*zw with
      ' step 0.5*zw.
      If wt >= 1.0 And wt < 1.2 Then eing(1) = zw * 1.2F : eing(2) = zw * 0.2F : dGskogr = eing : Exit Function
      If wt >= 1.2 And wt < 1.4 Then eing(1) = zw * 1.4F : eing(2) = zw * 0.2F : dGskogr = eing : Exit Function
      If wt >= 1.4 And wt < 1.5 Then eing(1) = zw * 1.5F : eing(2) = zw * 0.25F : dGskogr = eing : Exit Function
      If wt >= 1.5 And wt < 1.6 Then eing(1) = zw * 1.6F : eing(2) = zw * 0.2F : dGskogr = eing : Exit Function
      If wt >= 1.6 And wt < 1.8 Then eing(1) = zw * 1.8F : eing(2) = zw * 0.2F : dGskogr = eing : Exit Function
      If wt >= 1.8 And wt < 2.0 Then eing(1) = zw * 2.0F : eing(2) = zw * 0.25F : dGskogr = eing : Exit Function
      If wt >= 2.0 And wt < 2.2 Then eing(1) = zw * 2.2F : eing(2) = zw * 0.2F : dGskogr = eing : Exit Function
      If wt >= 2.2 And wt < 2.4 Then eing(1) = zw * 2.4F : eing(2) = zw * 0.2F : dGskogr = eing : Exit Function
      If wt >= 2.4 And wt < 2.5 Then eing(1) = zw * 2.5F : eing(2) = zw * 0.25F : dGskogr = eing : Exit Function
      If wt >= 2.5 And wt < 2.8 Then eing(1) = zw * 2.8F : eing(2) = zw * 0.4F : dGskogr = eing : Exit Function
      If wt >= 2.8 And wt < 3.0 Then eing(1) = zw * 3.0F : eing(2) = zw * 0.5F : dGskogr = eing : Exit Function
      If wt >= 3.0 And wt < 3.5 Then eing(1) = zw * 3.5F : eing(2) = zw * 0.5F : dGskogr = eing : Exit Function
      If wt >= 3.5 And wt < 4.0 Then eing(1) = zw * 4.0F : eing(2) = zw * 0.5F : dGskogr = eing : Exit Function
      If wt >= 4.0 And wt < 4.5 Then eing(1) = zw * 4.5F : eing(2) = zw * 0.5F : dGskogr = eing : Exit Function
      If wt >= 4.5 And wt < 5.0 Then eing(1) = zw * 5.0F : eing(2) = zw * 0.5F : dGskogr = eing : Exit Function
      If wt >= 5.0 And wt < 5.5 Then eing(1) = zw * 5.5F : eing(2) = zw * 0.5F : dGskogr = eing : Exit Function
      If wt >= 5.5 And wt < 6.0 Then eing(1) = zw * 6.0F : eing(2) = zw * 0.6F : dGskogr = eing : Exit Function
      If wt >= 6.0 And wt < 6.6 Then eing(1) = zw * 6.6F : eing(2) = zw * 0.6F : dGskogr = eing : Exit Function
      If wt >= 6.6 And wt < 7.0 Then eing(1) = zw * 7.0F : eing(2) = zw * 0.7F : dGskogr = eing : Exit Function
      If wt >= 7.0 And wt < 8.0 Then eing(1) = zw * 8.0F : eing(2) = zw * 1.0F : dGskogr = eing : Exit Function
      If wt >= 8.0 And wt < 9.0 Then eing(1) = zw * 9.0F : eing(2) = zw * 1.0F : dGskogr = eing : Exit Function
      If wt >= 9.0 And wt <= 10.0 Then eing(1) = zw * 10.0F : eing(2) = zw * 1.0F : dGskogr = eing : Exit Function
      ' If wt falls in no band, entries 1 and 2 come back unchanged.
      dGskogr = eing
   End Function     'Ende dGskogr
'****************************************************************************************
'                               Labeltext und Activate 
'****************************************************************************************
   Private Sub AwP1LGV_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1LGV.MouseEnter
      ' The label's location, as a Size, offsets BtP1.Location to give the tooltip anchor; each
      ' label passes its own tip number, here 109.
      Dim ptl As Point = AwP1LGV.Location
      Dim sel As New Size(ptl)
      TTAH(BtP1.Location + sel, 109)
   End Sub

   ''' <summary>
   ''' Each MouseLeave closes the tip opened by the matching MouseEnter.
   ''' </summary>
   Private Sub AwP1LGV_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1LGV.MouseLeave
      ClTlTp()
   End Sub
   Private Sub AwP1LVtg_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1LVtg.MouseEnter
      Dim ptl As Point = AwP1LVtg.Location
      Dim sel As New Size(ptl)
      TTAH(BtP1.Location + sel, 110)
   End Sub
   Private Sub AwP1LVtg_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1LVtg.MouseLeave
      ClTlTp()
   End Sub
   Private Sub AwP1LFk_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1LFk.MouseEnter
      Dim ptl As Point = AwP1LFk.Location
      Dim sel As New Size(ptl)
      TTAH(BtP1.Location + sel, 111)
   End Sub
   Private Sub AwP1LFk_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1LFk.MouseLeave
      ClTlTp()
   End Sub
   Private Sub AwP1LPrIv_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1LPrIV.MouseEnter
      Dim ptl As Point = AwP1LPrIV.Location
      Dim sel As New Size(ptl)
      TTAH(BtP1.Location + sel, 112)
   End Sub
   Private Sub AwP1LPrIV_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1LPrIV.MouseLeave
      ClTlTp()
   End Sub
   Private Sub AwP1C1A_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1C1A.MouseEnter
      Dim ptl As Point = AwP1C1A.Location
      Dim sel As New Size(ptl)
      TTAH(BtP1.Location + sel, 113)
   End Sub
   Private Sub AwP1C1A_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1C1A.MouseLeave
      ClTlTp()
   End Sub
   Private Sub AwP1C1B_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1C1B.MouseEnter
      Dim ptl As Point = AwP1C1B.Location
      Dim sel As New Size(ptl)
      TTAH(BtP1.Location + sel, 114)
   End Sub
   Private Sub AwP1C1B_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1C1B.MouseLeave
      ClTlTp()
   End Sub
   Private Sub AwP1L1IV_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1L1IV.MouseEnter
      Dim ptl As Point = AwP1L1IV.Location
      Dim sel As New Size(ptl)
      TTAH(BtP1.Location + sel, 115)
   End Sub
   Private Sub AwP1L1IV_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1L1IV.MouseLeave
      ClTlTp()
   End Sub
   Private Sub AwP1C2A_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1C2A.MouseEnter
      Dim ptl As Point = AwP1C2A.Location
      Dim sel As New Size(ptl)
      TTAH(BtP1.Location + sel, 116)
   End Sub
   Private Sub AwP1C2A_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1C2A.MouseLeave
      ClTlTp()
   End Sub
   Private Sub AwP1C2B_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1C2B.MouseEnter
      Dim ptl As Point = AwP1C2B.Location
      Dim sel As New Size(ptl)
      TTAH(BtP1.Location + sel, 117)
   End Sub
   Private Sub AwP1C2B_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1C2B.MouseLeave
      ClTlTp()
   End Sub
   Private Sub AwP1L2IV_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1L2IV.MouseEnter
      Dim ptl As Point = AwP1L2IV.Location
      Dim sel As New Size(ptl)
      TTAH(BtP1.Location + sel, 118)
   End Sub
   Private Sub AwP1L2IV_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1L2IV.MouseLeave
      ClTlTp()
   End Sub
   Private Sub AwP1CDf_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1CDf.MouseEnter
      Dim ptl As Point = AwP1CDf.Location
      Dim sel As New Size(ptl)
      TTAH(BtP1.Location + sel, 120)
   End Sub
   Private Sub AwP1CDf_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1CDf.MouseLeave
      ClTlTp()
   End Sub
   Private Sub AwP1LDf_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1LDf.MouseEnter
      Dim ptl As Point = AwP1LDf.Location
      Dim sel As New Size(ptl)
      TTAH(BtP1.Location + sel, 121)
   End Sub
   Private Sub AwP1LDf_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1LDf.MouseLeave
      ClTlTp()
   End Sub
   Private Sub AwP1LDt_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1LDt.MouseEnter
      Dim ptl As Point = AwP1LDt.Location
      Dim sel As New Size(ptl)
      TTAH(BtP1.Location + sel, 129)
   End Sub
   Private Sub AwP1LDt_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AwP1LDt.MouseLeave
      ClTlTp()
   End Sub
   ''' <summary>
   ''' Shows tip TNr at xy through FormToolTipAusw.TTa, only while Brt is not 0.
   ''' </summary>
   Private Sub TTAH(ByVal xy As Point, ByVal TNr As Integer)
      If Brt = 0 Then Exit Sub
      FormToolTipAusw.TTa(xy, TNr)
   End Sub
   ''' <summary>
   ''' Closes the tooltip, likewise only while Brt is not 0.
   ''' </summary>
   Private Sub ClTlTp()
      If Brt = 0 Then Exit Sub
      FormToolTipAusw.FormToolTipClAusw()
   End Sub
End Class
