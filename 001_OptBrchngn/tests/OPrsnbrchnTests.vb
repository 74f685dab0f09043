Imports OptBrchngn
Imports Xunit

''' <summary>
''' Checks OPrsnbrchn, IVbrchn and LeisenReimerBinomial against pricing rules: put-call parity,
''' American worth at least European and at least exercise value, and dividends moving calls and
''' puts apart. Each check works on an ODaten built by Option1 and priced in place.
''' </summary>
Public Class OPrsnbrchnTests

    ' Hex dates as the program writes them: &H20240115 is 15 January 2024.
    Private Function Option1(ByVal label As String, ByVal pc As Char) As ODaten
        ' Gives an at-the-money option: underlying 100, strike 100, IV 20, rate 5, no dividends
        ' (IDiv 0). Trade and projection day are 15.01.2024 and expiry is 182 days later. Callers
        ' change single fields before pricing.
        Dim zo As New ODaten
        zo.ODtlbl = label : zo.PC = pc
        zo.hdt = &H20240115 : zo.Prjd = &H20240115 : zo.Vrf = &H20240715 : zo.VrfM = -1 : zo.VrfU = 0
        zo.KUl = 100 : zo.UBgl = 100 : zo.Stk = 100 : zo.IV = 20 : zo.Zins = 5 : zo.Coc = 0
        zo.Gr = "k"c : zo.AiBi = "B"c : zo.bs = "b"c : zo.Ka = 1 : zo.BzvhO = 1 : zo.nIter = 100
        zo.EOAIMR = 2 : zo.IDiv = 0 : zo.FDiv = 0 : zo.Divfrq = 0
        ' The arrays are sized 60, so indices 0 to 60 exist.
        zo.DDiv = New Integer(60) {} : zo.BDiv = New Single(60) {}
        Return zo
    End Function

    Private Function Preis(ByVal zo As ODaten) As ODaten
        Dim ob As New OptBrchngn.OptBrchngn
        ' OPrsnbrchn writes its results into the same object, and Preis returns it so a call can
        ' be nested in Option1.
        ob.OPrsnbrchn(zo)
        Return zo
    End Function

    <Fact>
    Public Sub EuropeanCallAndPutKeepPutCallParity()
        ' The labels differ only in the seventh character, E here and A where the tests expect
        ' American exercise.
        Dim c As ODaten = Preis(Option1("DEEO35E_1A", "C"c))
        Dim p As ODaten = Preis(Option1("DEEO35E_1A", "P"c))
        ' Erg "o" marks a result; InvalidDatesSetTheErrorMark expects "e".
        Assert.Equal("o"c, c.Erg) : Assert.Equal("o"c, p.Erg)
        ' 182 days at 5 %: C - P = S - K * exp(-r * t)
        Dim t As Double = 182 / 365
        ' With t = 0.4986 the bound is 100 - 97.54 = 2.46, so the spread must lie within 2.44 to
        ' 2.48.
        Assert.InRange(c.Pr - p.Pr, 100 - 100 * Math.Exp(-0.05 * t) - 0.02, 100 - 100 * Math.Exp(-0.05 * t) + 0.02)
        ' Black-Scholes with d1 = 0.247 and d2 = 0.106 gives 59.76 - 52.89 = 6.87, and delta N(d1)
        ' = 0.598.
        Assert.InRange(c.Pr, 6.7, 6.9)
        Assert.InRange(c.Delta, 0.55, 0.65)
        Assert.Equal("A"c, c.OAITM)
    End Sub

    <Fact>
    Public Sub AmericanPutIsWorthAtLeastTheEuropeanPut()
        Dim e As ODaten = Preis(Option1("DEEO35E_1A", "P"c))
        Dim a As ODaten = Preis(Option1("DEEO35A_1A", "P"c))
        Dim ac As ODaten = Preis(Option1("DEEO35A_1A", "C"c))
        Dim ec As ODaten = Preis(Option1("DEEO35E_1A", "C"c))
        Assert.Equal("o"c, a.Erg)
        Assert.True(a.Pr > e.Pr, "American put " & a.Pr & " > European put " & e.Pr)
        ' Without dividends the American call is not exercised early.
        Assert.InRange(ac.Pr, ec.Pr - 0.05, ec.Pr + 0.05)
    End Sub

    <Fact>
    Public Sub DiscreteDividendsLowerTheCallAndRaiseThePut()
        Dim c0 As ODaten = Preis(Option1("DEAO35A_1A", "C"c))
        Dim p0 As ODaten = Preis(Option1("DEAO35A_1A", "P"c))
        Dim c As ODaten = Option1("DEAO35A_1A", "C"c)
        Dim p As ODaten = Option1("DEAO35A_1A", "P"c)
        ' A dividend dated 15.04.2024 falls between trade day and expiry.
        c.DDiv(0) = &H20240415 : c.IDiv = 3
        p.DDiv(0) = &H20240415 : p.IDiv = 3
        c = Preis(c) : p = Preis(p)
        Assert.Equal("o"c, c.Erg) : Assert.Equal("o"c, p.Erg)
        Assert.True(c.Pr < c0.Pr - 1, "call with dividend " & c.Pr & " < " & c0.Pr)
        Assert.True(p.Pr > p0.Pr + 1, "put with dividend " & p.Pr & " > " & p0.Pr)
    End Sub

    <Fact>
    Public Sub IVbrchnFindsTheVolatilityBackFromThePrice()
        Dim ob As New OptBrchngn.OptBrchngn
        For Each label As String In {"DEEO35E_1A", "DEAO35A_1A"}
            Dim zo As ODaten = Option1(label, "P"c)
            ' IV 27.5 sets the price, and IV 10 is only the start value. IVbrchn must find 27.5
            ' again from that price within 0.2, for both exercise styles.
            zo.IV = 27.5
            ob.OPrsnbrchn(zo)
            zo.IV = 10
            ob.IVbrchn(zo)
            Assert.Equal("o"c, zo.Erg)
            Assert.InRange(zo.IV, 27.3, 27.7)
        Next
    End Sub

    <Fact>
    Public Sub InvalidDatesSetTheErrorMark()
        Dim zo As ODaten = Option1("DEEO35E_1A", "C"c)
        ' 12345 is no yyyymmdd hex date.
        zo.hdt = 12345 : zo.Prjd = 12345
        zo = Preis(zo)
        Assert.Equal("e"c, zo.Erg)
        Dim z2 As ODaten = Option1("DEEO35E_1A", "C"c)
        z2.Prjd = &H20231201 ' projection day before the trading day
        z2 = Preis(z2)
        Assert.Equal("e"c, z2.Erg)
    End Sub

    <Fact>
    Public Sub AmericanOptionIsWorthAtLeastItsExerciseValue()
        ' Deep in the money the put is exercised at once: 100 - 50.
        Dim p As ODaten = Option1("DEEO35A_1A", "P"c)
        p.KUl = 50 : p.UBgl = 50
        p = Preis(p)
        Assert.Equal("o"c, p.Erg)
        Assert.InRange(p.Pr, 49.999, 50.001)
        ' A proportional dividend of 20 % at the first step: the call is exercised before it, 100 - 50.
        Dim ob As New OptBrchngn.OptBrchngn
        ' Element 0 of the returned array is taken as the price.
        Dim c As Single = ob.LeisenReimerBinomial("k"c, "A"c, "C"c, 100, 50, 1, 0.05, 0.05, 0.2, 1, New Single() {0.01F}, New Single() {0.2F}, 51)(0)
        Assert.InRange(c, 49.99, 50.01)
    End Sub

    <Fact>
    Public Sub OnTheExpiryDayTheIVIsZeroAndTheDeductionLeavesNoNaN()
        Dim ob As New OptBrchngn.OptBrchngn
        Dim zo As ODaten = Option1("DEEO35E_1A", "C"c)
        ' The expiry day is the trade day and no minutes are left, so there is no time value and
        ' IVbrchn must give 0 without an error mark.
        zo.hdt = &H20240715 : zo.Prjd = &H20240715 : zo.VrfM = 0 : zo.Pr = 0
        ob.IVbrchn(zo)
        Assert.Equal("o"c, zo.Erg) : Assert.Equal(0.0F, zo.IV)
        ' Dividend as a deduction (third letter "C"), priced by the minute on the expiry day.
        Dim c As ODaten = Option1("DECO35E_1A", "C"c)
        c.hdt = &H20240715 : c.Prjd = &H20240715 : c.VrfM = 600 : c.IDiv = 1 : c.Gr = "a"c
        c = Preis(c)
        Assert.False(Single.IsNaN(c.Pr) Or Single.IsNaN(c.Delta), "price " & c.Pr & ", delta " & c.Delta)
    End Sub
End Class
