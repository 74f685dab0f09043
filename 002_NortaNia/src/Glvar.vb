' Holds the core shared declarations of Glvar: capacity constants that size arrays across the
' module's parts, fixed-size lookup arrays, display colours, and many scalar and dynamic-array
' fields for market data, positions, charts and smile settings. The import supplies GMrkt, the
' element type of XOTDb. Arrays declared with empty parentheses are Nothing until code allocates
' them with ReDim, so they must be sized before first use. Two all-String structures each have one
' shared instance.
Imports OTDatabaseModuleT


Partial Module Glvar
    Public Const EEEMini As Char = "a"c
    ''' <summary>
    ''' MaB, Mhdt and Mae equal the bounds of Boegr, Bghdt and Bet below. Those arrays use literal
    ''' numbers, though, so changing a constant does not resize them.
    ''' </summary>
    Public Const MaB As Integer = 26
    Public Const Mhdt As Integer = 5001
    Public Const Mae As Integer = 5000
    Public Const ABOKunde As String = "ABOKunde"
    ''' <summary>
    ''' Bound 26 gives 27 slots, 0 to 26.
    ''' </summary>
    Public Boegr(26) As String
    Public Bghdt(5001) As Integer
    ''' <summary>
    ''' Bet and the four Bet arrays after it all have 5001 slots (0 to 5000), each String starting
    ''' as Nothing.
    ''' </summary>
    Public Bet(5000) As String
    Public BetISIN(5000) As String
    Public BetFV(5000) As String
    Public BetUD(5000) As String
    Public BetUS(5000) As String
    ''' <summary>
    ''' FromArgb with three arguments sets alpha to 255, so every colour here is fully opaque. Each
    ''' is a shared field, so reassigning one changes it for all code that reads it afterwards.
    ''' </summary>
    Public Bgc As Color = Color.FromArgb(216, 228, 248)
    Public PVlt As Color = Color.FromArgb(216, 171, 247)
    Public Bgb As Color = Color.FromArgb(236, 248, 255)
    Public Bgw As Color = Color.FromArgb(253, 253, 253)
    Public Vsf As Color = Color.FromArgb(12, 9, 157)
    Public Vbsf As Color = Color.FromArgb(131, 169, 239)
    Public Vfbr As Color = Color.FromArgb(182, 34, 122)
    Public VHrt As Color = Color.FromArgb(255, 141, 141)
    Public VHrt1 As Color = Color.FromArgb(200, 9, 9)
    Public Vdfbr As Color = Color.FromArgb(127, 25, 83)
    Public Vgrn As Color = Color.FromArgb(18, 155, 15)
    Public Vgrd As Color = Color.FromArgb(18, 100, 15)
    Public Vhgn As Color = Color.FromArgb(163, 255, 187)
    Public Vhgb As Color = Color.FromArgb(255, 250, 191)
    Public VWbl As Color = Color.FromArgb(0, 103, 241)
    Public Vswz As Color = Color.FromArgb(0, 0, 0)
    Public Vsap As Color = Color.FromArgb(219, 94, 66)
    Public VHgFas As Color = Color.FromArgb(242, 248, 255)
    Public IVbf As String
    Public EgnPfd As String
    Public Installationsflag As Char = "i"c


    '           -------------------
    '-----------Gesamtstruktur
    '           -------------------
    Public XOTDb() As GMrkt
    Public AkDt As String
    Public AkDtI As Integer
    Public SmGrTStr As Single
    Public SmGrHStr As Single
    ''' <summary>
    ''' These dynamic arrays also start as Nothing. The declarations don't tie their lengths
    ''' together, so any code that walks them in step must size them alike.
    ''' </summary>
    Public XDt() As Integer
    Public XH0Dt() As Date
    Public XH0Wtg() As Byte
    Public XH0() As Byte



    ''' <summary>
    ''' Dynamic Single arrays that start as Nothing, like the X arrays above.
    ''' </summary>
    Public YH0G() As Single
    Public YH0Op() As Single
    Public YH0Hi() As Single
    Public YH0Lo() As Single
    Public YH0Cl() As Single
    Public YH0Bg() As Single
    Public YH0IA() As Single
    Public YH0IB() As Single
    Public YH0Id() As Single
    ''' <summary>
    ''' Scalars among the YH0 arrays: YH0OpA and YH0OpB are Integers, each beside a Single with an O
    ''' suffix, and all start at 0.
    ''' </summary>
    Public YH0OpA As Integer
    Public YH0OpAO As Single
    Public YH0OpB As Integer
    Public YH0OpBO As Single
    Public YH0GOG() As Single
    Public YH0GUG() As Single
    Public YH0VOG() As Single
    Public YH0VUG() As Single
    Public YH0MGG() As Single
    Public YH0MVG() As Single

    Public YH0PEs() As Integer
    'TCDAY
    Public RBGTCDAY As Integer


    'bestimmen der Farbgruppen und der Schrittweiten
    Public CBRL1 As Integer
    Public CBRL2 As Integer
    Public CBRL3 As Integer
    Public CBRL4 As Integer
    Public CMBAnz As Integer

    Public CGARPS As Integer
    Public CGGPrS As Single
    Public CGGSPS As Single
    ' ---------------------------------------------
    ' Anzahl verfügbarer Örter
    Public AnzOTs As Integer


    ' ----------------------------------------------------
    Public BStzg As Integer
    Public BEnzg As Integer
    ''' <summary>
    ''' Sizes BZins and BZLfz to 101 slots. All Partial Module parts form one type, so the constant
    ''' is visible in each of them.
    ''' </summary>
    Public Const Bmz As Integer = 100


    Public BSymbol As String
    Public BISIN As String
    Public BDatum As Integer
    Public BOpen As Single
    Public BHigh As Single
    Public BLow As Single
    Public BClose As Single
    Public BBgndlg As Single
    Public BDtlbl As String
    Public BUlBrse As String
    Public BUr1 As Char
    Public BUr2 As Char
    Public BzvO As Single
    Public BzvF As Single
    Public BTex As Integer
    Public FTDiv As Single
    Public BWKN As String
    Public BCurr As String
    Public BAdBlg As String
    Public Bsplf As Single
    Public Bsgmnt As String ' Klasse Aktien oder Style Indizes
    Public Bfrag As String
    Public BVred As String
    Public BVol As Single
    ''' <summary>
    ''' Integer and Single fields like these start at 0 until assigned.
    ''' </summary>
    Public BNDTDa As Integer
    Public BNDDA As Single

    ' Historische Daten

    Public BOpenH As Single
    Public BHighH As Single
    Public BLowH As Single


    ''' <summary>
    ''' Bmao (1000) sets the second dimension of the large B tables and the smile tables, and Bmlo
    ''' (60) the first dimension of the B tables. Raising Bmao by 1 adds 61 cells to each B table
    ''' and 18 to each smile table.
    ''' </summary>
    Public Const Bmao As Integer = 1000
    Public Const Bmlo As Integer = 60

    Public Const Bmlf As Integer = 60
    Public Const Bmlvf As Integer = 30

    Public BDifrq As Integer

    Public BovVgDiv As Single ' zurechnen zum RT Preis bei Ex_ dividend stocks
    Public BovVgDivT As String
    ' Historische Tageswerte
    Public Const Bmd As Integer = 60


    ''' <summary>
    ''' Used as an upper bound, so EExD, EExDD, SExD and SExDD have 61 slots each.
    ''' </summary>
    Public Const EExDx As Integer = 60 ' Maximale Anzahl Ex_dividend Daten

    ''' <summary>
    ''' Used as an upper bound, so per-option arrays have EOmex + 1 = 18 slots, indices 0 to 17.
    ''' </summary>
    Public Const EOmex As Integer = 17 ' Anzahl Optionen gleichzeitig in einem Blatt
    ''' <summary>
    ''' Also an upper bound: evaluation-day arrays have 4 slots, 0 to 3.
    ''' </summary>
    Public Const EBwx As Integer = 3 ' Anzahl Werte Bewertungstage

    ''' <summary>
    ''' Private, so it is visible in every part of Glvar but not outside the module.
    ''' </summary>
    Private Const EGrax As Integer = 5 ' Grafik mit einem Strategie je Blatt
    Public ESVergleich As String
    Public EBrse As String
    Public EHdt As Integer
    Public EMarkt As String
    Public EISIN As String
    Public EFV As String
    Public EBDtlbl As String
    Public EBUr1 As Char
    Public EBUr2 As Char
    Public Ehve As Char
    Public EHV As Single
    Public EHVT As Single
    Public EHVnF As Single
    Public EHVnFT As Single
    Public EVortrag As Single
    Public EIDF As Single
    Public EBzvO As Single
    Public EBzvF As Single
    Public EATbeD As Integer
    Public EDfrq As Integer


    Public EG1KT As Single ' Trigger fuer schon ausgeführt
    Public EG1SH As Single

    Public EG1Delta As Single
    Public EG1Gamma As Single
    Public EG1Vega As Single
    Public EG1Theta As Single

    'Secure Shares
    Public EG2SH As Single
    Public EG2Delta As Single
    ' Hedge
    Public EG3SH As Single
    Public EG3Delta As Single
    Public EG3Gamma As Single
    Public EG3Vega As Single
    Public EG3Theta As Single
    ''' <summary>
    ''' Char fields without an initializer start as the null character.
    ''' </summary>
    Public EGai As Char

    'd Secure Position

    Public ESeObs As Char
    Public ESeCObs As Char
    Public ESeOPC As Char
    Public ESeCOPC As Char

    Public ESeOHdt As Integer
    Public ESeCOHdt As Integer
    Public ESeKU As Single
    Public ESeCKU As Single
    Public ESeVT As Integer
    Public ESeCVT As Integer
    Public ESeSt As Single
    Public ESeCSt As Single
    Public ESePr As Single
    Public ESeCPr As Single
    Public ESeKA As Integer
    Public ESeCKA As Integer
    Public ESelz As Integer
    Public ESeClz As Integer
    Public ESeZinsen As Single
    Public ESeCZinsen As Single
    Public ESebur1 As Char
    Public ESeCbur1 As Char

    Public EseODtlbl As String
    Public EseEODtlbl As String
    Public EseCEODtlbl As String
    Public EseEUDtlbl As String
    Public EseCEUDtlbl As String

    Public EAPIBr As Integer
    Public EAPIMi As Char
    Public EAPIOZl As Char
    ''' <summary>
    ''' Every field is a String, so whatever values fill this record are held as text, and any
    ''' numeric use needs a parse. Dim fields in a Structure are Public.
    ''' </summary>
    Structure APIOS
        Dim VTOZlNr As String
        Dim OTyp As String
        Dim OBpltz As String
        Dim USymb As String
        Dim OSymb As String
        Dim UISIN As String
        Dim Intn1 As String
        Dim IntN2 As String
        Dim IntN3 As String
        Dim PC As String
        Dim EA As String
        Dim OVrf As String
        Dim OLDat As String
        Dim Strike As String
        Dim Wrng As String
        Dim BzvO As String
        Dim buysell As String
        Dim KtrktAnz As String
        Dim MinPrv As String
        Dim FtSyb As String
        Dim FtVrf As String
        Dim FtLDat As String
        Dim FtISIN As String
        Dim FtBzv As String
    End Structure
    ''' <summary>
    ''' The single shared instance. Because APIOS is a value type, assigning APIOSx to another
    ''' variable copies all fields, so edits to the copy do not reach APIOSx.
    ''' </summary>
    Public APIOSx As APIOS

    ''' <summary>
    ''' Same layout rules as APIOS: all fields are Public Strings.
    ''' </summary>
    Structure APIBS
        Dim VTBZlNr As String
        Dim UTyp As String
        Dim UBpltz As String
        Dim USymb As String
        Dim FSymb As String
        Dim UISIN As String
        Dim Intn1 As String
        Dim IntN2 As String
        Dim IntN3 As String
        Dim FVrf As String
        Dim FLDat As String
        Dim Wrng As String
        Dim FtBzv As String
        Dim buysell As String
        Dim KtrktAnz As String
        Dim MinPrv As String
    End Structure
    ''' <summary>
    ''' Shared instance with the same copy semantics as APIOSx.
    ''' </summary>
    Public APIBSx As APIBS

    Public GP9LEi As Integer
    Public GP9EEi As Integer
    Public GP9EVfi As Integer
    Public GP9LVfi As Integer
    Public GP9SSt As Integer
    Public GP9Sysl As Integer

    Public GP9GSt As Integer
    Public GP9GEd As Integer

    Public GP9Gesl As Integer
    Public GP9PD As Integer ' PresentDistance

    Public GP9Rz As Integer

    ' Integrierte Grafikdaten
    Public GeXdu As Single
    Public GeXdo As Single
    Public GeXdSk As Single
    Public GeXgu As Single
    Public GeXgo As Single
    Public GeXgSk As Single

    Public GeXku As Single
    Public GeXko As Single
    Public GeXkSk As Single

    Public GeXu As Single
    Public GeXo As Single
    Public GeXSk As Single
    Public GXdu As Single
    Public GXdo As Single
    Public GXdSk As Single

    Public GeYu As Single
    Public GeYo As Single
    Public GeYSk As Single

    Public GYdu As Single
    Public GYdo As Single
    Public GYdsk As Single

    Public GXUlEnd As Integer
    Public HDUl As Single ' Dauer einer Spalte Wochen, Monate
    Public GrMHegpr As Single
    Public GrHegpr As Single
    Public GrHeGV As Single
    Public GrMHeGV As Single
    Public GrSuaAbw As Single ' Pixel je EUR
    Public GrTxtX As Integer
    Public GrTxtY As Integer
    Public GrSelX As Integer
    Public GrSelY As Integer


    ''' <summary>
    ''' Sizes Histp and Histpo through Histpe + 1.
    ''' </summary>
    Public Const Histpe As Integer = 200


    ''' <summary>
    ''' Smile scalars start at 0 or the null character, unlike the smile settings in the other part,
    ''' which start with letters.
    ''' </summary>
    Public ESmBt As Integer
    Public ESmBtA As Integer
    Public ESmBtB As Integer
    Public ESmBtC As Integer

    Public ESmSlAst As Integer
    Public ESmSlAnd As Integer
    Public ESmSlAT As Integer

    Public ESmskr As Single
    Public ESmslr As Single

    Public ESmpkr As Single
    Public ESmplr As Single

    Public ESm3Mr As Single

    Public EsmWingref As Single

    Public ESmVdA As Single
    Public EsmVdB As Single
    Public EsmVdC As Single

    Public ESmWsud As Integer
    Public ESmRad As Single
    Public ESmSsud As Integer
    Public ESmAnT1 As Integer
    Public ESmSkOT As Integer
    Public ESmSkOV As Integer

    Public ESmSlOT As Integer
    Public ESmSlOV As Integer

    Public ESmZikO As Integer
    Public ESmZilO As Integer

    Public ESmskIV As Single
    Public ESmslIV As Single
    Public ESmW As Single

    Public ESmotm As Char
    Public ESmTgclac As Char
    Public ESmFXW As Single

    Public ESmKsA As Single


    Public EODelta As Single

    '--------------------------------------------------------------------
    Public SBrse As String
    Public SHdt As Integer

    Public SMarkt As String

    Public Shve As Char
    Public SHV As Single
    Public SHVT As Single
    Public SHVnF As Single
    Public SHVnFT As Single
    Public SVortrag As Single
    Public SIDF As Single
    Public SBzvO As Single
    Public SBzvF As Single
    Public SATbeD As Integer
    Public SDfrq As Integer



    Public SG1SH As Single
    Public SG1Delta As Single
    Public SG1Gamma As Single
    Public SG1Vega As Single
    Public SG1Theta As Single
    ''' <summary>
    ''' A String among numeric fields, starting as Nothing.
    ''' </summary>
    Public GammaDivTheta As String
    Public HdgMaxP As Single
    Public HdgMaxL As Single

    'Secure Shares
    Public SG2SH As Single
    Public SG2Delta As Single
    ' Hedge
    Public SG3SH As Single
    Public SG3Delta As Single
    Public SG3Gamma As Single
    Public SG3Vega As Single
    Public SG3Theta As Single
    Public SGai As Char

    ''' <summary>
    ''' An Integer rather than a Boolean, starting at 0.
    ''' </summary>
    Public ABOvorhanden As Integer = 0




End Module
