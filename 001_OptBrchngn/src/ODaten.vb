''' <summary>
''' Holds one option record as a value type of public fields: String text, Char flags, Int32 whole
''' numbers and Single values, where a new instance starts with zeros, Nothing strings and Nothing
''' arrays.
''' </summary>
Public Structure ODaten

    Public ODtlbl As String
    Public EB1 As Char
    Public EB2 As Char
    Public Boerse As String
    Public hdt As Int32
    Public Markt As String
    Public ISIN As String
    ''' <summary>
    ''' DDiv and BDiv have no bounds, so they must be assigned or sized with ReDim before indexing,
    ''' and copying the structure copies only their references.
    ''' </summary>
    Public DDiv() As Int32
    Public BDiv() As Single
    Public IDiv As Single
    Public FDiv As Single
    Public Divfrq As Int32
    Public ATbDz As Int32
    Public Ulo As Single
    Public Ulh As Single
    Public Ull As Single
    Public Ulc As Single
    Public UBgl As Single
    Public nIter As Int32
    Public AiBi As Char
    Public EAOr As Char
    Public PC As Char
    Public Stk As Single
    Public KUl As Single
    Public Pr As Single
    Public Zins As Single
    Public Coc As Single
    Public IV As Single
    Public Vrf As Int32
    Public VrfM As Int32
    Public VrfU As Int32
    Public Prjd As Int32
    Public Lzt As Int32
    Public BzvhO As Single
    Public bs As Char
    Public Ka As Int32
    Public ges As Single
    Public Gr As Char
    Public Delta As Single
    Public Gamma As Single
    Public Vega As Single
    Public Theta As Single
    Public Rho As Single
    Public EOAIMR As Single
    Public OAITM As Char
    Public OGruppe As Char
    Public PrP As Single

    Public IdCtr As String

    Public Erg As Char

End Structure
