' Runs the backtest progression window. A fade-in timer reveals the form and, once it is fully
' opaque, builds the chart a single time; a one-second timer then rebuilds it whenever
' Glvar.AuswRefr is "a". Each build goes through SerErst: SyLt takes the date span from the active
' legs, XaDt fills a per-day grid of dates, day codes and loaded market records, YaDt and GeVeDDat
' derive price, profit/loss and indicator series from it, and the result is written to a CSV and
' handed to AwAusg. Nearly all data lives in shared Glvar arrays indexed by that day grid, so XaDt
' must run before YaDt. Grst marks a finished build, and BtFlE blocks a second SerErst while one
' is running.
Option Strict Off
Option Explicit On

Partial Public Class BtVerlf
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fade-in handler. Tzk guards against re-entry, which the DoEvents call below makes possible,
    ''' and Grst stops all work once the first build is done.
    ''' </summary>
    Private Sub BtVerlfEbld_Tick(sender As Object, e As EventArgs) Handles BtVerlfEbld.Tick
        If Grst = 1 Or Tzk = 1 Then Exit Sub
        Tzk = 1
        ' Opacity rises by 0.05 per tick, so full opacity is reached after about 20 ticks; the
        ' clamp keeps it at no more than 1.
        einbl += 0.05
        If einbl > 1 Then einbl = 1
        Application.DoEvents()
        Me.Opacity = einbl
        ' At full opacity the timer stops before SrtGrfk, so the one-time build cannot start
        ' twice. Setting Grst to 1 afterwards enables the size, refresh and one-shot handlers.
        If einbl >= 1 Then
            Me.BtVerlfEbld.Stop()
            SrtGrfk()
            Grst = 1
            Tzk = 0
            Exit Sub
        End If
        Me.Visible = True
        Tzk = 0
    End Sub

    ''' <summary>
    ''' One-time setup run at the end of the fade-in: axis defaults, an empty RUS, the first data
    ''' load through SerErst(0), chart and series initialisation, then the one-second refresh poll.
    ''' SerErst must come before the series calls because they read the arrays it fills.
    ''' </summary>
    Private Sub SrtGrfk()

        Glvar.YH0OpAO = 1000
        Glvar.YH0OpBO = 1000
        StEnbupl()
        LegFGu()
        ' Upper and lower Y limits of 100 and 50 with a grid step of 10 are copied into four slots
        ' of YOd/YUd/YGLd, so every slot starts with the same scale.
        YO(1) = 100
        YU(1) = 50
        YOd(1) = Me.YO(1)
        YUd(1) = Me.YU(1)
        YGLd(1) = 10
        YOd(2) = Me.YO(1)
        YUd(2) = Me.YU(1)
        YGLd(2) = 10
        YOd(3) = Me.YO(1)
        YUd(3) = Me.YU(1)
        YGLd(3) = 10
        YOd(4) = Me.YO(1)
        YUd(4) = Me.YU(1)
        YGLd(4) = 10
        ' RUS gets three slots, each set to -1.
        ReDim RUS(2)
        Me.RUS(0) = -1
        Me.RUS(1) = -1
        Me.RUS(2) = -1
        StEnbupl()
        SerErst(0)
        InitChartmodul()
        SerienYinit()
        Serienbefln()
        AwFkAsgb(Glvar.XH0lgDIx)
        paintai = 0
        Me.AswARefr.Interval = 1000
        Me.AswARefr.Start()
    End Sub

    ''' <summary>
    ''' Stores the window bounds in Glvar (BacktestformAz = 1 marks them as set). This happens only
    ''' after the first build, not while closing (Frmflg "i") and not when minimized, so the stored
    ''' position never holds minimized coordinates.
    ''' </summary>
    Private Sub BtVerlf_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged, Me.LocationChanged
        If Grst = 0 Then Return
        If Frmflg = "i" Then Exit Sub
        If Me.WindowState = FormWindowState.Minimized Then Exit Sub
        Glvar.BacktestformAz = 1
        Glvar.XBacktestForm = Me.Left
        Glvar.YBacktestForm = Me.Top
        Glvar.WBacktestForm = Me.Width
        Glvar.HBacktestForm = Me.Height
        StEnbupl()
    End Sub
    Private Sub BtVerlf_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Frmflg is set first so that size or location events raised during closing are ignored by
        ' the handler above.
        Frmflg = "i"
        Glvar.StrAusw = "n"
        Me.dChart.Dispose()
        Me.BtVerlfEbld.Dispose()
        Me.BtNlt.Dispose()
        Me.AswARefr.Dispose()
    End Sub

    ''' <summary>
    ''' One-shot handler that acts only after the first build. It stops itself before AwAusg, so a
    ''' long output cannot queue another run of the same tick, and afterwards resets FlRingt to 0.
    ''' </summary>
    Private Sub BtNlt_Tick(sender As Object, e As EventArgs) Handles BtNlt.Tick
        If Grst = 0 Then Exit Sub
        Me.BtNlt.Stop()
        Application.DoEvents()
        AwAusg()
        FlRingt = 0
    End Sub

    ''' <summary>
    ''' Polls once per second for a refresh request, skipping while a load is running (BtFlE "a") or
    ''' no request is pending. Stopping the timer and clearing Grst during the rebuild keeps this
    ''' handler and the other Grst-checking handlers from running in between. Setting AuswRefr back
    ''' to "i" consumes the request.
    ''' </summary>
    Private Sub AswARefr_Tick(sender As Object, e As EventArgs) Handles AswARefr.Tick
        If Grst = 0 Then Exit Sub
        If Me.BtFlE = "a" Then Exit Sub
        If Glvar.AuswRefr <> "a" Then Exit Sub
        Me.AswARefr.Stop()
        Grst = 0
        StEnbupl()
        ' Same order as in SrtGrfk, minus the chart initialisation: the data is reloaded first,
        ' then the series are reset and refilled.
        SerErst(1)
        SerienYinit()
        Serienbefln()
        AwFkAsgb(Glvar.XH0lgDIx)
        paintai = 0
        AwAusg()
        Grst = 1
        Glvar.AuswRefr = "i"
        Me.AswARefr.Start()
    End Sub

    ''' <summary>
    ''' Loads and computes one backtest. BtFlE is a busy flag, set to "a" on entry and reset to "i"
    ''' on every exit path, so a call made while one is running returns at once. SyLt gives the
    ''' start, end and source type; XaDt builds the day grid (0 fail, 1 new, 2 reused); YaDt fills
    ''' the series; AufPlatte writes the CSV; AwAusg shows the result.
    ''' </summary>
    Private Sub SerErst(Tg As Integer)
        If BtFlE = "a" Then Exit Sub
        BtFlE = "a"
        ' Reset here so that a failed load keeps no profit/loss value from a previous run.
        XH0GV = 0
        XH0GVDatum = 0
        Dim ErgIA() As Integer
        ErgIA = SyLt()
        Dim rk As Integer
        Dim lk As Integer
        ' SyLt returns all zeros when no usable leg exists. A start that is not before the end is
        ' also rejected.
        If ErgIA(0) = 0 Or ErgIA(1) = 0 Or ErgIA(2) = 0 Then
            Me.BtFlE = "i"
            Exit Sub
        End If
        If ErgIA(0) >= ErgIA(1) Then
            Me.BtFlE = "i"
            Exit Sub
        End If
        lk = XaDt(ErgIA(0), ErgIA(1))
        ' UTP/OTP form the displayed index range; OTP = -1 with UTP = 0 marks "no range" when no
        ' data could be loaded.
        If lk = 0 Then
            Me.UTP = 0
            Me.OTP = -1
            Me.BtFlE = "i"
            Exit Sub
        End If
        ' For a freshly loaded grid the range runs from index 0 to XH0eIx.
        If lk = 1 Then
            ' neu
            Me.UTP = 0
            Me.OTP = Glvar.XH0eIx
        End If
        ' A reused grid keeps the previous range unless it is negative or reversed, in which case
        ' it falls back to the full range, as for new data.
        If lk = 2 Then
            If Me.UTP < 0 Or Me.OTP < 0 Then
                Me.UTP = 0
                Me.OTP = Glvar.XH0eIx
            End If
            If Me.OTP < Me.UTP Then
                Me.UTP = 0
                Me.OTP = Glvar.XH0eIx
            End If
        End If
        rk = YaDt(ErgIA(0), ErgIA(1), ErgIA(2), Glvar.EeaOTvh)
        If rk = 0 Then
            Me.BtFlE = "i"
            Exit Sub
        End If
        ' wegen Fehler in Dreimonatsdatenbank
        lk = YaDtF(Glvar.XH0TrBg)
        ' If YaDtF reports 0 for index XH0TrBg, YH0PEs at that index is set to -1. XaDt sets
        ' XH0TrBg to 0 on both success paths, so this touches index 0 after each load.
        If lk = 0 Then Glvar.YH0PEs(Glvar.XH0TrBg) = -1
        AufPlatte(Glvar.XH0lgDIx)
        AwAusg()
        Me.BtFlE = "i"
    End Sub

    ''' <summary>
    ''' Returns three elements. Element 0 is the earliest opening date among active option legs
    ''' (ETra 1–16, EOHdt) and active base legs (EBTra 1–2, EBHdt). Element 1 is the earliest expiry
    ''' among active option legs (EVT) and active base legs of type "F" (EBVT). Element 2 says which
    ''' group supplied that expiry: 1 for options, 2 for base legs. VT0 is the start value every
    ''' real date must lie below; if nothing replaces it, that element counts as missing.
    ''' </summary>
    Private Function SyLt() As Integer()
        Dim VT0 As Integer
        Dim FL1 As Integer
        Dim StUnb As Integer()
        VT0 = 553652785
        ReDim StUnb(2)
        Dim i As Integer
        Dim Erg As Integer
        Erg = VT0
        For i = 1 To 16
            If Glvar.ETra(i) = "a" And Glvar.EOHdt(i) < Erg Then
                Erg = Glvar.EOHdt(i)
            End If
        Next i
        For i = 1 To 2
            If Glvar.EBTra(i) = "a" And Glvar.EBHdt(i) < Erg Then
                Erg = Glvar.EBHdt(i)
            End If
        Next i
        ' No active leg at all gives all zeros, which SerErst rejects.
        If Erg >= VT0 Then
            StUnb(0) = 0
            StUnb(1) = 0
            StUnb(2) = 0
            SyLt = StUnb
            Exit Function
        End If
        StUnb(0) = Erg
        Erg = VT0
        FL1 = 0
        For i = 1 To 16
            If Glvar.ETra(i) = "a" And Glvar.EVT(i) < Erg Then
                Erg = Glvar.EVT(i)
                ' FL1 ends as the group of the smallest value found. Because base legs are checked
                ' second, a base leg wins only when it is strictly earlier than every option
                ' expiry.
                FL1 = 1
            End If
        Next i
        For i = 1 To 2
            If Glvar.EBTra(i) = "a" And Glvar.EBTyp(i) = "F" Then
                If Glvar.EBVT(i) < Erg Then
                    Erg = Glvar.EBVT(i)
                    FL1 = 2
                End If
            End If
        Next i
        If Erg >= VT0 Then
            ' Here no expiry was found, so FL1 is always 0. If a base leg is active (none of type
            ' "F"), the end becomes RegaDatum with type 2 and element 0 keeps the start; otherwise
            ' all three elements are zeroed.
            If FL1 = 0 And (Glvar.EBTra(1) = "a" Or Glvar.EBTra(2) = "a") Then
                StUnb(1) = Glvar.RegaDatum
                StUnb(2) = 2
                SyLt = StUnb
                Exit Function
            End If
            StUnb(0) = 0
            StUnb(1) = 0
            StUnb(2) = 0
            SyLt = StUnb
            Exit Function
        End If
        StUnb(1) = Erg
        StUnb(2) = FL1
        SyLt = StUnb
    End Function

    ''' <summary>
    ''' Builds the day grid from St to Nd, where dates are integers whose hex digits read as year,
    ''' month and day. Returns 0 when there is no last data date Bghdt(0) or no span, 2 when the
    ''' previous grid can be reused, and 1 after a full load. Brt becomes 1 only on a successful
    ''' return.
    ''' </summary>
    Private Function XaDt(St As Integer, Nd As Integer) As Integer
        ' 0: kein Ergebnis; 1: Daten geholt; 2: unveraendert
        Dim Dtw As Integer
        Dim XTa As String
        Dim IFl As Integer
        Dim INL As Integer
        Me.Brt = 0

        If Glvar.Bghdt(0) <= 0 Then
            XaDt = 0
            Exit Function
        End If
        ' 9.11.2018
        If Glvar.XH0eIx > 0 And
               St = Glvar.XH0St And Nd <= Glvar.XH0Nd And Nd > St And
               Glvar.XH0Brse = Glvar.EBrse And
               Glvar.XH0ISIN = Glvar.EISIN And
               Glvar.XH0Bghdt = Glvar.Bghdt(0) Then
            Application.DoEvents()
            Me.BtLprgr.Text = Txta.TAusw1 & "100 %"
            Me.BtLprgr.Visible = False
            INL = 0
            ' Reuse applies when a grid exists, the start matches, the new end lies after the
            ' start and not beyond the cached end, and exchange, ISIN and last data date are
            ' unchanged. Nothing is fetched; only the end and last indices are recomputed. INL
            ' stops at the first day reaching the new end or the cached end; for example, with a
            ' cached grid of 200 days and Nd on index 150, XH0LuDIX becomes 150.
            Do Until Glvar.XDt(INL) >= Nd Or Glvar.XDt(INL) >= Glvar.XH0Nd
                INL += 1
            Loop
            Glvar.XH0LuDIX = INL
            INL = 0
            Glvar.XH0lgDIx = 0
            ' Walks the day codes up to the first day after the data cutoff (code 3), remembering
            ' the last code-0 day. If XH0LuDIX is reached first, that index itself becomes the
            ' last index.
            Do Until Glvar.XH0(INL) = 3
                If INL = Glvar.XH0LuDIX Then
                    Glvar.XH0lgDIx = Glvar.XH0LuDIX
                    Exit Do
                End If
                If Glvar.XH0(INL) = 0 Then Glvar.XH0lgDIx = INL
                INL += 1
            Loop

            ' dChBEl "a" sets the end index to the last grid day; otherwise it is the last day
            ' with data.
            If Glvar.dChBEl = "a" Then ' 20.11.2018
                Glvar.XH0eIx = Glvar.XH0LuDIX
            Else
                Glvar.XH0eIx = Glvar.XH0lgDIx
            End If

            Glvar.XH0TrBg = 0
            Glvar.AwP1BFlT = "i"
            Glvar.AwP1BFla = "i"
            Me.Brt = 1
            XaDt = 2
            Exit Function
        End If

        Dim INx As Integer
        ' IORtn.Dtdf gives the highest grid index, so the arrays run from 0 to INx, and the Y
        ' arrays here get 5 extra slots.
        INx = IORtn.Dtdf(St, Nd)
        If INx <= 0 Then
            XaDt = 0
            Exit Function
        End If
        ReDim Glvar.XDt(INx)
        ReDim Glvar.XH0Dt(INx)
        ReDim Glvar.XH0(INx)
        ReDim Glvar.XOTDb(INx)
        ReDim Glvar.XH0Wtg(INx)
        ReDim Glvar.YH0GOG(INx + 5)
        ReDim Glvar.YH0GUG(INx + 5)
        ReDim Glvar.YH0VOG(INx + 5)
        ReDim Glvar.YH0VUG(INx + 5)
        ReDim Glvar.YH0MGG(INx + 5)
        ReDim Glvar.YH0MVG(INx + 5)
        ReDim Glvar.YH0PEs(INx + 5)
        Dtw = St
        Glvar.XH0lgDIx = 0
        Glvar.XH0LuDIX = 0
        Glvar.XH0eIx = 0
        For INL = 0 To INx
            Glvar.XDt(INL) = Dtw
            Glvar.XH0Dt(INL) = VDMDatInNorm(Glvar.XDt(INL))
            IFl = DtWTg(Dtw)
            Glvar.XH0Wtg(INL) = IFl
            ' Day codes are 0 for a weekday up to Bghdt(0), 1 for Saturday, 2 for Sunday, 3 for
            ' after Bghdt(0), and 4 (set below) when loading fails; only code-0 days supply data
            ' later. Weekends are tested before the cutoff, so a weekend after it gets 1 or 2, not
            ' 3.
            If IFl = 6 Then
                Glvar.XH0(INL) = 1
            ElseIf IFl = 0 Then
                Glvar.XH0(INL) = 2
            ElseIf Dtw > Glvar.Bghdt(0) Then
                Glvar.XH0(INL) = 3
            Else
                Glvar.XH0(INL) = 0
            End If
            Dtw = IORtn.DtneE(Dtw, 1)
        Next INL
        Application.DoEvents()
        BtLprgr.Visible = True
        BtLprgr.Text = Txta.TAusw1 & "0 %"

        '   durch Laden von 25 dx Kursen darf man nicht solange ohne DoEvents

        Dim Prz As Single
        Dim ii As Integer
        Dim prz1 As Single
        ' Prz is the percent per index. The label updates at index 0 and every 25 indices, with
        ' DoEvents keeping the window responsive; for example, INx = 100 gives Prz = 1, so the
        ' label shows 0 %, 25 %, 50 % and so on.
        Prz = 100 / INx
        ii = 0
        For INL = 0 To INx
            If Glvar.XH0(INL) = 0 Then
                ' Only code-0 days are fetched, keyed by the date's hex string. Any answer other
                ' than "Data" turns the day into code 4, so later steps skip it.
                XTa = Hex(Glvar.XDt(INL))
                Glvar.XOTDb(INL) = IORtn.GesMrktLadS(Glvar.EFxq, Glvar.EBrse, XTa, Glvar.EISIN, Glvar.RegKfA)
                If Glvar.XOTDb(INL).Erg <> "Data" Then Glvar.XH0(INL) = 4
                ' 4 = kein satz des aktuellen Vrf fuer diesen Dt
            End If
            ii += 1
            If ii >= 25 Or INL = 0 Then
                ii = 0
                prz1 = Prz * INL
                Application.DoEvents()
                Me.BtLprgr.Text = Txta.TAusw1 & Format(prz1, "0") & " %"
            End If
        Next INL
        Me.BtLprgr.Visible = False
        Glvar.XH0lgDIx = 0
        ' Finds the last index with data before the first code-3 day.
        For INL = 0 To INx
            If Glvar.XH0(INL) = 3 Then Exit For
            If Glvar.XH0(INL) = 0 Then Glvar.XH0lgDIx = INL
        Next INL
        XH0Curr = ""
        ' The currency label comes from the first day's record. EUR and USD get display symbols
        ' with trailing spaces; any other code is shown as delivered.
        If Glvar.XOTDb(0).Erg = "Data" Then
            XH0Curr = Glvar.XOTDb(0).ULI.Curr
            If XH0Curr = "EUR" Then XH0Curr = "€  "
            If XH0Curr = "USD" Then XH0Curr = "US$  "
        End If
        ' These are the cache keys that the reuse check at the top compares against.
        Glvar.XH0Bghdt = Glvar.Bghdt(0)
        Glvar.XH0St = St
        Glvar.XH0Nd = Nd
        Glvar.XH0Brse = Glvar.EBrse
        Glvar.XH0ISIN = Glvar.EISIN
        Glvar.XH0LuDIX = INx
        Glvar.XH0TrBg = 0
        If Glvar.dChBEl = "a" Then ' 20.11.2018
            Glvar.XH0eIx = Glvar.XH0LuDIX
        Else
            Glvar.XH0eIx = Glvar.XH0lgDIx
        End If
        Glvar.AwP1BFlT = "i"
        Glvar.AwP1BFla = "i"
        Me.Brt = 1
        XaDt = 1
    End Function

    ''' <summary>
    ''' Writes one semicolon-separated line per index from 0 to the given last index: the date,
    ''' price YH0Bg and profit/loss YH0G, each number with two decimals. Nothing is written when the
    ''' index is 0 or less.
    ''' </summary>
    Private Sub AufPlatte(XH0lgDIx As Integer)
        If XH0lgDIx <= 0 Then Exit Sub
        Dim INx As Integer
        Dim Fval As String
        Fval = "Handelstag;Kurs;G/V" & vbCrLf
        Dim Dtn As String
        Dtn = Glvar.Tp_28
        ' The file name is Tp_28 without ".txt", plus "_" and AnzOTs; for example, "abc.txt" with
        ' AnzOTs 3 gives "abc_3.txt". The file is overwritten on each call.
        Dtn = Replace(Dtn, ".txt", "")
        Dtn = Dtn & "_" & Trim(CStr(Glvar.AnzOTs)) & ".txt"
        ' Any exception while building or writing ends the method without a report, and SerErst
        ' still goes on to AwAusg.
        Try
            For INx = 0 To XH0lgDIx
                Fval = Fval & IORtn.DItS(Glvar.XDt(INx), 4) & ";" & Format(Glvar.YH0Bg(INx), "0.00") &
                ";" & Format(Glvar.YH0G(INx), "0.00") & vbCrLf
            Next INx
            ' Every comma becomes a point, so a decimal comma from Format still yields point
            ' decimals; fields stay separated by semicolons.
            Fval = Replace(Fval, ",", ".")
            My.Computer.FileSystem.WriteAllText(Dtn, Fval, False)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Reads the hex digits of the date integer as decimal: year from digits 1–4, month from 5–6,
    ''' day from 7–8. Returns the .NET DayOfWeek as 0–6 with 0 for Sunday, and XaDt uses 0 and 6 to
    ''' mark weekends. A hex form that gives no valid date makes New Date throw.
    ''' </summary>
    Public Function DtWTg(Dtm As Integer) As Integer
        '  Return value: 0bis6 ir: "Sun","Mon", "Tue", "Wed", "Thu", "Fri", "Sat"
        Dim Htx As String
        Dim yea As Integer
        Dim mon As Integer
        Dim dai As Integer
        Dim dow0 As DayOfWeek
        Htx = Hex(Dtm)
        yea = Val(Mid(Htx, 1, 4))
        mon = Val(Mid(Htx, 5, 2))
        dai = Val(Mid(Htx, 7, 2))
        Dim dat1 As Date
        dat1 = New Date(yea, mon, dai)
        dow0 = dat1.DayOfWeek()
        DtWTg = dow0
    End Function

    ''' <summary>
    ''' Fills per-day open/high/low/close, price YH0Bg, profit/loss YH0G and the indicator series
    ''' YH0IA, YH0IB and YH0Id over the grid XaDt built. Vrf is the end date from SyLt, OpFu its
    ''' source type, and EAO a one-character option kind. Characters 3–4 of the first day's Dtlbl
    ''' choose the price source: A_, C_ and E_ use the OHI record, F_ to I_ use the KFt entry for
    ''' expiry Vrf, and "__" falls back to OHI.
    ''' </summary>
    Private Function YaDt(EEst As Integer, Vrf As Integer, OpFu As Integer, EAO As Char) As Integer
        Dim Vrfx As Integer
        Dim Vrif As String
        Dim lbl As String
        Dim ik As Integer
        Dim IFl As Integer
        Dim SV As Single
        Dim Alp As Integer
        Dim Nt As Integer
        Vrfx = UBound(Glvar.XDt)
        If Vrfx < 0 Then
            YaDt = 0
            Exit Function
        End If
        ReDim Glvar.YH0Op(Vrfx)
        ReDim Glvar.YH0Hi(Vrfx)
        ReDim Glvar.YH0Lo(Vrfx)
        ReDim Glvar.YH0Cl(Vrfx)
        ReDim Glvar.YH0Bg(Vrfx)
        ReDim Glvar.YH0G(Vrfx)
        ReDim Glvar.YH0IA(Vrfx)
        ReDim Glvar.YH0IB(Vrfx)
        ReDim Glvar.YH0Id(Vrfx)
        Dim SFV As Single
        Dim Vrfn As Integer
        Vrfn = Vrf
        Vrif = Trim(Hex(Vrf))
        lbl = Glvar.XOTDb(0).ULI.Dtlbl
        lbl = Mid(lbl, 3, 2)
        If InStr("A_;C_;E_", lbl) > 0 Then GoTo Titel_A_C_E
        If OpFu <> 1 Then GoTo Titel_F_I

        ' _ ___ ____ ___      _ _ ____ ____ _  _ ____ ____
        ' |  |  |__|  |       |\ | |__| |    |_/  | __ |___
        ' |__|  |  |  |       | \| |  | |___ | \_ _|__] |___

        ' neu mi 20.9.2023

        Nt = 0
        ' Span ended by an option (OpFu = 1). The code looks for an active option leg expiring on
        ' Vrf and, in the first day's iOpt list, an entry with the same hex expiry whose 7th Dtbl
        ' character equals EAO. That entry's OBgl value SFV becomes the reference price; a match
        ' with SFV not above 0 is dropped and the next leg is tried.
        For ik = 1 To 16
            If Glvar.ETra(ik) = "a" And
               Glvar.EVT(ik) = Vrf Then

                If Glvar.XOTDb(0).iOpt.Length <= 0 Then
                    Nt = 0
                    Exit For
                End If

                For Alp = 0 To Glvar.XOTDb(0).iOpt.Length - 1
                    If Glvar.XOTDb(0).iOpt(Alp).Vrf = Vrif And
                       Mid(Glvar.XOTDb(0).iOpt(Alp).Dtbl, 7, 1) = EAO Then

                        Nt = 1

                        Exit For
                    End If
                Next Alp
                If Nt = 1 Then

                    SFV = Val(Glvar.XOTDb(0).iOpt(Alp).OBgl)

                    If SFV > 0 Then
                        Exit For
                    Else
                        Nt = 0
                    End If
                End If
            End If
        Next ik

        ' Without a reference price, the OHI prices are used. Otherwise Vrf moves to the first KFt
        ' expiry not before Vrf whose FPr equals SFV within 0.001; failing that, to the first
        ' expiry not before Vrf; failing that, to the first KFt entry.
        If Nt = 0 Then
            lbl = "__"
        ElseIf Nt = 1 Then
            Nt = 0
            If Glvar.XOTDb(0).KFt.Length <= 0 Then
                lbl = "__"
            Else
                For Alp = 0 To Glvar.XOTDb(0).KFt.Length - 1
                    Vrfn = Val("&H" & Glvar.XOTDb(0).KFt(Alp).Vrf)
                    SV = Val(Glvar.XOTDb(0).KFt(Alp).FPr)
                    If Vrfn >= Vrf Then
                        If Math.Abs(SFV - SV) < 0.001 Then
                            Nt = 1
                            Vrf = Vrfn
                            Exit For
                        End If
                    End If

                Next Alp
                If Nt <> 1 Then
                    Nt = 0
                    If Glvar.XOTDb(0).KFt.Length <= 0 Then
                        lbl = "__"
                    Else
                        For Alp = 0 To Glvar.XOTDb(0).KFt.Length - 1
                            Vrfn = Val("&H" & Glvar.XOTDb(0).KFt(Alp).Vrf)
                            If Vrfn >= Vrf Then
                                Nt = 1
                                Vrf = Vrfn
                                Exit For
                            End If
                        Next Alp
                        If Nt <> 1 Then
                            Vrf = Val("&H" & Glvar.XOTDb(0).KFt(0).Vrf)
                        End If
                    End If
                End If


            End If
        End If

