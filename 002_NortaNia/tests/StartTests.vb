Imports System.IO
Imports NortaNia
Imports Xunit

Public Class StartTests

    <Fact>
    Public Sub FirstStartCreatesTheFoldersAndStaysUnregistered()
        Programm.Neu()
        Dim f As HFStart = Programm.Starte()
        ' The paths are written with backslashes and converted to the platform's separator so that
        ' the check also holds on Linux.
        For Each d As String In {"BOERSEN\EUREX_1", "BOERSEN\FBRSE_10", "DOKUMENTATION", "HELP\Bilder_Help", "STRATEGIEN", "UPDATE\SWOT", "VDSYST"}
            Assert.True(Directory.Exists(Path.Combine(Programm.Wurzel, d.Replace("\", Path.DirectorySeparatorChar))), d)
        Next
        ' Instance slot 1 is taken; the copy is not registered and the machine number is unknown.
        Assert.Equal(1, Glvar.AnzOTs)
        Assert.Equal("1", f.Zllbl.Text)
        Assert.Equal("_"c, Glvar.RegKfA)
        Assert.Equal("00000000", Glvar.FPlvgt)
        f.Close()
    End Sub

    <Fact>
    Public Sub SettingsSavedOnCloseAreReadAtTheNextStart()
        Programm.Neu()
        Dim f As HFStart = Programm.Starte()
        Glvar.F9ESprI = 2
        Glvar.F9Trnzi = "'"
        f.Close()
        Assert.True(File.Exists(Path.Combine(Programm.Wurzel, "VDSYST", "relj.dat")))
        ' The globals are overwritten after Close, so the assertions pass only if the next start
        ' reads them back from relj.dat.
        Glvar.F9ESprI = 1 : Glvar.F9Trnzi = "."
        f = Programm.Starte()
        Assert.Equal(2, Glvar.F9ESprI)
        Assert.Equal("'", Glvar.F9Trnzi)
        f.Close()
    End Sub
End Class
