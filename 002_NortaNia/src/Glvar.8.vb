Partial Module Glvar
    '-------------------------------------------------------------------------------------------------------------
    ' Verkehr mit den HTTP Servern
    '-------------------------------------------------------------------------------------------------------------
    Public freadx As System.Net.WebClient = New System.Net.WebClient


    ' Steuerung der Webaktionen
    Public wrtdld As Char = "s"c

    ' Kriterium für die Dateiübertragung
    Public bytesIn As Long = 0
    ''' <summary>
    ''' Starts at -1, unequal to bytesIn, so the two differ before any bytes are counted.
    ''' </summary>
    Public bytesInalt As Long = -1
    ''' <summary>
    ''' Integer tops out at 2,147,483,647, while bytesIn is a Long. A count above that limit
    ''' cannot be held here.
    ''' </summary>
    Public totalbytes As Integer = 0

    '================================================================================================
    '    Generelles
    '
    ' File Schleusenparameter für Erweiterungen 
    Public ignor As Char = "i"c
    ''' <summary>
    ''' These start as empty strings and inEHdt as 0, so reading them before they are filled gives
    ''' empty text rather than Nothing.
    ''' </summary>
    Public inEBrse As String = ""
    Public inEMarkt As String = ""
    Public inEISIN As String = ""
    Public inEHdt As Integer = 0

    ''' <summary>
    ''' NullChar differs from every letter used by the Char flags in this module.
    ''' </summary>
    Public inEeaOT As Char = ControlChars.NullChar
    Public GrupUmsti As Integer = 0
    Public Togi As Char = "i"c

    '=============================================================================================
    Public Sc1F As Char = "i"c
    Public Sc2F As Char = "i"c
    Public Sc3F As Char = "i"c
    ''' <summary>
    ''' Sc1D and Sc3D have no Sc2D beside them, though all three Sc flags exist.
    ''' </summary>
    Public Sc1D As Single = 0.0
    Public Sc3D As Single = 0.0
    Public stsv As Integer = 0
    Public Pjdalt As Integer = 0
    Public Arlfztst As Integer = 0
    ' Spiegeln des aktuellen days der Detailanzeige, wenn datum geändert wird
    '============================================================================================
    Public Dtmalt As Integer = 0
    Public Dtmsalt As String = ""
    Public Gzis As String = ""
    Public GZinsalt As String = ""
    Public GrRTz As Integer = 0
    ''' <summary>
    ''' abzx and abzy start at -11 and -28, while the other Integers in this file start at 0 or -1.
    ''' </summary>
    Public abzx As Integer = -11
    Public abzy As Integer = -28

    '=================================================================================================
    Public ZtPaketG(26) As String
    Public ZtPaketH(26) As String
    Public ZtAPIFlag As Char = "i"c
    Public ZtUDiffer As Single = 0
    Public ZtAbglg As Single = 0
    '=========================================================================================================
    ' SWING
    '==================================================================================================
    Public AswPl As String = ""
    '-----------CBailouth--------------------------------------------------------------------------------------------
    Public XH0St As Integer = 0
    Public XH0Nd As Integer = 0
    Public XH0LuDIX As Integer = 0
    Public XH0lgDIx As Integer = 0
    ''' <summary>
    ''' -1 lies below index 0, so it cannot be taken for a real entry until an index is stored.
    ''' </summary>
    Public XH0eIx As Integer = -1 ' Zeiger auf topodat zum Basiswert
    Public XH0TrBg As Integer = 0
    Public XH0Brse As String = ""
    Public XH0ISIN As String = ""
    Public XH0Bghdt As Integer = 0

    ''' <summary>
    ''' YH0IPCf starts at 1.0, the only Single in this file not starting at 0.
    ''' </summary>
    Public YH0IPCf As Single = 1.0

    Public AuswRefr As Char = "i"c
    '=======================================================
    ' ---------------- Merker für Buchungstransaktionen
    Public dChBCLB As Char = "L"c
    Public dChBFk As Char = "i"c
    Public dChBDt As Char = "i"c
    Public dChBEl As Char = "i"c
    '============================================================================================================
    ' Auswertegröße Verlustprospekt
    Public AwP1BFlVtg As Char = "i"c

    ''' <summary>
    ''' AwP1BFlIPr likewise starts upper-case, unlike the AwP1 flags around it.
    ''' </summary>
    Public AwP1BFlIPr As Char = "I"c
    Public AwP1CFlCps As Char = "a"c
    Public AwP1BFlT As Char = "i"c

    ' Zeiger für Tage 1 - optionspositionen aktiv
    Public AwP1BFla As Char = "i"c
    ' Selektion stillgelegt einschalten
    Public AwP1BFll As Char = "i"c

    ''' <summary>
    ''' Every flag from Drcthlp to AuswEinst starts at "n"c, while most earlier flags in this file
    ''' start at "i"c. A test written for one group's starting letter does not fit the other.
    ''' </summary>
    Public Drcthlp As Char = "n"c
    Public Helpaktiv As Char = "n"c
    Public Straktiv As Char = "n"c
    Public GSentwFl As Char = "n"c
    Public Registraktiv As Char = "n"c
    Public Downlaktiv As Char = "n"c
    Public Vdmsite As Char = "n"c
    Public PellaniaInfo As Char = "n"c

    Public Updateaktiv As Char = "n"c
    Public Sndrngb As Char = "n"c

    Public Vlnstlng As Char = "n"c
    Public Frm4Aan As Char = "n"c
    Public Frm4Ban As Char = "n"c
    Public Frm9an As Char = "n"c
    Public Frm2an As Char = "n"c

    Public Frm3an As Char = "n"c
    Public FrmMBn As Char = "n"c
    Public Frm8an As Char = "n"c
    Public Frm6an As Char = "n"c
    Public FrmDBan As Char = "n"c
    Public COMBOFl As Char = "n"c
    Public Smmdlng As Char = "n"c
    Public FrmFSIAnalyse As Char = "n"c

    Public StrAusw As Char = "n"c
    Public AuswEinst As Char = "n"c
    '============================================================================================================
    '       Letzte Positionen
    ' Position Backtestform
    Public XHFStart As Integer = 0
    Public YHFStart As Integer = 0

    ''' <summary>
    ''' Each window keeps an Az field with X and Y, and BacktestForm, DirectHelp, Form10, Form7a,
    ''' GSentw and FrmDB also keep W and H. All start at 0, so a width or height read before one is
    ''' stored is 0.
    ''' </summary>
    Public BacktestformAz As Integer = 0
    Public XBacktestForm As Integer = 0
    Public YBacktestForm As Integer = 0
    Public WBacktestForm As Integer = 0
    Public HBacktestForm As Integer = 0
    '
    Public DirectHelpAz As Integer = 0
    Public XDirectHelp As Integer = 0
    Public YDirectHelp As Integer = 0
    Public WDirectHelp As Integer = 0
    Public HDirectHelp As Integer = 0
    '
    Public Form1Az As Integer = 0
    Public XForm1 As Integer = 0
    Public YForm1 As Integer = 0
    '
    Public Form10Az As Integer = 0
    Public XForm10 As Integer = 0
    Public YForm10 As Integer = 0
    Public WForm10 As Integer = 0
    Public HForm10 As Integer = 0
    '
    Public Form6Az As Integer = 0
    Public XForm6 As Integer = 0
    Public YForm6 As Integer = 0
    Public Form7aAz As Integer = 0
    Public XForm7a As Integer = 0
    Public YForm7a As Integer = 0
    Public WForm7a As Integer = 0
    Public HForm7a As Integer = 0

    Public FSIAnalyseAz As Integer = 0
    Public XFSIAnalyse As Integer = 0
    Public YFSIAnalyse As Integer = 0

    Public GSentwAz As Integer = 0
    Public XGSentw As Integer = 0
    Public YGSentw As Integer = 0
    Public WGSentw As Integer = 0
    Public HGSentw As Integer = 0

    Public SmdstAz As Integer = 0
    Public XSmdst As Integer = 0
    Public YSmdst As Integer = 0
    '
    Public StepMsgAz As Integer = 0
    Public XStepMsg As Integer = 0
    Public YStepMsg As Integer = 0


    ''' <summary>
    ''' FrmDB's group is the last and has all five fields; X and Y read 0 until a position is
    ''' stored.
    ''' </summary>
    Public FrmDBAz As Integer = 0
    Public XFrmDB As Integer = 0
    Public YFrmDB As Integer = 0
    Public WFrmDB As Integer = 0
    Public HFrmDB As Integer = 0
End Module
