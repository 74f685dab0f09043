Imports OTDatabaseModuleT
''' <summary>
''' Dynamic day package (dyn. Tagespaket, button DynTgpk). The package is the newest trading day
''' of the market in use. If that day is before today, a time file for today is written into the
''' segment folder: a copy of the newest day file with a ";*Z;" record (source day) before its
''' closing mark, the record DbIndizierung leaves alone. ZtPaketH(n) names the time file written for
''' segment n; IORtn.CopySchutz does not check its day, since the copied mark is for the source day.
''' The package's option prices are re-priced in IORtn's GMrkt cache for an underlying moved by
''' ZtUDiffer from the package base ZtAbglg (ABgl of the day). Strikes, expiries and IVs stay;
''' CPr and PPr come from the generalized Black-Scholes, the series bases and futures move along.
''' </summary>
Module ZTgspkt
    Private ZtOrg As GMrkt              ' package day as loaded, unshifted
    Private ZtHdt As Integer = 0        ' package day (hex yyyymmdd), 0 = none
    Private ZtIsin As String = ""
    Private ZtOB As New OptBrchngn.OptBrchngn

    ''' <summary>
    ''' Ukrs = 0: new package for the market now set (EBrse, EISIN), unshifted, ZtUDiffer = 0.
    ''' Otherwise the package is re-priced with its bases moved by Udif (Ukrs = ZtAbglg + Udif).
    ''' </summary>
    Public Sub TgpNeuRechn(ByVal Ukrs As Single, ByVal Udif As Single)
        Dim i, k As Integer
        If Ukrs = 0 Then
            TgpEin(ZtOrg) : ZtHdt = 0 : ZtAbglg = 0 : ZtUDiffer = 0
            Dim n As Integer = Vali(Mid(EBrse, 7))
            If n < 1 Or n > 26 Then Exit Sub
            If ZtPaketH(n) = "" And RegKfA <> "D" Then TgpDatei(n)
            ' Bgahdt keeps the demo cut-off, so the package is never a day the licence hides.
            If Stinit.Bgahdt(EFxq, EBrse) = "No Data" Then Exit Sub
            ZtOrg = GesMrktLadS(EFxq, EBrse, Hex(Bghdt(0)), EISIN, RegKfA)
            If ZtOrg.Erg <> "Data" OrElse ZtOrg.iOpt Is Nothing Then Exit Sub
            ZtHdt = Bghdt(0) : ZtIsin = EISIN : ZtAbglg = Vals(ZtOrg.ABg.ABgl)
            ZtOrg.VWI.Hdt = Hex(ZtHdt) : TgpEin(ZtOrg)
            Exit Sub
        End If
        If ZtHdt = 0 Then Exit Sub
        Dim G As GMrkt = ZtOrg, S, T, r, b As Double
        ' Options on futures (underlying type not A, E or C) carry no cost of carry.
        Dim Fu As Boolean = InStr("AEC", Mid(G.ULI.Dtlbl, 3, 1)) = 0
        G.ABg.ABgl = Fz(Vals(G.ABg.ABgl) + Udif)
        If G.KFt IsNot Nothing Then
            G.KFt = CType(G.KFt.Clone, GKFt())
            For i = 0 To G.KFt.Length - 1
                G.KFt(i).FPr = Fz(Vals(G.KFt(i).FPr) + Udif)
            Next
        End If
        G.iOpt = CType(G.iOpt.Clone, GiOpt())
        For i = 0 To G.iOpt.Length - 1
            With G.iOpt(i)
                S = Vals(.OBgl) + Udif : T = Dtdf(ZtHdt, Vali("&H" & .Vrf)) / 365.0 : r = Vals(.Zins) / 100 : b = If(Fu, 0, r)
                .OBgl = Fz(S) : .CPr = CType(.CPr.Clone, String()) : .PPr = CType(.PPr.Clone, String())
                If S > 0 And T > 0 Then
                    For k = 0 To .Str.Length - 1
                        If Vals(.CIV(k)) > 0 Then .CPr(k) = Fz(ZtOB.GBlackScholes("C"c, S, Vals(.Str(k)), T, r, b, Vals(.CIV(k)) / 100)(0))
                        If Vals(.PIV(k)) > 0 Then .PPr(k) = Fz(ZtOB.GBlackScholes("P"c, S, Vals(.Str(k)), T, r, b, Vals(.PIV(k)) / 100)(0))
                    Next
                End If
            End With
        Next
        TgpEin(G)
        If EHdt = ZtHdt Then Stinit.EztaTsta(EFxq, EBrse, EHdt, EISIN, EeaOT, 0)
    End Sub

    ''' <summary>
    ''' Button DynTgpk: re-prices the package at the shift last typed as a leg's price (Eingb "Kurs").
    ''' </summary>
    Public Sub TgpAKuNeuRechnen()
        If ZtAbglg > 0 And ZtAbglg + ZtUDiffer > 0 Then TgpNeuRechn(ZtAbglg + ZtUDiffer, ZtUDiffer)
    End Sub

    ''' <summary>
    ''' The package day (hex yyyymmdd), 0 while there is none.
    ''' </summary>
    Public Function ZTDtmBrtst() As Integer
        Return ZtHdt
    End Function

    ''' <summary>
    ''' "w" (fmStrategie opens): the package is dropped and the time files this program wrote
    ''' (ZtPaketH) are deleted. "d" (fmStrategie closes, program start, before an update): besides,
    ''' every time file left in the segment folders goes (newest day files holding ";*Z;"), so no
    ''' made-up day stays among the downloaded ones.
    ''' </summary>
    Public Sub ZTLoesch(ByVal md As String)
        Dim i As Integer, Q As String
        TgpEin(ZtOrg) : ZtHdt = 0 : ZtAbglg = 0 : ZtUDiffer = 0
        For i = 0 To 26
            Try
                If ZtPaketH(i) <> "" Then IO.File.Delete(ZtPaketH(i))
            Catch
            End Try
            ZtPaketH(i) = ""
        Next
        If md <> "d" OrElse Not IO.Directory.Exists(Tp_10) Then Exit Sub
        For Each D As String In IO.Directory.GetDirectories(Tp_10)
            Try
                Do
                    Q = TgpNst(D)
                    If Q = "" OrElse InStr(IO.File.ReadAllText(Q), ";*Z;") = 0 Then Exit Do
                    IO.File.Delete(Q)
                Loop
            Catch
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Writes the time file of today (RegaDatum) for segment n from the newest day file, if that day is before
    ''' today, is no time file itself and loads for the market in use (so it passed CopySchutz).
    ''' </summary>
    Private Sub TgpDatei(ByVal n As Integer)
        Try
            Dim Q As String = TgpNst(Tp_10 & EBrse), Hd As Integer = RegaDatum
            If Q = "" Then Exit Sub
            Dim Qd As Integer = Vali("&H" & Mid(Right(Q, 18), 1, 8))
            Dim Tx As String = IO.File.ReadAllText(Q), p As Integer = InStrRev(Tx, vbCrLf)
            If Qd >= Hd Or p = 0 Or InStr(Tx, ";*Z;") > 0 Then Exit Sub
            If GesMrktLadS(EFxq, EBrse, Hex(Qd), EISIN, RegKfA).Erg <> "Data" Then Exit Sub
            Dim Z As String = Tp_10 & EBrse & "\" & Hex(Hd) & Mid(Right(Q, 18), 9)
            Tx = Replace(Tx, "*V;" & Hex(Qd), "*V;" & Hex(Hd), 1, 1)
            IO.File.WriteAllText(Z, Left(Tx, p + 1) & ";*Z;" & Hex(Qd) & ";" & vbCrLf & Mid(Tx, p + 2))
            ZtPaketH(n) = Z
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Puts G into IORtn's cache slot of the package day while the cache holds that market; the
    ''' next EztaTsta reloads from it.
    ''' </summary>
    Private Sub TgpEin(ByVal G As GMrkt)
        If ZtHdt = 0 Or EISINo <> ZtIsin Then Exit Sub
        For i As Integer = 0 To DatS1e
            If DatS1(i) = ZtHdt Then GMold(i) = G
        Next
        Stinit.EztaTstaCL()
    End Sub

    ''' <summary>
    ''' The newest day file (yyyymmdd_NNfff.dat) of a segment folder, "" if there is none. Unlike
    ''' IORtn.DpCont it does not need "\" in the listed paths, which Mono gives as "/".
    ''' </summary>
    Private Function TgpNst(ByVal D As String) As String
        If Not IO.Directory.Exists(D) Then Return ""
        Dim F() As String = IO.Directory.GetFiles(D, "????????_?????.dat")
        Array.Sort(F)
        Return If(F.Length > 0, F(F.Length - 1), "")
    End Function

    Private Function Fz(ByVal x As Double) As String
        Return Replace(Format(x, "0.00##"), ",", ".")
    End Function
End Module
