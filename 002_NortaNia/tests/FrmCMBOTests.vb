Imports System.IO
Imports System.Reflection
Imports NortaNia
Imports Xunit

''' <summary>COMBO order window (FrmCMBO): quantity, limit between bid and ask, order file.</summary>
Public Class FrmCMBOTests
    Implements IDisposable

    ''' <summary>Closing the main window closes fmStrategie and with it FrmCMBO, as the program's end does.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        NortaNia.My.MyProject.Forms.HFStart.Close()
    End Sub

    ''' <summary>
    ''' Opens fmStrategie and loads a DEMO IDX bull call spread into it (buy 10 18000 at 287.5, sell
    ''' 10 18250 at 176.6, fee 1.5) through IORtn.Strategiefilelesen, with the licence set here; opens
    ''' FrmCMBO on it as fmStrategie's COMBO button does, then opens the position and selects both legs.
    ''' </summary>
    Private Shared Function Oeffne() As FrmCMBO
        Programm.Neu()
        Programm.MitDemodaten()
        Glvar.RegKfA = "K"c
        NortaNia.My.MyProject.Forms.fmStrategie.Show()
        Dim S As New List(Of String) From {"Strategiefile:", "", "1*"}
        For Each w As String In {"EUREX_1", "20240318", "DEMO IDX", "S", "17", "90", "17", "90", "0", "0", "5", "25", "0", "E", "_", "0", "0", "i", "i"}
            S.Add("Feld:                     " & w)
        Next
        S.AddRange({"", "2*", "Feld:                     0", "Feld:                     0", "", "3*"})
        For Each L As String In {"a;b;C;20240318;17932.68;20240419;18000;287.5;10;32;13.72;3.87;0", "a;s;C;20240318;17932.68;20240419;18250;176.6;10;32;13.43;3.87;0"}
            For Each w As String In Split(L, ";")
                S.Add("Feld:                     " & w)
            Next
        Next
        S.AddRange({"", "4*"})
        For Each w As String In {"i", "b", "U", "20240318", "0", "0", "0", "0", "0", "1"}
            S.Add("Feld:                     " & w)
        Next
        S.AddRange({"", "5*", "Feld:                     1", "Feld:                     1", "", "6*", "Feld:                     1", "",
                    "11*", "Feld:                     DEE_____0A", "Feld:                     DE000DMX0004", "", "14*", "Feld:                     E", "",
                    "22*", "Feld:                     1.5", "Feld:                     0", ""})
        Dim Dt As String = Path.Combine(Programm.Wurzel, "STRATEGIEN", "Test.txt")
        File.WriteAllLines(Dt, S)
        Assert.Equal("o.k.", IORtn.Strategiefilelesen(Dt, 0))
        Eingb.Eingabe("K", 1, "COMBO", "0", "")
        Dim f As FrmCMBO = NortaNia.My.MyProject.Forms.FrmCMBO
        Application.DoEvents()
        Klick(f.CMBop) : Klick(f.CT1) : Klick(f.CT2)
        Return f
    End Function

    ''' <summary>The trackbar puts the limit 25 % of the way from bid 109.90 to ask 111.90.</summary>
    <Fact>
    Public Sub TrackbarSetsTheLimitBetweenBidAndAsk()
        Dim f As FrmCMBO = Oeffne()
        Assert.Equal(Format(110.9, "0.00##"), f.LBAZl1.Text)
        f.TrBr.Value = 25
        Assert.Equal(Format(110.4, "0.00##"), f.LBAZl1.Text)
    End Sub

    ''' <summary>A click on ask, bid or the limit of row 1 takes ask, bid or mid into the limit.</summary>
    <Theory>
    <InlineData("LAskZl1", 100, 111.9)>
    <InlineData("LBidZl1", 0, 109.9)>
    <InlineData("LBAZl1", 50, 110.9)>
    Public Sub RowOnePriceGoesIntoTheLimit(L As String, P As Integer, Limit As Double)
        Dim f As FrmCMBO = Oeffne()
        f.TrBr.Value = 37
        Klick(f.Controls(L))
        Assert.Equal(P, f.TrBr.Value)
        Assert.Equal(Format(Limit, "0.00##"), f.LBAZl1.Text)
    End Sub

    ''' <summary>
    ''' The spinner takes 4 of the 10 combos (fees 1.5 on 8 contracts); a count above 10 goes back to
    ''' the last one.
    ''' </summary>
    <Fact>
    Public Sub SpinnerTakesTheCount()
        Dim f As FrmCMBO = Oeffne()
        f.AnzUD.Value = 4
        Druecke(f.AnzUD)
        Assert.Equal(Format(-12, "0.00"), f.CMBKbS.Text)
        f.AnzUD.Value = 11
        Druecke(f.AnzUD)
        Assert.Equal(4D, f.AnzUD.Value)
    End Sub

    ''' <summary>Send writes the combo order to VDSYST\AdrOrdW.txt under the program's root.</summary>
    <Fact>
    Public Sub SendWritesTheOrderFile()
        Dim f As FrmCMBO = Oeffne()
        Klick(f.CMBsend)
        Dim O As String = File.ReadAllText(Path.Combine(Programm.Wurzel, "VDSYST", "AdrOrdW.txt"))
        Assert.StartsWith("buy" & vbCrLf & "COMBO-ORDER" & vbCrLf & "Number: 10" & vbCrLf & "Limit:  110.90" & vbCrLf & "Valid:  DAY", O)
        Assert.Contains(";18000;EUR;5;buy;1;", O)
        Assert.Contains(";18250;EUR;5;sell;1;", O)
    End Sub

    ''' <summary>In demo mode Send only shows the notice and writes no order.</summary>
    <Fact>
    Public Sub DemoRefusesToSend()
        Dim f As FrmCMBO = Oeffne()
        Glvar.RegKfA = "D"c
        Klick(f.CMBsend)
        Assert.Equal(Txta.TAPI_90, Glvar.Msgbtxt)
        Assert.False(File.Exists(Path.Combine(Programm.Wurzel, "VDSYST", "AdrOrdW.txt")))
    End Sub

    ''' <summary>A click on a label as the user gives it: the control raises its own Click.</summary>
    Private Shared Sub Klick(c As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>A left mouse press on a control, raised by the control itself.</summary>
    Private Shared Sub Druecke(c As Control)
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
    End Sub

End Class