Titel_F_I:


        ' __                _  _ _ ___  _    ____ ____
        ' |__| |__|         |__| | |  \ |    |  | |___
        ' |  | |  | _|_     |  | | |__/ |___ |__| |___


        If InStr("F_;G_;H_;I_", lbl) > 0 Then
            ' geht vom ersten Handelstag los
            Nt = 0
            ' Days with a non-zero code get zeros. A code-0 day with no KFt entry for expiry Vrf,
            ' or with an FPr of 0, counts as a miss. After more than five misses in total (not
            ' necessarily consecutive) the label becomes "__" and the loop stops, so the OHI block
            ' below refills every day.
            For ik = 0 To Vrfx
                If Glvar.XH0(ik) > 0 Then
                    Glvar.YH0Op(ik) = 0
                    Glvar.YH0Hi(ik) = 0
                    Glvar.YH0Lo(ik) = 0
                    Glvar.YH0Cl(ik) = 0
                    Glvar.YH0Bg(ik) = 0
                Else
                    If Glvar.XOTDb(ik).KFt.Length <= 0 Then
                        Glvar.YH0Op(ik) = 0
                        Glvar.YH0Hi(ik) = 0
                        Glvar.YH0Lo(ik) = 0
                        Glvar.YH0Cl(ik) = 0
                        Glvar.YH0Bg(ik) = 0
                        Nt += 1
                        If Nt <= 5 Then Continue For
                        lbl = "__"
                        Exit For
                    End If
                    IFl = 0
                    For Alp = 0 To Glvar.XOTDb(ik).KFt.Length - 1
                        Vrfn = Val("&H" & Glvar.XOTDb(ik).KFt(Alp).Vrf)
                        If Vrfn = Vrf Then
                            IFl = 1
                            Exit For
                        End If
                    Next Alp
                    If IFl <= 0 Then
                        Glvar.YH0Op(ik) = 0
                        Glvar.YH0Hi(ik) = 0
                        Glvar.YH0Lo(ik) = 0
                        Glvar.YH0Cl(ik) = 0
                        Glvar.YH0Bg(ik) = 0
                        Nt += 1
                        If Nt <= 5 Then Continue For
                        lbl = "__"
                        Exit For
                    End If
                    Glvar.YH0Op(ik) = Val(Glvar.XOTDb(ik).KFt(Alp).FOpen)
                    Glvar.YH0Hi(ik) = Val(Glvar.XOTDb(ik).KFt(Alp).FHigh)
                    Glvar.YH0Lo(ik) = Val(Glvar.XOTDb(ik).KFt(Alp).FLow)
                    Glvar.YH0Cl(ik) = Val(Glvar.XOTDb(ik).KFt(Alp).FClose)
                    Glvar.YH0Bg(ik) = Val(Glvar.XOTDb(ik).KFt(Alp).FPr)
                    ' If any of open, high, low or close is missing, all four are set to the
                    ' price, so the candle becomes a flat mark at FPr.
                    If Glvar.YH0Op(ik) = 0 Or Glvar.YH0Hi(ik) = 0 _
                            Or Glvar.YH0Lo(ik) = 0 Or Glvar.YH0Cl(ik) = 0 Then
                        Glvar.YH0Op(ik) = Glvar.YH0Bg(ik)
                        Glvar.YH0Hi(ik) = Glvar.YH0Bg(ik)
                        Glvar.YH0Lo(ik) = Glvar.YH0Bg(ik)
                        Glvar.YH0Cl(ik) = Glvar.YH0Bg(ik)
                    End If
                    If Glvar.YH0Bg(ik) = 0 Then
                        Nt += 1
                        If Nt > 5 Then
                            lbl = "__"
                            Exit For
                        End If
                    End If
                End If
            Next ik
        End If

