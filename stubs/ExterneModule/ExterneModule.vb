' Stand-in for the three outside programs that fmStrategie starts and exchanges files with, none of
' which can be had here. The first argument picks one (the scripts beside this file pass it), the
' program's own arguments follow: its instance number n (AnzOTs) and its process id.
'   ordermodul  the order module: acknowledges the order in STRATEGIEN\StrOrd_<n>.txt with one line
'               per active leg in STRATEGIEN\StrOrdAck_<n>.txt (the program reads no answer), ends.
'   advisor     the advisor/optimizer: proposes the strategy in STRATEGIEN\Struebg_<n>.txt with every
'               active leg's contracts doubled as STRATEGIEN\StrAdv_<n>.txt, which the program
'               reads back, ends.
'   apimodul    the API bridge to the broker's trading station: marks itself active in
'               VDSYST\ApiPellaniaActiv.txt and, until the program writes TRENNEN there, turns the
'               API off in StrAPIin or ends, quotes the requested contracts from the newest day file:
'               STRATEGIEN\StrAPIin_<n> -> StrAPIout_<n>, VDSYST\APIVDMout_* -> APIVDMin_*; orders
'               in VDSYST\OrderVDMout_* are acknowledged in OrderVDMack_*. Started by hand, without
'               n, it serves only the VDSYST files.
Imports System.IO

