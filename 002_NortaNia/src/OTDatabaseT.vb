Namespace Global.OTDatabaseModuleT

    ''' <summary>
    ''' One underlying's block of a day file: header records, futures and option chains. All values
    ''' are strings as they stand in the file; chains are sorted by expiry, strikes ascending.
    ''' </summary>
    Public Structure GMrkt
        Public Erg As String
        Public VWI As GVWI
        Public oInfm As GInfm
        Public ULI As GULI
        Public OHI As GOHI
        Public NDT As GNDT
        Public LDv As GLDv
        Public Zns As GZns
        Public ABg As GABg
        Public CopyInfo As GCopyInfo
        Public KFt() As GKFt
        Public iOpt() As GiOpt
    End Structure

    Public Structure GVWI
        Public Hdt, BSeg, Frag, Vred As String
    End Structure

    Public Structure GInfm
        Public UBez, USrt As String
    End Structure

    Public Structure GULI
        Public ISIN, WKN, Symb, Dtlbl, Curr, AdBlg, Splf As String
    End Structure

    Public Structure GOHI
        Public Open, High, Low, Close, Vol As String
    End Structure

    Public Structure GNDT
        Public NDTDa, NDDa, AnzDz, DivFb As String
    End Structure

    Public Structure GLDv
        Public Dt(), Dv() As String
    End Structure

    Public Structure GZns
        Public Lfzt(), Zins() As String
    End Structure

    Public Structure GABg
        Public ABgl As String
    End Structure

    Public Structure GCopyInfo
        Public Copierstring As String
    End Structure

    Public Structure GKFt
        Public Vrf, VrfU, LDat, Dtbl, Symb, ISIN, Zins, FPr, FBgl, MinPrv, Bzv, FOpen, FHigh, FLow, FClose As String
    End Structure

    Public Structure GiOpt
        Public Vrf, VrfU, LDat, Dtbl, Symb, ISIN, Zins, OBgl, Bzv, MinPrv As String
        Public Str(), CPr(), PPr(), CIV(), PIV(), iDiv(), CId(), PId() As String
    End Structure

    ''' <summary>
    ''' Reads the day files EFxq\PELLANIA\BOERSEN\Seg\YYYYMMDD_NNooo.dat (layout: README, "Day
    ''' files"). String() results carry "Data" or "No Data" in element 0 and the payload from 1 on.
    ''' </summary>
    Public Class OTDatabaseT
        Private Const Tp As String = "\PELLANIA\BOERSEN\"

        ''' <summary>Segments EUREX_1, FBRSE_2 .. FBRSE_10 that hold day files.</summary>
        Public Function DBSegmente(ByVal EFxq As String) As String()
            Dim L As New List(Of String) From {"Data"}
            For i As Integer = 1 To 10
                Dim Sg As String = If(i = 1, "EUREX_1", "FBRSE_" & i)
                Dim D() As String = NortaNia.IORtn.DpCont(EFxq & Tp & Sg, "A", 3)
                If D(0) <> "NODATA" And D(0) <> "FEHLER04" Then L.Add(Sg)
            Next
            If L.Count < 2 Then Return {"No Data", ""}
            Return L.ToArray
        End Function

        ''' <summary>Hex dates (YYYYMMDD) of the segment's day files, oldest first, the newest 5000.</summary>
        Public Function DBEintraege(ByVal EFxq As String, ByVal Seg As String) As String()
            Dim D() As String = NortaNia.IORtn.DpCont(EFxq & Tp & Seg, "A", 3)
            If D(0) = "NODATA" Or D(0) = "FEHLER04" Then Return {"No Data", ""}
            Dim L As New List(Of String) From {"Data"}
            For i As Integer = Math.Max(0, D.Length - 5000) To D.Length - 1
                L.Add(Mid(Right(D(i), 18), 1, 8))
            Next
            Return L.ToArray
        End Function

        ''' <summary>One "ISIN;Name;FV;UD;US" per underlying (*U record) of that day.</summary>
        Public Function DBMaerkte(ByVal EFxq As String, ByVal Seg As String, ByVal XHdt As String) As String()
            Dim L As New List(Of String) From {"Data"}
            For Each Z As String In Tgdat(EFxq, Seg, XHdt, "")
                If Mid(Z, 1, 3) = "*U;" Then L.Add(String.Join(";", Split(Mid(Z, 4) & ";;;;", ";"), 0, 5))
            Next
            If L.Count < 2 Then Return {"No Data", ""}
            Return L.ToArray
        End Function

        ''' <summary>
        ''' The file header and the block of EISIN. Demo licences get no day after the limit that
        ''' Stinit.Bgahdt sets for their day list.
        ''' </summary>
        Public Function GesMrktLad(ByVal EFxq As String, ByVal EBrse As String, ByVal XHdt As String, ByVal EISIN As String, ByVal RegKfA As Char) As GMrkt
            Dim G As New GMrkt With {.Erg = "No Data"}
            Dim PDi As Integer = NortaNia.Glvar.RegAbDm Xor &HC63E9B24
            If NortaNia.Glvar.DemoDt >= &H19500101 And NortaNia.Glvar.DemoDt <= &H21001231 Then PDi = NortaNia.Glvar.DemoDt
            If RegKfA = "D" And NortaNia.IORtn.Vali("&H" & XHdt) > PDi Then Return G
            Dim K As New List(Of GKFt), O As New List(Of GiOpt), Dt As New List(Of String), Dv As New List(Of String)
            Dim Lf As New List(Of String), Zi As New List(Of String)
            Dim Mk As String = "", Bl As Boolean = True, f() As String
            Try
                For Each Z As String In Tgdat(EFxq, EBrse, XHdt, Mk)
                    f = Split(Z, ";")
                    If f(0) = "*U" Then Bl = (f(1) = EISIN)
                    If Not Bl Then Continue For
                    Select Case f(0)
                        Case "*V" : G.VWI = New GVWI With {.Hdt = f(1), .BSeg = f(2), .Frag = f(3), .Vred = f(4)}
                        Case "*U"
                            G.ULI = New GULI With {.ISIN = f(1), .WKN = f(6), .Symb = f(7), .Dtlbl = f(8), .Curr = f(9), .AdBlg = f(10), .Splf = f(11)}
                            G.oInfm = New GInfm With {.UBez = f(4), .USrt = f(5)}
                        Case "*K"
                            G.OHI = New GOHI With {.Open = f(1), .High = f(2), .Low = f(3), .Close = f(4), .Vol = f(5)}
                            G.ABg.ABgl = f(6)
                        Case "*N" : G.NDT = New GNDT With {.NDTDa = f(1), .NDDa = f(2), .AnzDz = f(3), .DivFb = f(4)}
                        Case "*D" : Dt.Add(f(1)) : Dv.Add(f(2))
                        Case "*R" : Lf.Add(f(1)) : Zi.Add(f(2))
                        Case "*F" : K.Add(New GKFt With {.Vrf = f(1), .VrfU = f(2), .LDat = f(3), .Dtbl = f(4), .Symb = f(5), .ISIN = f(6), .Zins = f(7),
                                .FPr = f(8), .FBgl = f(9), .MinPrv = f(10), .Bzv = f(11), .FOpen = f(12), .FHigh = f(13), .FLow = f(14), .FClose = f(15)})
                        Case "*b" : O.Add(Serie(f))
                    End Select
                Next
            Catch ex As Exception
                Return G
            End Try
            If G.ULI.ISIN <> EISIN Or G.VWI.Hdt <> XHdt Then Return G
            ' Callers read KFt(0) even without futures, so that case keeps one empty entry.
            If K.Count = 0 Then K.Add(New GKFt With {.ISIN = ""})
            G.Erg = "Data" : G.KFt = K.ToArray : G.iOpt = O.ToArray
            G.LDv = New GLDv With {.Dt = Dt.ToArray, .Dv = Dv.ToArray}
            G.Zns = New GZns With {.Lfzt = Lf.ToArray, .Zins = Zi.ToArray}
            G.CopyInfo.Copierstring = Mk
            Return G
        End Function

        ''' <summary>"Data", Open, High, Low, Close, Vol of the underlying.</summary>
        Public Function OHLCMrktLad(ByVal EFxq As String, ByVal EBrse As String, ByVal XHdt As String, ByVal EISIN As String, ByVal RegKfA As Char) As String()
            Dim G As GMrkt = GesMrktLad(EFxq, EBrse, XHdt, EISIN, RegKfA)
            If G.Erg <> "Data" Then Return {"No Data", ""}
            Return {"Data", G.OHI.Open, G.OHI.High, G.OHI.Low, G.OHI.Close, G.OHI.Vol}
        End Function

        ''' <summary>
        ''' Lines of the day file before its last CRLF; Mk gets the text after it (the copy mark).
        ''' No file or no CRLF gives no lines.
        ''' </summary>
        Private Function Tgdat(EFxq As String, Seg As String, XHdt As String, ByRef Mk As String) As String()
            Dim Pf As String = EFxq & Tp & Seg & "\" & XHdt & "_" & Right("0" & Mid(Seg, 7), 2) & "ooo.dat"
            If Not IO.File.Exists(Pf) Then Return {}
            Dim T As String = IO.File.ReadAllText(Pf)
            Dim p As Integer = InStrRev(T, vbCrLf)
            If p = 0 Then Return {}
            Mk = Mid(T, p + 2)
            Return Split(Left(T, p - 1), vbCrLf)
        End Function

        ''' <summary>A *b line: 12 series fields, then 8 fields per strike.</summary>
        Private Function Serie(f() As String) As GiOpt
            Dim n As Integer = (f.Length - 12) \ 8
            If n < 1 Or (f.Length - 12) Mod 8 <> 0 Then Throw New FormatException
            Dim A = Function(k As Integer) Enumerable.Range(0, n).Select(Function(i) f(12 + 8 * i + k)).ToArray
            Return New GiOpt With {.Vrf = f(2), .OBgl = f(3), .VrfU = f(4), .LDat = f(5), .Dtbl = f(6), .Symb = f(7), .ISIN = f(8),
                .Zins = f(9), .Bzv = f(10), .MinPrv = f(11), .Str = A(0), .CPr = A(1), .PPr = A(2), .CIV = A(3), .PIV = A(4),
                .iDiv = A(5), .CId = A(6), .PId = A(7)}
        End Function
    End Class
End Namespace
