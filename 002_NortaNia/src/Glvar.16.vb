' Adds a single shared Char field to Glvar, starting as 'a'.
Partial Module Glvar
    Public Sht As Char = "a"c
End Module
