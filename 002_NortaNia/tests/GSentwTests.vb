Imports System.IO
Imports NortaNia
Imports Xunit

''' <summary>
''' The strategy simulation (fmStrategie → CKV → GSentw) on the demo data, licence K set by the
''' test: each job clicked as the user does, then the rules they rest on. Upload and download go to
''' the vendor server stand-in (its www\ic\).
''' </summary>
Public Class GSentwTests
    Implements IClassFixture(Of Herstellerserver), IDisposable
    Shared ReadOnly Ic As String = Path.GetFullPath(Path.Combine(Testordner, "..", "..", "..", "..", "..", "stubs", "VendorServer", "www", "ic"))

    ''' <summary>Raises a control's event (On&lt;Ereignis&gt;) with the mouse button b.</summary>
    Shared Sub Klick(c As Control, Optional Ereignis As String = "OnClick", Optional b As MouseButtons = MouseButtons.Left)
        ' Every event gets MouseEventArgs, even OnClick, which takes plain EventArgs; it is a
        ' single left or right press at 5,5. The following Warte(100) lets queued messages and
        ' timers run.
        GetType(Control).GetMethod(Ereignis, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New MouseEventArgs(b, 1, 5, 5, 0)})
        Warte(100)
    End Sub

    Shared Sub Warte(ms As Integer)
        ' Waits by pumping messages every 10 ms rather than sleeping for the whole time, so
        ' handlers on the UI thread keep running.
        Dim t As Date = Now.AddMilliseconds(ms)
        Do While Now < t : Application.DoEvents() : Threading.Thread.Sleep(10) : Loop
    End Sub

    Shared Function Datei(Ordner As String, n As String) As String
        Return Path.Combine(Programm.Wurzel, Ordner, n)
    End Function

    ''' <summary>
    ''' Fresh root with the demo data and licence K. In fmStrategie leg 1 (a bought call 18250) stays,
    ''' leg 2 becomes a sold put, both traded on 19.03.2024, so the last demo days are history; then CKV.
    ''' With Basis the option legs give way to the bought underlying.
    ''' </summary>
    Shared Function Oeffne(Optional Basis As Boolean = False) As GSentw
        Programm.Neu() : Programm.MitDemodaten()
        Glvar.RegKfA = "K"c
        ' The window's switches as a new start has them (Glvar keeps them from test to test).
        Glvar.GP6Heai = "i"c : Glvar.GP9BFlGr = "i"c : Glvar.GP9BFlVAR = "i"c : Glvar.GP9BphVAR = "h"c
        Glvar.GP9BFlWb = "i"c : Glvar.GP9FlSml = "i"c : Glvar.GP9BFlBer = "i"c : Glvar.GP9FlDh = "i"c
        Dim f As fmStrategie = NortaNia.My.MyProject.Forms.fmStrategie
        f.Show()
        ' The trading day is looked up as &H20240319, a hex literal whose digits spell 20240319.
        ' Its index in Bghdt, as a string, is the Handelstag value given to both legs. IndexOf
        ' returns -1 if the day is missing.
        Dim t As String = CStr(Array.IndexOf(Glvar.Bghdt, &H20240319))
        If Basis Then
            Eingb.Eingabe("O", 1, "Trade", "", "") : Eingb.Eingabe("B", 1, "Trade", "", "")
        Else
            ' Trade, Typ and Aktion of leg 2 are each changed once, which turns it into the sold
            ' put.
            Eingb.Eingabe("O", 2, "Trade", "", "") : Eingb.Eingabe("O", 2, "Typ", "", "") : Eingb.Eingabe("O", 2, "Aktion", "", "")
            Eingb.Eingabe("O", 1, "Handelstag", t, "") : Eingb.Eingabe("O", 2, "Handelstag", t, "")
        End If
        Klick(f.CKV)
        ' Gives GSentw extra time to open and draw before it is returned.
        Warte(300)
        Return NortaNia.My.MyProject.Forms.GSentw
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Forms are closed newest first, so windows opened by another close before it. ToList
        ' copies OpenForms, because closing a form changes that collection during the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form).Reverse.ToList
            f.Close()
        Next
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub ZoomButtonsWidenNarrowAndResetTheChartAndTheCrosshairFollowsTheMouse()
        Dim g As GSentw = Oeffne()
        Klick(g.GP9BGd)
        ' b is the x range after a reset. Zooming out must widen it, zooming in must narrow it,
        ' and a second reset must give back exactly b.
        Dim b As Single = Glvar.GeXo - Glvar.GeXu
        Klick(g.GP9BGZg)
        Assert.True(Glvar.GeXo - Glvar.GeXu > b)
        Klick(g.GP9BGZk)
        Assert.True(Glvar.GeXo - Glvar.GeXu < b)
        Klick(g.GP9BGd)
        Assert.Equal(b, Glvar.GeXo - Glvar.GeXu)
        GSentwG.Mausbewegen(GSentwG.GFlx + 100, 200, "m"c)
        Dim p As Single = Glvar.GP9FkAp
        GSentwG.Mausbewegen(GSentwG.GFlx + 300, 200, "m"c)
        ' Moving the mouse 200 pixels to the right must raise the crosshair price by at least a
        ' tenth of the range, without passing the right edge GeXo.
        Assert.InRange(Glvar.GP9FkAp, p + b / 10, Glvar.GeXo)
    End Sub

    <Fact>
    Public Sub GreeksShowTheDeltaOfTheSyntheticLong()
        Dim g As GSentw = Oeffne()
        Klick(g.GP9BGr)
        ' The label alternates names and values, so even indexes hold D, Gt, V and T, and w(1) is
        ' the delta.
        Dim w() As String = Split(g.GP9LGr.Text, " ")
        Assert.Equal({"D", "Gt", "V", "T"}, {w(0), w(2), w(4), w(6)})
        ' Bought call and sold put of one strike: delta about one underlying of 5 units.
        Assert.InRange(CDbl(w(1)), 4.5, 5.1)
    End Sub

    <Fact>
    Public Sub ValueAtRiskUsesTheHistoryOrTheCrosshair()
        Dim g As GSentw = Oeffne()
        g.GP9S1Al(0)
        Klick(g.GP6B4)
        ' The VaR button works on the mouse press, not on Click. A left press takes the history,
        ' and a right press switches the basis to "p", the crosshair. In both cases the label's
        ' last word must equal GP9BVVAR.
        Klick(g.GP9BVAR, "OnMouseDown")
        Assert.True(Glvar.GP9BVVAR < 0)
        Assert.Equal(Glvar.GP9BVVAR, CDbl(Split(g.GP9TVAR.Text, " ").Last), 0)
        Klick(g.GP9BVAR, "OnMouseDown", MouseButtons.Right)
        Assert.Equal("p"c, Glvar.GP9BphVAR)
        GSentwG.Mausbewegen(GSentwG.GFlx + 300, 200, "m"c)
        Assert.Equal(Glvar.GP9BVVAR, CDbl(Split(g.GP9TVAR.Text, " ").Last), 0)
    End Sub

    <Fact>
    Public Sub ExpectedValueSplitsProfitAndLossAtTheCrosshair()
        Dim g As GSentw = Oeffne()
        Klick(g.GP9BWb)
        Dim w() As String = Split(g.GP9LWb.Text, " ")
        Assert.Equal({"Ew", "P", "L"}, {w(0), w(3), w(7)})
        ' The values follow the labels P and L at indexes 4 and 8, and the two shares must add up
        ' to 100 within two decimals.
        Assert.Equal(100, CDbl(w(4)) + CDbl(w(8)), 2)
    End Sub

    <Fact>
    Public Sub DeltaHedgeAtTheCrosshairFlattensTheProjectionAndResets()
        Dim g As GSentw = Oeffne()
        Klick(g.GP9BDh)
        ' A left press at the crosshair just above the bottom edge GFuy sets the hedge. Its delta
        ' must be about -5, against the delta of about +5 in the greeks test.
        GSentwG.Mauslinksdruecken(GSentwG.GFlx + 300, GSentwG.GFuy - 5, "l"c)
        Assert.True(Glvar.GDhDfkt > 0)
        Assert.InRange(Glvar.GDhDfk, -5.1, -4.5)
        Dim i As Integer = Array.FindIndex(Glvar.GXUl, Function(x) x > Glvar.GDhUdE + 500)
        ' The projection must be flat past the hedge: at the first grid point more than 500 above
        ' GDhUdE, neighbouring values may differ by at most 5.
        Assert.InRange(Glvar.GYGGs(i) - Glvar.GYGGs(i - 1), -5.0F, 5.0F)
        Klick(g.GP9LDh)
        Assert.Equal(-1, Glvar.GDhDfkt)
    End Sub

    <Fact>
    Public Sub MarketModelCorrectsTheSmileProjection()
        Dim g As GSentw = Oeffne()
        Klick(g.GP9BSml)
        ' Clone keeps the old values, because GYGGs is recomputed in place. GP9BBer toggles: the
        ' first click changes the projection, and the second restores it exactly.
        Dim y As Single() = CType(Glvar.GYGGs.Clone, Single())
        Klick(g.GP9BBer)
        Assert.Equal("a"c, Glvar.GP9BFlBer)
        Assert.NotEqual(y, Glvar.GYGGs)
        Klick(g.GP9BBer)
        Assert.Equal(y, Glvar.GYGGs)
    End Sub

    <Fact>
    Public Sub FsiAnalysisOpensAndCloses()
        Dim g As GSentw = Oeffne()
        Klick(g.GP9BDAe)
        Assert.Equal("a"c, Glvar.FrmFSIAnalyse)
        Assert.True(NortaNia.My.MyProject.Forms.FSIAnalyse.Visible)
        Klick(g.GP9BDAe)
        Assert.Equal("n"c, Glvar.FrmFSIAnalyse)
    End Sub

    <Fact>
    Public Sub MovieRunsToExpiryAndWritesTheHedgeLogAndThePayoffs()
        Dim g As GSentw = Oeffne()
        g.GP9S1Al(0)
        Klick(g.GP6B4)
        Klick(g.GP9BMov, b:=MouseButtons.Right)
        Dim t As Date = Now.AddSeconds(30)
        ' The movie runs until GP9FlMov leaves "a", for at most 30 seconds. At expiry GP9Rz is 0.
        Do While Glvar.GP9FlMov = "a"c And Now < t : Warte(100) : Loop
        Assert.Equal(0, Glvar.GP9Rz)
        Dim h As String = Datei("VDSYST", "HedgeAuswertung_" & Glvar.AnzOTs)
        Dim z() As String = File.ReadAllLines(h & ".txt")
        Assert.StartsWith("Date;hist.IV;Underl.", z(0))
        ' After the header there is one line per day, from 19.03 to 22.03.2024.
        Assert.Equal({"2024-03-19", "2024-03-20", "2024-03-21", "2024-03-22"}, z.Skip(1).Select(Function(s) Left(s, 10)))
        Assert.Equal(z, File.ReadAllLines(h & ".csv"))
        Dim p As String = File.ReadAllText(Datei("VDSYST", "PayOff_" & Glvar.AnzOTs & ".txt"))
        Assert.Equal(Glvar.GP9Sysl, Split(p, "* new").Length - 1)
        Assert.EndsWith("* new" & vbCrLf & "21 06 2024", p.Substring(0, p.IndexOf(vbCrLf & "Kurs(x)", p.LastIndexOf("* new"))))
    End Sub

    <Fact>
    Public Sub RightClickOnTheDateExportsTheCurvesOfThatDay()
        Dim g As GSentw = Oeffne()
        Klick(g.GP9LRz, b:=MouseButtons.Right)
        Dim z() As String = File.ReadAllLines(Datei("VDSYST", "PayOff_" & Glvar.AnzOTs & ".txt"))
        Assert.Equal({"* new", IORtn.DItS(Glvar.GP9PD, 7).Replace(".", " "), "Kurs(x);Einstieg;Projektion;hist.Daten"}, z.Skip(1).Take(3))
        Assert.Equal(Glvar.GXUlEnd + 1, z.Length - 4)
        Assert.Equal(Glvar.GeXu & ";", z(4).Substring(0, z(4).IndexOf(";") + 1))
    End Sub

    ''' <summary>Answers the next file dialog (Mono's own form) with the name n and its Save button.</summary>
    Shared Sub Antworte(n As String)
        ' Must be called before the click that opens the dialog, since the dialog runs modally
        ' inside that click. The timer polls every 300 ms and stops once the DialogForm exists. It
        ' then walks all nested controls breadth-first through the queue, puts n into the
        ' file-name box ending in _S1 and presses Save.
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               Dim d As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType.Name = "DialogForm")
                               If d Is Nothing Then Return
                               t.Stop()
                               Dim a As New List(Of Control), q As New Queue(Of Control)({d})
                               Do While q.Count > 0
                                   For Each c As Control In q.Dequeue.Controls : a.Add(c) : q.Enqueue(c) : Next
                               Loop
                               a.OfType(Of ComboBox).First(Function(c) c.Text.EndsWith("_S1")).Text = n
                               a.OfType(Of Button).First(Function(c) c.Text = "Save").PerformClick()
                           End Sub
        t.Start()
    End Sub

    <Fact>
    Public Sub SaveAsWritesTheChartAsPng()
        Dim g As GSentw = Oeffne()
        Antworte("Bild")
        Klick(g.GP9BStIm)
        ' The bitmap sits in a Using block so that the file is released again.
        Using b As New Drawing.Bitmap(Datei("DOKUMENTATION", "Bild.png"))
            Assert.Equal(g.GrFld.Size, b.Size)
        End Using
    End Sub

    <Fact>
    Public Sub CopyWithCopyJaUploadsImageAndStrategyToTheHttpAddress()
        Dim g As GSentw = Oeffne()
        File.WriteAllText(Datei("VDSYST", "KundenSpezEinstellungen.txt"), "COPY: JA")
        Glvar.RegistrierungsErgebnis = "o"c
        ' The settings file says "COPY: JA", and RegistrierungsErgebnis is "o" when KdspzfL reads
        ' it.
        KundenspezEinstlngn.KdspzfL()
        ' As Form9 leaves them: store on the server, by HTTP, to the default address.
        Glvar.FTPStoSm = True : Glvar.HTTPUpldm = True : Glvar.HTTPFilenamem = "GSentwTest"
        Klick(g.GP9Info)
        Using b As New Drawing.Bitmap(Datei("DOKUMENTATION", "Imagecopy.png"))
            Assert.Equal(g.GrFld.Size, b.Size)
        End Using
        ' The uploaded image and strategy must be byte for byte the copies kept under
        ' DOKUMENTATION and STRATEGIEN.
        Assert.Equal(File.ReadAllBytes(Datei("DOKUMENTATION", "ToServerImage.png")), File.ReadAllBytes(Path.Combine(Ic, "GSentwTest.png")))
        Assert.Equal(File.ReadAllBytes(Datei("STRATEGIEN", "GSentwTest.txt")), File.ReadAllBytes(Path.Combine(Ic, "GSentwTest.txt")))
        Assert.Equal(0, Glvar.stsv)
        Directory.Delete(Ic, True)
    End Sub

    <Fact>
    Public Sub CopyWithFtpUploadsImageAndStrategyToTheFtpAddress()
        Dim g As GSentw = Oeffne()
        File.WriteAllText(Datei("VDSYST", "KundenSpezEinstellungen.txt"), "COPY: JA")
        Glvar.RegistrierungsErgebnis = "o"c
        KundenspezEinstlngn.KdspzfL()
        ' Form9 with FTP: the FTP server of test.sh on this machine shares the vendor stand-in's www.
        Glvar.FTPStoSm = True : Glvar.HTTPUpldm = False : Glvar.FTPSfitsm = True
        Glvar.FTPAdressem = "ftp://localhost/ic" : Glvar.FTPUsernamem = "pellania" : Glvar.FTPPasswordm = "pellania" : Glvar.FTPFilenamem = "GSentwFtp"
        Directory.CreateDirectory(Ic)
        Klick(g.GP9Info)
        Assert.Equal(File.ReadAllBytes(Datei("DOKUMENTATION", "ToServerImage.png")), File.ReadAllBytes(Path.Combine(Ic, "GSentwFtp.png")))
        Assert.Equal(File.ReadAllBytes(Datei("STRATEGIEN", "GSentwFtp.txt")), File.ReadAllBytes(Path.Combine(Ic, "GSentwFtp.txt")))
        Directory.Delete(Ic, True)
    End Sub

    <Fact>
    Public Sub DownloadLoadsTheStrategyFromTheHttpAddress()
        Dim g As GSentw = Oeffne()
        ' The strategy is written with leg 2 traded and moved to Ic, so only the server has it.
        ' Leg 2 is then switched off locally, and the download must bring back ETra(2) = "a". The
        ' value 34 is 2 + 32, so both of these bits must be set in GrSmARef.
        IORtn.Strategiefileschreiben("GSentwLaden", 0)
        Directory.CreateDirectory(Ic)
        File.Move(Datei("STRATEGIEN", "GSentwLaden.txt"), Path.Combine(Ic, "GSentwLaden.txt"))
        Eingb.Eingabe("O", 2, "Trade", "", "")
        Glvar.HTTPFilenamem = "GSentwLaden"
        Klick(g.GP9BDld)
        Directory.Delete(Ic, True)
        Assert.True(File.Exists(Datei("STRATEGIEN", "GSentwLaden.txt")))
        Assert.Equal("a"c, Glvar.ETra(2))
        Assert.Equal(34, Glvar.GrSmARef And 34)
    End Sub

    <Fact>
    Public Sub AuswertungOpensBtVerlf()
        Dim g As GSentw = Oeffne()
        Klick(g.GP9BAW)
        Assert.Equal("a"c, Glvar.StrAusw)
        Assert.True(NortaNia.My.MyProject.Forms.BtVerlf.Visible)
    End Sub

    <Fact>
    Public Sub SnapshotIsSavedAndLoadedBack()
        Dim g As GSentw = Oeffne()
        Klick(g.GP9BSns)
        ' The snapshot goes to Tp_14. After leg 2 is switched off, loading the snapshot must
        ' switch it on again.
        Assert.True(File.Exists(Glvar.Tp_14))
        Eingb.Eingabe("O", 2, "Trade", "", "")
        Glvar.GP9BFlSns = "i"c
        Klick(g.GP9BSnl)
        Assert.Equal("a"c, Glvar.ETra(2))
    End Sub

    <Fact>
    Public Sub PayoffAtExpiryIsTheIntrinsicValueLessThePremiums()
        Oeffne()
        ' Recomputes the payoff at expiry for every grid point x. Each of the 16 legs with ETra
        ' "a" adds its intrinsic value, max(x - strike, 0) for a call and max(strike - x, 0) for a
        ' put, less its premium, times EKA and EBzvO, with the sign negative for a sold leg. For a
        ' bought call at 18250 and x = 18500, that is (250 - premium) × EKA × EBzvO.
        For i As Integer = 0 To Glvar.GXUlEnd
            Dim x As Single = Glvar.GXUl(i), v As Double = 0
            For z As Integer = 1 To 16
                If Glvar.ETra(z) <> "a" Then Continue For
                Dim w As Double = If(Glvar.EOPC(z) = "C"c, x - Glvar.ESt(z), Glvar.ESt(z) - x)
                v += If(Glvar.EObs(z) = "b"c, 1, -1) * Glvar.EKA(z) * Glvar.EBzvO * (Math.Max(w, 0) - Glvar.EPr(z))
            Next
            Assert.Equal(v, Glvar.GYGVs(i), 0)
        Next
    End Sub

    <Fact>
    Public Sub RiskAndExpectationOfTheUnderlyingFollowTheLognormalMove()
        Dim g As GSentw = Oeffne(True)
        ' 20 % a year; VaR: one day (a year of 256) at 95 % (1.959 sd), the long position at 18000.
        Glvar.GP7IVAk = 20 : Glvar.GP7IVEk = 20 : Glvar.GP9BCVAR = 95 : Glvar.GP9BphVAR = "p"c : Glvar.GP9BFlVAR = "a"c
        GSentwS.VARFunktion(Glvar.GP9PD, 18000)
        ' A daily standard deviation is 0.2/16 = 0.0125, since 16 is the square root of 256 days;
        ' at 1.959 deviations that gives 0.02449. Then u = 18000 / 1.02449 ≈ 17569.8, and the VaR
        ' is about -430.2 × k. Here k, the product of EBBzvh(1) and EBKA(1), turns a price move
        ' into position value.
        Dim k As Double = Glvar.EBBzvh(1) * Glvar.EBKA(1), u As Double = 18000 / (1 + 0.2 / 16 * 1.959)
        Assert.Equal(u, Glvar.GP9BMVAR, 1)
        Assert.Equal(-(18000 - u) * k, Glvar.GP9BVVAR, 1)
        ' Expected value over GP9Rz days around the crosshair: the lognormal mean (to 5 % of its
        ' drift above 18000) less the entry price.
        Glvar.GP9BFlWb = "a"c : Glvar.GP9LFlWb = "M"c : Glvar.GP9FkAp = 18000
        GSentwS.Wbfunktion(Glvar.GP9PD, 18000)
        ' 0.04 is 0.2 squared. Halved and taken over GP9Rz days of a 365-day year, it gives the
        ' lognormal mean's drift d above 18000. e adds d to the gain over the entry price EBKU(1),
        ' and the label may deviate from e by up to d/20.
        Dim d As Double = k * 18000 * (Math.Exp(0.04 * Glvar.GP9Rz / 365 / 2) - 1), e As Double = k * (18000 - Glvar.EBKU(1)) + d
        Assert.InRange(CDbl(Split(g.GP9LWb.Text, " ")(1)), e - d / 20, e + d / 20)
    End Sub

    <Fact>
    Public Sub IVAtTheUnderlyingIsReadAlsoOutsideTheMiddleStrikes()
        ' Strikes 90 to 130 with IVs 30 to 24: below the first, above the last, between the last two.
        For Each u As Single() In {New Single() {80, 30, 30}, New Single() {140, 24, 24}, New Single() {125, 24, 25.5}}
            ' Only the first five of the 1001 strike and IV slots are filled. The three cases put
            ' the underlying at 80, below the first strike, which expects 30; at 140, above the
            ' last, which expects 24; and at 125, between 120 and 130, which expects a value from
            ' 24 to 25.5.
            Dim op As New GSstrukt.ODaterw With {.Nlue = "a"c, .Stka = "i"c, .IVa = "i"c, .IVg = "i"c, .KuIVa = "a"c, .Boerse = "X", .Stk = 100, .Ulk = u(0),
                .Stks = New Single(1000) {}, .IV = New Single(1000) {}, .IdCtr = New String(1000) {}}
            Array.Copy({90.0F, 100, 110, 120, 130}, op.Stks, 5) : Array.Copy({30.0F, 28, 26, 25, 24}, op.IV, 5)
            Assert.InRange(GSstrukt.OpDaktualerw(op).KuIVB, u(1), u(2))
        Next
    End Sub
End Class
