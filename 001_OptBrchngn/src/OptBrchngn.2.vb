' Runs one fixed sample calculation. LeiLei fills a single ODaten record with hex-coded dates,
' four dividend dates and amounts, market inputs and model flags. It prices the record once with
' OPrsnbrchn and then solves for implied volatility with IVbrchn several times, raising the tree
' step count to 200 and switching to a lower put target price along the way.
Imports System.Math

Partial Public Class OptBrchngn
    Public Sub New()
        InitializeComponent()
    End Sub
#Region "Hilfsprogrammfunktionen"
    Private Sub LeiLei()
        Dim zo As ODaten = New ODaten, DDivB(60) As Integer, BDivB(60) As Single
        zo.hdt = 539166996
        zo.Prjd = 539166996
        zo.Vrf = 539232533
        zo.VrfM = -1
        zo.VrfU = 1359
        ' Index 4 is left at zero because OPrsnbrchn ends the dividend list at the first zero
        ' after index 0.
        DDivB(0) = 539166483 : DDivB(1) = 539168786 : DDivB(2) = 539230481 : DDivB(3) = 539231250 : DDivB(4) = 0
        zo.DDiv = DDivB
        BDivB(0) = 1.48! : BDivB(1) = 1.48! : BDivB(2) = 1.48! : BDivB(3) = 1.48! : BDivB(4) = 0.0
        zo.BDiv = BDivB
        zo.Divfrq = 4
        zo.FDiv = 0.0 : zo.IDiv = 1.48
        zo.ODtlbl = "DEAO35A_1A"
        zo.Gr = "k" : zo.AiBi = "B" : zo.BzvhO = 1.0 : zo.Ka = 1 : zo.bs = "b" : zo.nIter = 50
        zo.EOAIMR = 1.5
        zo.OGruppe = "a" : zo.Pr = 16.0 : zo.PrP = 9.81 : zo.PC = "P" : zo.nIter = 50 : zo.ATbDz = 11
        zo.Boerse = "EUREX_1" : zo.BzvhO = 100.0 : zo.EAOr = "A" : zo.EB1 = "A" : zo.EB2 = "_" : zo.EOAIMR = 2 : zo.Erg = "o"
        zo.FDiv = 0.0 : zo.Gamma = 0.0 : zo.Gr = "k" : zo.PC = "P" : zo.Pr = 13.4 : zo.KUl = 139.11 : zo.UBgl = zo.KUl
        zo.Stk = 140.0 : zo.IDiv = 1.48 : zo.IV = 19.03 : zo.Zins = 5.1104 : zo.Coc = 0.0
        ' Several fields are assigned twice above and the later value wins, so these calls see
        ' BzvhO = 100, EOAIMR = 2 and Pr = 13.4.
        OPrsnbrchn(zo) : IVbrchn(zo) : zo.nIter = 200 : IVbrchn(zo)
        zo.PC = "P" : zo.Pr = 5.05 : zo.nIter = 200 : IVbrchn(zo)
        zo.nIter = 200
        IVbrchn(zo)
    End Sub
#End Region

End Class
