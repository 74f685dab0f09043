' Declares account, registration and update settings as shared module fields, plus a structure of
' twelve String fields and a 12-slot array of it. Each Daboe Integer field is paired by name with
' a Const of the same name and a c suffix, and nothing here assigns them. Fields without
' initializers start at 0, Nothing or the null character.
Partial Module Glvar
    Public RegistrierungsErgebnis As Char = "n"c
    '
    '-----------------------Account-------------------------------
    '
    Public RegAnz1 As Integer
    Public RegAnz2 As Integer
    Public RegAnz3 As Integer
    Public RegAnz4 As Integer
    Public RegAnz5 As Integer
    Public RegAnz6 As Integer
    ''' <summary>
    ''' These Strings have no initializer and start as Nothing, not an empty string. Calling an
    ''' instance method on one before it is assigned throws NullReferenceException.
    ''' </summary>
    Public RegKNr As String
    Public RegFPNr As String
    Public FPlvgt As String
    Public RegAbfs As Integer
    Public Const RegDatc As Integer = -968975580
    Public RegKfA As Char
    ''' <summary>
    ''' Byte fields hold only 0 to 255. Assigning a larger Integer raises OverflowException under
    ''' VB's default checked conversion.
    ''' </summary>
    Public RegZM As Byte
    Public RegRC As Byte

    Public RegaDatum As Integer
    Public RegaDatum2 As Integer
    Public CopyBegDat As Integer
    Public Daboe1 As Integer
    Public Const Daboe1c As Integer = -493903507
    Public Daboe2 As Integer
    Public Const Daboe2c As Integer = 1557457011
    Public Daboe3 As Integer
    Public Const Daboe3c As Integer = -1150401078
    Public Daboe4 As Integer
    Public Const Daboe4c As Integer = 365552455
    Public Daboe5 As Integer
    Public Const Daboe5c As Integer = -1161457939
    Public Daboe6 As Integer
    Public Const Daboe6c As Integer = -279666045
    Public Daboe7 As Integer
    Public Const Daboe7c As Integer = -1836332833
    Public Daboe8 As Integer
    Public Const Daboe8c As Integer = 1993161310
    Public Daboe9 As Integer
    Public Const Daboe9c As Integer = 1425452193
    Public Daboe10 As Integer
    Public Const Daboe10c As Integer = -763075269
    Public AAzs As Single


    Public Regauf1 As Integer = 1039760562
    Public Regauf4 As Integer = -1522471605
    Public Regabz As Integer = 135428
    Public RegAbDm As Integer = -433545947
    ' Datum ab dem Demo beginnt
    Public DemoDt As Integer = 0

    Public RegOM As Byte
    Public RCDldURL1 As String

    ' Update Internet
    Public UpdSW As String = "i"
    Public UpdHP As String = "i"
    Public UpdRST As String = "i"
    ''' <summary>
    ''' The only Boolean among the update settings; the others are one-letter Strings.
    ''' </summary>
    Public Updvbi As Boolean = True


    ' Username,Passwd,Address,Filename für Upload nach F12
    Structure F12UP
        ''' <summary>
        ''' Dim inside a Structure makes each field Public. Because F12UP is a value type, each
        ''' array slot holds its own twelve strings, all Nothing until set.
        ''' </summary>
        Dim AR As String
        Dim UN As String
        Dim PW As String
        Dim AD As String
        Dim EE As String
        Dim LE As String
        Dim SL As String
        Dim LM As String
        Dim SM As String
        Dim XM As String
        Dim KMG As String
        Dim OHLC As String
    End Structure

    ''' <summary>
    ''' Bound 11 gives 12 slots, 0 to 11.
    ''' </summary>
    Public F12UPF(11) As F12UP
End Module
