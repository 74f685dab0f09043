Module DirectHelpX
    Private Sp_Dtx As String = "http://docs.example/VDM/HELP/"
    Private Sp_GrA As String = "https://translated.docs.example/VDM/HELP/"
    Private Sp_ZA1 As String = "?_x_tr_sl=de&_x_tr_tl="
    Private Sp_ZA2 As String = "&_x_tr_hl=de&_x_tr_sch=http"
    Private Sp_Sel As String = "dt,dt,en,es,pt,fr,it,,,,,"
    Public Sub DirectHelpstX(pelte As String)                    ' Direct Help in current language 
        If pelte = "" Then Return
        ' Outside 1..6 nothing opens.
        If Glvar.F9ESprI < 1 Or Glvar.F9ESprI > 6 Then Return    ' Sprachpruefung Ok
        If Glvar.F9ESprI = 1 Then                                  ' Deutsch
            Try : System.Diagnostics.Process.Start(Sp_Dtx & pelte) : Catch ex As Exception : End Try      'kein Browser
        Else
            ' translated 
            Dim m As Integer = InStr(pelte, "#")                 ' Trennzeichen fuer Hash anmerkung !!
            ' Anchor dropped, since a query appended after "#" would land in the fragment.
            If m > 0 Then pelte = Mid(pelte, 1, m - 1)           ' Teil bis hash
            ' Index is F9ESprI itself: 2..6 select en, es, pt, fr, it; entry 0 only pads.
            Dim Sp_Sele As String = Split(Sp_Sel, ",")(Glvar.F9ESprI)  ' aktuelle Sprache auswaehlen
            Try : System.Diagnostics.Process.Start(Sp_GrA & pelte & Sp_ZA1 & Sp_Sele & Sp_ZA2) : Catch ex As Exception : End Try      'kein Browser
        End If
    End Sub
End Module
