' Adds a single shared String field to Glvar, starting empty.
Partial Module Glvar
    Public Msgbtxt As String = ""
End Module
