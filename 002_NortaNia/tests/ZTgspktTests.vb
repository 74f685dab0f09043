Imports System.IO
Imports NortaNia
Imports Xunit

''' <summary>
''' The dynamic day package (ZTgspkt) as fmStrategie drives it: opening the window builds the
''' package of today from the newest day file, a shift of the underlying re-prices it, closing the
''' window deletes the time file.
''' </summary>
Public Class ZTgspktTests

    <Fact>
    Public Sub OpeningBuildsTodaysPackageShiftRepricesItClosingDeletesIt()
        Programm.Neu() : Programm.MitDemodaten()
        Glvar.RegKfA = "K"c : Glvar.RegaDatum = &H20240325      ' the Monday after the last demo day
        Dim f As fmStrategie = NortaNia.My.MyProject.Forms.fmStrategie
        f.Show() : Application.DoEvents()
        Dim Z As String = Path.Combine(Programm.Wurzel, "BOERSEN", "EUREX_1", "20240325_01ooo.dat")
        Assert.True(File.Exists(Z))
        Assert.Contains(";*Z;20240322;", File.ReadAllText(Z))
        Assert.Equal(&H20240325, ZTgspkt.ZTDtmBrtst())
        Dim A As Single = Glvar.ZtAbglg
        Assert.True(A > 0)
        Dim G0 = IORtn.GesMrktLadS(Glvar.EFxq, Glvar.EBrse, "20240325", Glvar.EISIN, Glvar.RegKfA)
        ZTgspkt.TgpNeuRechn(A + 100, 100)
        Dim G1 = IORtn.GesMrktLadS(Glvar.EFxq, Glvar.EBrse, "20240325", Glvar.EISIN, Glvar.RegKfA)
        Assert.Equal(Val(G0.ABg.ABgl) + 100, Val(G1.ABg.ABgl), 2)
        ' A call is worth more with the underlying 100 higher, at the same strike and IV.
        Assert.True(Val(G1.iOpt(0).CPr(0)) > Val(G0.iOpt(0).CPr(0)))
        f.Close() : Application.DoEvents()
        Assert.False(File.Exists(Z))
        Assert.True(File.Exists(Path.Combine(Programm.Wurzel, "BOERSEN", "EUREX_1", "20240322_01ooo.dat")))
    End Sub
End Class
