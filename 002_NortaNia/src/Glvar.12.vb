Partial Module Glvar


    ''' <summary>
    ''' Grakti and GrnStr start at the same letter. Like every Char flag in this module, they are
    ''' plain public fields, so any code may overwrite them and nothing checks which letter they
    ''' hold.
    ''' </summary>
    Public Grakti As Char = "i"c
    Public GrnStr As Char = "i"c
    ''' <summary>
    ''' Bounds follow EOmex and EBwx, giving 18 and 4 entries.
    ''' </summary>
    Public Gdaot(EOmex) As Char
    ''' <summary>
    ''' Gdabt is sized by EBwx rather than EOmex, so an index that is valid for Gdaot can lie past
    ''' the end of Gdabt. The same split between O and B arrays runs through the rest of this file.
    ''' </summary>
    Public Gdabt(EBwx) As Char
    Public GSeTsclx As Char = "r"c
    Public GP2FlPIVD As Char = "P"c
    Public GP2FlPIVDM As Char = "i"c
    Public GSeTscly As Char = "i"c
    Public GSserberf As Char = "i"c
    Public GSSkalf As Char = "o"c

    ''' <summary>
    ''' Bound 5 gives 6 entries.
    ''' </summary>
    Public GrSim(5) As Char
    Public GSeGtgai As Char = "u"c
    Public GSeGAai As Char = "a"c
    Public GSeGBai As Char = "a"c
    Public GSeGCai As Char = "a"c
    Public GSeGDai As Char = "a"c
    Public GP3Fl6 As Char = "i"c
    Public GP4Xlai As Char = "i"c

    Public GP4Fkai As Char = "a"c
    Public GP4Fkef As Char = "i"c
    Public GP4resai As Char = "i"c
    Public GP4Skeai As Char = "i"c
    Public GP4Detai As Char = "i"c
    Public GP4linai As Char = "a"c
    Public GP5B1ai As Char = "i"c
    Public GP5B2ai As Char = "i"c


    ''' <summary>
    ''' Single holds about seven significant digits, so values stored in these fields keep less
    ''' precision than a Double would.
    ''' </summary>
    Public GP5Tb1o As Single = 0.0
    Public GP5Tb2o As Single = 0.0
    Public GP6Smai As Char = "i"c
    Public GP6SDai As Char = "i"c

    Public GP6adai As Char = "i"c
    Public GP6Heai As Char = "i"c
    Public GP7klO As Integer = 30
    Public GP7llO As Integer = 30

    ''' <summary>
    ''' These four are Single, while GP7IVk, GP7IVm and GP7IVl below are Integer. Moving a Single
    ''' into one of them needs a conversion, and CInt rounds halves to even, so 2.5 becomes 2 and
    ''' 3.5 becomes 4.
    ''' </summary>
    Public GP7IVEk As Single = 0.0
    Public GP7IVEl As Single = 0.0
    Public GP7IVAk As Single = 0.0
    Public GP7IVAl As Single = 0.0

    ''' <summary>
    ''' The defaults are symmetric, -50 to 50.
    ''' </summary>
    Public Gdmx As Integer = 50
    Public Gdmn As Integer = -50

    Public GP7IVk As Integer = 0
    Public GP7IVm As Integer = 0
    Public GP7IVl As Integer = 0
    ''' <summary>
    ''' GP7B1F starts at a different letter from GP7B2F to GP7B4F. Each flag shares its band number
    ''' with one U and O pair below.
    ''' </summary>
    Public GP7B1F As Char = "a"c
    Public GP7B2F As Char = "i"c
    Public GP7B3F As Char = "i"c
    Public GP7B4F As Char = "i"c
    ''' <summary>
    ''' Each band's default lower value lies below its upper value, for example -50 to 50 and
    ''' -99 to 400.
    ''' </summary>
    Public GP7B1U As Integer = -50
    Public GP7B1O As Integer = 50
    Public GP7B2U As Integer = -75
    Public GP7B2O As Integer = 100
    Public GP7B3U As Integer = -99
    Public GP7B3O As Integer = 200
    Public GP7B4U As Integer = -99
    Public GP7B4O As Integer = 400
    Public GAVf As Char = "e"c
    Public GAEg As Char = "e"c
    ''' <summary>
    ''' GP8We starts at 0, inside the default range -250 to 250 from GP8WU and GP8WO. That range is
    ''' five times as wide as Gdmn to Gdmx: 500 against 100.
    ''' </summary>
    Public GP8We As Integer = 0
    Public GP8WU As Integer = -250
    Public GP8WO As Integer = 250
    ''' <summary>
    ''' Bound 20 gives 21 entries.
    ''' </summary>
    Public GVflist(20) As Integer
    ''' <summary>
    ''' Bound 17 gives 18 entries. It is a literal, not tied to EOmex.
    ''' </summary>
    Public GOLz(17) As Single
    ''' <summary>
    ''' These arrays share GOLz's literal bound, so one index reaches all of them only up to 17. A
    ''' loop that runs to EOmex stays inside them only while EOmex is at most 17.
    ''' </summary>
    Public GIntLz(17) As Single
    Public GIVATM(17) As Single
    Public GIVaeATM(17) As Single
    Public GIVE(17) As Single
    Public GDIVE(17) As Single
    Public GWIVE(17) As Single
    Public GSWIVE(17) As Single

    ''' <summary>
    ''' GPXIVATM has no initialiser, so it starts at 0, the same value the neighbouring Single
    ''' fields are given explicitly.
    ''' </summary>
    Public GPXIVATM As Single

    Public GP9BFlLE As Char = "a"c
    Public GP9BFlEVf As Char = "a"c
    Public GP9BFlBer As Char = "i"c
    Public GP9BFlZoom As Char = "d"c
    Public GP9FlSM As Char = "a"c
    Public GP9FlSml As Char = "i"c

    Public GP9FlSmsm As Char = "i"c
    Public GP9FlAPI As Char = "i"c

    Public GP9FlMov As Char = "i"c
    Public GP9FlMovA As Char = "i"c
    Public GP9BFlArb As Char = "i"c
    Public GP9BFlAS As Char = "i"c
    Public GP9BFlVtf As Char = "i"c

    Public GP9FlVT As Char = "V"c
    Public GP9FlVTvr As Char = "r"c
    ''' <summary>
    ''' GP9TtarfP and GP9TSkf start at 1.0, while most other Single fields in this file start at
    ''' 0.0.
    ''' </summary>
    Public GP9TtarfP As Single = 1.0
    Public GP9TSkf As Single = 1.0
    Public GP9TPCu As Char = "C"c
    Public GP9FlAw As Char = "i"c
    Public GP9FlCopy As Char = "i"c
    Public GP9FlDld As Char = "i"c
    Public GP9FlDAe As Char = "i"c
    Public GP9FlVtg As Char = "i"c
    Public GP9FlStIm As Char = "i"c
    Public GP9FlDiv As Char = "i"c
    Public GP9SEd As Integer = 0
    Public GP9Tb1k As Single = 0.0
    Public GP9Udlb As Single = 0.0

    Public GP9FkAp As Single = 0.0
    Public GP9FkAps As Single = 0.0
    Public GP9FkDt As Integer = 0
    Public GP9BFlSnl As Char = "i"c
    Public GP9BFlSns As Char = "i"c

    ''' <summary>
    ''' Every array bound from here to the working arrays is computed from GXmx. With a default of
    ''' 200 instead, GXUl, GXULVT and GYWbXa would get bounds 200 + EOmex + 2, 1000 + EOmex - 2 and
    ''' 6000 + EOmex - 2.
    ''' </summary>
    Public GXmx As Integer = 100
    ''' <summary>
    ''' Evaluated once, in declaration order: 100 + 17 + 2 = 119, so GXUl has 120 entries. GXmx
    ''' must stay above this line, and reassigning GXmx later resizes nothing.
    ''' </summary>
    Public GXmxg As Integer = GXmx + EOmex + 2
    Public GXUl(GXmxg) As Single

    ''' <summary>
    ''' 100 * 5 = 500, and the arrays below use bound 500 + 17 - 2 = 515, which is 516 entries.
    ''' </summary>
    Public GXmxh As Integer = GXmx * 5

    ''' <summary>
    ''' All the arrays sized with GXmxh share this bound, so one index can walk them together. The
    ''' bound is fixed when the module initialises, so changing GXmxh afterwards leaves their
    ''' lengths unchanged.
    ''' </summary>
    Public GXULVT(GXmxh + EOmex - 2) As Single

    Public GYVtfE(GXmxh + EOmex - 2) As Single
    Public GYVtfG(GXmxh + EOmex - 2) As Single

    Public GYThEPr(GXmxh + EOmex - 2) As Single
    Public GYThGPr(GXmxh + EOmex - 2) As Single
    Public GYThfPr(GXmxh + EOmex - 2) As Single
    Public GYThfPraem(GXmxh + EOmex - 2) As Single
    Public GYThfInWrt(GXmxh + EOmex - 2) As Single

    Public GYThfIVat(GXmxh + EOmex - 2) As Single

    Public GYThfZins(GXmxh + EOmex - 2) As Single
    Public GYThfRestDiv As Single


    ' Feld Renditeuntersuchung RT  an Laufzeiten

    Public GXmxi As Integer = GXmx * 30
    Public GYWbXa(GXmxi + EOmex - 2) As Single
    Public GYWbVt(GXmxi + EOmex - 2) As Single
    Public GYWbVf(GXmxi + EOmex - 2) As Single
    Public GYWbVg(GXmxi + EOmex - 2) As Single
    Public GYWbVh(GXmxi + EOmex - 2) As Single
    Public GYWbFa(GXmxi + EOmex - 2) As Single
    Public GYWbFb(GXmxi + EOmex - 2) As Single


    Public GTtaUdl As Single = 0.0
    Public GTtaUdlA As Single

    Public GTDat As Integer = 0
    Public GVtIV As Single = 0.0
    Public GVtIVv As Single = 0.0
    Public GWbFehl As Char = "o"c

    Public SmUntererArbb As Single = 0.0
    Public SmObererArbb As Single = 0.0

    '=================================================================================================
    ' Arbeitsfelder
    Public GYOEs(GXmx + EOmex + 2, EOmex) As Single
    Public GYBEs(GXmx + EOmex + 2, EBwx) As Single
    Public GYGEs(GXmx + EOmex + 2) As Single
    Public GYOGs(GXmx + EOmex + 2, EOmex) As Single
    Public GYBGs(GXmx + EOmex + 2, EBwx) As Single
    Public GYGGs(GXmx + EOmex + 2) As Single
    Public GYOVs(GXmx + EOmex + 2, EOmex) As Single
    Public GYBVs(GXmx + EOmex + 2, EBwx) As Single
    Public GYGVs(GXmx + EOmex + 2) As Single
    Public GYOEk(GXmx + EOmex + 2, EOmex) As Single
    Public GYBEk(GXmx + EOmex + 2, EBwx) As Single
    Public GYGEk(GXmx + EOmex + 2) As Single
    Public GYOGk(GXmx + EOmex + 2, EOmex) As Single
    Public GYBGk(GXmx + EOmex + 2, EBwx) As Single
    Public GYGGk(GXmx + EOmex + 2) As Single
    Public GYOVk(GXmx + EOmex + 2, EOmex) As Single
    Public GYBVk(GXmx + EOmex + 2, EBwx) As Single
    Public GYGVk(GXmx + EOmex + 2) As Single

    Public GYOGhs(GXmx + EOmex + 2, EOmex) As Single
    Public GYBGhs(GXmx + EOmex + 2, EBwx) As Single
    Public GYGGhs(GXmx + EOmex + 2) As Single
    ' Restmengen
    Public GYOEa(GXmx + EOmex + 2, EOmex) As Single
    Public GYBEa(GXmx + EOmex + 2, EBwx) As Single

    Public GYGEa(GXmx + EOmex + 2) As Single
    ' -----------
    ' Prognose Entwicklung
    Public GrHeOPr(EOmex) As Single

    Public GrHeBPr(EBwx) As Single
    Public GrHeIV(EOmex) As Single

    Public GrMHeOPr(EOmex) As Single
    Public GrMHeBPr(EBwx) As Single
    Public GrMHeIV(EOmex) As Single
    '   Preise dokumentieren, die aktuell sind
    Public GrHeMIVd(EOmex) As Single
    Public GrHeMOPrd(EOmex) As Single
    Public GrHeMBPrd(EBwx) As Single

    Public GrgrOPSystabw As Integer = 1
    Public GrgrIPSystabw As Integer = 1
    Public GrRTvorh As Char = "n"c

    ''' <summary>
    ''' GYArb, GYHeArb and GYRTArb have the same two bounds as GYOEs, so an index pair valid for one
    ''' is valid for all of them.
    ''' </summary>
    Public GYArb(GXmx + EOmex + 2, EOmex) As Single
    Public GYHeArb(GXmx + EOmex + 2, EOmex) As Single
    Public GYRTArb(GXmx + EOmex + 2, EOmex) As Single
    ''' <summary>
    ''' ETraa and ETraax follow Gdaot's EOmex bound, and EBTraa and EBTraax follow Gdabt's EBwx
    ''' bound. Their elements hold the null Char until assigned.
    ''' </summary>
    Public ETraa(EOmex) As Char
    Public EBTraa(EBwx) As Char
    Public ETraax(EOmex) As Char
    Public EBTraax(EBwx) As Char

    ''' <summary>
    ''' Bound 100 + 17 + 3 + 2 = 122 gives 123 entries, three more than GXUl.
    ''' </summary>
    Public GrTxtm(GXmx + EOmex + 3 + 2) As Integer
    ''' <summary>
    ''' Elements of these String arrays start as Nothing, not as empty strings, until a value is
    ''' stored.
    ''' </summary>
    Public GrTxtO(EOmex) As String
    Public GrTxtAPIO(EOmex) As String
    ''' <summary>
    ''' Bound 17 + 3 + 2 = 22 gives 23 entries.
    ''' </summary>
    Public GrTxtznr(EOmex + EBwx + 2) As Integer
    Public GrTxtg As String = ""
    Public GrFgb1 As Char = "a"c

    ''' <summary>
    ''' -1 is below the first index 0.
    ''' </summary>
    Public GrSelF As Integer = -1
    Public GP9FlDh As Char = "i"c

    Public GDhUdE As Single = 0
    Public GDhDat As Integer = 0
    Public GDhDfk As Single = 0
    Public GDhDAef As Single = 0
    ''' <summary>
    ''' GDhDfkt alone among these starts at -1; the other GDh fields start at 0.
    ''' </summary>
    Public GDhDfkt As Single = -1
    Public GDhDfku As Single = 0


    ''' <summary>
    ''' These three defaults are plain Strings, so nothing here checks the format of the second and
    ''' third.
    ''' </summary>
    Public GP9MHi As String = "last"
    Public GP9MDHi As String = "14.01.2012"
    Public GP9MUHi As String = "18:43:20"
End Module
