' Declares shared web addresses, a local folder path, a five-entry name list, a text buffer and
' session state as module fields with no logic. The addresses are mutable fields rather than
' constants, so code elsewhere can repoint them.
Partial Module Glvar
    '====================================================================================
    ' Parameterdeklaration für den InternetVerkehr
    '====================================================================================
    Public TV_PVerl As String = "http://www.options-portal.example/cgixbin/PVerl.php"
    ''' <summary>
    ''' Ends with a backslash, so a file name can be appended directly to form a full path.
    ''' </summary>
    Public VLG As String = "C:\PELLANIA\BOERSEN\"
    ''' <summary>
    ''' Array literal with five entries, indices 0 to 4.
    ''' </summary>
    Public ABOF() As String = {"ABO1", "ABO2", "ABO3", "ABO4", "ABOn"}

    Public ZielSF As String = "http://www.options-portal.example"
    Public IUAdr As String = "http://options-portal.example/PELLANIA/STRATEGIEN_DEMO/DIR_STRATEGIEN_DEMO.php"
    Public IVAdr As String = "http://options-portal.example/PELLANIA/STRATEGIEN_DEMO/"
    '=============================================================================================
    Public SAbruf As String = "i"
    ' Sinfotext immer aktuell
    Public SInfotext As String = ""

    ' Bereich Internetaktivierung
    Public Tplsch As Integer = 0
    ''' <summary>
    ''' Bound 10 gives 11 slots, all Nothing until filled.
    ''' </summary>
    Public F12KorrS(10) As String

    ' Use Cookie for http request
    Public SessionCookie As String = ""

    '=============================================================================================
End Module
