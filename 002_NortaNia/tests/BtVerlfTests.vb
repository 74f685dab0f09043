Imports System.IO
Imports NortaNia
Imports Xunit

''' <summary>Auswertung (BtVerlf): the replay of a strategy over the stored days of the demo data.</summary>
Public Class BtVerlfTests

    ''' <summary>
    ''' Licence kind K from the test, fmStrategie open, a DEMO IDX call spread bought on Hdt (buy
    ''' 18000 at 287.5, sell 18250 at 176.6, 5 per point, expiry Vrf) loaded by IORtn.Strategiefilelesen
    ''' from a file laid out as Strategiefileschreiben writes it, then the Auswertung button.
    ''' </summary>
    Private Shared Function Oeffne(Hdt As String, Vrf As String) As BtVerlf
        Programm.Neu()
        Programm.MitDemodaten()
        Glvar.RegKfA = "K"c
        NortaNia.My.MyProject.Forms.fmStrategie.Show()
        Dim S As New List(Of String) From {"Strategiefile:", ""}
        Dim B = Sub(Nr As String, Wt As String)
                    S.Add(Nr)
                    For Each w In Split(Wt, ";") : S.Add("Feld:                     " & w) : Next
                    S.Add("")
                End Sub
        B("1*", "EUREX_1;" & Hdt & ";DEMO IDX;S;17;90;17;90;0;0;5;25;0;E;_;0;0;i;i")
        B("2*", "0;0")
        B("3*", "a;b;C;" & Hdt & ";17932.68;" & Vrf & ";18000;287.5;1;32;13.72;3.87;0;a;s;C;" & Hdt & ";17932.68;" & Vrf & ";18250;176.6;1;32;13.43;3.87;0")
        B("4*", "i;b;U;" & Hdt & ";0;0;0;0;0;1")
        B("5*", "1;1")
        B("6*", "1")
        B("11*", "DEE_____0A;DE000DMX0004")
        B("14*", "E")
        Dim Dt As String = Path.Combine(Programm.Wurzel, "STRATEGIEN", "Test.txt")
        File.WriteAllLines(Dt, S)
        Assert.Equal("o.k.", IORtn.Strategiefilelesen(Dt, 0))
        Dim k = NortaNia.My.MyProject.Forms.fmStrategie.CKAuswertung
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(k, {EventArgs.Empty})
        Dim Bt As BtVerlf = NortaNia.My.MyProject.Forms.BtVerlf
        Dim T As Date = Now.AddSeconds(10)
        Do While Now < T And Bt.Opacity < 1
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Application.DoEvents()
        Return Bt
    End Function

    Private Shared Sub Zu()
        NortaNia.My.MyProject.Forms.fmStrategie.Close()
        NortaNia.My.MyProject.Forms.HFStart.Close()
        Application.DoEvents()
    End Sub

    Private Shared ReadOnly Auswertung As String = Path.Combine(Programm.Wurzel, "VDSYST", "Auswertung_1.txt")

    <Fact>
    Public Sub ReplayWritesTheProfitOfEachStoredDay()
        Oeffne("20240318", "20240419")
        ' G/V per day = 5 * (C18000 - 287.5) - 5 * (C18250 - 176.6) with the day files' call prices,
        ' e.g. 22.03.: 5 * (414.3 - 287.5) - 5 * (265.4 - 176.6) = 190; Kurs is the index (ABgl).
        Assert.Equal({"Handelstag;Kurs;G/V", "18 03 2024;17932.68;0.00", "19 03 2024;18015.91;54.50", "20 03 2024;17987.44;33.00",
                      "21 03 2024;18179.70;170.00", "22 03 2024;18205.94;190.00"}, File.ReadAllLines(Auswertung))
        Zu()
    End Sub

    <Fact>
    Public Sub ArbitrageOfThePositionsChosenIsDrawnInTheChart()
        ' Bought on 19.03. (another start than above, so the replay is loaded anew, not taken from the last one).
        Dim Bt As BtVerlf = Oeffne("20240319", "20240419")
        For Each c In {Bt.AwP1C1A, Bt.AwP1C2A}
            GetType(Control).GetMethod("OnMouseDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)})
            c.SelectedIndex = If(c Is Bt.AwP1C1A, 1, 2)
            Application.DoEvents()
        Next
        ' A and B are the IVs of the 18000 and 18250 calls; B is scaled to A's start, 13.52 / 13.22.
        Assert.Equal(13.25 - 12.95 * 13.52 / 13.22, Glvar.YH0Id(3), 4)
        Assert.Equal(4, Bt.dChart.Series(5).Points.Count)
        Dim Bm As New Drawing.Bitmap(Bt.dChart.Width, Bt.dChart.Height)
        Bt.dChart.DrawToBitmap(Bm, New Drawing.Rectangle(0, 0, Bm.Width, Bm.Height))
        ' The A - B * CF line (purple) in the bottom panel.
        Assert.Contains(Drawing.Color.FromArgb(112, 48, 160).ToArgb, From x In Enumerable.Range(0, Bm.Width) From y In Enumerable.Range(Bm.Height * 3 \ 4, Bm.Height \ 4) Select Bm.GetPixel(x, y).ToArgb)
        Zu()
    End Sub

    <Fact>
    Public Sub DaysMissingFromTheStoreTakeTheNoDataPath()
        ' Bought 26.02., expiring 01.03.: the store begins on 07.03., so each day loads as "No Data"
        ' (day code 4), nothing is replayed and no Auswertung file is written; the window stays open.
        Dim Bt As BtVerlf = Oeffne("20240226", "20240301")
        Assert.Equal(New Byte() {4, 4, 4, 4, 4}, Glvar.XH0)
        Assert.False(File.Exists(Auswertung))
        Assert.True(Bt.Visible)
        Zu()
    End Sub

    <Fact>
    Public Sub AFlatSeriesGetsAnAxisWithASpan()
        ' Both ends 1000000: a widening by 0.0001 is lost in single precision.
        Dim a As Single() = New BtVerlf().dGskalier({1000000.0F, 1000000.0F, 0, 0, 0})
        Assert.True(a(2) <= 1000000.0F And a(3) > 1000000.0F, a(2) & " - " & a(3))
    End Sub
End Class
