Partial Module Glvar
    '==================================================================================================
    Public VahmT As Integer = 510
    Public Vausl As Single = 4.0
    Public VauslT As Integer = 100

    Public nas As Char = "n"c

    ''' <summary>
    ''' Bound 17 gives 18 entries, the same count as the EOmex arrays. It is written as a
    ''' literal, so it does not follow EOmex.
    ''' </summary>
    Public VFAl(17) As Single
    Public VFWb(17) As Single
    Public VDevh(17) As Single
    Public VDevl(17) As Single

    Public VhistMa As Integer = 30

    Public A1a As Single = 0
    Public A1ao As Single = 0

    Public A1au As Single = 0
    Public A1aou As Single = 0
    Public A2a As Single = 0
    Public A2ao As Single = 0
    Public A2au As Single = 0
    Public A2aou As Single = 0
    Public A3a As Single = 0
    Public A3ao As Single = 0
    Public A3au As Single = 0
    Public A3aou As Single = 0

    '-------------------------- Option Modul Teil B ------------------------
    '=====================================================================================================
    '  CBOEINI    Findet die aktuellen Werte Optionsdaten zu einem Base Symbole
    '  CBOEUBER   macht die Kopfdaten bekannt, Kurse und Amerikanisches Kriterium
    '  CBOELADA1  Datenübertragung nach Start oder Basiswechsel  
    '=====================================================================================================

    Public CBSps As Single ' hier wird die Pseudo Ausübungszeitschätzung in DAY hinterlegt.

    ' Zeiten in der Währung des Underlyings
    Public CBaltStO As String = ""

    ' Zeiten in der Währung des Underlyings
    Public CBaltStB As String = ""
    '
    ' Transaktionen
    ' -----------cbtra-----------
    Public CBTra(EOmex) As Char
    Public CBBTra(EBwx) As Char

    ' Restlaufzeiten zwischen
    Public CBL1 As Integer
    Public CBL2 As Integer
    Public CBL3 As Integer
    Public CBL4 As Integer
    Public CBPC As String = ""

    ''' <summary>
    ''' CMBKV is a String, unlike most of the one-letter flags, which are Char.
    ''' </summary>
    Public CMBKV As String = "K"
    Public CMBGAK As Integer
    Public CMBEzpr As Single
    Public CMBGepr As Single
    Public CMBGeSpes As Single

    Public CMBToSpesen As Single
    Public CMBToPreis As Single
    Public CMBStr As String = ""
    ''' <summary>
    ''' Literal bound 17, as for VFAl, gives 18 entries in each of these arrays.
    ''' </summary>
    Public CGKVh(17) As Char
    Public CGARP(17) As Integer
    Public CGEPr(17) As Single
    Public CGGPr(17) As Single
    Public CGGSp(17) As Single
End Module
