Imports OTDatabaseModuleT
''' <summary>
''' Database prices of a leg's series: every strike of the leg's expiry on its trade day with call
''' and put price and IV as GesMrktLadS gives them; the leg's own strike is selected. Opened from
''' the leg's row (Eingabe "O", "DBPreise"), closed with fmStrategie.
''' </summary>
Public Class DBPreise
    Public Sub DBAufruf(ByVal Zlnr As Integer)
        Dim G As GMrkt = GesMrktLadS(EFxq, EBrse, Hex(EOHdt(Zlnr)), EISIN, RegKfA)
        Dim V As String = Hex(EVT(Zlnr)), EA As String = Mid(EODtlbl(Zlnr), 7, 1), j, k As Integer, s As Integer = -1
        Show() : BringToFront()
        DBKopf.Text = EMarkt & "   " & DItS(EOHdt(Zlnr), 7) & "   " & EOPC(Zlnr) & " " & DItS(EVT(Zlnr), 7) & "   " & ESt(Zlnr)
        DBLst.Items.Clear()
        ' The series of that expiry, of the leg's exercise style where there is one (as OptDbEh).
        If G.Erg = "Data" AndAlso G.iOpt IsNot Nothing Then
            For j = 0 To G.iOpt.Length - 1
                If G.iOpt(j).Vrf = V AndAlso (s < 0 Or Mid(G.iOpt(j).Dtbl, 7, 1) = EA) Then s = j
            Next
        End If
        If s < 0 Then DBKopf.Text &= "   No Data" : Exit Sub
        With G.iOpt(s)
            For k = 0 To .Str.Length - 1
                Dim L As ListViewItem = DBLst.Items.Add(New ListViewItem({ .Str(k), .CPr(k), .CIV(k), .PPr(k), .PIV(k)}))
                If Math.Abs(Vals(.Str(k)) - ESt(Zlnr)) < 0.0001 Then L.Selected = True : L.EnsureVisible()
            Next
        End With
    End Sub

    Private Sub DBPreise_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = CStr(AnzOTs) & "  " & Text
        Left = XForm1 + 9
        Top = YForm1 + 90
        ' Marks the window as open; FormClosed resets it to "n".
        FrmDBan = "a"c
    End Sub

    Private Sub DBPreise_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        FrmDBan = "n"c
    End Sub
End Class
