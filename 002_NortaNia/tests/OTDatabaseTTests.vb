Imports System.IO
Imports NortaNia
Imports OTDatabaseModuleT
Imports Xunit

''' <summary>The data layer on the demo day files in the program's root.</summary>
Public Class OTDatabaseTTests
    ''' <summary>
    ''' xUnit creates a new instance for each test, while the shared constructor copies the demo
    ''' files only once per class. Day files that one test rewrites therefore stay changed for the
    ''' other tests of this class.
    ''' </summary>
    ReadOnly Db As New OTDatabaseT
    ReadOnly Seg As String = Path.Combine(Programm.Wurzel, "BOERSEN", "EUREX_1")

    Shared Sub New()
        Programm.Neu() : Programm.MitDemodaten()
    End Sub

    <Fact>
    Public Sub DemoDayLoadsWithItsChainsFuturesRatesAndMark()
        ' The arguments after the empty first one are the segment folder, the day as yyyyMMdd
        ' text, the ISIN and licence kind K.
        Dim G As GMrkt = Db.GesMrktLad("", "EUREX_1", "20240322", "DE000DMX0004", "K"c)
        Assert.Equal("Data", G.Erg)
        Assert.Equal("Demo Index Performance", G.oInfm.UBez)
        Assert.Equal(3, G.iOpt.Length) : Assert.Equal(3, G.KFt.Length)
        Assert.Equal({"20240419", "20240517", "20240621"}, G.iOpt.Select(Function(o) o.Vrf).ToArray())
        ' Each chain has nine strikes, and the first is below the last.
        Assert.Equal(9, G.iOpt(0).Str.Length) : Assert.Equal(9, G.iOpt(0).PIV.Length)
        Assert.True(Val(G.iOpt(0).Str(0)) < Val(G.iOpt(0).Str(8)))
        Assert.True(G.Zns.Lfzt.Length > 0)
        Assert.Equal(128, G.CopyInfo.Copierstring.Length)
        Dim A As GMrkt = Db.GesMrktLad("", "EUREX_1", "20240322", "DE000DMAG001", "K"c)
        Assert.Equal("3.20", A.NDT.NDDa)
    End Sub

    <Fact>
    Public Sub SegmentsDaysAndMarketsAreListed()
        ' Index 0 of the day and market lists is not a day or market: the twelve demo days sit at
        ' 1..12, and the first market is at 1.
        Assert.Equal({"Data", "EUREX_1"}, Db.DBSegmente(""))
        Dim T As String() = Db.DBEintraege("", "EUREX_1")
        Assert.Equal(13, T.Length) : Assert.Equal("20240307", T(1)) : Assert.Equal("20240322", T(12))
        Dim M As String() = Db.DBMaerkte("", "EUREX_1", "20240322")
        Assert.Equal(3, M.Length) : Assert.StartsWith("DE000DMX0004;DEMO IDX;", M(1))
    End Sub

    <Fact>
    Public Sub MissingDayWrongIsinAndMalformedFileGiveNoData()
        Assert.Equal("No Data", Db.GesMrktLad("", "EUREX_1", "20240323", "DE000DMX0004", "K"c).Erg)
        Assert.Equal("No Data", Db.GesMrktLad("", "EUREX_1", "20240322", "DE0000000000", "K"c).Erg)
        Dim F As String = Path.Combine(Seg, "20240321_01ooo.dat")
        Dim Tx As String = File.ReadAllText(F)
        Dim i As Integer = Tx.IndexOf("*b;")
        ' This keeps "*b;" and drops the next field together with its closing ";", so that record
        ' has one field too few and the whole day gives No Data.
        File.WriteAllText(F, Tx.Substring(0, i + 3) & Tx.Substring(Tx.IndexOf(";", i + 3) + 1))
        Assert.Equal("No Data", Db.GesMrktLad("", "EUREX_1", "20240321", "DE000DMX0004", "K"c).Erg)
        ' OHLC loading reports a missing day in element 0 of the array it returns.
        Assert.Equal("No Data", Db.OHLCMrktLad("", "EUREX_1", "20240323", "DE000DMX0004", "K"c)(0))
    End Sub

    <Fact>
    Public Sub IndexedDayLoadsLikeTheUnindexedOne()
        Dim G0 As GMrkt = Db.GesMrktLad("", "EUREX_1", "20240320", "DE000DMAG001", "K"c)
        ' Indexing rewrites the file in place with a leading *Q; record, and loading must give the
        ' same prices as before.
        DbIndizierung.Indizieren("20240320_01ooo.dat")
        Assert.StartsWith("*Q;", File.ReadAllText(Path.Combine(Seg, "20240320_01ooo.dat")))
        Dim G1 As GMrkt = Db.GesMrktLad("", "EUREX_1", "20240320", "DE000DMAG001", "K"c)
        Assert.Equal("Data", G1.Erg)
        Assert.Equal(G0.iOpt(1).CPr, G1.iOpt(1).CPr)
        Assert.Equal(G0.KFt(0).FPr, G1.KFt(0).FPr)
    End Sub

    <Fact>
    Public Sub SeriesOfADayWithoutDataGiveTheFailureMark()
        Glvar.EBrse = "EUREX_1" : Glvar.EISIN = "DE000DMX0004" : Glvar.RegKfA = "K"c
        ' There is no day file for the given date, so the first element of the series is -1.
        Assert.Equal(-1.0F, IORtn.OptSer(&H20240323, &H20240419, 0, "E", "Stk")(0))
    End Sub
End Class
