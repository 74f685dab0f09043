' Declares shared state as plain module fields with no logic: scalar settings, six 21-slot Double
' arrays and two arrays of Single-only structures. All members are Public, so every part of the
' program reads and writes one copy, with no guard on order or concurrent access.
Partial Module Glvar
    '------------ Telegrammverarbeitung -------------------------------------

    Public EXAPISim As Integer = 0
    Public EXAPITxt As String = ""
    Public EXAPIkL As Integer = 0
    Public EXAPIVtr As Integer = 0
    Public EXAPIint As Integer = 250
    Public EXAPItimeout As Integer = 20
    ''' <summary>
    ''' Computed once at module initialisation: 20 * 1000 \ 250 = 80 by integer division. Later
    ''' changes to EXAPItimeout or EXAPIint do not update it, and an EXAPIint of 0 would throw
    ''' DivideByZeroException here.
    ''' </summary>
    Public EXAPItoutz As Integer = EXAPItimeout * 1000 \ EXAPIint
    Public EXAPIcountTc As Integer = 0

    '=============================================================================================================
    Public EXAPItext As String = ""
    Public EXAPIMIF As String = "mid"
    Public EXAPIVd As Char = "i"c
    Public EXAPIPrMo As Single = 0.0
    Public EXAPIPrRt As Single = 0.0
    '=============================================================================================================
    Public EXAPIEKo As Single = 0.0
    Public EXAPIVdG As Char = "i"c
    Public EXAPIGU1 As Single = 0.0
    Public EXAPIGU2 As Single = 0.0
    Public EXAPIRTG As Single = 0.0
    Public EXAPIMoRTG As Single = 0.0
    Public EXAPI2Lz As Integer = 0
    '   API Kopierfeld
    Public APIpermanent As Integer = 0


    Public EAPIModus As Char = "i"c

    Public EXout As Double = -100000000000.0
    Public EXini As Double = -90000000000.0
    ''' <summary>
    ''' Bound 20 gives 21 slots, indices 0 to 20, in each of these six arrays.
    ''' </summary>
    Public EXbid(20) As Double
    Public EXask(20) As Double
    Public EXlast(20) As Double
    Public EXhigh(20) As Double
    Public EXlow(20) As Double
    Public EXclose(20) As Double
    Public EXDtngb As Char = "d"c ' Datenangebot (d)emo, Realanschluß v(o)ll
    Public EXAAPIE As Single = 0
    Public EXAAPID As Single = 0
    Public EXAAPIG As Single = 0
    ''' <summary>
    ''' Bound 19 gives 20 slots. Each slot is a structure value whose four Single fields start at 0.
    ''' </summary>
    Public APIOawx(19) As APIOaw
    Structure APIOaw
        Dim OBid As Single
        Dim OAsk As Single


        Dim OUBid As Single
        Dim OUAsk As Single
    End Structure
    Public APIBawx(5) As APIBaw
    Structure APIBaw
        Dim Ubid As Single
        Dim Uask As Single
    End Structure
    Public EXATOGGLE As Char = "g"c
    Public EXADV As Char = "n"c

    Public EAPIBGl As Single = 0


End Module
