' Declares module-wide web address constants, a scaling factor and help and language settings as
' plain fields. The three Boolean flags have no initializer and so start False.
Partial Module Glvar
    ' Pfadvorgaben für Datenabrufe

    Public Const TV_00 As String = "http://www.vendor-site.example/"
    Public DPISkF As Single = 1.0
    Public Const TV_Help As String = "http://options-portal.example/PELLANIA/HELP/lokstrt.html"

    Public Const TV_100 As String = "http://downloads.vendor-host.example/PELLANIA/ADV/advisor.html"
    Public Const TV_101 As String = "http://downloads.vendor-host.example/PELLANIA/ORD/ordermodule.html"
    Public Const TV_102 As String = "http://downloads.vendor-host.example/PELLANIA/API/API_Setup.exe"

    '-------------------------------------------------------------------------------------------------------------
    Public F9Trnzi As String = "'"
    Public F9HlpUst As Char = "a"c
    Public F9ESprI As Integer = 1
    Public F9hlpm As Boolean
    Public F9Akustm As Boolean
    Public F9Dokm As Boolean

    ''' <summary>
    ''' Unlike the Const addresses above, this is a mutable field. Its trailing slash lets a file
    ''' name be appended directly.
    ''' </summary>
    Public VT_Dir As String = "http://options-portal.example/PELLANIA/BOERSEN/"
End Module
