' Declares most of the program's shared arrays and settings: per-instrument tables sized by Bmlo
' and Bmao, per-option slots sized by EOmex, evaluation-day slots sized by EBwx, and S-prefixed
' arrays with the same shapes as the E-prefixed ones. Every bound comes from constants declared in
' the main Glvar part (Bmz, Bmlo, Bmao, EOmex, EBwx, EExDx, Histpe), so changing one of those
' constants resizes every array built on it at once. Nothing runs here beyond field
' initialisation. Every field is shared by all callers. The import is needed for the StringBuilder
' held in U2HdgB.
Imports System.Text

Partial Module Glvar


    Public TV_16IS As String = "http://options-portal.example/PELLANIA/UPDATE/SWOT/VTBV_Update.exe"

    Public TV_15S As String = "http://options-portal.example/PELLANIA/UPDATE/VDMINFOBV.txt"
    Public TV_15T As String = "http://options-portal.example/PELLANIA/UPDATE/VDMWIINFO.txt"

    Public TV_25aS As String = "http://options-portal.example/PELLANIA/VDSYST/Meldungen.txt"
    Public TV_26S As String = "http://options-portal.example/PELLANIA/VDSYST/DelLizenz.txt"
    Public TV_17S As String = "http://options-portal.example/PELLANIA/HELP/"

    ''' <summary>
    ''' Ends with an open query parameter, so the value is appended directly to this string.
    ''' </summary>
    Public TV_BAldtS As String = "http://options-portal.example/cgixbin/abocc.php?eingabe="
    Public TV_OlDat As String = "http://www.options-portal.example/CBOE/AktDatum.php"


    ' CYRIVO
    Public BSBSCi As String = "https://www.partner-shop.example/portal/login.aspx"

    Public BSBGB1 As String = "https://www.partner-shop.example/portal/Produkt_data.aspx"


    Public Bgrold As String = ""
    Public hdtsold As String = ""
    Public ISINold As String = ""

    Public EeaOTold As Char = ControlChars.NullChar
    '
    ' Memory Felder  Marktwerte
    '
    Public BMrktAg As String = ""
    Public BMrktSp As String = ""


    ''' <summary>
    ''' Bmz is 100, so both arrays have 101 slots (0 to 100) and share the same bounds: Single in
    ''' BZins, Integer in BZLfz.
    ''' </summary>
    Public BZins(Bmz) As Single
    Public BZLfz(Bmz) As Integer
    Public Bmiter As Integer = 50

    ' --------------------------- Boerse dekl ----------------------------------------
    Public BAiBi As Char = "A"c
    ''' <summary>
    ''' Each per-instrument array has Bmlo + 1 = 61 slots (0 to 60). String elements start as
    ''' Nothing and numeric ones as 0.
    ''' </summary>
    Public BODtlbl(Bmlo) As String
    Public BOLD(Bmlo) As Integer
    Public BVD(Bmlo) As Integer
    Public BVU(Bmlo) As Integer
    Public BOSymb(Bmlo) As String
    Public BOISIN(Bmlo) As String
    Public Bz(Bmlo) As Single
    Public BSA(Bmlo) As Single
    Public BOMinPrv(Bmlo) As Single
    Public Bhz(Bmlo) As Integer
    Public BLt(Bmlo) As Integer
    ''' <summary>
    ''' Two-dimensional, Bmlo by Bmao: 61 × 1001 = 61,061 elements, about 244 KB for each Single
    ''' array. Together with the other five Single tables, Boz and the two String tables below,
    ''' raising Bmao or Bmlo grows memory quickly.
    ''' </summary>
    Public Bst(Bmlo, Bmao) As Single
    Public BCP(Bmlo, Bmao) As Single
    Public BPP(Bmlo, Bmao) As Single
    Public BIVC(Bmlo, Bmao) As Single
    Public BIVP(Bmlo, Bmao) As Single
    Public BID(Bmlo, Bmao) As Single

    Public Boz(Bmlo, Bmao) As Integer
    ''' <summary>
    ''' These String tables hold one reference per cell, all Nothing until assigned, so reading an
    ''' unfilled cell yields Nothing rather than an empty string.
    ''' </summary>
    Public BCId(Bmlo, Bmao) As String
    Public BPId(Bmlo, Bmao) As String


    ''' <summary>
    ''' A second block of per-instrument arrays with the same 61-slot bounds as the block above.
    ''' </summary>
    Public BFDtlbl(Bmlo) As String
    Public BFLD(Bmlo) As Integer
    Public BFVD(Bmlo) As Integer
    Public BFVU(Bmlo) As Integer
    Public BFSymb(Bmlo) As String
    Public BFISIN(Bmlo) As String
    Public BFZ(Bmlo) As Single
    Public BFBgl(Bmlo) As Single

    Public BF(Bmlo) As Single
    Public BFMinPrv(Bmlo) As Single

    Public Baz(Bmlo) As Integer
    Public BFLt(Bmlo) As Integer
    ' Dividendendaten
    Public BFEndzg As Integer = -1
    Public BDi(Bmlo) As Single
    Public BDt(Bmlo) As Integer
    Public Bdz(Bmlo) As Integer
    ''' <summary>
    ''' Fixed bounds that don't depend on any constant: 11 slots in BovDivA and 6 in BovDivAG.
    ''' </summary>
    Public BovDivA(10) As Single
    Public BovDivAG(5) As Single
    Public GrSmARef As Integer = 0
    Public AuswAref As Integer = 0
    Public EkOa As Char = "o"c
    Public EDVstrtg As String = "ident"
    Public EGTransform As String = "Ti"
    Public EGTransfstk As String = "STi"
    Public ENsyn As Char = "i"c
    Public DynTgpkFl As Char = "i"c
    Public EeaOT As Char = "A"c
    Public EeaOTvh As Char = "A"c
    ''' <summary>
    ''' EOmex is 17, so each per-option array has 18 slots (0 to 17). Char elements start as the
    ''' null character, not a space or a letter.
    ''' </summary>
    Public EOAIM(EOmex) As Char
    Public EOAIMR As Single = 2

    Public EDivG As Single
    Public EDivV As Single
    Public EDivBov As Single
    Public EVortrBov As Single
    Public EDivVorteil As Single
    Public EDivVorteilB As Single
    Public EDivVorteilF As Single


    ''' <summary>
    ''' EExDx is 60, so both arrays have 61 slots with identical bounds, one Integer and one Single
    ''' per entry.
    ''' </summary>
    Public EExDD(EExDx) As Integer
    Public EExD(EExDx) As Single


    Public ETra(EOmex) As Char
    Public EObs(EOmex) As Char ' Observer alle Daten im Einzelfall abfragen
    Public EOPC(EOmex) As Char
    Public EOHdt(EOmex) As Integer
    Public EKU(EOmex) As Single
    Public EVT(EOmex) As Integer
    Public EVTM(EOmex) As Integer
    Public ESt(EOmex) As Single
    Public EPr(EOmex) As Single

    Public EKA(EOmex) As Integer
    Public ESH(EOmex) As Single

    Public ELz(EOmex) As Integer
    Public EIV(EOmex) As Single
    Public EIVM(EOmex) As Single
    Public EZins(EOmex) As Single


    Public EDelta(EOmex) As Single
    Public EGamma(EOmex) As Single
    Public EVega(EOmex) As Single
    Public ETheta(EOmex) As Single
    Public EOdiv(EOmex) As Single

    Public EODtlbl(EOmex) As String
    Public EIdCtr(EOmex) As String


    ''' <summary>
    ''' EBwx is 3, so each evaluation-day array holds 4 slots (0 to 3).
    ''' </summary>
    Public EBTra(EBwx) As Char
    Public EBbs(EBwx) As Char
    Public EBHdt(EBwx) As Integer
    Public EBVT(EBwx) As Integer
    Public EBKU(EBwx) As Single
    Public EBBglg(EBwx) As Single
    Public EBKA(EBwx) As Integer
    Public EBSH(EBwx) As Single
    Public EBLz(EBwx) As Integer
    Public EBzins(EBwx) As Single
    Public EBwDelta(EBwx) As Single
    Public EBTyp(EBwx) As Char
    Public EBBzvh(EBwx) As Single
    Public EBBzvhAe(EBwx) As Integer
    Public EUFDtlbl(EBwx) As String


    Public ECoc As Single
    ''' <summary>
    ''' Declared with EOmex - 2, so its bounds are 0 to 15 (16 slots), two fewer than the per-option
    ''' arrays. An index that is valid there can be out of range here.
    ''' </summary>
    Public ECoBw(EOmex - 2) As Single
    Public ECtBwAEt As Single
    ''' <summary>
    ''' The only field in this group with a non-zero start value.
    ''' </summary>
    Public ECtBwAEZi As Single = 1
    Public EAPosi As Integer
    Public EADatum As Integer
    Public EAusuebg As Integer
    Public EAuserlb As Integer

    Public EwritesSa As Char = "i"c
    Public EGO(EOmex) As Integer
    Public EGB(EBwx) As Integer

    Public Estepsyn As Char = "l"c
    Public Estepdn As Char = "l"c
    Public Estepup As Char = "l"c
    Public Estepr As Char = "l"c

    Public Estepschritt As Single
    Public Estepdifferenz As Single
    Public Estepst(EOmex) As Single
    Public EstepPa(EOmex) As Integer
    Public EstepBPa(EBwx) As Integer
    Public EstepBBv(EBwx) As Single
    Public EstepPaz As Integer
    Public EstepKf As Integer = 1
    Public EstepKfm As Integer = 1

    Public EDVerf(EOmex) As Integer
    Public EDStk(EOmex) As Integer

    Public ESeSe As Char = "i"c
    Public ESeDivid As Single
    Public ESeDiTrm As Integer
    Public ESeDivAz As Integer
    Public ESeCDivid As Single
    Public ESeCDiTrm As Integer
    Public ESeCDivAz As Integer

    ''' <summary>
    ''' Indices 0 to 12 give 13 slots each, independent of EOmex.
    ''' </summary>
    Public ESeDiv7(12) As Single
    Public ESeCDiv7(12) As Single
    Public ESeDivT7(12) As Integer
    Public ESeCDivT7(12) As Integer
    ' Secure hoechste Aktien Aktienkurse
    Public EseHSt(EOmex) As Single
    Public EseHPr(EOmex) As Single
    Public EseLSt(EOmex) As Single
    Public EseLPr(EOmex) As Single

    ''' <summary>
    ''' Histpe is 200 and the bound is Histpe + 1, so Histp and Histpo have 202 slots (0 to 201).
    ''' Histpo holds 64-bit Long values.
    ''' </summary>
    Public Histp(Histpe + 1) As String
    Public Histpo(Histpe + 1) As Long
    ''' <summary>
    ''' Both counters start at -1, one below the first index.
    ''' </summary>
    Public Histpz As Integer = -1

    Public Histpze As Integer = -1
    Public HelpEnt As Char = "H"c
    Public OrdmFl As Char = "i"c
    Public AdvmFl As Char = "i"c

    '------------------------------------------------------------------
    ' Smile
    '------------------------------------------------------------------
    Public ESmStA(EOmex, Bmao) As Single
    Public ESmStB(EOmex, Bmao) As Single
    Public ESmStC(EOmex, Bmao) As Single
    Public ESmStD(EOmex, Bmao) As Single
    Public ESmIVA(EOmex, Bmao) As Single
    Public ESmIVB(EOmex, Bmao) As Single
    Public ESmIVC(EOmex, Bmao) As Single
    Public ESmIVD(EOmex, Bmao) As Single
    Public ESmPrA(EOmex, Bmao) As Single
    Public ESmPrB(EOmex, Bmao) As Single
    Public ESmPrC(EOmex, Bmao) As Single

    Public ESmIVAg(EOmex, Bmao) As Single
    Public ESmIVBg(EOmex, Bmao) As Single
    Public ESmIVBh(EOmex, Bmao) As Single
    Public ESmDiv(EOmex, Bmao) As Single
    Public ESmSAX(EOmex, Bmao) As Single
    Public ESmSBX(EOmex, Bmao) As Single
    Public ESmSCX(EOmex, Bmao) As Single
    Public ESmSAY(EOmex, Bmao) As Single
    Public ESmSBY(EOmex, Bmao) As Single
    Public ESmSCY(EOmex, Bmao) As Single


    ''' <summary>
    ''' Per-option Single arrays with 18 slots, all 0 until set.
    ''' </summary>
    Public EsmZiTA(EOmex) As Single
    Public ESmZiTBC(EOmex) As Single
    Public ESmBr As Char = "C"c
    Public EsmATNIVnZiB(EOmex) As Single
    Public EsmATNIVnZiC(EOmex) As Single
    Public ESmatmTA(EOmex) As Single
    Public ESmatmTB(EOmex) As Single
    Public ESmatmTC(EOmex) As Single

    Public ESmpkIV As Single
    Public ESmplIV As Single
    Public ESmBCko As Char = "A"c
    Public EsmMMF As Char = "i"c
    Public EsmHlpeai As Char = "i"c

    Public ESmTgIVPr As Char = "I"c
    ''' <summary>
    ''' Per-option Char array whose slots start as the null character, while the scalar Char
    ''' settings around it start with letters.
    ''' </summary>
    Public Esmasm(EOmex) As Char
    Public ESmVT As Char = "V"c
    Public ESmabPr As Char = "a"c
    Public ESmSKE As Char = "a"c
    Public ESm1F3F As Char = "3"c
    Public ESmDA As Char = "a"c
    Public ESmDB As Char = "a"c
    Public ESmDC As Char = "a"c
    Public ESmSaz As Char = "i"c
    Public ESm3D As Char = "i"c
    Public ESmFk As Char = "i"c
    Public ESmDaz As Char = "i"c
    Public ESmAmOTM As Char = "i"c
    Public ESmKS As Char = "i"c
    Public ESmKsM As Char = "i"c
    Public EsmWWa As Char = "i"c
    '------------------------------------------------------------------

    '--- Copy NVx ---------------CopyNVx----------------------------------------------------------
    Public EOBSVd1 As Single ' Datum von Max D1(lgdt)
    Public EOBSVNd1 As Single ' obs_IVD1
    Public EOBSVd2 As Single ' Datum von Max D2(lgdt)
    Public EOBSVNd2 As Single ' obs_IVD2


    ''' <summary>
    ''' The S-prefixed fields from here declare the same element types and bounds (EBwx, EExDx,
    ''' EOmex) as their E-prefixed counterparts, so index i names the same slot in both sets.
    ''' Resizing one set without the other breaks that correspondence.
    ''' </summary>
    Public SBBzvh(EBwx) As Single

    Public SExDD(EExDx) As Integer
    Public SExD(EExDx) As Single


    Public STra(EOmex) As Char
    Public SObs(EOmex) As Char ' Observer alle Daten im Einzelfall abfragen
    Public SOPC(EOmex) As Char
    Public SOHdt(EOmex) As Integer
    Public SKU(EOmex) As Single
    Public SVT(EOmex) As Integer
    Public SSt(EOmex) As Single
    Public SPr(EOmex) As Single
    Public SKA(EOmex) As Integer
    Public SSH(EOmex) As Single
    Public SLz(EOmex) As Integer
    Public SIV(EOmex) As Single
    Public SZins(EOmex) As Single


    Public SDelta(EOmex) As Single
    Public SGamma(EOmex) As Single
    Public SVega(EOmex) As Single
    Public STheta(EOmex) As Single
    Public SOdiv(EOmex) As Single
    Public SiPr(EOmex) As Integer

    ' Grafikdaten
    Public GP9BFlGr As Char = "i"c
    Public GP9FlMoHi As Char = "M"c
    Public GP9MCBGr As Single
    Public GP9HCBGr As Single
    Public GP9BFlWb As Char = "i"c
    Public GP9LFlWb As Char = "M"c

    Public GP9BFlVAR As Char = "i"c
    Public GP9BMVAR As Single
    Public GP9BVVAR As Single
    Public GP9BMVARg As Single
    Public GP9BVVARg As Single
    Public GP9BMVARn As Single
    Public GP9BVVARn As Single
    Public GP9BMVARgn As Single
    Public GP9BVVARgn As Single
    Public GP9BCVAR As Single = 95.4499
    Public GP9BphVAR As Char = "h"c
    Public GP9BtxVAR As String = ""

    Public HdgDlt As Single
    Public DtHdgalt As Integer
    Public HdgUks As Single
    Public HdgSum As Single
    Public HdgBrcht As String = ""
    ''' <summary>
    ''' One StringBuilder instance shared by all callers. Text appended to it accumulates across
    ''' uses until it is cleared or replaced.
    ''' </summary>
    Public U2HdgB As New StringBuilder("")
    Public Hdgph As Char = "p"c

    ''' <summary>
    ''' Starts at -1 rather than the default 0.
    ''' </summary>
    Public SSmFk As Single = -1
    Public SBTra(EBwx) As Char
    Public SBbs(EBwx) As Char
    Public SBTyp(EBwx) As Char
    Public SBHdt(EBwx) As Integer
    Public SBVT(EBwx) As Integer
    Public SBKU(EBwx) As Single
    Public SBKA(EBwx) As Integer
    Public SBSH(EBwx) As Single
    Public SBLz(EBwx) As Integer
    Public SBzins(EBwx) As Single
    Public SBwDelta(EBwx) As Single
    ''' <summary>
    ''' SGO and SGB share the bounds of EGO and EGB: 18 and 4 slots.
    ''' </summary>
    Public SGO(EOmex) As Integer
    Public SGB(EBwx) As Integer

End Module
