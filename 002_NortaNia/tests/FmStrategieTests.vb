Imports System.IO
Imports System.Reflection
Imports NortaNia
Imports Xunit

''' <summary>
''' The strategy workspace (fmStrategie) on the demo set: opened from HFStart's "Strategie
''' Entwicklung" with the licence set by the test, driven through its own controls.
''' </summary>
Public Class FmStrategieTests
    Implements IDisposable

    ''' <summary>
    ''' Each test starts from a reset program on the demo data with licence "K" and opens the
    ''' workspace through the start window's LHFA1, as a user would. The form returned is the
    ''' default instance, so later lookups through My.MyProject.Forms reach the same window until it
    ''' is closed.
    ''' </summary>
    Shared Function Oeffne() As fmStrategie
        Programm.Neu()
        Programm.MitDemodaten()
        ' With "D", DemoRefusesApiAndOrders in the other class gets TAPI_90 instead of quotes and
        ' orders. "K" is the licence these tests rely on.
        Glvar.RegKfA = "K"c
        Klick(NortaNia.My.MyProject.Forms.HFStart.LHFA1)
        Return NortaNia.My.MyProject.Forms.fmStrategie
    End Function

    ''' <summary>
    ''' Only the start window is closed here. ExterneModuleTests instead closes every open form and
    ''' also ends a bridge process that is still running.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        NortaNia.My.MyProject.Forms.HFStart.Close()
    End Sub

    ''' <summary>
    ''' The grid lists and CKCopy react to MouseDown, not to Click. The button passed here also
    ''' selects CKCopy's branch: left copies, right pastes.
    ''' </summary>
    Shared Sub Maus(c As Control, Optional b As MouseButtons = MouseButtons.Left)
        Ereignis(c, "OnMouseDown", New MouseEventArgs(b, 1, 0, 0, 0))
    End Sub

    ''' <summary>Types a value into a field and presses Enter.</summary>
    Shared Sub Tippe(c As Control, t As String)
        ' The text is written first so that the Enter handler reads the typed value. Without the
        ' KeyDown the field changes, but the strategy keeps its old value.
        c.Text = t
        Ereignis(c, "OnKeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    ''' <summary>Opens a grid list (its MouseDown fills it) and picks the entry shown as t.</summary>
    Shared Sub Waehle(c As ComboBox, t As String)
        Maus(c)
        ' FindStringExact gives -1 when t is not in the list the MouseDown filled. That clears the
        ' selection instead of throwing, so a wrong label shows up only in the later assertions.
        c.SelectedIndex = c.FindStringExact(t)
        Application.DoEvents()
    End Sub

    ''' <summary>Market selection: opens frmAuswahl from the day label, picks day and underlying, closes.</summary>
    Shared Sub Markt(f As fmStrategie, Hdt As Integer, Optional Basiswert As String = "")
        ' The day is chosen by its position in Glvar.Bghdt. A day missing from that list gives
        ' index -1, and the strategy stays on its old day.
        Klick(f.CKHandelstag)
        Dim a As frmAuswahl = NortaNia.My.MyProject.Forms.frmAuswahl
        a.lstHandelstag.SelectedIndex = Array.IndexOf(Glvar.Bghdt, Hdt)
        ' FindString matches a case-insensitive prefix. The underlying's entries start with " DE
        ' " before the name, so "DEMO AG" alone would not be found.
        If Basiswert <> "" Then a.lstBasiswert.SelectedIndex = a.lstBasiswert.FindString(" DE  " & Basiswert)
        ' The choice takes effect when frmAuswahl is closed. The strategy is read only after this
        ' close and DoEvents.
        a.Close()
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub StrategyDevelopmentOpensOnTheNewestDemoDay()
        Dim f As fmStrategie = Oeffne()
        Assert.True(f.Visible)
        ' Days are shown as dd.mm.yy and amounts with a decimal comma, as in the field texts
        ' below.
        Assert.Equal("22.03.24", f.CKHandelstag.Text)
        Assert.Equal("DEMO IDX", f.CKBasiswert.Text)
        ' Leg 1 as Reset leaves it: a bought call near the money of the June expiry, at DB values.
        Assert.Equal("18250", f.COStrike1.Text)
        Assert.Equal("21.06.24", f.COVerf1.Text)
        Assert.Equal("565,90", f.COPraemie1.Text)
        Assert.Equal("13,75", f.COIV1.Text)
        Assert.Equal("0,5561", f.CODelta1.Text)
    End Sub

    <Fact>
    Public Sub MarketSelectionMovesTheStrategyToDayAndUnderlying()
        Dim f As fmStrategie = Oeffne()
        ' Days are passed as hex literals whose digits read as the date; here it is 20.03.24, as
        ' the next assertion shows.
        Markt(f, &H20240320, "DEMO AG")
        Assert.Equal("DEMO AG", f.CKBasiswert.Text)
        Assert.Equal("20.03.24", f.CKHandelstag.Text)
        ' The leg keeps its distance from the underlying (18250 to 18205.94) and its term.
        Assert.Equal("118,90", f.COKurs1.Text)
        Assert.Equal("120", f.COStrike1.Text)
        Assert.Equal("21.06.24", f.COVerf1.Text)
    End Sub

    <Fact>
    Public Sub MarketSelectionNeedsAnActiveLeg()
        Dim f As fmStrategie = Oeffne()
        ' The first click on COTrade1 switches the active leg 1 off. With no active leg, the
        ' exchange button only sets TAw_10c, and Frm2an stays "n".
        Klick(f.COTrade1)
        Klick(f.CKBoerse)
        Assert.Equal(Txta.TAw_10c, Glvar.Msgbtxt)
        Assert.Equal("n"c, Glvar.Frm2an)
    End Sub

    <Fact>
    Public Sub OptionLegPricesPremiumIVAndGreeks()
        Dim f As fmStrategie = Oeffne()
        ' A typed premium is solved for its IV, so the IV field leaves 13,75. A typed IV in turn
        ' reprices the premium.
        Tippe(f.COPraemie1, "600")
        Dim IV As String = f.COIV1.Text
        Assert.NotEqual("13,75", IV)
        Tippe(f.COIV1, "20")
        Assert.NotEqual("600,00", f.COPraemie1.Text)
        Tippe(f.COIV1, IV)                                    ' the IV of 600 prices 600 again
        Assert.InRange(Glvar.EPr(1), 599.5F, 600.5F)
        Waehle(f.COStrike1, "18500")
        Waehle(f.COVerf1, "19.04.24")
        Assert.Equal(Glvar.BCP(0, 6), Glvar.EPr(1))           ' DB call 18500 April
        Tippe(f.COKontrakte1, "3")
        Klick(f.COAktion1)
        ' One click on each toggles it: COAktion1 from buy to sell, COTyp1 from call to put. The
        ' price then follows the database put of the same strike and expiry.
        Klick(f.COTyp1)
        Assert.Equal(Txta.T_97s, f.COAktion1.Text)
        Assert.Equal("P", f.COTyp1.Text)
        Assert.Equal(Glvar.BPP(0, 6), Glvar.EPr(1))
        Assert.True(Glvar.EDelta(1) > 0)                      ' a sold put gains with the underlying
        Assert.Equal(3 * 5 * Glvar.EPr(1), Glvar.ESH(1), 1)    ' premium received for 3 contracts of 5
    End Sub

    <Fact>
    Public Sub UnderlyingAndFutureLeg()
        Dim f As fmStrategie = Oeffne()
        ' CBTrade1 activates underlying leg 1 at the index level 18205.94. Picking T_95b turns it
        ' into the June future: type "F", price 18384, expiry 21.06.24.
        Klick(f.CBTrade1)
        Assert.Equal("a", Glvar.EBTra(1))
        Assert.Equal(18205.94F, Glvar.EBKU(1))
        Waehle(f.CBUnderl1, Txta.T_95b)
        Assert.Equal("F", Glvar.EBTyp(1))
        Assert.Equal(18384.0F, Glvar.EBKU(1))                ' June future of 22.03.
        Assert.Equal(&H20240621, Glvar.EBVT(1))
    End Sub

    <Fact>
    Public Sub ExerciseStyleCostOfCarryAndContango()
        Dim f As fmStrategie = Oeffne()
        ' CKEAOpt sets the exercise style to "E". A cost of carry of 2 keeps the typed premium and
        ' solves the IV again.
        Klick(f.CKEAOpt)
        Assert.Equal("E"c, Glvar.EeaOT)
        Tippe(f.CoofCaT, "2")
        Assert.Equal(2.0F, Glvar.ECoc)
        Assert.Equal(565.9F, Glvar.EPr(1))                   ' the premium stays, the IV follows
        Assert.NotEqual(13.75F, Glvar.EIV(1))
        Tippe(f.CtBwVT, "50")
        Assert.Equal(50.0F, Glvar.ECtBwAEt)
    End Sub

    <Fact>
    Public Sub ResetRestoresTheDefaultStrategy()
        Dim f As fmStrategie = Oeffne()
        Tippe(f.COPraemie1, "600")
        Klick(f.COTrade2)
        ' Reset ignores both earlier changes: the typed premium goes back to the database value,
        ' leg 2 is switched off and the name becomes T_80.
        Klick(f.CKReset)
        Assert.Equal("a", Glvar.ETra(1))
        Assert.Equal("i", Glvar.ETra(2))
        Assert.Equal("565,90", f.COPraemie1.Text)
        Assert.Equal(Txta.T_80, Glvar.BStrtgname)
    End Sub

    <Fact>
    Public Sub ResynchronisationBooksTheGainIntoTheCarryOver()
        Dim f As fmStrategie = Oeffne()
        ' Trading day 18.03.24 prices the leg at 457.3. CKNsyn, raised through OnMouseClick, moves
        ' it to 22.03 at 565.9 and books (565.9 - 457.3) * 5 = 543 into EVortrag.
        Waehle(f.COHdt1, "18.03.24")
        Assert.Equal(457.3F, Glvar.EPr(1))
        Ereignis(f.CKNsyn, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.Equal(&H20240322, Glvar.EOHdt(1))
        Assert.Equal(565.9F, Glvar.EPr(1))
        Assert.Equal((565.9 - 457.3) * 5, Glvar.EVortrag, 1)   ' bought call, 5 per point
    End Sub

    <Fact>
    Public Sub DBPricesShowTheSeriesOfTheLeg()
        Dim f As fmStrategie = Oeffne()
        ' COTheta1 opens DBPreise with 9 rows of the leg's series. The leg's own row is selected
        ' and shows strike, price and IV with a decimal point.
        Klick(f.COTheta1)
        Dim d As DBPreise = NortaNia.My.MyProject.Forms.DBPreise
        Assert.Equal(9, d.DBLst.Items.Count)
        Dim L As ListViewItem = d.DBLst.SelectedItems(0)
        Assert.Equal({"18250", "565.9", "13.75"}, {L.SubItems(0).Text, L.SubItems(1).Text, L.SubItems(2).Text})
    End Sub

    <Fact>
    Public Sub DynamicDayPackageRepricesTheDayAtTheTypedPrice()
        Dim f As fmStrategie = Oeffne()
        ' The typed index 18300 plus DynTgpk moves the package day's underlying (BSA(2)) to 18300.
        ' The leg then takes the recomputed database call, which is above the 565.9 at 18205.94.
        Assert.Equal(&H20240322, ZTgspkt.ZTDtmBrtst())       ' the newest day is the package
        Tippe(f.COKurs1, "18300")
        Klick(f.DynTgpk)
        Assert.Equal(18300.0F, Glvar.BSA(2))
        Assert.True(Glvar.BCP(2, 5) > 565.9F)                 ' DB call 18250 June at the moved underlying
        Assert.Equal(Glvar.EPr(1), Glvar.BCP(2, 5), 2)
    End Sub

    <Fact>
    Public Sub SteppingMovesTheStrikes()
        Dim f As fmStrategie = Oeffne()
        ' With a step of 250, two steps up go 18250 to 18500 to 18750, and CKStepr goes back to
        ' the starting 18250.
        Tippe(f.CKStepschritt, "250")
        Klick(f.CKStepup)
        Assert.Equal(18500.0F, Glvar.ESt(1))
        Klick(f.CKStepup)
        Assert.Equal(18750.0F, Glvar.ESt(1))
        Klick(f.CKStepr)
        Assert.Equal(18250.0F, Glvar.ESt(1))
    End Sub

    <Fact>
    Public Sub TransformationOnADayChange()
        Dim f As fmStrategie = Oeffne()
        ' No transformation keeps 18250 on 08.03. With the strike transformation, the way back to
        ' 22.03 moves it by 500 to 18750. After the time/strike transformation, EGTransform reads
        ' "Ta" and 08.03 yields 18250 again.
        Markt(f, &H20240308)                                   ' no transformation: strike and expiry stay
        Assert.Equal(18250.0F, Glvar.ESt(1))
        Klick(f.CKTrStrike)                                    ' strike transformation: distance from the underlying stays
        Markt(f, &H20240322)
        Assert.Equal(18750.0F, Glvar.ESt(1))
        Klick(f.CKStrtgTr)                                     ' time/strike transformation
        Markt(f, &H20240308)
        Assert.Equal("Ta", Glvar.EGTransform)
        Assert.Equal(18250.0F, Glvar.ESt(1))
    End Sub

    ''' <summary>The leg and underlying fields a strategy file holds.</summary>
    Shared Function Stand() As String
        ' Market, day, exercise style and carry come first. Then all 16 option legs and both
        ' underlying legs follow, each after "|". The string serves only to compare state before
        ' and after, as the snapshot test does.
        Dim s As String = Glvar.EMarkt & Glvar.EHdt & Glvar.EeaOT & Glvar.ECoc
        For i As Integer = 1 To 16
            s &= "|" & Glvar.ETra(i) & Glvar.EObs(i) & Glvar.EOPC(i) & Glvar.EOHdt(i) & ";" & Glvar.EVT(i) & ";" & Glvar.ESt(i) & ";" & Glvar.EPr(i) & ";" & Glvar.EKA(i) & ";" & Glvar.EIV(i)
        Next
        For i As Integer = 1 To 2
            s &= "|" & Glvar.EBTra(i) & Glvar.EBbs(i) & Glvar.EBTyp(i) & Glvar.EBKU(i) & ";" & Glvar.EBKA(i)
        Next
        Return s
    End Function

    <Fact>
    Public Sub UnderlyingLegWithoutAnOldMultiplierKeepsItsContracts()
        Dim f As fmStrategie = Oeffne()
        Klick(f.CBTrade1)
        Glvar.EBzvO = 0                                        ' as a strategy file without the options' multiplier
        Dim K As Integer = Glvar.EBKA(1)
        Dim Fehler As Exception = Nothing
        ' The day change runs in form event handlers, where an exception can reach
        ' Application.ThreadException instead of the test. The handler records it for Assert.Null
        ' and is removed first, so later tests are not affected.
        Dim h As New Threading.ThreadExceptionEventHandler(Sub(o, a) Fehler = a.Exception)
        AddHandler Application.ThreadException, h
        Markt(f, &H20240319, "DEMO AG")
        RemoveHandler Application.ThreadException, h
        Assert.Null(Fehler)
        Assert.Equal(K, Glvar.EBKA(1))
    End Sub

    <Fact>
    Public Sub EqualNegativeValuesAreNoChange()
        ' Equal values give 0 and a lower second value gives -1, also when both values are
        ' negative: -22.0 against -20.5.
        Assert.Equal(0, AGIT.UnterschiedEundS(-20.5F, -20.5F))
        Assert.Equal(-1, AGIT.UnterschiedEundS(-20.5F, -22.0F))
    End Sub

    <Fact>
    Public Sub SnapshotSavedAndLoadedBackIsEqual()
        Dim f As fmStrategie = Oeffne()
        Markt(f, &H20240319, "DEMO AG")
        ' Leg 2 is switched on, turned into a put, sold at 4,5, and the underlying leg is
        ' activated. The snapshot therefore differs from Reset's default, which is what makes the
        ' NotEqual meaningful.
        Klick(f.COTrade2) : Klick(f.COTyp2) : Klick(f.COAktion2) : Tippe(f.COPraemie2, "4,5")
        Klick(f.CBTrade1)
        Dim Vorher As String = Stand()
        Klick(f.CKSnpshtSpeichern)
        Klick(f.CKReset)
        Assert.NotEqual(Vorher, Stand())
        Klick(f.CKSnpshtLaden)
        Assert.Equal(Vorher, Stand())
        Assert.Equal("DEMO AG", f.CKBasiswert.Text)
    End Sub

    <Fact>
    Public Sub ClosingKeepsTheStrategyForTheNextStart()
        Dim f As fmStrategie = Oeffne()
        Markt(f, &H20240320)
        Tippe(f.COPraemie1, "500")
        ' Closing writes STRATEGIEN\$last.txt. The default instance is fetched again after
        ' reopening, because the closed form is no longer the shown one.
        f.Close()
        Assert.True(File.Exists(Path.Combine(Programm.Wurzel, "STRATEGIEN", "$last.txt")))
        Klick(NortaNia.My.MyProject.Forms.HFStart.LHFA1)
        f = NortaNia.My.MyProject.Forms.fmStrategie
        Assert.Equal("500,00", f.COPraemie1.Text)
        Markt(f, &H20240321)                                   ' the market read back is in the list
        Assert.Equal("21.03.24", f.CKHandelstag.Text)
    End Sub

    <Fact>
    Public Sub DocumentationAndPasteBack()
        Dim f As fmStrategie = Oeffne()
        ' Leg 1 becomes a sold call. The left MouseDown on CKCopy then writes four documentation
        ' files named BStrtgname and puts a tab-separated text on the clipboard.
        Klick(f.COAktion1)
        Maus(f.CKCopy)
        For Each e As String In {".txt", ".htm", "_min.xls", "_g.xls"}
            Assert.True(File.Exists(Path.Combine(Programm.Wurzel, "DOKUMENTATION", Glvar.BStrtgname & e)), e)
        Next
        Dim T As String = My.Computer.Clipboard.GetText()
        Assert.StartsWith("Detailangaben der Strategie: ", T)
        Assert.Contains("sell" & vbTab & " Call" & vbTab & "18250", T)
        Klick(f.CKReset)
        Maus(f.CKCopy, MouseButtons.Right)                     ' pastes the sold call as a new leg
        ' After Reset, the sold call lands in leg 16 with leg 1's strike and premium, because the
        ' reset leg 1 also holds the June 18250 call.
        Assert.Equal("a", Glvar.ETra(16))
        Assert.Equal({"s", "C"}, {Glvar.EObs(16), Glvar.EOPC(16)})
        Assert.Equal(Glvar.ESt(1), Glvar.ESt(16))
        Assert.Equal(Glvar.EPr(1), Glvar.EPr(16))
    End Sub

    <Fact>
    Public Sub EingabeRefusesInvalidInput()
        Dim f As fmStrategie = Oeffne()
        ' IV 0,5 and "abc" are refused, leaving 13.75 and 565.9. A step of 5000 is above a quarter
        ' of 18205.94 (about 4551), so T_60 is shown and the step stays 0.
        Tippe(f.COIV1, "0,5")                                  ' IV below 1 %
        Tippe(f.COPraemie1, "abc")
        Assert.Equal(13.75F, Glvar.EIV(1))
        Assert.Equal(565.9F, Glvar.EPr(1))
        Tippe(f.CKStepschritt, "5000")                         ' more than a quarter of the underlying
        Assert.StartsWith(Txta.T_60, Glvar.Msgbtxt)
        Assert.Equal(0.0F, Glvar.Estepschritt)
        ' While the selection opened by CKBasiswert is pending, a typed premium of 600 is not
        ' taken. Frm2an reads "n" afterwards.
        Klick(f.CKBasiswert)                                   ' while the market selection is open
        Tippe(f.COPraemie1, "600")
        Assert.Equal(565.9F, Glvar.EPr(1))
        Assert.Equal("n"c, Glvar.Frm2an)
        Assert.Equal("Fehler", IORtn.Strategiefilelesen(Path.Combine(Programm.Wurzel, "VDSYST", "relj.dat"), 0))
    End Sub

    <Fact>
    Public Sub RatesFromZeroToBelowFiftyPercentAreTaken()
        Dim f As fmStrategie = Oeffne()
        ' 0 is taken. 60 is outside the range and refused, so the rate stays 0.
        Tippe(f.COZins1, "0")
        Tippe(f.COZins1, "60")
        Assert.Equal(0.0F, Glvar.EZins(1))
    End Sub

    <Fact>
    Public Sub BovespaResynchronisationFollowsTheContractIds()
        Dim f As fmStrategie = Oeffne()
        ' B3 day files (segment FBRSE_10) made from two demo days, each option with its contract ids.
        For Each d As String In {"20240318", "20240322"}
            ' The last element after the final line end is skipped. "*V" lines get segment "10" in
            ' field 2. In "*b" lines, each 8-field block from field 12 gets the ids "C"/"P" &
            ' strike & segment in its fields 6 and 7. The loop ends at Length-8, so k+7 stays
            ' inside the array.
            Dim z() As String = Split(File.ReadAllText(Path.Combine(Programm.Wurzel, "BOERSEN", "EUREX_1", d & "_01ooo.dat")), vbCrLf)
            For i As Integer = 0 To z.Length - 2
                Dim w() As String = Split(z(i), ";")
                If w(0) = "*V" Then w(2) = "10"
                For k As Integer = 12 To w.Length - 8 Step 8
                    If w(0) = "*b" Then w(k + 6) = "C" & w(k) & w(2) : w(k + 7) = "P" & w(k) & w(2)
                Next
                z(i) = Join(w, ";")
            Next
            File.WriteAllText(Path.Combine(Programm.Wurzel, "BOERSEN", "FBRSE_10", d & "_10ooo.dat"), Join(z, vbCrLf))
        Next
        f.Close()                                              ' the exchanges are read when the window opens
        Klick(NortaNia.My.MyProject.Forms.HFStart.LHFA1)
        f = NortaNia.My.MyProject.Forms.fmStrategie
        Klick(f.CKBoerse)
        Dim a As frmAuswahl = NortaNia.My.MyProject.Forms.frmAuswahl
        ' Exchange and day are chosen by their positions in Boegr and Bghdt. CStr formats 457.3
        ' with the decimal comma of the current culture.
        a.lstBörse.SelectedIndex = Array.IndexOf(Glvar.Boegr, "FBRSE_10")
        a.lstHandelstag.SelectedIndex = Array.IndexOf(Glvar.Bghdt, &H20240318)
        a.lstBasiswert.SelectedIndex = 0
        a.Close()
        Assert.Equal({"FBRSE_10", "457,3"}, {Glvar.EBrse, CStr(Glvar.EPr(1))})
        ' On the B3 files, resynchronisation finds the 22.03 option through its contract ids. It
        ' keeps strike 18250 and books the same 543.
        Ereignis(f.CKNsyn, "OnMouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.Equal(&H20240322, Glvar.EOHdt(1))
        Assert.Equal(18250.0F, Glvar.ESt(1))
        Assert.Equal((565.9 - 457.3) * 5, Glvar.EVortrag, 1)
    End Sub

    <Fact>
    Public Sub PasteOfAnotherUnderlyingKeepsTheCarryOver()
        Dim f As fmStrategie = Oeffne()
        ' The carry of 100 is copied and then set to 0. Because DEMO AG has another ISIN, the
        ' paste is refused and EVortrag stays 0 instead of 100.
        Tippe(f.CKVortrag, "100")
        Maus(f.CKCopy)
        Tippe(f.CKVortrag, "0")
        Markt(f, &H20240322, "DEMO AG")
        Maus(f.CKCopy, MouseButtons.Right)                     ' another ISIN: nothing is pasted
        Assert.Equal(0.0F, Glvar.EVortrag)
    End Sub

    <Fact>
    Public Sub MovingARowTakesTheExercisedLegAlong()
        Dim f As fmStrategie = Oeffne()
        ' EAPosi points at the exercised row 4. MoveOptionRow(2, 5) shifts rows 3 to 5 up by one,
        ' so the mark follows from 4 to 3.
        Glvar.EAPosi = 4
        f.MoveOptionRow(2, 5)                                  ' rows 3 to 5 move up by one
        Assert.Equal(3, Glvar.EAPosi)
    End Sub
End Class
