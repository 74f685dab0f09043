' Holds the state and drawing resources that the rest of the partial module GSentwG shares. The
' public constants and plotting-area fields are module-wide values that other code can read and
' set. The private colors, pens, brushes and fonts are built once, in declaration order, when the
' module's field initializers run, and are then reused for every draw rather than created per
' call. Option Strict Off lets this file use implicit narrowing conversions and late binding
' without explicit casts.
Option Strict Off
Option Explicit On

Imports System.Math

Imports OptBrchngn
Imports OTDatabaseModuleT

Partial Module GSentwG
    ''' <summary>
    ''' Public constants, so every part of the project sees the same fixed integers; their values
    ''' are baked into each place that uses them, so changing one means rebuilding those callers.
    ''' </summary>
    Public Const GFAstx As Integer = 46
    Public Const GFAsto As Integer = 25
    Public Const GFAstu As Integer = 35
    ''' <summary>
    ''' Public fields without initializers start at 0 (or 0.0 for Single) and hold whatever other
    ''' code last assigned; nothing in this file writes them after start-up.
    ''' </summary>
    Public GFgB As Integer
    Public GFgH As Integer
    Public Ggrlx As Single
    Public Ggrly As Single
    Public GFlx As Integer
    Public GFrx As Integer
    Public GFoy As Integer
    Public GFuy As Integer
    Public GFBrx As Integer
    Public GFHoy As Integer
    Public Const GFZRst As Integer = 2
    Public Const GFSubsklx As Integer = 2
    Public Const GFSubskly As Integer = 1
    Public Gzrlx As Single
    Public Gzrly As Single
    ''' <summary>
    ''' The ! suffix makes the literal a Single, matching the declared type without a conversion.
    ''' </summary>
    Public Const AzSkst As Single = 5.0!
    ''' <summary>
    ''' In a VB.NET declaration list, one As clause covers every name before it, so both names here
    ''' are Single; the same holds for the other comma lists below.
    ''' </summary>
    Private Lgox, Lgux As Single
    Private Lgm As Single
    Private Zoomux, Zoomox As Single
    Private Zoomgi As Integer
    Private Zoomuy, Zoomoy As Single
    Private Zoomgiy As Integer
    ''' <summary>
    ''' These four are declared without New, so they are Nothing until some other procedure assigns
    ''' them; drawing with them before that would throw.
    ''' </summary>
    Private Scht1a9 As Font
    Private WPen, WPen1 As Pen
    Private WStift, WStift1 As SolidBrush
    Private StiftTheta As SolidBrush
    ''' <summary>
    ''' One GMrkt instance is created at module initialization and shared by every procedure in the
    ''' module for the life of the application.
    ''' </summary>
    Private cbaz As New OTDatabaseModuleT.GMrkt
    ''' <summary>
    ''' A Single approximation of e to five decimals, coarser than System.Math.E, which is a Double.
    ''' </summary>
    Public Const Euler As Single = 2.71828!
    ''' <summary>
    ''' Only ZfMx gets an explicit initializer, and it is 0, the Integer default anyway; Mpx also
    ''' starts at 0.
    ''' </summary>
    Private Mpx As Integer, ZfMx As Integer = 0
    Private Mpy As Integer, ZfMy As Integer = 0
    ''' <summary>
    ''' Starts as an empty string rather than Nothing, so string operations on it work before
    ''' anything is assigned.
    ''' </summary>
    Private zmart As String = ""
    ''' <summary>
    ''' Evaluated once, during module initialization, from whatever GXdo, GXdu and GFBrx hold at
    ''' that moment; assigning GFBrx or the range later does not recompute it. For example, a span
    ''' of 100 with GFBrx at 50 gives 100 / 50 / 2 = 1.
    ''' </summary>
    Private Zoombg As Single = (GXdo - GXdu) / (GFBrx) / 2
    ''' <summary>
    ''' Same one-time calculation as Zoombg, for the vertical direction using GYdo, GYdu and GFHoy.
    ''' </summary>
    Private Zoombgy As Single = (GYdo - GYdu) / (GFHoy) / 2
    ''' <summary>
    ''' Color is a value type. Each color field here is a copy, and any pen or brush built from it
    ''' keeps its own copy. Reassigning the color field later does not change the pen or brush made
    ''' from it.
    ''' </summary>
    Private OFvs As Color = Color.FromArgb(255, 255, 255)
    Private UFvs As Color = Color.FromArgb(255, 255, 255)
    ''' <summary>
    ''' The three-argument FromArgb form gives a fully opaque color (alpha 255).
    ''' </summary>
    Private OFv As Color = Color.FromArgb(131, 170, 241)
    Private UFv As Color = Color.FromArgb(131, 170, 241)
    Private OFv1s As Color = Color.FromArgb(255, 255, 255)
    Private UFv1s As Color = Color.FromArgb(255, 255, 255)
    Private OFv1 As Color = Color.FromArgb(130, 170, 241)
    ''' <summary>
    ''' This differs from the color above only in its green and blue channels; both are opaque.
    ''' </summary>
    Private UFv1 As Color = Color.FromArgb(194, 215, 249)
    Private Rhoa As Color = Color.FromArgb(137, 151, 173)
    Private Rhoi As Color = Color.FromArgb(0, 0, 0)
    ''' <summary>
    ''' The four-argument FromArgb form puts alpha first. An alpha of 100 out of 255 draws at about
    ''' 39% opacity, so whatever lies underneath shows through.
    ''' </summary>
    Private Rhua As Color = Color.FromArgb(100, 137, 151, 173)
    Private Rhui As Color = Color.FromArgb(0, 0, 0)
    Private Rvla As Color = Color.FromArgb(137, 151, 173)
    Private Rvli As Color = Color.FromArgb(0, 0, 0)
    Private Rvra As Color = Color.FromArgb(100, 137, 151, 173)
    Private Rvri As Color = Color.FromArgb(0, 0, 0)
    Private Rhoas As Color = Color.FromArgb(137, 151, 173)
    Private Rhois As Color = Color.FromArgb(0, 0, 0)
    ''' <summary>
    ''' An alpha of 150 gives about 59% opacity.
    ''' </summary>
    Private Rhuas As Color = Color.FromArgb(150, 74, 78, 86)
    Private Rhuis As Color = Color.FromArgb(0, 0, 0)
    Private Rvlas As Color = Color.FromArgb(137, 151, 173)
    Private Rvlis As Color = Color.FromArgb(0, 0, 0)
    Private Rvras As Color = Color.FromArgb(150, 74, 78, 86)
    Private Rvris As Color = Color.FromArgb(0, 0, 0)
    ''' <summary>
    ''' Light grey at alpha 220. The pen on the next line is built from it at width 1.
    ''' </summary>
    Private Fhtsk As Color = Color.FromArgb(220, 180, 180, 180)
    Private Hptskx As New Pen(Fhtsk, 1)
    ''' <summary>
    ''' A darker grey (60) at lower alpha (180), paired with its own pen. This gives two distinct
    ''' looks for the same kind of line.
    ''' </summary>
    Private Fhtskshow As Color = Color.FromArgb(180, 60, 60, 60)
    Private Hptskxshow As New Pen(Fhtskshow, 1)

    Private Fsbsk As Color = Color.FromArgb(0, 0, 0)
    Private Subskx As New Pen(Fsbsk, 1)
    Private Fhtskh As Color = Color.FromArgb(220, 180, 180, 180)
    Private Hptskh As New Pen(Fhtskh, 1)
    Private Fhtskhshow As Color = Color.FromArgb(180, 60, 60, 60)
    Private Hptskhshow As New Pen(Fhtskhshow, 1)

    Private Fsbskh As Color = Color.FromArgb(0, 0, 0)
    Private Subskh As New Pen(Fsbskh, 1)

    ''' <summary>
    ''' Fonts, pens and brushes are GDI+ objects that hold native resources. These module-level
    ''' instances stay alive as long as the module does and are shared by all drawing calls.
    ''' </summary>
    Private Scht1a As New Font("Arial", 8, FontStyle.Regular)
    Private Scht1a1 As New Font("Arial", 10, FontStyle.Regular)
    Private Sfarbe1a As Color = Color.FromArgb(0, 0, 0)
    Private Schf1a As New SolidBrush(Sfarbe1a)
    Private Sfarbe1as As Color = Color.FromArgb(0, 0, 0)
    Private Schf1as As New SolidBrush(Sfarbe1as)

    ''' <summary>
    ''' The same translucent black (alpha 120) is built twice, as two separate color fields, each
    ''' with its own pen.
    ''' </summary>
    Private CNulln As Color = Color.FromArgb(120, 0, 0, 0)
    Private SNulln As New Pen(CNulln, 1)
    Private CNullns As Color = Color.FromArgb(120, 0, 0, 0)
    Private SNullns As New Pen(CNullns, 1)
    Private FVttmk As New Font("Arial", 8, FontStyle.Bold)

    Private CVNulln As Color = Color.FromArgb(239, 169, 169)
    Private SVNulln As New Pen(CVNulln, 1)
    Private CVHG As Color = Color.FromArgb(239, 169, 169)
    Private SVHG As New Pen(CVHG, 1)
    Private CVsbgr As Color = Color.FromArgb(255, 0, 0)
    Private SVsbgr As New Pen(CVsbgr, 1)
    Private CVttmk As Color = Color.FromArgb(255, 0, 0)
    Private SVttmk As New SolidBrush(CVttmk)

    Private CVNullns As Color = Color.FromArgb(122, 122, 125)
    Private SVNullns As New Pen(CVNullns, 1)
    Private CVHGs As Color = Color.FromArgb(150, 13, 13, 247)
    Private SVHGs As New Pen(CVHGs, 1)
    Private CVsbgrs As Color = Color.FromArgb(13, 13, 247)
    Private SVsbgrs As New Pen(CVsbgrs, 1)
    Private CVttmks As Color = Color.FromArgb(9, 9, 123)
    Private SVttmks As New SolidBrush(CVttmks)

    Private FOrjmk As New Font("Arial", 8, FontStyle.Regular)

    ''' <summary>
    ''' Semi-transparent green for the pen, next to an opaque fill of the same RGB for the brush.
    ''' Lines and filled text or shapes from this group therefore differ in strength.
    ''' </summary>
    Private COrjmk As Color = Color.FromArgb(100, 37, 173, 53)
    Private SOrjmk As New Pen(COrjmk, 1)
    Private FCOrjmk As Color = Color.FromArgb(37, 173, 53)
    Private FSOrjmk As New SolidBrush(FCOrjmk)
    Private COrjmks As Color = Color.FromArgb(250, 17, 117, 7)
    Private SOrjmks As New Pen(COrjmks, 1)
    Private FCOrjmks As Color = Color.FromArgb(17, 117, 7)
    Private FSOrjmks As New SolidBrush(FCOrjmks)
    Private COrjmkv As Color = Color.FromArgb(150, 0, 0, 0)
    Private SOrjmkv As New Pen(COrjmkv, 1)
    Private FCOrjmkv As Color = Color.FromArgb(0, 0, 0)
    Private FSOrjmkv As New SolidBrush(FCOrjmkv)
    Private COrjmkvg As Color = Color.FromArgb(150, 0, 0, 200)
    Private SOrjmkvg As New Pen(COrjmkvg, 1)
    Private FCOrjmkvg As Color = Color.FromArgb(0, 0, 200)
    Private FSOrjmkvg As New SolidBrush(FCOrjmkvg)

    Private FAslmk As New Font("Arial", 8, FontStyle.Regular)

    Private CAslmk As Color = Color.FromArgb(100, 182, 34, 122)
    Private SAslmk As New Pen(CAslmk, 1)
    Private FCAslmk As Color = Color.FromArgb(182, 34, 122)
    Private FSAslmk As New SolidBrush(FCAslmk)
    Private CAslmks As Color = Color.FromArgb(150, 163, 65, 65)
    Private SAslmks As New Pen(CAslmks, 1)
    Private FCAslmks As Color = Color.FromArgb(163, 65, 65)
    Private FSAslmks As New SolidBrush(FCAslmks)
    Private FCArbmk As Color = Color.FromArgb(64, 42, 174)
    Private FSArbmk As New SolidBrush(FCArbmk)
    Private FCArbsmk As Color = Color.FromArgb(182, 34, 122)
    Private FSArbsmk As New SolidBrush(FCArbsmk)

    Private FCArbkmk As Color = Color.FromArgb(37, 173, 53)
    Private FSArbkmk As New Pen(FCArbkmk, 1)
    Private FCArbRT As Color = Color.FromArgb(0, 0, 53)
    Private FSArbRT As New Pen(FCArbRT, 1)

    Private FUdlmk As New Font("Arial", 8, FontStyle.Regular)

    Private CUdlmk As Color = Color.FromArgb(64, 42, 174)
    Private SUdlmk As New Pen(CUdlmk, 1)
    Private FCUdlmk As Color = Color.FromArgb(64, 42, 174)
    Private FSUdlmk As New SolidBrush(FCUdlmk)
    Private CUdlmks As Color = Color.FromArgb(64, 42, 174)
    Private SUdlmks As New Pen(CUdlmks, 1)
    ''' <summary>
    ''' An alpha of 85, about one third opacity, over the same RGB as CUdlmks. This gives a faint
    ''' variant of that pen.
    ''' </summary>
    Private CUdlmksCB As Color = Color.FromArgb(85, 64, 42, 174)
    Private SUdlmksCB As New Pen(CUdlmksCB, 1)
    Private FCUdlmks As Color = Color.FromArgb(4, 7, 124)
    Private FSUdlmks As New SolidBrush(FCUdlmks)

    Private FHdemk As New Font("Arial", 8, FontStyle.Regular)

    Private CHdemk As Color = Color.FromArgb(255, 0, 0)
    Private SHdemk As New Pen(CHdemk, 1)
    Private FCHdemk As Color = Color.FromArgb(255, 0, 0)
    Private FSHdemk As New SolidBrush(FCHdemk)
    Private CHdemks As Color = Color.FromArgb(249, 249, 249)
    Private SHdemks As New Pen(CHdemks, 1)
    ''' <summary>
    ''' A translucent red (alpha 85) paired with its own pen, alongside the near-white opaque colors
    ''' around it.
    ''' </summary>
    Private CHdemksCB As Color = Color.FromArgb(85, 249, 0, 0)
    Private SHdemksCB As New Pen(CHdemksCB, 1)
    Private FCHdemks As Color = Color.FromArgb(249, 249, 249)
    Private FSHdemks As New SolidBrush(FCHdemks)

    Private AFUdlmk As New Font("Arial", 8, FontStyle.Regular)
    Private ACUdlmk As Color = Color.FromArgb(175, 0, 0)
    Private ASUdlmk As New Pen(ACUdlmk, 1)
    Private AFCUdlmk As Color = Color.FromArgb(175, 0, 0)
    Private AFSUdlmk As New SolidBrush(AFCUdlmk)
    Private ACUdlmks As Color = Color.FromArgb(175, 0, 0)
    Private ASUdlmks As New Pen(ACUdlmks, 1)
    Private AFCUdlmks As Color = Color.FromArgb(175, 0, 0)
    Private AFSUdlmks As New SolidBrush(AFCUdlmks)

    ''' <summary>
    ''' An opaque black fill brush that stands apart from the marker groups around it.
    ''' </summary>
    Private APIsgrF As Color = Color.FromArgb(0, 0, 0)
    Private APIsgR As New SolidBrush(APIsgrF)

    Private FStdmk As New Font("Arial", 8, FontStyle.Regular)
    Private CStdmk As Color = Color.FromArgb(80, 100, 42, 150)
    Private SStdmk As New Pen(CStdmk, 1)
    Private FCStdmk As Color = Color.FromArgb(100, 42, 150)
    Private FSStdmk As New SolidBrush(FCStdmk)
    Private CStdmks As Color = Color.FromArgb(110, 60, 60, 60)
    Private SStdmks As New Pen(CStdmks, 1)
    Private FCStdmks As Color = Color.FromArgb(60, 60, 60)
    Private FSStdmks As New SolidBrush(FCStdmks)

    Private FFkrmk As New Font("Arial", 8, FontStyle.Regular)
    Private CFkrmk As Color = Color.FromArgb(204, 0, 0)
    Private SFkrmk As New Pen(CFkrmk, 1)
    Private FkCdra As Color = Color.FromArgb(176, 16, 16)
    Private FkSdra As New Pen(FkCdra, 1)
    Private Fkgre As Color = Color.FromArgb(176, 16, 16)
    Private Fkgpinsel As New SolidBrush(Fkgre)
    Private FCFkrmk As Color = Color.FromArgb(250, 250, 250)
    Private FSFkrmk As New SolidBrush(FCFkrmk)
    Private FCFkrmk1 As Color = Color.FromArgb(83, 83, 245)
    Private FSFkrmk1 As New SolidBrush(FCFkrmk1)
    Private CFkrmks As Color = Color.FromArgb(249, 249, 249)
    Private SFkrmks As New Pen(CFkrmks, 1)

    ''' <summary>
    ''' This pen is created with width 2, so its strokes are twice as thick as the width-1 pens
    ''' elsewhere.
    ''' </summary>
    Private CFkrmksw As Color = Color.FromArgb(230, 0, 0)
    Private SFkrmksw As New Pen(CFkrmksw, 2)

    Private FkCdras As Color = Color.FromArgb(11, 11, 169)
    Private FkSdras As New Pen(FkCdras, 1)
    Private Fkgres As Color = Color.FromArgb(11, 11, 169)
    Private Fkgpinsels As New SolidBrush(Fkgres)
    Private FCFkrmks As Color = Color.FromArgb(255, 255, 255)
    Private FSFkrmks As New SolidBrush(FCFkrmks)

    ''' <summary>
    ''' A pale yellow at alpha 70, about 27% opacity. Fills with this brush tint the area beneath
    ''' instead of covering it.
    ''' </summary>
    Private zbatrc As Color = Color.FromArgb(70, 249, 242, 163)
    Private ztrpinsel As New SolidBrush(zbatrc)

    Private zrc As Color = Color.FromArgb(255, 0, 0)
    Private zstift1 As New Pen(zrc, 1)
    Private zpefrs As Color = Color.FromArgb(200, 255, 255, 255)
    Private zpefra As Color = Color.FromArgb(50, 0, 255, 0)
    ''' <summary>
    ''' A very low alpha (25) makes fills with this brush only faintly visible.
    ''' </summary>
    Private zhdabdc As Color = Color.FromArgb(25, 23, 64, 183)
    Private zhdabd As New SolidBrush(zhdabdc)

    Private Fhopc As Color = Color.FromArgb(188, 0, 0)
    Private Fhopd As New Pen(Fhopc, 1)

    Private FCSteb As Color = Color.FromArgb(64, 42, 174)
    Private FSSteb As New SolidBrush(FCSteb)
    Private FCSter As Color = Color.FromArgb(182, 34, 122)
    Private FSSter As New SolidBrush(FCSter)
    Private FCSteg As Color = Color.FromArgb(0, 250, 0)
    Private FSSteg As New SolidBrush(FCSteg)

    Private FHPvmk As New Font("Arial", 8, FontStyle.Regular)

    Private FCPkmk As Color = Color.FromArgb(42, 255, 239)
    Private FSPkmk As New Pen(FCPkmk, 2)
    Private FCHPvmk As Color = Color.FromArgb(255, 0, 0)
    Private FSHPvmk As New SolidBrush(FCHPvmk)
    Private FCHPgmk As Color = Color.FromArgb(0, 128, 0)
    Private FSHPgmk As New SolidBrush(FCHPgmk)

    Private FCPkmks As Color = Color.FromArgb(255, 255, 255)
    Private FSPkmks As New Pen(FCPkmks, 2)
    Private FCHPvmks As Color = Color.FromArgb(7, 7, 106)
    Private FSHPvmks As New SolidBrush(FCHPvmks)
    Private FCHPgmks As Color = Color.FromArgb(249, 249, 249)
    Private FSHPgmks As New SolidBrush(FCHPgmks)

    Private DhSchft As New Font("Arial", 8, FontStyle.Regular)
    Private DhiFrb As Color = Color.FromArgb(43, 145, 175)
    Private DhiStift As New SolidBrush(DhiFrb)
    Private DhiPen As New Pen(DhiFrb, 1)

    Private DhaFrb As Color = Color.FromArgb(199, 21, 133)
    Private DhaStift As New SolidBrush(DhaFrb)
    Private DhaPen As New Pen(DhaFrb, 1)

    ''' <summary>
    ''' A blue with alpha 20 used for a fill brush. Overlapping fills build up opacity, so repeated
    ''' fills darken the area.
    ''' </summary>
    Private DhRfln As Color = Color.FromArgb(20, 44, 15, 189)
    Private DhPinsel As New SolidBrush(DhRfln)

    Private EFkrP As Color = Color.FromArgb(200, 0, 0)
    Private EFkrPs As New Pen(EFkrP, 1)

    Private FSThetaF1 As Color = Color.FromArgb(190, 0, 0)
    Private FSThetaS1 As New SolidBrush(FSThetaF1)

    ''' <summary>
    ''' CChar takes the first character of its string argument. Each of these fields therefore holds
    ''' a single Char, and comparisons against them check exactly one character.
    ''' </summary>
    Private Mlra As Char = CChar("l")
    Private zoomrest As Char = CChar("i")
    Private Curfl1 As Char = CChar("e")
End Module
