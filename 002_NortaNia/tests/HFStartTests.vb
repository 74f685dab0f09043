Imports System.IO
Imports NortaNia
Imports Xunit

''' <summary>The vendor server stand-in (stubs/VendorServer) for this class: started here unless port 80 answers already (test.sh starts it).</summary>
Public Class Herstellerserver
    Implements IDisposable
    ''' <summary>
    ''' P stays Nothing when a server already answered on port 80, so Dispose then leaves that
    ''' server running and kills only a process started here.
    ''' </summary>
    Dim P As Process

    ''' <summary>
    ''' xUnit builds this fixture once for all tests of HFStartTests (IClassFixture) and disposes it
    ''' after the last one. The executable path climbs five folders up from the test assembly's
    ''' folder. The loop polls the port up to 50 times with 100 ms pauses, about five seconds; if
    ''' the port never answers, the constructor still returns.
    ''' </summary>
    Public Sub New()
        If Offen() Then Exit Sub
        P = Process.Start("mono", Path.Combine(Testordner, "..", "..", "..", "..", "..", "stubs", "VendorServer", "bin", "Debug", "net48", "VendorServer.exe"))
        For i = 1 To 50
            If Offen() Then Exit For
            Threading.Thread.Sleep(100)
        Next
    End Sub

    Shared Function Offen() As Boolean
        Try
            Using c As New Net.Sockets.TcpClient("127.0.0.1", 80)
            End Using
            Return True
        Catch ex As Net.Sockets.SocketException
            Return False
        End Try
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If P IsNot Nothing Then P.Kill()
    End Sub
End Class

''' <summary>The jobs of the main window, clicked as a new user does, against the stand-ins.</summary>
Public Class HFStartTests
    Implements IClassFixture(Of Herstellerserver)

    ''' <summary>Raises a control's event (Click unless named) as the user's click does.</summary>
    Private Shared Sub Klick(c As Control, Optional Ereignis As String = "OnClick")
        ' OnClick and OnDoubleClick are protected members of Control, so they are reached by
        ' reflection with NonPublic Or Instance. The name must be such a method taking one
        ' EventArgs.
        GetType(Control).GetMethod(Ereignis, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
        ' DoEvents processes the messages the handler queued, such as a newly shown form, before
        ' the test reads state.
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub RegistrationSendsTheCustomerNumberAndCountsTheRefusedCode()
        ' Neu deletes the whole root, so each test meets the program as on its first start.
        Programm.Neu()
        Dim f As HFStart = Programm.Starte()
        Klick(f.LHFB2)
        ' My.Forms gives the default instance that the click opened, which is the same window the
        ' program shows.
        Dim r As Registrierung = NortaNia.My.MyProject.Forms.Registrierung
        r.TReg1.Text = "12345678"
        r.BReg1.PerformClick()
        Assert.Equal(Txta.TReg_125, Glvar.Msgbtxt)              ' the licence stand-in's refusal
        Assert.Equal(Txta.TReg_15, r.LGT0.Text)
        ' A 25-character code in the second field gives a different message than the first click,
        ' and the registration kind stays "_".
        r.Treg2.Text = "ABCDEFGHIJKLMNOPQRSTUVWXY"
        r.BReg1.PerformClick()
        Assert.Equal(Txta.TReg_108a, r.LGT0.Text)
        Assert.Equal("_"c, Glvar.RegKfA)
        r.Close()
        Klick(f.LHFB2)
        ' Closing disposed the default instance, so My.Forms here yields the form that the second
        ' click opened; its label ends in 1 after the one refused code.
        Assert.Equal(Txta.TReg_1 & "1", NortaNia.My.MyProject.Forms.Registrierung.LReg3.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub RegistrationCatchesAnEmptyFieldAndStopsTheEMailAtTheDemoCheck()
        Programm.Neu()
        Dim f As HFStart = Programm.Starte()
        Klick(f.LHFB2)
        NortaNia.My.MyProject.Forms.Registrierung.BReg1.PerformClick()
        Assert.Equal(Txta.TReg_2, NortaNia.My.MyProject.Forms.Registrierung.LGT0.Text)
        NortaNia.My.MyProject.Forms.Registrierung.Close()
        Klick(f.LHFB2)
        NortaNia.My.MyProject.Forms.Registrierung.TReg1.Text = "neu@example.invalid"
        NortaNia.My.MyProject.Forms.Registrierung.BReg1.PerformClick()
        Assert.Equal(Txta.TDl_31a, Glvar.Msgbtxt)               ' machine not in the demo list: expired
        f.Close()
    End Sub

    <Fact>
    Public Sub InfoShowsVersionCustomerNumberAndValidityFromTheInfoFile()
        Programm.Neu()
        Dim f As HFStart = Programm.Starte()
        ' The licence kind, customer number and validity value are set in the globals before the
        ' click, so the info window reads these values.
        Glvar.RegKfA = "P"c : Glvar.RegKNr = "1234ABCD" : Glvar.RegAbfs = &H20271231 Xor &HC63E9B24
        Klick(f.LHFA4)
        Dim t As String = NortaNia.My.MyProject.Forms.Form11.InfoLabel.Text
        Assert.True(File.Exists(Glvar.Tp_20))
        Assert.Contains("1.0.0", t)
        Assert.Contains("1234ABCD", t)
        Assert.Contains("31.12.2027", t)
        f.Close()
    End Sub

    <Fact>
    Public Sub DatabaseOverviewShowsFirstAndLastDayPerSegment()
        Programm.Neu()
        ' After Neu the VDSYST folder is missing, so MitDemodaten starts the window itself; the
        ' open default instance is therefore taken from My.Forms instead of calling Starte again.
        Programm.MitDemodaten()
        Dim f As HFStart = NortaNia.My.MyProject.Forms.HFStart
        ' With licence kind K the overview opens; the next test shows that with "_" it closes with
        ' TDl_30.
        Glvar.RegKfA = "K"c
        Klick(f.LHFA2)
        Dim d As Download10 = NortaNia.My.MyProject.Forms.Download10
        Assert.Equal("07.03.2024", d.LDbC1.Text)
        Assert.Equal("22.03.2024", d.LDeC1.Text)
        ' The second segment has no day files, so its label shows the dash placeholder.
        Assert.Equal("- - -", d.LDbC2.Text)
        f.Close()
    End Sub

    <Fact>
    Public Sub DatabaseOverviewClosesWithoutLicence()
        Programm.Neu()
        Dim f As HFStart = Programm.Starte()
        Klick(f.LHFA2)
        Assert.Equal(Txta.TDl_30, Glvar.Msgbtxt)
        Assert.Equal("n"c, Glvar.Downlaktiv)
        f.Close()
    End Sub

    <Fact>
    Public Sub HelpAndSiteReturnWhereNoBrowserStarts()
        Programm.Neu()
        Dim f As HFStart = Programm.Starte()
        ' HelpEnt is made blank first, so the assertion can only pass if one of the two clicks
        ' wrote "H".
        Glvar.HelpEnt = " "c
        Klick(f.LHFA3)
        Klick(f.LHFB1)
        Assert.Equal("H"c, Glvar.HelpEnt)
        Assert.False(f.IsDisposed)
        f.Close()
    End Sub

    <Fact>
    Public Sub QuitSavesTheWindowPositionForTheNextStart()
        Programm.Neu()
        Dim f As HFStart = Programm.Starte()
        Glvar.XHFStart = 260 : Glvar.YHFStart = 170               ' as dragging the window leaves them
        Klick(f.LHFB4)
        Assert.True(f.IsDisposed)
        Assert.True(File.Exists(Path.Combine(Programm.Wurzel, "VDSYST", "relj.dat")))
        ' The quit disposed the first instance, so this start builds a new one, which takes its
        ' position from the saved settings.
        f = Programm.Starte()
        Assert.Equal(260, f.Left)
        Assert.Equal(170, f.Top)
        f.Close()
    End Sub

    <Fact>
    Public Sub DoubleClickOnTheInstanceNumberResetsTheWindowPositions()
        Programm.Neu()
        Dim f As HFStart = Programm.Starte()
        Glvar.XHFStart = 260 : Glvar.YHFStart = 170
        ' Close saves 260/170, so without the reset the next start would open there.
        f.Close()
        f = Programm.Starte()
        Klick(f.Zllbl, "OnDoubleClick")
        Assert.False(File.Exists(Path.Combine(Programm.Wurzel, "VDSYST", "Windpos1.txt")))
        f.Close()
        f = Programm.Starte()
        ' With Windpos1.txt deleted by the double-click, the start falls back to 150/50.
        Assert.Equal(150, f.Left)
        Assert.Equal(50, f.Top)
        f.Close()
    End Sub

    <Fact>
    Public Sub ANewerServerNoticeIsShownOnceAtTheStart()
        Programm.Neu()
        ' The first start already shows the notice window, so it is closed before the stored date
        ' is made older.
        Programm.Starte().Close()
        NortaNia.My.MyProject.Forms.WiInfoText.Close()
        ' An older date on the first line makes the server's notice count as newer at the next
        ' start.
        File.WriteAllText(Glvar.Tp_20T, "20200101" & vbCrLf & "alter Hinweis" & vbCrLf)
        Dim f As HFStart = Programm.Starte()
        Assert.True(NortaNia.My.MyProject.Forms.WiInfoText.Visible)
        Assert.StartsWith("20261215", NortaNia.My.MyProject.Forms.WiInfoText.WiText.Text)
        ' The shown notice is also stored, so its date is the one compared at the following start.
        Assert.StartsWith("20261215", File.ReadAllText(Glvar.Tp_20T))
        NortaNia.My.MyProject.Forms.WiInfoText.Close()
        f.Close()
        f = Programm.Starte()
        Assert.False(NortaNia.My.MyProject.Forms.WiInfoText.Visible)    ' same date as stored
        f.Close()
    End Sub
End Class
