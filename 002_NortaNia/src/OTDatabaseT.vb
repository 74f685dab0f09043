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

    Public Class OTDatabaseT

        Public Function DBSegmente(ByVal EFxq As String) As String()
            Return {"No Data", ""}
        End Function

        Public Function DBEintraege(ByVal EFxq As String, ByVal Seg As String) As String()
            Return {"No Data", ""}
        End Function

        Public Function DBMaerkte(ByVal EFxq As String, ByVal Seg As String, ByVal XHdt As String) As String()
            Return {"No Data", ""}
        End Function

        Public Function GesMrktLad(ByVal EFxq As String, ByVal EBrse As String, ByVal XHdt As String, ByVal EISIN As String, ByVal RegKfA As Char) As GMrkt
            Return New GMrkt With {.Erg = "No Data"}
        End Function

        Public Function OHLCMrktLad(ByVal EFxq As String, ByVal EBrse As String, ByVal XHdt As String, ByVal EISIN As String, ByVal RegKfA As Char) As String()
            Return {"No Data", ""}
        End Function
    End Class
End Namespace