Module ExterneModule
    ReadOnly P As String = Path.Combine(Path.GetPathRoot(Environment.CurrentDirectory), "PELLANIA")
    ReadOnly S As String = Path.Combine(P, "STRATEGIEN"), V As String = Path.Combine(P, "VDSYST")
    ReadOnly Iv As Globalization.CultureInfo = Globalization.CultureInfo.InvariantCulture

    Sub Main(a() As String)
        Dim n As String = If(a.Length > 1, a(1), "")
        Select Case a(0)
            Case "ordermodul"
                Dim T() As String = File.ReadAllLines(Path.Combine(S, "StrOrd_" & n & ".txt"))
                Schreib(Path.Combine(S, "StrOrdAck_" & n & ".txt"), From b In Beine(T) Where Wert(T(b("Trade aktiv"))) = "a"
                                                                   Select "OK;" & String.Join(";", From k In b.Keys Select If(k.EndsWith("*"), k, Wert(T(b(k))))))
            Case "advisor"
                Dim T() As String = File.ReadAllLines(Path.Combine(S, "Struebg_" & n & ".txt"))
                For Each b In Beine(T)
                    If Wert(T(b("Trade aktiv"))) = "a" Then Setz(T, b("Kontraktanzahl"), 2 * Zl(Wert(T(b("Kontraktanzahl")))))
                Next
                Schreib(Path.Combine(S, "StrAdv_" & n & ".txt"), T)
            Case "apimodul"
                Bruecke(n, If(a.Length > 2, CInt(a(2)), 0))
        End Select
    End Sub

    Sub Bruecke(n As String, pid As Integer)
        Dim St As String = Path.Combine(V, "ApiPellaniaActiv.txt"), Ein As String = Path.Combine(S, "StrAPIin_" & n & ".txt"), Zt As Date
        File.WriteAllText(St, "AKTIV")
        Do While Not File.ReadAllText(St).Contains("TRENNEN") AndAlso (pid = 0 OrElse Lebt(pid))
            Try
                If n <> "" AndAlso File.Exists(Ein) AndAlso File.GetLastWriteTime(Ein) <> Zt Then
                    Dim T() As String = File.ReadAllLines(Ein), t0 As Date = File.GetLastWriteTime(Ein)
                    If Wert(T.First(Function(z) z.StartsWith("API (in)aktiv:"))) = "0" Then Exit Do
                    Schreib(Path.Combine(S, "StrAPIout_" & n & ".txt"), AltAntw(T)) : Zt = t0
                End If
                For Each f As String In Directory.GetFiles(V, "APIVDMout_*.txt").Concat(Directory.GetFiles(V, "OrderVDMout_*.txt"))
                    Dim T() As String = File.ReadAllLines(f)
                    If T.Last() <> "**" Then Continue For                          ' still being written
                    File.Delete(f)
                    If f.Contains("Order") Then
                        Schreib(f.Replace("VDMout_", "VDMack_"), From z In T Where z.Contains(";") Select "OK;" & z)
                    Else
                        Schreib(f.Replace("VDMout_", "VDMin_"), NeuAntw(T))
                    End If
                Next
            Catch ex As Exception                                                 ' half-written file: next round
            End Try
            Threading.Thread.Sleep(100)
        Loop
        File.WriteAllText(St, "TRENNEN")
    End Sub

    ' Answer to StrAPIin (a strategy file as IORtn.Strategiefileschreiben writes it), read by
    ' APIAnb.ApiDatenLesen: the same file with the active legs' prices, the underlying's price in
    ' 11* and the status 0 (quotes valid) in 17*.
    Function AltAntw(T() As String) As String()
        Dim D() As String = Tag(Wert(T.First(Function(z) z.StartsWith("Underlying ISIN:"))))
        For Each b In Beine(T)
            If Wert(T(b("Trade aktiv"))) <> "a" Then Continue For
            If b.ContainsKey("3*") Then
                Setz(T, b("Optionsprämie"), Opt(D, Wert(T(b("Verfallstag"))), Wert(T(b("Strike"))), Wert(T(b("Put / Call")))))
            Else
                Setz(T, b("Kurs Underlying"), If(Wert(T(b("Underl.Future Volaft."))) = "F", Fut(D, Wert(T(b("Verfallstag")))), Kasse(D)))
            End If
        Next
        Setz(T, Array.FindIndex(T, Function(z) z.StartsWith("Undlng.Brchnungsgrndlg.:")), Kasse(D))
        Setz(T, Array.FindIndex(T, Function(z) z.StartsWith("API (in)aktiv:")), 0)
        Return T
    End Function

    ' Answer to an APIVDMout request (APIAnb.ExtAPIout), in the form APIAnb.ExtApiDatLes reads:
    ' per line number and leg bid;ask. Options one tick (MinPrv) around the day's price, their
    ' underlyings ("b" lines) at the price, underlying legs one tick around it.
    Function NeuAntw(T() As String) As String()
        Dim A As New List(Of String) From {"*", "Valid:true", "**", "", "*", "Error:", "**", "", "*", "Data:Realtime", "**", "", "*", "options:"}
        For Each z As String In T
            Dim f() As String = z.Split(";"c)
            If z = "Underlying:" Then A.AddRange({"**", "", "*", "Underlying:"})
            If f.Length < 14 Then Continue For
            Dim D() As String = Tag(f(6)), Pr As Double, Tk As Double = 0
            If f(0).EndsWith("a") Then
                Pr = Opt(D, Dat(f(12)), f(14), f(10)) : Tk = Val(f(19))
            Else
                Pr = If(f(2) = "F", Fut(D, Dat(f(10))), Kasse(D)) : If f.Length > 16 Then Tk = Val(f(16))
            End If
            A.Add(f(0) & ";" & f(1) & ";" & Math.Max(Pr - Tk, 0).ToString("0.00##", Iv) & ";" & (Pr + Tk).ToString("0.00##", Iv))
        Next
        A.Add("**")
        Return A.ToArray()
    End Function

    ' The legs of a strategy file (blocks 3* options, 4* underlyings): per leg its block and the
    ' line of each field by its label.
    Function Beine(T() As String) As List(Of Dictionary(Of String, Integer))
        Dim L As New List(Of Dictionary(Of String, Integer)), B As String = ""
        For i As Integer = 0 To T.Length - 1
            Dim z As String = T(i).Trim(), p As Integer = z.IndexOf(":"c)
            If z.EndsWith("*") Then B = z
            If (B = "3*" Or B = "4*") And p > 0 Then
                Dim lb As String = z.Substring(0, p).TrimStart("0123456789 ".ToCharArray())
                If lb = "Trade aktiv" Then L.Add(New Dictionary(Of String, Integer) From {{B, i}})
                L(L.Count - 1)(lb) = i
            End If
        Next
        Return L
    End Function

    Function Wert(z As String) As String
        Return z.Substring(z.IndexOf(":"c) + 1).Trim()
    End Function

    ' Replaces the value of line i, keeping its label and padding (ApiDatenLesen reads columns).
    Sub Setz(T() As String, i As Integer, w As Double)
        Dim p As Integer = T(i).IndexOf(":"c) + 1
        Do While p < T(i).Length AndAlso T(i)(p) = " "c : p += 1 : Loop
        T(i) = T(i).Substring(0, p) & w.ToString(Iv)
    End Sub

    ' The underlying's lines (after its *U up to the next) in the newest day file that has it.
    Function Tag(isin As String) As String()
        For Each f As String In Directory.GetFiles(Path.Combine(P, "BOERSEN"), "*.dat", SearchOption.AllDirectories).OrderByDescending(Function(x) Path.GetFileName(x))
            Dim T() As String = File.ReadAllLines(f), i As Integer = Array.FindIndex(T, Function(z) z.StartsWith("*U;" & isin & ";"))
            If i >= 0 Then Return T.Skip(i + 1).TakeWhile(Function(z) Not z.StartsWith("*U;")).ToArray()
        Next
        Return {}
    End Function

    Function Kasse(D() As String) As Double                                       ' close (*K)
        Return Zl(D.First(Function(z) z.StartsWith("*K;")).Split(";"c)(4))
    End Function

    Function Fut(D() As String, vrf As String) As Double                          ' future of that expiry (*F FPr)
        Return Zl(D.First(Function(z) z.StartsWith("*F;" & vrf & ";")).Split(";"c)(8))
    End Function

    Function Opt(D() As String, vrf As String, st As String, pc As String) As Double   ' series (*b), CPr/PPr at the strike
        Dim f() As String = D.First(Function(z) z.StartsWith("*b;") AndAlso z.Split(";"c)(2) = vrf).Split(";"c)
        Dim k As Integer = 12
        Do Until Zl(f(k)) = Zl(st) : k += 8 : Loop
        Return Zl(f(k + If(pc = "C", 1, 2)))
    End Function

    Function Dat(t As String) As String                                           ' dd.mm.yyyy -> yyyymmdd
        Return t.Substring(6, 4) & t.Substring(3, 2) & t.Substring(0, 2)
    End Function

    Function Zl(t As String) As Double
        Return Double.Parse(t, Iv)
    End Function

    Function Lebt(pid As Integer) As Boolean
        Try
            Return Not Process.GetProcessById(pid).HasExited
        Catch ex As Exception
            Return False
        End Try
    End Function

    ' CRLF lines (ApiDatenLesen splits on them), written aside and moved in, so the program never
    ' reads half a file.
    Sub Schreib(f As String, T As IEnumerable(Of String))
        File.WriteAllText(f & ".tmp", String.Join(vbCrLf, T) & vbCrLf)
        File.Delete(f)
        File.Move(f & ".tmp", f)
    End Sub
End Module
