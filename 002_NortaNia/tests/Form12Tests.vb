Imports System.IO
Imports System.Reflection
Imports NortaNia
Imports Xunit

''' <summary>
''' The Update window (HFStart → LHFB3 → Form12) against the vendor server stand-in
''' (stubs/VendorServer, which must be running). Files the stand-in serves from its www\ are put
''' there by the test itself and removed again.
''' </summary>
Public Class Form12Tests
    Shared ReadOnly Www As String = Path.GetFullPath(Path.Combine(Testordner, "..", "..", "..", "..", "..", "stubs", "VendorServer", "www"))

    ''' <summary>Fresh root, the main window, licence kind Kf from the test, then the Update button.</summary>
    Shared Function Oeffne(Kf As Char) As Form12
        Programm.Neu()
        Dim h As HFStart = Programm.Starte()
        ' RegKfA is set between Starte and the click on LHFB3, so whatever the start left in it is
        ' overwritten before Form12 opens. These tests pass D or K.
        Glvar.RegKfA = Kf
        Klick(h.LHFB3)
        ' Returns the default instance that the click on LHFB3 opened, so the test can drive its
        ' controls directly.
        Return NortaNia.My.MyProject.Forms.Form12
    End Function

    Shared Sub Zu()
        NortaNia.My.MyProject.Forms.HFStart.Close()
        ' One DoEvents lets the close be processed before the next test calls Programm.Neu on the
        ' same default forms.
        Application.DoEvents()
    End Sub

    Shared Function Seg(s As String) As String()
        ' Counts only the day files ending in ooo.dat, such as 20240318_02ooo.dat in FBRSE_2.
        ' Other files in the segment folder, such as DatKorB2.txt or ABOKunde.txt, are not
        ' returned.
        Return Directory.GetFiles(Path.Combine(Programm.Wurzel, "BOERSEN", s), "*ooo.dat")
    End Function

    ''' <summary>Writes a file into the stand-in's www\ (URL path below it).</summary>
    Shared Function Srv(p As String, Inh As Byte()) As String
        ' URL slashes become directory separators, so "cgixbin/abo/00000000.txt" lands at
        ' www\cgixbin\abo\00000000.txt. Missing folders are created, and WriteAllBytes replaces an
        ' existing file. The full path is returned so the caller can delete it.
        Dim d As String = Path.Combine(Www, p.Replace("/", Path.DirectorySeparatorChar))
        Directory.CreateDirectory(Path.GetDirectoryName(d))
        File.WriteAllBytes(d, Inh)
        Return d
    End Function

    <Fact>
    Public Sub DemoDataAreStoredMarkedIndexedAndLoad()
        Dim f As Form12 = Oeffne("D"c)
        Klick(f.F12B2)
        Assert.Equal(12, Seg("FBRSE_2").Length)
        Dim t As String = File.ReadAllText(Path.Combine(Programm.Wurzel, "BOERSEN", "FBRSE_2", "20240318_02ooo.dat"))
        Assert.StartsWith("*Q;", t)                                             ' DbIndizierung
        ' The last line must be exactly 128 characters long. The length minus the position of the
        ' last CRLF minus its two characters gives it: for a 1000-character text whose last CRLF
        ' starts at 870, the result is 1000 - 870 - 2 = 128.
        Assert.Equal(128, t.Length - t.LastIndexOf(vbCrLf) - 2)                ' CopyProhibir
        Dim g = New OTDatabaseModuleT.OTDatabaseT().GesMrktLad(Glvar.EFxq, "FBRSE_2", "20240318", "DE000DMX0004", "D"c)
        Assert.Equal("Data", g.Erg)
        ' The end notice is built from three texts around the list number "2".
        Assert.Equal(Txta.TUpd_35a & "2" & Txta.TUpd_35c & Txta.TUpd_35b, f.UPDATEEND.Text)
        Zu()
    End Sub

    <Fact>
    Public Sub AllSegmentsFetchThePaidSubscriptionsAndTheDemoData()
        Dim a As String = Srv("cgixbin/abo/00000000.txt", Text.Encoding.ASCII.GetBytes("00000000 B1 B2 B3 B4 B5 B6 B7 B8 B9 B10 31.12.2099"))
        Try
            Dim f As Form12 = Oeffne("K"c)
            Assert.Equal("31.12.2099", f.F12A10.Text)                           ' abocc.php
            Assert.Equal(Txta.Tupd_22, f.F12A7.Text)
            Klick(f.F12Ball)
            Assert.Equal(12, Seg("FBRSE_10").Length)
            Assert.Equal(12, Seg("FBRSE_2").Length)
            Assert.Empty(Seg("FBRSE_7"))                                        ' not paid
            Assert.Empty(Seg("EUREX_1"))                                        ' partner shop only
            Zu()
        Finally
            File.Delete(a)
        End Try
    End Sub

    <Fact>
    Public Sub EurexLoginFailsAtThePartnerShop()
        Dim f As Form12 = Oeffne("K"c)
        f.F12U1.Text = "kunde" : Ereignis(f.F12U1, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        f.F12P1.Text = "geheim" : Ereignis(f.F12P1, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        Assert.Equal(Txta.TUpd_31, f.UPDATEEND.Text)
        Klick(f.F12B1)
        Assert.Empty(Seg("EUREX_1"))
        Zu()
    End Sub

    <Fact>
    Public Sub ChangedLinesOfTheCorrectionListReplaceThoseDays()
        Dim f As Form12 = Oeffne("D"c)
        Dim v As String = Path.Combine(Programm.Wurzel, "BOERSEN", "FBRSE_2") & Path.DirectorySeparatorChar
        File.WriteAllText(v & "20240318_02ooo.dat", "alt") : File.WriteAllText(v & "20240319_02ooo.dat", "alt")
        ' k is the server's correction list. The local copy differs from it only in the line for
        ' 20240319, where a "0" is inserted after "20240319 ". After F12B2, 20240318 keeps "alt",
        ' 20240319 is fetched again, and the local list is replaced by k.
        Dim k As String = f.IaufrufU(Glvar.VT_Dir & "FBRSE_2/DatKorB2.txt")
        File.WriteAllText(v & "DatKorB2.txt", k.Replace("20240319 ", "20240319 0"))
        Klick(f.F12B2)
        Assert.Equal("alt", File.ReadAllText(v & "20240318_02ooo.dat"))
        Assert.StartsWith("*Q;", File.ReadAllText(v & "20240319_02ooo.dat"))
        Assert.Equal(k, File.ReadAllText(v & "DatKorB2.txt"))
        Zu()
    End Sub

    <Fact>
    Public Sub ShortDayFilesAreDeleted()
        ' Symbol subscription (level "01" of the date list) of list 7: MARKTB.php sends only the
        ' symbols of ABOKunde.txt; none of them traded leaves a header under 200 characters.
        Dim a As String = Srv("cgixbin/abo/00000000.txt", Text.Encoding.ASCII.GetBytes("00000000 B1 B2 B3 B4 B5 B6 B7 01.01.2099 B8 B9 B10 "))
        Try
            Dim f As Form12 = Oeffne("K"c)
            File.WriteAllText(Path.Combine(Programm.Wurzel, "BOERSEN", "FBRSE_7", "ABOKunde.txt"), "XYZ" & vbCrLf)
            Klick(f.F12B7)
            ' Unlike the demo test, the notice has no TUpd_35c after the list number, since the
            ' one short day file was deleted.
            Assert.Equal(Txta.TUpd_35a & "7" & Txta.TUpd_35b, f.UPDATEEND.Text)
            Assert.Empty(Seg("FBRSE_7"))
            Zu()
        Finally
            File.Delete(a)
        End Try
    End Sub

    <Fact>
    Public Sub SoftwareUpdateIsFetchedForTheClose()
        ' The served update program is the two letters MZ and a CRLF. LUSW stores it at Tp_21I and
        ' sets UpdSW to "a".
        Dim u As String = Srv("PELLANIA/UPDATE/SWOT/VTBV_Update.exe", Text.Encoding.ASCII.GetBytes("MZ" & vbCrLf))
        Try
            Dim f As Form12 = Oeffne("K"c)
            Klick(f.LUSW)
            Assert.True(File.Exists(Glvar.Tp_21I))
            Assert.Equal("a", Glvar.UpdSW)                                      ' run by UDlClose (Updatego)
            Assert.Equal(Txta.TUpd_14, f.LUSWT.Text)
            ' UpdSW is put back to "i" before Zu, so closing the window does not act on the
            ' downloaded file.
            Glvar.UpdSW = "i"
            Zu()
        Finally
            Directory.Delete(Path.GetDirectoryName(u), True)
        End Try
    End Sub

    <Fact>
    Public Sub MissingUpdateFailsWithTheNotice()
        ' No update file is served here, because the test above deletes its whole SWOT folder in
        ' Finally.
        Dim f As Form12 = Oeffne("K"c)
        Klick(f.LUSW)
        Assert.Equal(Txta.TUpd_12, f.LUSWT.Text)
        Assert.Equal(Txta.TGS_126, Glvar.Msgbtxt)
        Assert.False(File.Exists(Glvar.Tp_21I))
        Zu()
    End Sub

    <Fact>
    Public Sub HelpUpdateIsUnpackedIntoHELP()
        Dim n As String = "HELP" & Glvar.F9ESprI
        For Each z As String In {n, "Bilder_Help"}
            Using zip As New Ionic.Zip.ZipFile, m As New MemoryStream
                zip.CompressionLevel = Ionic.Zlib.CompressionLevel.None             ' CopyProhibir rewrites files without CRLF
                ' The main help zip gets 50 pages and Bilder_Help gets one. Finding s50.htm
                ' therefore shows the whole archive was unpacked, and Bilder_Help ends up as a
                ' folder inside HELP.
                For i As Integer = 1 To If(z = n, 50, 1)
                    zip.AddEntry(z & "/s" & i & ".htm", "<p>" & i & "</p>" & vbCrLf)
                Next
                ' Each zip is built in memory and served at PELLANIA/HELP/<name>.zip.
                zip.Save(m) : Srv("PELLANIA/HELP/" & z & ".zip", m.ToArray)
            End Using
        Next
        Try
            Dim f As Form12 = Oeffne("K"c)
            Klick(f.LUHELP)                                                     ' F12Ausg hides the button
            Assert.True(File.Exists(Path.Combine(Programm.Wurzel, "HELP", "s50.htm")))
            Assert.True(File.Exists(Path.Combine(Programm.Wurzel, "HELP", "Bilder_Help", "s1.htm")))
            Assert.Equal(Txta.TUhp_5, f.LUHELPT.Text)
            Zu()
        Finally
            Directory.Delete(Path.Combine(Www, "PELLANIA", "HELP"), True)
        End Try
    End Sub

    <Fact>
    Public Sub DemoStrategiesAreStoredInSTRATEGIEN()
        ' Both strategies are served with LF line endings only. The stored Demo_Iron_Condor.txt
        ' must end in CRLF, so storing converts the line endings.
        Srv("PELLANIA/STRATEGIEN_DEMO/Demo_Iron_Condor.txt", Text.Encoding.ASCII.GetBytes("DMX" & vbLf))
        Srv("PELLANIA/STRATEGIEN_DEMO/Demo_Bull_Spread.txt", Text.Encoding.ASCII.GetBytes("DMA" & vbLf))
        Try
            Dim f As Form12 = Oeffne("D"c)
            Klick(f.F12DemoS)
            Assert.Equal("DMX" & vbCrLf, File.ReadAllText(Path.Combine(Programm.Wurzel, "STRATEGIEN", "Demo_Iron_Condor.txt")))
            Assert.True(File.Exists(Path.Combine(Programm.Wurzel, "STRATEGIEN", "Demo_Bull_Spread.txt")))
            Assert.Equal(Txta.TUpd_4a, f.UPDATEEND.Text)
            Zu()
        Finally
            Directory.Delete(Path.Combine(Www, "PELLANIA", "STRATEGIEN_DEMO"), True)
        End Try
    End Sub

    <Fact>
    Public Sub VersionFileWithoutItsTwoColonsIsFetchedAgain()
        Dim f As Form12 = Oeffne("K"c)
        ' Tp_20 is overwritten with text that lacks the colons. VersVergl returns "o" and fetches
        ' the file again, which then holds "Versionsnummer:".
        File.WriteAllText(Glvar.Tp_20, "ohne Trenner")
        Assert.Equal("o"c, f.VersVergl())
        Assert.Contains("Versionsnummer:", File.ReadAllText(Glvar.Tp_20))
        Zu()
    End Sub
End Class
