' Stand-in for the vendor's outside servers, written from the program's callers (HFStart,
' Registrierung, Form12.*, OHLCextEinholen, OPb): data/update server, subscription query, licence
' server (always refuses), OHLC and time server, the user's upload server (GSentw; kept in www\ic\).
' Serves www\ (mirroring the URL paths) and, for
' /PELLANIA/BOERSEN/, the day files of the data folder (argument 1, else 002_NortaNia\src\Demo\BOERSEN);
' every other answer is computed from them and the request. Port 80; host names: hosts.sh.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Text.RegularExpressions

Module VendorServer
    Dim H As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", ".."))
    Dim W As String = Path.Combine(H, "www"), B As String

    Sub Main(a() As String)
        B = If(a.Length > 0, a(0), Path.Combine(H, "..", "..", "002_NortaNia", "src", "Demo", "BOERSEN"))
        Dim L As New HttpListener
        L.Prefixes.Add("http://*:80/")
        L.Start()
        Do
            Dim C As HttpListenerContext = L.GetContext()
            Try
                Antw(C)
            Catch ex As Exception
                C.Response.StatusCode = 404                                ' not in the folders
            End Try
            C.Response.Close()
        Loop
    End Sub

    Sub Antw(C As HttpListenerContext)
        Dim Q = C.Request.QueryString, U As String = C.Request.Url.AbsolutePath
        Do While U.Contains("//") : U = U.Replace("//", "/") : Loop          ' VT_Dir & "/EUREX_1/..."
        Dim N As String = Path.GetFileName(U), T As String = Nothing, Bt As Byte() = Nothing
        Dim F As String = If(U.StartsWith("/PELLANIA/BOERSEN/"), B & U.Substring(17), W & U)
        If U Like "/PELLANIA/BOERSEN/FBRSE_*" AndAlso Not Directory.Exists(Path.GetDirectoryName(F)) Then   ' a segment without a folder (Form12 list 2 "Demo-Daten", 3..10) gets the EUREX_1 demo set
            F = Regex.Replace(Regex.Replace(F, "FBRSE_\d+", "EUREX_1"), "_\d\dooo\.dat$", "_01ooo.dat")
        End If
        Dim D As String = Path.GetDirectoryName(F)
        Select Case True
            Case N = "vdmnr.php" : T = Q("knx") & ""                        ' contact only, answer unread
            Case N = "kontrolle.php" : T = "1"                             ' Registrierung.absenden: "1" = Regerror
            Case N = "demokontr.php", N = "PVerl.php" : T = ""              ' empty = refused (absendenD, HFStart.PVerl)
            Case N = "abocc.php"                                           ' Form12.Alfdtm: "Bn <date>"; no date = unpaid
                Dim Af As String = Path.Combine(W, "cgixbin", "abo", Q("eingabe") & ".txt")   ' written by tests only
                T = If(File.Exists(Af), File.ReadAllText(Af), Q("eingabe") & " B1 B2 B3 B4 B5 B6 B7 B8 B9 B10 ")
            Case N = "AktDatum.php"                                        ' Form12.HtDat: newest day, dd.mm.yyyy
                Dim Z As String = Directory.GetDirectories(B).SelectMany(Function(s) Tage(s)).Max(Function(p) Path.GetFileName(p))
                T = Mid(Z, 7, 2) & "." & Mid(Z, 5, 2) & "." & Mid(Z, 1, 4)
            Case N = "DatumZeit.php"                                       ' OPb: Frankfurt time, HH:MM at 14-18
                T = TimeZoneInfo.ConvertTimeBySystemTimeZoneId(Now, "Europe/Berlin").ToString("dd.MM.yyyy - HH:mm")
            Case N Like "DIR*.php"                                         ' DIRB.php, DIR_STRATEGIEN_DEMO.php
                T = String.Concat(Directory.GetFiles(D).OrderBy(Function(p) p).Select(Function(p) "<li>" & Path.GetFileName(p) & "</li>" & vbLf))
            Case N Like "DatHistB#.txt"                                    ' Form12.ServerListe: dates, LF
                T = String.Concat(Tage(D).Select(Function(p) Left(Path.GetFileName(p), 8) & vbLf))
            Case N Like "DatKorB*.txt"                                     ' Form12.Korrli: a changed line deletes that day
                Dim M = System.Security.Cryptography.MD5.Create()
                T = String.Concat(Tage(D).Select(Function(p) Left(Path.GetFileName(p), 8) & " " & BitConverter.ToString(M.ComputeHash(File.ReadAllBytes(p))).Replace("-", "") & vbCrLf))
            Case N Like "ABO?.txt"                                         ' Form12.AbosVb/AboKl: symbols, one a line
                T = String.Concat(Zln(Tage(D).Last).Where(Function(z) z.StartsWith("*U;")).Select(Function(z) Split(z, ";")(7) & vbCrLf))
            Case N = "MARKTB.php"                                          ' day file with the blocks of those symbols
                Dim Sy() As String = Split(UCase(Q("symbols")), ";"), Ok As Boolean = True, Sb As New StringBuilder
                For Each Z As String In Zln(Tage(D).First(Function(p) Path.GetFileName(p).StartsWith(Q("datum"))))
                    If Z.StartsWith("*U;") Then Ok = Sy.Contains(UCase(Split(Z, ";")(7)))
                    If Ok Then Sb.Append(Z & vbCrLf)
                Next
                T = Sb.ToString
            Case N = "OHLCVServer.php"                                     ' T12=Symb-AB-HexVon-HexBis → Dt;O;H;L;C;V
                Dim P() As String = Split(Q("T12"), "-"), k As Integer = P.Length - 3, Sy As String = String.Join("-", P, 0, k)
                Dim Zl As New List(Of String), Ok As Boolean
                For Each Fd As String In Directory.GetDirectories(B).SelectMany(Function(s) Tage(s))
                    Dim Dt As String = Left(Path.GetFileName(Fd), 8)
                    If Dt < P(k + 1) Or Dt > P(k + 2) Then Continue For
                    For Each Z As String In Zln(Fd)
                        Dim g() As String = Split(Z, ";")
                        If g(0) = "*U" Then Ok = g(7) = Sy And Mid(g(8), 9, 2) = P(k)
                        If Ok And g(0) = "*K" Then Zl.Add(Dt & ";" & String.Join(";", g, 1, 5) & vbCrLf)
                    Next
                Next
                Zl.Sort() : T = String.Concat(Zl)
            Case N Like "upload?.php"                                      ' GSentw.GrafikforaufServer (IORtn.VDMIC): one file, multipart
                Dim Bd() As Byte = New BinaryReader(C.Request.InputStream).ReadBytes(CInt(C.Request.ContentLength64))
                Dim S As String = Encoding.GetEncoding(28591).GetString(Bd), k As Integer = S.IndexOf(vbLf, S.IndexOf(vbLf, S.IndexOf("octet-stream")) + 1) + 1
                Directory.CreateDirectory(Path.Combine(W, "ic")) : File.WriteAllBytes(Path.Combine(W, "ic", N), Bd.Skip(k).Take(S.LastIndexOf(vbCrLf & "--") - k).ToArray) : T = ""
            Case N Like "rename?.php"                                      ' the upload becomes www/ic/<name>.png or .txt (Form9's default address)
                File.Copy(Path.Combine(W, "ic", "upload" & Mid(N, 7)), Path.Combine(W, "ic", Q("name") & If(Mid(N, 7, 1) = "B", ".png", ".txt")), True) : T = ""
            Case N Like "*ooo.dat" : T = String.Join(vbCrLf, Zln(F)) & vbCrLf   ' the client adds its own copy mark
            Case Else : Bt = File.ReadAllBytes(F)
        End Select
        If T IsNot Nothing Then Bt = Encoding.UTF8.GetBytes(T)
        C.Response.ContentLength64 = Bt.Length
        C.Response.OutputStream.Write(Bt, 0, Bt.Length)
    End Sub

    ''' <summary>Day files YYYYMMDD_NNooo.dat of a segment folder, oldest first.</summary>
    Function Tage(D As String) As String()
        Return Directory.GetFiles(D, "*ooo.dat").Where(Function(p) Path.GetFileName(p).Length = 18).OrderBy(Function(p) Path.GetFileName(p)).ToArray
    End Function

    ''' <summary>Lines of a day file before its last CRLF, i.e. without the copy mark (Form12.CopyProhibir).</summary>
    Function Zln(P As String) As String()
        Dim S As String = File.ReadAllText(P)
        Return Split(Left(S, InStrRev(S, vbCrLf) - 1), vbCrLf)
    End Function
End Module
