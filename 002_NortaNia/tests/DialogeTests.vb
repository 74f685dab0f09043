Imports System.Globalization
Imports System.IO
Imports NortaNia
Imports Xunit

''' <summary>The dialogs of the strategy workspace fmStrategie, opened from its buttons and driven as the user does.</summary>
Public Class DialogeTests

    ''' <summary>Raises a control's event (Click unless named) as the user does.</summary>
    Private Shared Sub Klick(c As Control, Optional Ereignis As String = "OnClick", Optional a As EventArgs = Nothing)
        GetType(Control).GetMethod(Ereignis, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {If(a, EventArgs.Empty)})
    End Sub

    ''' <summary>Types T into a field and presses Enter.</summary>
    Private Shared Sub Tippe(c As Control, T As String)
        c.Text = T
        ' Text is set first, so the KeyDown handler for Enter reads the typed value.
        Klick(c, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>
    ''' Demo data, main window, licence kind K from the test, then fmStrategie as "Strategie
    ''' Entwicklung" shows it: the DEMO IDX call 18250 bought on 22.03.2024 in row 1.
    ''' </summary>
    Private Shared Function Oeffne() As fmStrategie
        ' Demo data is copied only when the 22.03.2024 day file is missing, so day files already
        ' written stay.
        If Not File.Exists(Path.Combine(Programm.Wurzel, "BOERSEN", "EUREX_1", "20240322_01ooo.dat")) Then Programm.MitDemodaten()
        Programm.Starte()
        ' The licence kind is not "D", so GesMrktLad cuts no demo days off what the dialogs load.
        Glvar.RegKfA = "K"c
        Dim f As fmStrategie = NortaNia.My.MyProject.Forms.fmStrategie
        f.Show()
        ' Lets the form's pending events run before the test reads its fields.
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Several tests check after this that closing reset an open flag (Frm3an, Frm6an, Smmdlng) to
    ''' "n".
    ''' </summary>
    Private Shared Sub Zu()
        NortaNia.My.MyProject.Forms.fmStrategie.Close()
        NortaNia.My.MyProject.Forms.HFStart.Close()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub GroupingSumsTheLegsOfEachGroup()
        Programm.Neu()
        Dim f As fmStrategie = Oeffne()
        ' The click adds leg 2 with the same call as leg 1.
        Klick(f.COTrade2)                          ' a second leg, the same call
        Klick(f.CKGruppieren)
        Dim g As frmGruppieren = NortaNia.My.MyProject.Forms.frmGruppieren
        Klick(g.DGZG)
        ' The click must come first: GroupComboTakesOnlyAChoiceStartedByAClick shows a
        ' SelectedIndex change alone is ignored.
        Klick(g.DG2)
        g.DG2.SelectedIndex = 2                    ' leg 2 into group C
        ' Groups count from 1, so index 2 is group C and EGO(2) is 3.
        Assert.Equal(3, Glvar.EGO(2))
        Assert.Equal("  2   C", g.DG2.Text)
        ' Each leg costs 5 * 565.90 = 2829.50.
        Assert.Equal("-2830", f.LSGrA.Text)
        ' Leg 1 stays in A and leg 2 moves to C, so each sum holds one leg, -2829.50 shown
        ' rounded.
        Assert.Equal("-2830", f.LSGrC.Text)
        ' No leg is left in group B, so its panel is hidden.
        Assert.False(f.PSGrB.Visible)
        Zu()
        Assert.Equal("n"c, Glvar.Frm3an)
    End Sub

    <Fact>
    Public Sub GroupComboTakesOnlyAChoiceStartedByAClick()
        Programm.Neu()
        Dim f As fmStrategie = Oeffne()
        Klick(f.CKGruppieren)
        Dim g As frmGruppieren = NortaNia.My.MyProject.Forms.frmGruppieren
        Klick(g.DGZG)
        g.DG1.SelectedIndex = 3
        ' Without a preceding click, leg 1 keeps group A (1).
        Assert.Equal(1, Glvar.EGO(1))
        Zu()
    End Sub

    <Fact>
    Public Sub NotesGoIntoTheStrategyFile()
        Programm.Neu()
        Dim f As fmStrategie = Oeffne()
        Klick(f.CKNotiz)
        Dim n As Form8 = NortaNia.My.MyProject.Forms.Form8
        n.Notizentext.Text = "Hedge" & vbLf & "bis Mai"
        Klick(n.CKSchliessen)
        ' The line break is kept as "|" in one string.
        Assert.Equal("Hedge|bis Mai", Glvar.BNotiztext)
        Klick(f.CKNotiz)
        Assert.Equal(2, NortaNia.My.MyProject.Forms.Form8.Notizentext.Lines.Length)
        Zu()
        ' Closing fmStrategie writes $last.txt with the note in its "|" form.
        Assert.Contains("Notizen - Text:            Hedge|bis Mai", File.ReadAllText(Path.Combine(Programm.Wurzel, "STRATEGIEN", "$last.txt")))
    End Sub

    <Fact>
    Public Sub NotesTypedWithEnterKeepOneBreakEach()
        Programm.Neu()
        Dim f As fmStrategie = Oeffne()
        Klick(f.CKNotiz)
        NortaNia.My.MyProject.Forms.Form8.Notizentext.Text = "Hedge" & vbCrLf & "bis Mai"
        Klick(NortaNia.My.MyProject.Forms.Form8.CKSchliessen)
        Assert.Equal("Hedge|bis Mai", Glvar.BNotiztext)
        Klick(f.CKNotiz)
        ' A CRLF becomes one break, so there is no empty line between the two lines.
        Assert.Equal({"Hedge", "bis Mai"}, NortaNia.My.MyProject.Forms.Form8.Notizentext.Lines)
        Zu()
    End Sub

    <Fact>
    Public Sub TimeValueSplitsIntoInterestAndVolatilityParts()
        Programm.Neu()
        Dim f As fmStrategie = Oeffne()
        Klick(f.COTrade2)
        Klick(f.COTyp2)                            ' leg 2 a put 18250
        Klick(f.CKOPZ)
        Dim z As frmOPZerl = NortaNia.My.MyProject.Forms.frmOPZerl
        Assert.Equal("a"c, Glvar.Frm6an)
        ' The window draws one row of boxes per active leg (row n at y = 75 + 25 n).
        Using b As New Drawing.Bitmap(z.Width, z.Height)
            z.DrawToBitmap(b, New Drawing.Rectangle(0, 0, z.Width, z.Height))
            ' Row 2 starts at y = 125, so y = 130 lies in its box.
            Assert.Equal(Drawing.Color.FromArgb(236, 248, 255).ToArgb, b.GetPixel(60, 130).ToArgb)
            ' Y = 155 would be in row 3, which two active legs do not draw.
            Assert.NotEqual(Drawing.Color.FromArgb(236, 248, 255).ToArgb, b.GetPixel(60, 155).ToArgb)
        End Using
        ' What the rows show: intrinsic value (1), volatility (2) and interest part (3) of the time value (4).
        Dim P As Single() = GSentwS.OPZerlegung(2, Glvar.EOHdt(2), Glvar.EOHdt(2), Glvar.EIV(2), Glvar.EOPC(2), Glvar.EKU(2), Glvar.ESt(2))
        ' The put's intrinsic value is strike minus underlying, 18250 - 18205.94 = 44.06.
        Assert.Equal(18250 - 18205.94, P(1), 2)
        Assert.Equal(P(4), P(2) + P(3), 2)
        ' Precision 0 means the price matches intrinsic plus time value only to whole units.
        Assert.Equal(Glvar.EPr(2), P(1) + P(4), 0)
        Zu()
        Assert.Equal("n"c, Glvar.Frm6an)
    End Sub

    ''' <summary>
    ''' Day files for DEMO IDX on the weekdays from 1.6.2020 to 15.3.2024 before the demo week:
    ''' closes alternate 18000 / 18360, each day's range is 2 % of the close (high +1 %, low -1 %).
    ''' </summary>
    Private Shared Sub Verlauf()
        Dim d As Date = #2024-03-15#, i As Integer = 0
        Do While d >= #2020-06-01#
            If d.DayOfWeek <> DayOfWeek.Saturday And d.DayOfWeek <> DayOfWeek.Sunday Then
                Dim t As String = d.ToString("yyyyMMdd"), c As Single = If(i Mod 2 = 0, 18000, 18360)
                ' GesMrktLad rejects a day unless the *V day equals the file's date and the *U
                ' ISIN is the one asked for. The *K fields are open, high, low, close, volume 0
                ' and ABgl, which equals the close. The text after the last CRLF, the copy mark,
                ' is empty. InvariantCulture writes decimal points whatever the machine's culture.
                File.WriteAllText(Path.Combine(Programm.Wurzel, "BOERSEN", "EUREX_1", t & "_01ooo.dat"),
                    String.Format(CultureInfo.InvariantCulture, "*V;{0};01;0;1" & vbCrLf & "*U;DE000DMX0004;DEMO IDX;FO;Demo Index Performance;EUREX Index;DMX000;DMX;DEE_____0A;EUR;{0};1" & vbCrLf &
                                  "*K;{1};{2};{3};{1};0;{1}" & vbCrLf, t, c, c * 1.01, c * 0.99))
                i += 1
            End If
            d = d.AddDays(-1)
        Loop
    End Sub

    <Fact>
    Public Sub VolatilityAndDeflectionAtAChosenDay()
        Programm.Neu()
        Programm.MitDemodaten()
        ' The extra history comes after MitDemodaten, so the demo week's own files are not
        ' overwritten.
        Verlauf()
        Dim f As fmStrategie = Oeffne()
        Klick(f.CKVola)
        Dim v As frmHistVola = NortaNia.My.MyProject.Forms.frmHistVola
        Klick(v.VoTls)                             ' at the trading day instead of today
        Tippe(v.VoTl5a, "15.03.24")
        ' Range volatility: sqrt(525600 / 525 minutes) * ln(1.02) * 100 / 2.52 = 24.86.
        Assert.Equal("18.09.2023", v.VoTl4.Text)
        Assert.Equal("24,86 %", v.VoTl7.Text)
        Tippe(v.TTausl, "10")
        ' 10 days: the smoothed largest swing from the open, (18543.6 - 18000) / 18000 and
        ' (18360 - 17820) / 18360, about 2.98 %, is above the volatility term.
        Assert.Equal("+ - 2,98 %", v.Tauslp.Text)
        Assert.Equal("18535,86", v.Tausl2.Text)
        ' Opens Form4B with the statistics of the chosen period.
        Klick(v.VoTl16)
        Dim s As Form4B = NortaNia.My.MyProject.Forms.Form4B
        Assert.Equal("789", s.F4B3a.Text)
        Assert.Equal("50,06 %", s.F4B4a.Text)
        Assert.Equal("0,00 %", s.F4B5a.Text)
        Zu()
        Assert.Equal("n"c, Glvar.Frm4Ban)
    End Sub

    <Fact>
    Public Sub VolatilityEndDateWithoutATradingDayNearIsRefused()
        Programm.Neu()
        Dim f As fmStrategie = Oeffne()
        Klick(f.CKVola)
        Dim v As frmHistVola = NortaNia.My.MyProject.Forms.frmHistVola
        Tippe(v.VoTl3a, "01.01.2023")
        Assert.Equal("n"c, Glvar.nas)
        Assert.Equal("- - -", v.VoTl6.Text)
        Zu()
    End Sub

    <Fact>
    Public Sub VolatilityAndSmileRefuseDuringEinzeleingabe()
        Programm.Neu()
        Dim f As fmStrategie = Oeffne()
        Klick(f.CKEinzeleingabe)
        Klick(f.CKVola)
        ' Opening is refused with a message, and Vlnstlng stays "n" so the window does not open.
        Assert.Equal(Txta.TAw_10f, Glvar.Msgbtxt)
        Assert.Equal("n"c, Glvar.Vlnstlng)
        Klick(NortaNia.My.MyProject.Forms.StepMsg.CKSchliessen) : Glvar.FrmMBn = "a"c    ' this notice is not modal
        Klick(f.CKSmile)
        Assert.Equal(Txta.TAw_10h, Glvar.Msgbtxt)
        Assert.Equal("n"c, Glvar.Smmdlng)
        ' The second click switches single entry off again before closing.
        Klick(f.CKEinzeleingabe)
        Zu()
    End Sub

    <Fact>
    Public Sub WingsReshapeTheProjectedSmile()
        Programm.Neu()
        Dim f As fmStrategie = Oeffne()
        Klick(f.CKSmile)
        Dim s As Smdst = NortaNia.My.MyProject.Forms.Smdst
        Assert.Equal("a"c, Glvar.Smmdlng)
        Dim Vor As Single = Glvar.ESmIVB(1, 0)      ' IV B at the lowest strike 17000
        ' Typing 10 as wing value must change IV B at the lowest strike.
        Tippe(s.SmsW, "10")
        Assert.Equal(10, Glvar.ESmW)
        Assert.NotEqual(Vor, Glvar.ESmIVB(1, 0))
        ' The plotted point equals the recomputed IV.
        Assert.Equal(Glvar.ESmIVB(1, 0), Glvar.ESmSBY(1, 0))   ' the curve drawn
        Zu()
        Assert.Equal("n"c, Glvar.Smmdlng)
    End Sub

    <Fact>
    Public Sub SimulatedMoveOfTheUnderlyingKeepsAFallingSkew()
        Programm.Neu()
        Dim f As fmStrategie = Oeffne()
        Klick(f.CKSmile)
        Dim s As Smdst = NortaNia.My.MyProject.Forms.Smdst
        ' The mouse-down starts the simulation before the price under the mouse is set.
        Klick(s.SmKS, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Glvar.ESmFXW = Glvar.EKU(1) * 1.02F         ' the mouse 2 % above the price
        Assert.Equal("o"c, Smerst.KuSmSim())
        Assert.True(Glvar.ESmIVB(1, 0) > Glvar.ESmIVB(1, 8))   ' the demo skew falls from 17000 to 19000
        Klick(s.SmabPr)                              ' the axis in percent
        Glvar.ESmFXW = 0                             ' no change of the price
        Smerst.KuSmSim()
        ' With no price change IV B at index 4 (18000 in steps of 250 from 17000) equals its
        ' stored copy to 3 decimals.
        Assert.Equal(Glvar.ESmIVBh(1, 4), Glvar.ESmIVB(1, 4), 3)
        Zu()
    End Sub

    <Fact>
    Public Sub ChangedTargetRateLeavesTheCurrentRates()
        Programm.Neu()
        Dim f As fmStrategie = Oeffne()
        Klick(f.CKSmile)
        Dim s As Smdst = NortaNia.My.MyProject.Forms.Smdst
        Tippe(s.Smpkr, "5")
        ' Only the target rate takes the typed 5; the current rate keeps the leg's EZins.
        Assert.Equal(5.0F, Glvar.ESmZiTBC(1))
        Assert.Equal(Glvar.EZins(1), Glvar.EsmZiTA(1))
        Zu()
    End Sub

    <Fact>
    Public Sub WingReferenceIsReadOnTheNearestSeriesInAnySlot()
        Programm.Neu()
        Dim f As fmStrategie = Oeffne()
        Klick(f.COTrade2)
        ' Leg 2 now expires on 19.04.24, before leg 1's 21.06.24, so the smile reads its wings
        ' from leg 2 (ESmZikO 2).
        FmStrategieTests.Waehle(f.COVerf2, "19.04.24")
        Klick(f.CKSmile)
        Assert.Equal(2, Glvar.ESmZikO)
        Assert.True(Smerst.SmIVatmTABC("TAg", 2, Glvar.EKU(2))(2) > 0)
        Zu()
    End Sub

    <Fact>
    Public Sub AFlatSmileStaysFlatUnderTheWings()
        Programm.Neu()
        Dim f As fmStrategie = Oeffne()
        Klick(f.CKSmile)
        Dim Atm As Single = Glvar.ESmatmTA(1)
        ' All nine strike points are set to the at-the-money IV.
        For k As Integer = 0 To 8
            Glvar.ESmIVAg(1, k) = Atm : Glvar.ESmIVBg(1, k) = Atm
        Next
        ' SmpIVabTB is private and static, so it is invoked by reflection with no instance.
        GetType(Glvar).Assembly.GetType("NortaNia.Smerst").GetMethod("SmpIVabTB", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, Nothing)
        Assert.Equal(Atm, Glvar.ESmIVBg(1, 0))
        Zu()
    End Sub

    <Fact>
    Public Sub HorizonDateAfter2025IsTaken()
        Glvar.ESmSlAst = &H20261215 : Glvar.ESmSlAT = 100         ' quote date and days to the nearest expiry
        NortaNia.My.MyProject.Forms.Smdst.SmBt.Text = "15.01.27"
        ' "15.01.27" is taken as 15.01.2027, which is 31 days after the quote date of 15.12.2026.
        Assert.Equal("o"c, Smerst.SmZtpktB())
        Assert.Equal(31, Glvar.ESmBt)
    End Sub

    <Fact>
    Public Sub SondereingabeSetsALegOffTheChain()
        Programm.Neu()
        Dim f As fmStrategie = Oeffne()
        Dim Iv As Single = Glvar.EIV(1)
        Klick(f.CKEinzeleingabe)
        ' COSB1 opens the special entry for leg 1 only while single entry is on.
        Klick(f.COSB1)
        Dim e As Sondereingabe = NortaNia.My.MyProject.Forms.Sondereingabe
        Assert.Equal("a"c, Glvar.Sndrngb)
        Tippe(e.SeStrike, "18111")                 ' no such strike in the day file
        Klick(e.SeUebern)
        Assert.Equal(18111, Glvar.ESt(1))
        ' The premium stays 565.90 although the call's strike fell from 18250 to 18111, so the
        ' implied IV must be lower.
        Assert.Equal(565.9, Glvar.EPr(1), 2)
        Assert.True(Glvar.EIV(1) < Iv)              ' the premium now means a lower IV
        Assert.Equal("n"c, Glvar.Sndrngb)
        Klick(f.CKEinzeleingabe)
        ' After single entry ends, the strike box shows the strike that was entered.
        Assert.Equal("18111", f.COStrike1.Text)
        Zu()
    End Sub

    <Fact>
    Public Sub SondereingabeRefusesExpiryBeforeTradeDay()
        Programm.Neu()
        Dim f As fmStrategie = Oeffne()
        Klick(f.CKEinzeleingabe)
        Klick(f.COSB1)
        Dim e As Sondereingabe = NortaNia.My.MyProject.Forms.Sondereingabe
        Tippe(e.SeVerf, "21.03.24")
        ' An expiry before the trade day 22.03.2024 is refused with TSe_30, and the leg keeps
        ' 21.06.2024.
        Klick(e.SeUebern)
        Assert.Equal(Txta.TSe_30, Glvar.Msgbtxt)
        Assert.Equal(&H20240621, Glvar.EVT(1))
        Tippe(e.SeStrike, "0.5")
        Assert.Equal(Txta.TSe_20, Glvar.Msgbtxt)
        ' A refused strike puts the leg's own strike back into the field.
        Assert.Equal("18250", e.SeStrike.Text)
        Klick(e.CKSchliessen)
        Klick(f.CKEinzeleingabe)
        Zu()
    End Sub

    <Fact>
    Public Sub SettingsKeepSeparatorPutMethodAndUploadAddresses()
        Programm.Neu()
        Dim f As fmStrategie = Oeffne()
        Klick(f.CKEinstellungen)
        Dim s As Form9 = NortaNia.My.MyProject.Forms.Form9
        Tippe(s.F9Trnz, "'")
        ' With ' as separator, 1234.5 shows with ' between the thousands and a decimal comma.
        Assert.Equal("1'234,50", IORtn.NKTb(1234.5, 2, 3))
        Tippe(s.F9Trnz, ",")                       ' only ' . space or none
        Assert.Equal("'", Glvar.F9Trnzi)
        Dim M As String = Glvar.BAiBi
        ' The click moves to another price choice and the label shows the new one.
        Klick(s.LBAibi1)
        Assert.NotEqual(M, Glvar.BAiBi)
        Assert.Equal(Glvar.BAiBi, s.LBAibi1.Text)
        s.HTTPAdresse.Text = " http://upload.example/ strat/ "
        s.FTPAdresse.Text = "ftp.example"
        Klick(s.CKSchliessen)
        ' Spaces around and inside the address are removed.
        Assert.Equal("http://upload.example/strat/", Glvar.HTTPAdressem)
        Assert.Equal("ftp.example", Glvar.FTPAdressem)
        Assert.Equal("n"c, Glvar.Frm9an)
        Zu()
    End Sub

    <Fact>
    Public Sub TypedUploadAddressOutlastsARedrawOfTheSettings()
        Programm.Neu()
        Dim f As fmStrategie = Oeffne()
        Klick(f.CKEinstellungen)
        Dim s As Form9 = NortaNia.My.MyProject.Forms.Form9
        s.HTTPAdresse.Text = "http://upload.example/"
        ' The key-up stores the typed address, so the redraw below does not overwrite it.
        Klick(s.HTTPAdresse, "OnKeyUp", New KeyEventArgs(Keys.OemQuestion))
        Klick(s.CbAuslSpeed)                       ' redraws every field from the stored values
        Assert.Equal("http://upload.example/", s.HTTPAdresse.Text)
        Klick(s.CKSchliessen)
        Zu()
    End Sub

    <Fact>
    Public Sub LanguageChoiceReadsTheLanguageFile()
        Programm.Neu()
        Dim f As fmStrategie = Oeffne()
        ' Tp_25a is written with "\", which is changed to the platform's separator so the file
        ' lands where the dialog reads it.
        File.WriteAllLines(Glvar.Tp_25a.Replace("\", Path.DirectorySeparatorChar), {"*_ TF9_hlp", "*2  ^Help on hover^**", "", "***"})
        Klick(f.CKEinstellungen)
        Dim s As Form9 = NortaNia.My.MyProject.Forms.Form9
        s.Sprawcb.SelectedIndex = 1
        ' F9ESprI counts from 1, so list index 1 is language 2.
        Assert.Equal(2, Glvar.F9ESprI)
        Assert.Equal("Help on hover", s.F9hlp.Text)
        Klick(s.CKSchliessen)
        Zu()
    End Sub

    <Fact>
    Public Sub HelpTipShowsOnHoverAndItsClickReturnsWithoutBrowser()
        Programm.Neu()
        Dim f As fmStrategie = Oeffne()
        Klick(f.CKNotiz, "OnMouseEnter")
        Dim t As FormToolTip = NortaNia.My.MyProject.Forms.FormToolTip
        Assert.True(t.Visible)
        ' The tip opens 30 pixels below the top of the hovered button.
        Assert.Equal(New Drawing.Point(f.Left + f.CKNotiz.Left, f.Top + f.CKNotiz.Top + 30), t.Location)
        Klick(t, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))   ' help page Notiz.html
        Glvar.F9ESprI = 2
        Klick(t, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))  ' translated page
        Klick(f.CKHelp)
        ' The help button sets HelpEnt to "H".
        Assert.Equal("H"c, Glvar.HelpEnt)
        Klick(f.CKNotiz, "OnMouseLeave")
        Dim E As Date = Now.AddSeconds(2)
        ' Events are pumped for up to two seconds until the tip hides after the mouse leaves.
        Do While Now < E And t.Visible
            Application.DoEvents()
        Loop
        Assert.False(t.Visible)
        Zu()
    End Sub

    <Fact>
    Public Sub TradingMinutesOfAFourDigitEntryAreRead()
        Assert.Equal(1439.0F, KundenspezEinstlngn.Tageshandelzeit("FBRSE_8", "ETH"))
    End Sub
End Class
