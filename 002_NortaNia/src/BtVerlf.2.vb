' Loads the backtest window hidden and places it at stored or default coordinates. Unless
' Glvar.ESeSe is "i", it shows StepMsg and closes. Otherwise it resets the run flags and progress
' text, sets or hides KdSpLg from KdspzfL, and starts BtVerlfEbld at zero opacity.
Partial Public Class BtVerlf
    Inherits System.Windows.Forms.Form

    'neue Parameter

    'Flag für Ausf.:

    'a = nichts ist ausgefϋhrt
    'b = Backtest ausgefϋhrt
    'c = Optimierung ausgefϋhrt

    Private Sub BtVerlf_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Me.Visible = False
        Brt = 0

        ' With BacktestformAz at 0, the form sits offset from the main start point at 1000 by 600,
        ' so XHFStart 100 gives Left 140; otherwise the stored position and size are reused.
        If Glvar.BacktestformAz = 0 Then
            Glvar.XBacktestForm = (Glvar.XHFStart + 40)
            Glvar.YBacktestForm = (Glvar.YHFStart + 20)
            Me.Left = Glvar.XBacktestForm
            Me.Top = Glvar.YBacktestForm
            Me.Width = 1000
            Me.Height = 600
        Else
            Me.Left = Glvar.XBacktestForm
            Me.Top = Glvar.YBacktestForm
            Me.Width = Glvar.WBacktestForm
            Me.Height = Glvar.HBacktestForm
        End If

        Frmflg = "a"c

        ' Stops before StrAusw, the progress text or either timer is set.
        If Glvar.ESeSe <> "i" Then
            Glvar.Msgbtxt = Txta.TVoa_60
            StepMsg.Show()
            Me.Close()
            Exit Sub
        End If

        Glvar.StrAusw = "a"c

        Application.DoEvents()
        BtLprgr.Text =
                Txta.TAusw1 & "0 %"
        Glvar.YH0OpA = 0
        Glvar.YH0OpB = 0

        Dim KndnsNr As KundenspezEinstlngn.KdNrSpz = KundenspezEinstlngn.KdspzfL()
        If KndnsNr.KdNrBand = 0 Then
            KdSpLg.Visible = False
        Else
            KdSpLg.Image = KndnsNr.Bildd
        End If

        BtNlt.Interval = 300
        BtNlt.Stop()

        Me.Opacity = 0
        einbl = 0
        BtVerlfEbld.Interval = 10
        BtVerlfEbld.Start()

    End Sub

End Class
