Partial Module Glvar
End Module