Titel_A_C_E:

        ' Handles the OHI source, which is also the fallback after "__". It uses the same zero
        ' handling, with the price taken from IORtn.Vals of Stinit.FAbgx.
        If InStr("A_;C_;E_;__", lbl) > 0 Then
            ' geht vom ersten Handelstag los
            For ik = 0 To Vrfx
                If Glvar.XH0(ik) > 0 Then
                    Glvar.YH0Op(ik) = 0
                    Glvar.YH0Hi(ik) = 0
                    Glvar.YH0Lo(ik) = 0
                    Glvar.YH0Cl(ik) = 0
                    Glvar.YH0Bg(ik) = 0
                Else
                    Glvar.YH0Op(ik) = Val(Glvar.XOTDb(ik).OHI.Open)
                    Glvar.YH0Hi(ik) = Val(Glvar.XOTDb(ik).OHI.High)
                    Glvar.YH0Lo(ik) = Val(Glvar.XOTDb(ik).OHI.Low)
                    Glvar.YH0Cl(ik) = Val(Glvar.XOTDb(ik).OHI.Close)
                    Glvar.YH0Bg(ik) = IORtn.Vals(Stinit.FAbgx(Glvar.XOTDb(ik)))
                    '==============================================================================
                    '	###########   YH0Bg(ik) = 0 ok fuer Whg                           #########
                    '             (kuerzere Laufzeit des OS als die Bwzrs)          #########
                    '==============================================================================
                    If Glvar.YH0Op(ik) = 0 Or Glvar.YH0Hi(ik) = 0 _
                            Or Glvar.YH0Lo(ik) = 0 Or Glvar.YH0Cl(ik) = 0 Then
                        Glvar.YH0Op(ik) = Glvar.YH0Bg(ik)
                        Glvar.YH0Hi(ik) = Glvar.YH0Bg(ik)
                        Glvar.YH0Lo(ik) = Glvar.YH0Bg(ik)
                        Glvar.YH0Cl(ik) = Glvar.YH0Bg(ik)
                    End If
                End If
            Next ik
        End If

        '**********************************************************************
        '*************************  G/V-Kurven laden  *************************
        Dim YHOX(1) As Single
        ' Profit/loss comes from GeVeDDat for each code-0 day; other days keep the 0 from ReDim.
        ' XH0GV and XH0GVDatum end up holding the last trading day's value and date.
        For ik = 0 To Vrfx
            If Glvar.XH0(ik) > 0 Then Continue For
            SV = GeVeDDat(ik)
            Glvar.YH0G(ik) = SV
            XH0GV = SV
            XH0GVDatum = Glvar.XDt(ik)
        Next ik
        ' 20.11.2018
        Dim ko, koe As String
        ko = Trim(Me.AwP1C1B.Text)
        koe = Trim(Me.AwP1C2B.Text)
        ' The two combo texts choose ArbAna's mode for each leg: "S" when the text is "Strike",
        ' otherwise "r".
        If ko = "Strike" Then
            ko = "S"
        Else
            ko = "r"
        End If
        If koe = "Strike" Then
            koe = "S"
        Else
            koe = "r"
        End If

        ' Indicator A uses leg YH0OpA and B uses leg YH0OpB, each with its own YH0OpAO/YH0OpBO
        ' value, and element 1 of ArbAna's result is stored. Non-trading days stay 0.
        For ik = 0 To Vrfx
            Glvar.YH0IA(ik) = 0
            Glvar.YH0IB(ik) = 0
            If Glvar.XH0(ik) > 0 Then Continue For
            YHOX = ArbAna(ik, Glvar.YH0OpA, Glvar.YH0OpAO _
                            , EAO, Glvar.AwP1BFlIPr, ko)
            Glvar.YH0IA(ik) = YHOX(1)
            YHOX = ArbAna(ik, Glvar.YH0OpB, Glvar.YH0OpBO _
                            , EAO, Glvar.AwP1BFlIPr, koe)
            Glvar.YH0IB(ik) = YHOX(1)
        Next ik
        ' In "I" mode, when leg A's expiry EVT equals the last grid date, the last value repeats
        ' the previous day's; the block below does the same for B. Vrfx > 0 ensures that index
        ' Vrfx-1 exists.
        If Vrfx > 0 And Glvar.AwP1BFlIPr = "I" _
                    And Glvar.YH0OpA > 0 _
                    Then
            If Glvar.EVT(Glvar.YH0OpA) = Glvar.XDt(Vrfx) Then Glvar.YH0IA(Vrfx) = _
                             Glvar.YH0IA(Vrfx - 1)
        End If
        If Vrfx > 0 And Glvar.AwP1BFlIPr = "I" _
                    And Glvar.YH0OpB > 0 _
                    Then
            If Glvar.EVT(Glvar.YH0OpB) = Glvar.XDt(Vrfx) Then Glvar.YH0IB(Vrfx) = _
                             Glvar.YH0IB(Vrfx - 1)
        End If

        IhlFi(Vrfx)

        ' YH0Id = IA − IB × YH0IPCf. With AwP1CFlCps "a" and both first-day values above 0.0001,
        ' the factor scales B to A on day 0; for example, IA(0) 2.5 and IB(0) 0.5 give 5, so Id(0)
        ' = 0. A factor above 1000 reverts to 1.
        Glvar.YH0IPCf = 1

        If Glvar.AwP1CFlCps = "a" Then
            If Glvar.YH0IA(0) > 0.0001 And Glvar.YH0IB(0) > 0.0001 _
                        Then
                Glvar.YH0IPCf = Glvar.YH0IA(0) / Glvar.YH0IB(0)
            End If
            If Glvar.YH0IPCf > 1000 Then Glvar.YH0IPCf = 1
        End If
        For ik = 0 To Vrfx
            Glvar.YH0Id(ik) = Glvar.YH0IA(ik) - Glvar.YH0IB(ik) * Glvar.YH0IPCf
        Next ik


        YaDt = 1
    End Function

    ''' <summary>
    ''' Profit/loss of the whole position on grid day Ix. Each active option leg (1–16) adds its
    ''' entry value EPr × EKA × EBzvO, negated for EObs "b", minus its current value ODT.ges from
    ''' SuOdt; base legs (1–2) do the same with EBKU × EBKA × EBBzvh and SuBdt. Legs opened after
    ''' that day, or reporting Erg "e", add nothing. For example, EPr 2, EKA 10 and EBzvO 100 give
    ''' 2000, and with ges 1500 the leg adds 500.
    ''' </summary>
    Private Function GeVeDDat(Ix As Integer) As Single
        Dim VkfsL(1) As Single
        Dim VkfsE(17) As Single
        Dim VkfsB(3) As Single
        Dim ik As Integer
        Dim Wert As Single

        For ik = 1 To 16

            If Glvar.ETra(ik) <> "a" Then
                VkfsE(ik) = 0
            Else
                VkfsE(ik) = Glvar.EPr(ik) * Glvar.EKA(ik) * Glvar.EBzvO
                If Glvar.EObs(ik) = "b" Then VkfsE(ik) = -VkfsE(ik)
            End If
        Next ik
        For ik = 1 To 2
            If Glvar.EBTra(ik) <> "a" Then
                VkfsB(ik) = 0
            Else
                VkfsB(ik) = Glvar.EBKU(ik) * Glvar.EBKA(ik) * Glvar.EBBzvh(ik)
                If Glvar.EBbs(ik) = "b" Then VkfsB(ik) = -VkfsB(ik)
            End If
        Next ik

        Wert = 0
        Dim ODT As OptBrchngn.ODaten
        Dim BDT As GSstrukt.BDaten
        For ik = 1 To 16
            If Glvar.ETra(ik) <> "a" Then Continue For
            If Glvar.XDt(Ix) < Glvar.EOHdt(ik) Then Continue For

            ODT = GSstrukt.OpzinStrukt(ik)
            ' Each leg's copied structure is evaluated at this grid day's date.
            ODT.Prjd = Glvar.XDt(Ix)
            SuOdt(ODT, Ix)
            If ODT.Erg = "e" Then Continue For
            Wert = Wert + VkfsE(ik) - ODT.ges
        Next ik
        For ik = 1 To 2
            If Glvar.EBTra(ik) <> "a" Then Continue For
            If Glvar.XDt(Ix) < Glvar.EBHdt(ik) Then Continue For
            BDT = GSstrukt.BwzinStrukt(ik)
            BDT.Prjd = Glvar.XDt(Ix)
            SuBdt(BDT, Ix, Glvar.XH0LuDIX)
            If BDT.Erg = "e" Then Continue For
            Wert = Wert + VkfsB(ik) - BDT.ges
        Next ik

        '   Vortrag
        If Glvar.AwP1BFlVtg = "a" Then
            ' Carry-over is added only when AwP1BFlVtg is "a": for BUlBrse "B3" that is EVortrBov
            ' plus EDivBov, otherwise EVortrag.
            If Glvar.BUlBrse = "B3" Then
                Wert = Wert + Glvar.EVortrBov + Glvar.EDivBov
            Else
                Wert = Wert + Glvar.EVortrag
            End If
        End If

        GeVeDDat = Wert
    End Function
End Class
