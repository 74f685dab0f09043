Imports System.IO
Imports System.Reflection
Imports NortaNia
Imports Xunit

''' <summary>
''' fmStrategie's jobs with the outside programs (order module, advisor, API bridge) against their
''' stand-ins in stubs/ExterneModule, on the demo data behind the licence.
''' </summary>
Public Class ExterneModuleTests
    Implements IDisposable
    Shared ReadOnly Stubs As String = Path.GetFullPath(Path.Combine(Testordner, "..", "..", "..", "..", "..", "stubs", "ExterneModule"))
    ReadOnly V As String = Path.Combine(Programm.Wurzel, "VDSYST"), S As String = Path.Combine(Programm.Wurzel, "STRATEGIEN")
    Dim B As Process

    ''' <summary>
    ''' fmStrategie opened as the main window does (HFabarb) with the licence, a call, a put and
    ''' the underlying bought; the path files name the stand-ins. The demo's last day counts as
    ''' today, so its instruments are not expired.
    ''' </summary>
    Private Function Oeffne(api As Boolean) As fmStrategie
        Programm.Neu() : Programm.MitDemodaten()
        For Each m As String In {"Ordermodul", "Advisor", "apimodul"}
            File.WriteAllText(Path.Combine(V, m & "pfad.txt"), Path.Combine(Stubs, m.ToLower() & ".sh"))
        Next
        Glvar.RegKfA = "K"c : Glvar.Updvbi = api : Glvar.RegaDatum = &H20240322
        Dim f As fmStrategie = NortaNia.My.MyProject.Forms.fmStrategie
        f.Show() : Application.DoEvents()
        Klick(f.COTrade2) : Klick(f.COTyp2) : Klick(f.CBTrade1)
        Return f
    End Function

    ''' <summary>After each test: a bridge still running ended, the windows closed.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            If B Is Nothing And Glvar.apiProcessId > 0 Then B = Process.GetProcessById(Glvar.apiProcessId)
            If B IsNot Nothing Then B.Kill()
        Catch ex As Exception                                   ' already ended
        End Try
        For Each w As Form In Application.OpenForms.Cast(Of Form).ToArray()
            w.Close()
        Next
    End Sub

    Private Sub Klick(c As Control, Optional t As MouseButtons = MouseButtons.Left)
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New MouseEventArgs(t, 1, 0, 0, 0)})
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        Application.DoEvents()
    End Sub

    Private Sub Warte(b As Func(Of Boolean))
        Dim t As Date = Date.Now.AddSeconds(20)
        Do Until b() OrElse Date.Now > t : Application.DoEvents() : Threading.Thread.Sleep(50) : Loop
    End Sub

    ''' <summary>The bridge started by hand, as its user does; CBIB asks it for quotes.</summary>
    Private Sub Verbinde(f As fmStrategie)
        B = Process.Start(Path.Combine(Stubs, "apimodul.sh"))
        Warte(Function() File.Exists(Path.Combine(V, "ApiPellaniaActiv.txt")))
        Klick(f.CBIB)
        Warte(Function() Glvar.EXAPIVd = "a")
    End Sub

    <Fact>
    Public Sub CBIBBringsTheBridgesQuotesIntoTheLegs()
        Dim f As fmStrategie = Oeffne(True)
        Verbinde(f)
        ' The demo's prices one tick around: call 18250 06/2024 565.9, put 433.0, index 18205.94.
        Assert.Equal(Txta.TAPI_60, Glvar.EXAPItext)
        Assert.Equal(565.8F, Glvar.APIOawx(1).OBid) : Assert.Equal(566.0F, Glvar.APIOawx(1).OAsk)
        Assert.Equal(565.9F, Glvar.EPr(1), 2) : Assert.Equal(433.0F, Glvar.EPr(2), 2)
        Assert.Equal(18205.94F, Glvar.EKU(1)) : Assert.Equal(18205.94F, Glvar.EBKU(1))
    End Sub

    <Fact>
    Public Sub CKAPIMiMaSwitchesBetweenMidAndMarketPrices()
        Dim f As fmStrategie = Oeffne(True)
        Verbinde(f)
        ' Bought legs: mkb pays the ask, mks the bid, mid the middle.
        For Each m As String In {"mkb", "mks", "mid"}
            Klick(f.CKAPIMiMa)
            Assert.Equal(m, f.CKAPIMiMa.Text)
            Assert.Equal(If(m = "mkb", 566.0F, If(m = "mks", 565.8F, 565.9F)), Glvar.EPr(1), 2)
        Next
    End Sub

    <Fact>
    Public Sub CKAPIDisconnectsTheBridge()
        Dim f As fmStrategie = Oeffne(True)
        Verbinde(f)
        Klick(f.CKAPI)
        Assert.True(B.WaitForExit(5000))
        Assert.Equal("TRENNEN", File.ReadAllText(Path.Combine(V, "ApiPellaniaActiv.txt")))
        Klick(f.CBIB)
        Assert.Equal(Txta.TAPI_40, Glvar.Msgbtxt)
    End Sub

    <Fact>
    Public Sub CBIBStartsTheBridgeOfApimodulpfad()
        ' Without "Externe API" the program starts the bridge and exchanges StrAPIin/StrAPIout.
        Dim f As fmStrategie = Oeffne(False)
        Klick(f.CBIB)
        Warte(Function() Glvar.EXADV = "y")
        Assert.Equal("a", Glvar.EAPIModus)
        Assert.Equal(565.9F, Glvar.EPr(1), 2) : Assert.Equal(433.0F, Glvar.EPr(2), 2)
        Assert.Equal(18205.94F, Glvar.EKU(1))
        B = Process.GetProcessById(Glvar.apiProcessId)
        Klick(f.CKAPI)
        Assert.True(B.WaitForExit(5000))
        Assert.Equal("i", Glvar.EAPIModus)
    End Sub

    <Fact>
    Public Sub CBIBRightClickRepricesTheDayPackageAtTheQuotedIndex()
        ' A right click asks the running bridge again with ZtAPIFlag "a": its quote moves the day
        ' package (ZTgspkt) by the difference to the package's base.
        Dim f As fmStrategie = Oeffne(False)
        Klick(f.CBIB)
        Warte(Function() Glvar.EXADV = "y")
        Dim A As Single = Glvar.ZtAbglg, C0 As Single = Val(IORtn.GesMrktLadS(Glvar.EFxq, Glvar.EBrse, "20240322", Glvar.EISIN, Glvar.RegKfA).iOpt(0).CPr(0))
        Dim E As String = Path.Combine(Programm.Wurzel, "BOERSEN", "EUREX_1")
        ' The market 100 points up: the bridge quotes the newest day file.
        File.WriteAllText(Path.Combine(E, "20240325_01ooo.dat"), File.ReadAllText(Path.Combine(E, "20240322_01ooo.dat")).Replace(";18205.94;0;18205.94", ";18305.94;0;18305.94"))
        Klick(f.CBIB, MouseButtons.Right)
        Warte(Function() Glvar.ZtUDiffer > 0)
        Assert.Equal(100.0F, Glvar.ZtUDiffer, 2) : Assert.Equal(18305.94F, Glvar.EKU(1))
        Dim G = IORtn.GesMrktLadS(Glvar.EFxq, Glvar.EBrse, "20240322", Glvar.EISIN, Glvar.RegKfA)
        Assert.Equal(A + 100, Val(G.ABg.ABgl), 2) : Assert.True(Val(G.iOpt(0).CPr(0)) > C0)
        Klick(f.CKAPI)
    End Sub

    <Fact>
    Public Sub OrdmBStartsTheOrderModuleWithTheStrategy()
        Dim f As fmStrategie = Oeffne(False)
        Klick(f.OrdmB)
        Dim q As String = Path.Combine(S, "StrOrdAck_1.txt")
        Warte(Function() File.Exists(q))
        Dim a() As String = File.ReadAllLines(q)
        Assert.Equal(3, a.Length)
        Assert.StartsWith("OK;3*;a;b;C;20240322;", a(0)) : Assert.Contains(";20240621;18250;565.9;1;", a(0))
        Assert.StartsWith("OK;3*;a;b;P;20240322;", a(1))
        Assert.StartsWith("OK;4*;a;b;U;20240322;", a(2))
    End Sub

    <Fact>
    Public Sub AdvmBStartsTheAdvisorAndReadsItsStrategyBack()
        Dim f As fmStrategie = Oeffne(False)
        Dim k As Integer = Glvar.EBKA(1)
        Klick(f.AdvmB)
        Warte(Function() Glvar.EKA(1) = 2)
        Assert.Equal(2, Glvar.EKA(1)) : Assert.Equal(2, Glvar.EKA(2)) : Assert.Equal(2 * k, Glvar.EBKA(1))
        Assert.Equal("P", Glvar.EOPC(2))
    End Sub

    <Fact>
    Public Sub DemoRefusesApiAndOrders()
        Dim f As fmStrategie = Oeffne(True)
        Verbinde(f)
        Glvar.RegKfA = "D"c
        Klick(f.CBIB)
        Assert.Equal(Txta.TAPI_90, Glvar.Msgbtxt)
        Glvar.Msgbtxt = ""
        Eingb.Eingabe("K", 0, "Ordermodul", "Start", "")
        Assert.Equal(Txta.TAPI_90, Glvar.Msgbtxt)
        Assert.Empty(Directory.GetFiles(V, "*VDMout_*"))
    End Sub

    <Fact>
    Public Sub WithoutPathFileTheDownloadPageOpens()
        Dim f As fmStrategie = Oeffne(False)
        File.Delete(Path.Combine(V, "Ordermodulpfad.txt"))
        Klick(f.OrdmB)
        Assert.Equal("http://tools.example/ORD/ordermodule.html", Glvar.RCDldURL1)
        Assert.True(NortaNia.My.MyProject.Forms.FormRC1.Visible)
    End Sub

    <Fact>
    Public Sub PathFilesEndingInALineEndStartTheModulesToo()
        Dim f As fmStrategie = Oeffne(False)
        For Each m As String In {"Ordermodul", "Advisor", "apimodul"}
            File.AppendAllText(Path.Combine(V, m & "pfad.txt"), vbCrLf)
        Next
        Klick(f.OrdmB)
        Warte(Function() File.Exists(Path.Combine(S, "StrOrdAck_1.txt")))
        Assert.True(File.Exists(Path.Combine(S, "StrOrdAck_1.txt")))
        Klick(f.AdvmB)
        Warte(Function() Glvar.EKA(1) = 2)
        Assert.Equal(2, Glvar.EKA(1))
        Klick(f.CBIB)
        Warte(Function() Glvar.EXADV = "y")
        Assert.Equal("a", Glvar.EAPIModus)
    End Sub
End Class
