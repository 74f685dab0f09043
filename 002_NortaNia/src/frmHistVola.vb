Option Explicit On

Public Class frmHistVola
    ''' <summary>
    ''' Rba is set to "a" while VAusg rewrites the controls and back to "i" when it finishes.
    ''' </summary>
    Private Rba As String = "a"
    ''' <summary>
    ''' Busy marker for the band calculation: "i" when idle, "a" while Tauslgo_Click runs Auslber,
    ''' so hover handlers leave the running image alone and a second click arriving during DoEvents
    ''' is ignored.
    ''' </summary>
    Private rfr As String = "i"
    ''' <summary>
    ''' Fixed factor applied to the scaled range volatility inside Auslber before it is averaged
    ''' with the minimum excursion.
    ''' </summary>
    Private Const AMf As Double = 0.53
    ''' <summary>
    ''' These initializers run when the form instance is constructed, so Glvar.Bghdt must already
    ''' hold the date list; TagD snaps the configured date to a listed one or yields 0. HdtV4
    ''' (close-based end date), HdtV4F (range-based end date) and XHdt1 all start from this snapped
    ''' value.
    ''' </summary>
    Private XHdt As Integer = TagD(Glvar.EHdt)
    Private HdtV4 As Integer = XHdt
    Private HdtV4F As Integer = XHdt
    Private XHdt1 As Integer = XHdt
    ''' <summary>
    ''' Through TagD's special case this becomes Bghdt(1) when the entry at index 0 is at or past
    ''' RegaDatum.
    ''' </summary>
    Private RegaDatumK As Integer = TagD(Glvar.RegaDatum)
    ''' <summary>
    ''' Per-bar series filled by Auslber in date order from index 0, with a zero entry written after
    ''' the last bar. Mo, Mh and Ml hold open, high and low, MD the date, Mih the high-low range as
    ''' a percentage of the close.
    ''' </summary>
    Private Mi(5001) As Single
    Private Mo(5001) As Single
    Private Mh(5001) As Single
    Private Ml(5001) As Single
    Private Mih(5001) As Single
    Private MD(5001) As Integer
    ''' <summary>
    ''' Excursion series from Auslber: XAFh is the percent rise from a bar's open to the highest
    ''' high of its window, XAFl the percent fall to the lowest low, XAF the larger of the two
    ''' (later smoothed), and XAEg the per-bar band used for the hit counts.
    ''' </summary>
    Private XAF(5001) As Single
    Private XAFh(5001) As Single
    Private XAFl(5001) As Single
    Private XAEg(5001) As Single
    ''' <summary>
    ''' Start and end dates of the last successful close-based (StDh, EDH) and range-based (StDf,
    ''' EDF) calculation; VAusg shows dashes while either date of a pair is 0.
    ''' </summary>
    Private StDh As Integer = 0
    Private EDH As Integer = 0
    Private StDf As Integer = 0
    Private EDF As Integer = 0
    Private FVh As Single
    Private FVhnF As Single
    ''' <summary>
    ''' Close of the bar whose date equals HdtV4F, captured while Auslber loads bars; VAusg centres
    ''' the band on it.
    ''' </summary>
    Private LxCl As Single

    ''' <summary>
    ''' Drag state for the borderless window: set on mouse down, cleared on mouse up, with the press
    ''' position kept in client coordinates.
    ''' </summary>
    Private FensterBewegen As Boolean = False
    Private differencePoint As New Point

    ''' <summary>
    ''' Fade-in progress: 0 before loading, grows from 1 by one percent per tick and is parked at
    ''' 3.5 once the form is fully opaque.
    ''' </summary>
    Private einbl As Single = 0
    ''' <summary>
    ''' Re-entry guard for VoTlaA and VoTlsA, which pump messages with DoEvents while loading data.
    ''' </summary>
    Private HVflg As Integer = 0

    ''' <summary>
    ''' Refuses to open unless Glvar.ESeSe is "i"; otherwise places the window relative to
    ''' Glvar.XForm1 and YForm1 scaled by Glvar.DPISkF, starts the fade-in, runs both volatility
    ''' calculations for the mode in Glvar.nas and fills the controls. Vlnstlng "a" marks the window
    ''' as open; closing resets it to "n".
    ''' </summary>
    Private Sub frmHistVola_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Zllbl.Text = Glvar.AnzOTs
        Text = Glvar.AnzOTs & "  " & Text
        Glvar.Vlnstlng = "a"
        If Glvar.ESeSe <> "i" Then
            Glvar.Msgbtxt = Txta.TAw_10f
            StepMsg.Show()
            ' Close is followed by Exit Sub so nothing below runs on a form that is already
            ' closing.
            Close()
            Exit Sub
        End If
        Left = Glvar.XForm1 + Int(17 * Glvar.DPISkF)
        Top = Glvar.YForm1 + Int(90 * Glvar.DPISkF)
        Glvar.VahmT = Tageshandelzeit(Glvar.EBrse, Glvar.EMarkt)

        Refresh()

        ' The timer only ticks once Load returns to the message loop, so setting Opacity to 0 a
        ' few lines later still takes effect before the first tick.
        einbl = 1
        THFSt4A.Interval = 5
        THFSt4A.Start()

        Opacity = 0

        ' Mode "s" uses the user-chosen end dates HdtV4 and HdtV4F, any other mode uses
        ' RegaDatumK; the argument 1 lets the calculations write the snapped dates back.
        If Glvar.nas = "s" Then
            VoTlsA(1)
        Else
            VoTlaA(1)
        End If

        VAusg()
        Ausg()

        TopMost = True
    End Sub

    ''' <summary>
    ''' Each 5 ms tick multiplies einbl by 1.01 and uses einbl - 1 as opacity, so the first tick
    ''' gives 0.01 and about 70 ticks pass before einbl reaches 2; then opacity is forced to 1 and
    ''' einbl parked at 3.5, which also makes the outer test false for any later tick.
    ''' </summary>
    Private Sub THFSt_Tick(sender As System.Object, e As System.EventArgs) Handles THFSt4A.Tick
        If einbl < 2.9 Then
            If einbl >= 2 And einbl < 2.9 Then
                Opacity = 1
                einbl = 3.5
                THFSt4A.Interval = 10000
                THFSt4A.Stop()
            Else
                einbl *= 1.01
                Opacity = einbl - 1
                THFSt4A.Interval = 5
            End If
        End If
    End Sub

    ''' <summary>
    ''' When Glvar.Frm4Ban is "a", Form4B is closed along with this window; DoEvents lets pending
    ''' messages run first.
    ''' </summary>
    Private Sub frmHistVola_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Glvar.Vlnstlng = "n"
        If Glvar.Frm4Ban = "a" Then
            Application.DoEvents()
            Form4B.Close()
        End If
    End Sub

    Private Sub CKClose_Click(sender As System.Object, e As System.EventArgs) Handles VCKClose.Click
        Glvar.Vlnstlng = "n"
        Close()
    End Sub

    Private Sub CKClose_MouseEnter(sender As System.Object, e As System.EventArgs) Handles VCKClose.MouseEnter
        VCKClose.BackgroundImage = My.Resources.C2
    End Sub

    Private Sub CKClose_MouseLeave(sender As System.Object, e As System.EventArgs) Handles VCKClose.MouseLeave
        VCKClose.BackgroundImage = My.Resources.C1
    End Sub

    Private Sub CKMiniM_Click(sender As System.Object, e As System.EventArgs) Handles VCKMiniM.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub CKMiniM_MouseEnter(sender As System.Object, e As System.EventArgs) Handles VCKMiniM.MouseEnter
        VCKMiniM.BackgroundImage = My.Resources.M2
    End Sub

    Private Sub CKMiniM_MouseLeave(sender As System.Object, e As System.EventArgs) Handles VCKMiniM.MouseLeave
        VCKMiniM.BackgroundImage = My.Resources.M1
    End Sub

    ''' <summary>
    ''' Minimising switches to a tool-window border; restoring or maximising puts the window back to
    ''' Normal without a border, so it never stays maximised.
    ''' </summary>
    Private Sub fmStrategie_SizeChanged(sender As System.Object, e As System.EventArgs) Handles Me.SizeChanged
        If Me.WindowState = FormWindowState.Minimized Then
            FormBorderStyle = Windows.Forms.FormBorderStyle.FixedToolWindow
        ElseIf Me.WindowState = FormWindowState.Normal Or Me.WindowState = FormWindowState.Maximized Then
            WindowState = FormWindowState.Normal
            FormBorderStyle = Windows.Forms.FormBorderStyle.None
        End If
    End Sub

    ''' <summary>
    ''' Clicking the form background or GroupBox1 redraws the controls from the current values.
    ''' </summary>
    Private Sub frmHistVola_Click(sender As System.Object, e As System.EventArgs) Handles MyBase.Click, GroupBox1.Click
        VAusg()
        Ausg()
    End Sub

    Private Sub Me_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        FensterBewegen = True
        differencePoint = e.Location
    End Sub

    ''' <summary>
    ''' Moves the window by the offset between the pointer and the press point: pressed at (10,10)
    ''' and now at (15,12), the window shifts 5 right and 2 down.
    ''' </summary>
    Private Sub Me_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If FensterBewegen Then
            Location = New Point(Location.X - differencePoint.X + e.X, Location.Y - differencePoint.Y + e.Y)
        End If
    End Sub

    Private Sub Me_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        FensterBewegen = False
    End Sub

    ''' <summary>
    ''' Returns the band percentage for a horizon of Glvar.VauslT days, or 0 whenever a check fails
    ''' or the data are too short. mds = 1 only computes the band; any other value also fills the
    ''' Glvar counters A1a to A3aou and Glvar.AAzs from a walk over past bars.
    ''' </summary>
    Private Function Auslber(mds As Integer) As Single
        Dim i, OOP, VlQ, Anzd, Ade, Lxj, Gewht As Integer
        Dim z, btr, mzr, Bh, Bl As Single
        Dim AUoZg, Yf, Anzr, Ehdt, Lx, Lxk, VoZha, JR, Xa, Xb, Bam As Integer
        Dim Tl, Taf, Tsx, Lxr As Single
        Dim XAg, DBoF, DBuF, DBcF, DBiF, DBeF, DBgF As Single
        Dim Msoz, Vzg, nxv As Single

        OOP = Glvar.VauslT
        AUoZg = 1100
        VlQ = 100
        ' Window length in bars; the Double is rounded to Integer on assignment. VauslT 10 gives
        ' 10/1.4 - 1 = 6.14, so 6, while VauslT 6 gives 3 and returns 0, so at least 7 days are
        ' needed.
        Lxj = OOP / 1.4 - 1
        If Lxj <= 3 Then
            Auslber = 0
            Exit Function
        End If

        ' End date: the snapped range-based end date in modes other than "a", else RegaDatumK.
        If Glvar.nas <> "a" Then
            Anzd = TagD(HdtV4F)
        Else
            Anzd = RegaDatumK
        End If
        ' The start date comes from IORtn.DtneE with the end date and an offset of 1100 +
        ' 2·VauslT, snapped to a listed date; 0 means none lies near it.
        Gewht = IORtn.DtneE(Anzd, -(AUoZg + Glvar.VauslT + Glvar.VauslT))
        Gewht = TagD(Gewht)
        If Gewht = 0 Then
            Auslber = 0
            Exit Function
        End If
        ' Counts the entries before the first 0 in Glvar.Bghdt; fewer than 100 listed dates
        ' aborts.
        i = -1
        Xa = 0
        Do
            i = i + 1
        Loop While Glvar.Bghdt(i) <> 0
        If i < VlQ Then
            Auslber = 0
            Exit Function
        End If
        ' Walks from the last listed entry toward index 0, loading each date from Gewht onward
        ' into the arrays and updating the progress label, and stops after handling a date at or
        ' past the end date.
        Do
            i = i - 1
            Lzaehl.Text = AUoZg & " / " & (Xa + 1)
            Application.DoEvents()

            Ade = Glvar.Bghdt(i)
            If Ade >= Gewht Then
                If IORtn.OHLCMrktLadS(Glvar.EFxq, Glvar.EBrse, Hex(Ade), Glvar.EISIN, Glvar.RegKfA) = "Data" Then
                    Mo(Xa) = Glvar.BOpen
                    Mh(Xa) = Glvar.BHigh
                    Ml(Xa) = Glvar.BLow
                    MD(Xa) = Ade
                    Mih(Xa) = (Mh(Xa) - Ml(Xa)) * 100 / Glvar.BClose
                    Xa = Xa + 1
                    If Ade = HdtV4F Then LxCl = Glvar.BClose
                End If
            End If
        Loop While Ade < Anzd
        Mo(Xa) = 0
        Mh(Xa) = 0
        Ml(Xa) = 0
        Mi(Xa) = 0
        Mih(Xa) = 0
        Lx = Xa - 1

        Lzaehl.Visible = False

        ' Finds Yf, the index of the end date, and stops at the index of Gewht; if the list ends
        ' first, Gewht becomes the last listed date and i the terminator's index.
        i = -1
        Yf = -1
        Do
            i = i + 1
            If Glvar.Bghdt(i) = Anzd Then
                Yf = i
            End If
            If Glvar.Bghdt(i) = 0 Then
                Gewht = Glvar.Bghdt(i - 1)
                Exit Do
            End If
        Loop Until Glvar.Bghdt(i) = Gewht
        ' Requires the IORtn.Dtdf span between end and start to be at least 100 in magnitude; Yf
        ' <= 0 then covers an end date not found or found at index 0.
        If Math.Abs(IORtn.Dtdf(Anzd, Gewht)) < 100 Then
            Auslber = 0
            Exit Function
        End If

        Ehdt = i
        If Yf <= 0 Then
            Auslber = 0
            Exit Function
        End If

        Lzaehl.Visible = True
        ' This pass steps from the start index down to the end index and refills the arrays from
        ' position 0, so Mo to Mih run in date order from Gewht to the end date, each range taken
        ' as a percentage of that day's close.
        Xa = 0
        For i = Ehdt To Yf Step -1
            Lzaehl.Text = AUoZg & " / " & Ehdt - i + 1
            Application.DoEvents()

            Ade = Glvar.Bghdt(i)
            If IORtn.OHLCMrktLadS(Glvar.EFxq, Glvar.EBrse, Hex(Ade), Glvar.EISIN, Glvar.RegKfA) = "Data" Then
                Taf = Glvar.BOpen
                Tl = Glvar.BHigh
                Tsx = Glvar.BLow
                Lxr = Glvar.BClose
                Mo(Xa) = Taf
                Mh(Xa) = Tl
                Ml(Xa) = Tsx
                MD(Xa) = Ade
                Mih(Xa) = (Mh(Xa) - Ml(Xa)) * 100 / Lxr
                Xa = Xa + 1
                If Ade = HdtV4F Then LxCl = Lxr
            End If
        Next
        Mo(Xa) = 0
        Mh(Xa) = 0
        Ml(Xa) = 0
        Mi(Xa) = 0
        Mih(Xa) = 0
        Lx = Xa - 1
        Lzaehl.Visible = False
        ' From here indexes refer to the bar arrays: 0 is the first bar and Yf the last. VoZha,
        ' Lxj bars before the last, must itself be at least Lxj, so 2·Lxj + 1 bars are needed.
        Ehdt = 0
        Yf = Xa - 1
        VoZha = Yf - Lxj
        If VoZha < Lxj Then
            Auslber = 0
            Exit Function
        End If

        Stinit.EztaTsta(Glvar.EFxq, Glvar.EBrse, XHdt, Glvar.EISIN, Glvar.EeaOT, 0)

        ' Finds the first bar at or after HdtV4F, or the last bar; it must lie beyond the first
        ' Lxj bars.
        Xa = -1
        Do
            Xa = Xa + 1
        Loop Until MD(Xa) >= HdtV4F Or Xa >= Lx
        If Xa <= Lxj Then
            Auslber = 0
            Exit Function
        End If
        ' For each bar with a full window, takes the highest high and lowest low of the Lxj + 1
        ' bars ending at it and measures both against its open. Example: open 100, window high 106
        ' and low 97 give btr 6, mzr 3 and XAF 6.
        For Xa = Ehdt + Lxj To Yf
            z = MD(Xa)
            Taf = Mo(Xa)
            Bh = 0
            Bl = 1000000
            For Xb = Xa - Lxj To Xa
                If Mh(Xb) > Bh Then Bh = Mh(Xb)
                If Ml(Xb) < Bl Then Bl = Ml(Xb)
            Next
            btr = (Bh - Taf) * 100 / Taf
            mzr = (Taf - Bl) * 100 / Taf
            If btr >= mzr Then XAF(Xa) = btr Else XAF(Xa) = mzr
            XAFh(Xa) = btr
            XAFl(Xa) = mzr
        Next
        ' The first Lxj bars have no full window and copy the values of bar Lxj.
        For Xa = Ehdt To Ehdt + Lxj - 1
            XAF(Xa) = XAF(Lxj)
            XAFh(Xa) = XAFh(Lxj)
            XAFl(Xa) = XAFl(Lxj)
        Next

        ' Smooths XAF in place with a forward average of 11 values, Xa to Xa + 10. Each window
        ' starts at Xa and only XAF(Xa) is overwritten after its sum is taken, so every average
        ' uses unsmoothed values; Yf must exceed 10.
        Lxk = 10
        If Lxk >= Yf Then
            Auslber = 0
            Exit Function
        End If

        For Xa = Ehdt To Yf - Lxk
            nxv = 0
            For Xb = Xa To Xa + Lxk
                nxv = nxv + XAF(Xb)
            Next
            nxv = nxv / (Lxk + 1)
            XAF(Xa) = nxv
        Next
        ' The last 11 bars take the final smoothed value.
        For Xa = Yf - Lxk To Yf
            XAF(Xa) = XAF(Yf - Lxk)
        Next
        ' Msoz becomes the smallest smoothed excursion over all bars.
        Msoz = 100000
        For Xa = Ehdt To Yf
            If XAF(Xa) < Msoz Then
                Msoz = XAF(Xa)
            End If
        Next

        ' The reference date is the bar Lxj before the last; HistVolaBerF gets VauslT days ending
        ' there, with rs 0 so nothing is written back.
        JR = MD(VoZha)

        Vzg = HistVolaBerF(Glvar.VahmT, OOP, JR, 0, 0)
        ' Scales the range volatility by the square root of VauslT/365 and by AMf. Example: VauslT
        ' 10 and Vzg 20 give 0.1655 × 20 × 0.53 ≈ 1.75.
        XAg = Math.Sqrt(Glvar.VauslT / 365) * Vzg * AMf
        ' The band is the mean of Msoz and XAg but never below Msoz: Msoz 2 with XAg 6 gives 4;
        ' Msoz 5 with XAg 3 gives 4, which is raised to 5.
        DBoF = (Msoz + XAg) / 2
        If DBoF < Msoz Then DBoF = Msoz

        If mds = 1 Then
            Auslber = DBoF
        Else
            ' Counters for one, two and three times the band: the "a" counts are bars whose larger
            ' excursion reaches it, "ao" the rise, "au" the fall, "aou" both at once.
            Glvar.A1a = 0
            Glvar.A1ao = 0
            Glvar.A1au = 0
            Glvar.A1aou = 0
            Glvar.A2a = 0
            Glvar.A2ao = 0
            Glvar.A2au = 0
            Glvar.A2aou = 0
            Glvar.A3a = 0
            Glvar.A3ao = 0
            Glvar.A3au = 0
            Glvar.A3aou = 0

            Anzr = Lx - Lxj
            If Anzr < Lxj Then
                Auslber = 0
                Exit Function
            End If

            ' Rebuilds the band per evaluated bar from the range volatility over OOP days ending
            ' at the date IORtn.DtneE gives for that bar's date and 1 - OOP, keeping the same
            ' Msoz.
            For Xa = Lxj To Yf - Lxj
                JR = IORtn.DtneE(MD(Xa), 1 - OOP)
                JR = TagD(JR)
                Vzg = HistVolaBerF(Glvar.VahmT, OOP, JR, 0, 0)
                XAg = Math.Sqrt(Glvar.VauslT / 365) * Vzg * AMf
                DBeF = (Msoz + XAg) / 2
                If DBeF < Msoz Then DBeF = Msoz
                XAEg(Xa) = DBeF
            Next
            XHdt = XHdt1
            ' Number of bars evaluated, Lxj to Yf - Lxj inclusive; Yf 100 with Lxj 6 gives 89.
            Glvar.AAzs = Yf - Lxj - Lxj + 1
            Bam = 0
            For Xa = Lxj To Yf - Lxj
                z = MD(Xa)
                DBgF = XAEg(Xa)
                DBuF = XAFh(Xa)
                DBcF = XAFl(Xa)
                If DBuF >= DBcF Then
                    DBiF = DBuF
                Else
                    DBiF = DBcF
                End If
                If DBiF >= DBgF Then Glvar.A1a = Glvar.A1a + 1
                If DBuF >= DBgF Then Glvar.A1ao = Glvar.A1ao + 1
                If DBcF >= DBgF Then Glvar.A1au = Glvar.A1au + 1
                If DBuF >= DBgF And DBcF >= DBgF Then Glvar.A1aou = Glvar.A1aou + 1
                If DBuF < DBgF And DBcF < DBgF Then Bam = Bam + 1
            Next
            ' Same counts against twice each bar's band.
            For Xa = Lxj To Yf - Lxj
                z = MD(Xa)
                DBgF = XAEg(Xa) * 2
                DBuF = XAFh(Xa)
                DBcF = XAFl(Xa)
                If DBuF >= DBcF Then
                    DBiF = DBuF
                Else
                    DBiF = DBcF
                End If
                If DBiF >= DBgF Then Glvar.A2a = Glvar.A2a + 1
                If DBuF >= DBgF Then Glvar.A2ao = Glvar.A2ao + 1
                If DBcF >= DBgF Then Glvar.A2au = Glvar.A2au + 1
                If DBuF >= DBgF And DBcF >= DBgF Then Glvar.A2aou = Glvar.A2aou + 1
                If DBuF < DBgF And DBcF < DBgF Then Bam = Bam + 1
            Next
            ' Same counts against three times each bar's band.
            For Xa = Lxj To Yf - Lxj
                z = MD(Xa)
                DBgF = XAEg(Xa) * 3
                DBuF = XAFh(Xa)
                DBcF = XAFl(Xa)
                If DBuF >= DBcF Then
                    DBiF = DBuF
                Else
                    DBiF = DBcF
                End If
                If DBiF >= DBgF Then Glvar.A3a = Glvar.A3a + 1
                If DBuF >= DBgF Then Glvar.A3ao = Glvar.A3ao + 1
                If DBcF >= DBgF Then Glvar.A3au = Glvar.A3au + 1
                If DBuF >= DBgF And DBcF >= DBgF Then Glvar.A3aou = Glvar.A3aou + 1
                If DBuF < DBgF And DBcF < DBgF Then Bam = Bam + 1
            Next
            ' Both modes return the band computed at the reference date near the end of the
            ' series.
            Auslber = DBoF
        End If
    End Function

    ''' <summary>
    ''' Hover images change only while no calculation is running.
    ''' </summary>
    Private Sub Tauslgo_MouseEnter(sender As Object, e As System.EventArgs) Handles Tauslgo.MouseEnter
        If rfr <> "a" Then
            Tauslgo.Image = HFStart.AuslhooverR
            Tauslgo.ForeColor = Glvar.Vfbr
        End If
    End Sub

    Private Sub Tauslgo_MouseLeave(sender As Object, e As System.EventArgs) Handles Tauslgo.MouseLeave
        If rfr <> "a" Then
            Tauslgo.Image = HFStart.AuslstopR
            Tauslgo.ForeColor = Glvar.Vfbr
        End If
    End Sub

    ''' <summary>
    ''' DoEvents paints the running image before the long calculation; rfr stays "a" until it
    ''' finishes, so further clicks are ignored.
    ''' </summary>
    Private Sub Tauslgo_Click(sender As Object, e As System.EventArgs) Handles Tauslgo.Click
        If rfr <> "a" Then
            rfr = "a"
            Tauslgo.Image = HFStart.AuslgoR
            Tauslgo.ForeColor = Glvar.Bgw

            Application.DoEvents()

            Glvar.Vausl = Auslber(1)
            VAusg()

            Tauslgo.Image = HFStart.AuslstopR
            Tauslgo.ForeColor = Glvar.Vfbr

            rfr = "i"
        End If
    End Sub

    ''' <summary>
    ''' Clearing on click lets the user type a fresh value; Enter commits it.
    ''' </summary>
    Private Sub TTausl_Click(sender As System.Object, e As System.EventArgs) Handles TTausl.Click
        TTausl.Text = ""
    End Sub

    ''' <summary>
    ''' Accepts 3 to 1000 days; other input restores the current VauslT. Values 3 to 6 are stored,
    ''' but Auslber returns 0 for them. SuppressKeyPress keeps Enter from reaching the box, and
    ''' focus moves to Lzaehl.
    ''' </summary>
    Private Sub TTausl_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles TTausl.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim i As Integer
            i = IORtn.Vali(TTausl.Text)
            If i < 3 Or i > 1000 Then
                TTausl.Text = Format(Glvar.VauslT, "####")
            Else
                TTausl.Text = i
                Glvar.VauslT = i
                Glvar.Vausl = Auslber(1)
                VAusg()
            End If
            e.SuppressKeyPress = True
            Lzaehl.Focus()
        End If
    End Sub

    Private Sub VTfhd_Click(sender As System.Object, e As System.EventArgs) Handles VTfhd.Click
        VTfhd.Text = ""
    End Sub

    ''' <summary>
    ''' Accepts 50 to 1440 for Glvar.VahmT, the divisor under the square root in HistVolaBerXF, then
    ''' reruns the range volatility and the band.
    ''' </summary>
    Private Sub VTfhd_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles VTfhd.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim i As Integer
            i = IORtn.Vali(VTfhd.Text)
            If i < 50 Or i > 1440 Then
                VTfhd.Text = Format(Glvar.VahmT, "####")
            Else
                VTfhd.Text = i
                Glvar.VahmT = i
                AlleSitVnFB()
                Glvar.Vausl = Auslber(1)

                VAusg()
            End If
            e.SuppressKeyPress = True
            Lzaehl.Focus()
        End If
    End Sub

    Private Sub VoTl16_MouseEnter(sender As Object, e As System.EventArgs) Handles VoTl16.MouseEnter
        VoTl16.Image = HFStart.VBBhR
        VoTl16.ForeColor = Glvar.Vfbr
    End Sub

    Private Sub VoTl16_MouseLeave(sender As Object, e As System.EventArgs) Handles VoTl16.MouseLeave
        VoTl16.Image = HFStart.VBBsR
        VoTl16.ForeColor = Glvar.Vfbr
    End Sub

    ''' <summary>
    ''' Does nothing while Glvar.Frm4Ban is "a"; otherwise computes the band with the hit counters
    ''' (mds 2) and shows Form4B starting fully transparent.
    ''' </summary>
    Private Sub VoTl16_Click(sender As Object, e As System.EventArgs) Handles VoTl16.Click
        If Glvar.Frm4Ban = "a" Then Exit Sub
        VoTl16.Image = HFStart.VBBaR
        VoTl16.ForeColor = Glvar.Bgw

        Application.DoEvents()

        Glvar.Vausl = Auslber(2)
        VAusg()

        Form4B.Opacity = 0
        Form4B.Show()
        VoTl16.Image = HFStart.VBBsR
        VoTl16.ForeColor = Glvar.Vfbr
    End Sub

    Private Sub VoTl5a_Click(sender As System.Object, e As System.EventArgs) Handles VoTl5a.Click
        VoTl5a.Text = ""
    End Sub

    ''' <summary>
    ''' Parses a date with Eingb.DtmAw7 and snaps it with TagD; 0 or less restores the shown end
    ''' date and sets the mode to "n". A valid date becomes the range-based end date and the range
    ''' calculation reruns.
    ''' </summary>
    Private Sub VoTl5a_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles VoTl5a.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim DtP As Integer = Eingb.DtmAw7(VoTl5a.Text)
            DtP = TagD(DtP)
            If DtP <= 0 Then
                VoTl5a.Text = IORtn.DItS(HdtV4F, 7)
                LbasFbw4("n")
            Else
                HdtV4F = DtP
                VoTl5a.Text = IORtn.DItS(HdtV4F, 7)
                AlleSitVnFB()
            End If
            e.SuppressKeyPress = True
            Lzaehl.Focus()
        End If
    End Sub

    Private Sub txtTageFend_Click(sender As System.Object, e As System.EventArgs) Handles txtTageFend.Click
        txtTageFend.Text = ""
    End Sub

    ''' <summary>
    ''' Accepts 3 to 1000 days for Glvar.EHVnFT; HistVolaBerF doubles it, giving at most 1999 and
    ''' staying under its 5001 limit.
    ''' </summary>
    Private Sub txtTageFend_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtTageFend.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim i As Integer
            i = IORtn.Vali(txtTageFend.Text)
            If i < 3 Or i > 1000 Then
                txtTageFend.Text = Format(Glvar.EHVnFT, "####")
                LbasFbw4("n")
            Else
                Glvar.EHVnFT = i
                txtTageFend.Text = i
                AlleSitVnFB()
            End If
            e.SuppressKeyPress = True
            Lzaehl.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Reruns the range volatility for the current mode: "n" and "s" end at the snapped HdtV4F, "a"
    ''' at RegaDatumK. Ho and STgd go by reference with rs 1, so on success they hold the snapped
    ''' end and start dates stored in EDF and StDf.
    ''' </summary>
    Private Sub AlleSitVnFB()
        Dim FCh, Ho, STgd As Integer
        Dim Oyn As Single = 0

        ' These are separate Ifs and this block switches Glvar.nas to "s" through LbasFbw4, so
        ' starting from "n" the "s" block also runs with the same inputs, and its result is the
        ' one kept.
        If Glvar.nas = "n" Then
            Application.DoEvents()
            LbasFbw4("s")

            FCh = Glvar.EHVnFT
            Ho = TagD(HdtV4F)
            STgd = 0
            Oyn = HistVolaBerF(Glvar.VahmT, FCh, Ho, STgd, 1)
        End If

        If Glvar.nas = "s" Then
            Application.DoEvents()
            LbasFbw4("s")
            FCh = Glvar.EHVnFT
            Ho = TagD(HdtV4F)
            STgd = 0
            Oyn = HistVolaBerF(Glvar.VahmT, FCh, Ho, STgd, 1)
        End If

        If Glvar.nas = "a" Then
            Application.DoEvents()
            LbasFbw4("a")
            FCh = Glvar.EHVnFT
            Ho = RegaDatumK
            STgd = 0
            Oyn = HistVolaBerF(Glvar.VahmT, FCh, Ho, STgd, 1)
        End If

        ' A zero result leaves the previous figure and dates in place.
        If Oyn > 0 Then
            Glvar.EHVnF = Oyn
            StDf = STgd
            EDF = Ho
            VAusg()
        End If
    End Sub

    Private Sub VoTl3a_Click(sender As System.Object, e As System.EventArgs) Handles VoTl3a.Click
        VoTl3a.Text = ""
    End Sub

    ''' <summary>
    ''' Same as the VoTl5a handler but for the close-based end date HdtV4, followed by the
    ''' close-based calculation.
    ''' </summary>
    Private Sub VoTl3a_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles VoTl3a.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim DtP As Integer = Eingb.DtmAw7(VoTl3a.Text)
            DtP = TagD(DtP)
            If DtP <= 0 Then
                VoTl3a.Text = IORtn.DItS(HdtV4, 7)
                LbasFbw4("n")
            Else
                HdtV4 = TagD(DtP)
                AlleSitVB()
            End If
            e.SuppressKeyPress = True
            Lzaehl.Focus()
        End If
    End Sub

    Private Sub txtTageHist_Click(sender As System.Object, e As System.EventArgs) Handles txtTageHist.Click
        txtTageHist.Text = ""
    End Sub

    ''' <summary>
    ''' Only 3 to 999 are stored; other input stays as typed, with no recalculation.
    ''' </summary>
    Private Sub txtTageHist_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles txtTageHist.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim i As Integer
            i = IORtn.Vali(txtTageHist.Text)
            If i >= 3 And i < 1000 Then
                Glvar.EHVT = i
                AlleSitVB()
            End If
            e.SuppressKeyPress = True
            Lzaehl.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Close-based counterpart of AlleSitVnFB, with the same block order, storing into EHV, StDh
    ''' and EDH.
    ''' </summary>
    Private Sub AlleSitVB()
        Dim FCh, Ho, STgd As Integer
        Dim Oyn As Single = 0

        If Glvar.nas = "n" Then
            Application.DoEvents()
            LbasFbw4("s")

            FCh = Glvar.EHVT
            Ho = TagD(HdtV4)
            STgd = 0
            Oyn = HistVolaBer(FCh, Ho, STgd, 1)
        End If

        If Glvar.nas = "s" Then
            Application.DoEvents()
            LbasFbw4("s")
            FCh = Glvar.EHVT
            Ho = TagD(HdtV4)
            STgd = 0
            Oyn = HistVolaBer(FCh, Ho, STgd, 1)
        End If

        If Glvar.nas = "a" Then
            Application.DoEvents()
            LbasFbw4("a")
            FCh = Glvar.EHVT
            Ho = RegaDatumK
            STgd = 0
            Oyn = HistVolaBer(FCh, Ho, STgd, 1)
        End If

        If Oyn > 0 Then
            Glvar.EHV = Oyn
            StDh = STgd
            EDH = Ho
            VAusg()
            Ausg()
        End If
    End Sub

    Private Sub VoTla_Click(sender As System.Object, e As System.EventArgs) Handles VoTla.Click
        VoTlaA(1)
        VAusg()
        Ausg()
    End Sub

    ''' <summary>
    ''' Mode "a": both calculations end at RegaDatumK. r is passed as rs, so 1 writes the snapped
    ''' dates back into Ho and STgd. HVflg blocks a nested call made through DoEvents; an exception
    ''' sets the mode to "n", and the guard is released after the Try.
    ''' </summary>
    Public Sub VoTlaA(ByVal r As Integer)
        Dim FCh, Ho, STgd As Integer
        Dim Oyn As Single = 0

        If HVflg > 0 Then Exit Sub
        HVflg = 1
        Try
            Application.DoEvents()
            LbasFbw4("a")

            FCh = Glvar.EHVT
            Ho = RegaDatumK
            STgd = 0
            Oyn = HistVolaBer(FCh, Ho, STgd, r)

            If Oyn > 0 Then
                Glvar.EHV = Oyn
                StDh = STgd
                EDH = Ho
            End If

            FCh = Glvar.EHVnFT
            Ho = RegaDatumK
            STgd = 0
            Oyn = HistVolaBerF(Glvar.VahmT, FCh, Ho, STgd, r)

            If Oyn > 0 Then
                Glvar.EHVnF = Oyn
                StDf = STgd
                EDF = Ho
            End If
        Catch ex As Exception
            LbasFbw4("n")
        End Try
        HVflg = 0
    End Sub

    Private Sub VoTls_Click(sender As System.Object, e As System.EventArgs) Handles VoTls.Click
        VoTlsA(1)
        VAusg()
        Ausg()
    End Sub

    ''' <summary>
    ''' Mode "s": the close-based calculation ends at HdtV4 and the range-based one at HdtV4F,
    ''' otherwise as VoTlaA.
    ''' </summary>
    Public Sub VoTlsA(ByVal r As Integer)
        Dim FCh, Ho, STgd As Integer
        Dim Oyn As Single = 0
        If HVflg > 0 Then Exit Sub
        HVflg = 1
        Try
            Application.DoEvents()
            LbasFbw4("s")

            FCh = Glvar.EHVT
            Ho = TagD(HdtV4)
            STgd = 0
            Oyn = HistVolaBer(FCh, Ho, STgd, r)

            If Oyn > 0 Then
                Glvar.EHV = Oyn
                StDh = STgd
                EDH = Ho
            End If

            FCh = Glvar.EHVnFT
            Ho = TagD(HdtV4F)
            STgd = 0
            Oyn = HistVolaBerF(Glvar.VahmT, FCh, Ho, STgd, r)

            If Oyn > 0 Then
                Glvar.EHVnF = Oyn
                StDf = STgd
                EDF = Ho
            End If
        Catch ex As Exception
            LbasFbw4("n")
        End Try
        HVflg = 0
    End Sub

    ''' <summary>
    ''' Close-based volatility over daysx days ending near Dt. Mm = daysx - 1 must lie between 3 and
    ''' 5000. The end is snapped with TagD, and the start comes from IORtn.DtneE and is then snapped
    ''' too. Any failed check returns 0.
    ''' </summary>
    Public Function HistVolaBer(ByRef daysx As Integer, ByRef Dt As Integer, ByRef Ede As Integer, ByVal rs As Integer) As Single
        Dim Xa, S As Integer
        Dim Ade, Ehdt As Integer
        Dim Ao, Ahe, Adf As Single
        Dim Mm As Integer = daysx - 1

        If Mm >= 5001 Then
            HistVolaBer = 0
            Exit Function
        End If
        If Mm < 3 Then   ' Anzahl Werte
            HistVolaBer = 0
            Exit Function
        End If
        Ade = TagD(Dt)
        If Ade = 0 Then
            HistVolaBer = 0
            Exit Function
        End If
        Ehdt = IORtn.DtneE(Dt, -Mm)
        Ehdt = TagD(Ehdt)
        If Ehdt = 0 Then
            HistVolaBer = 0
            Exit Function
        End If

        Dim DateInx() As Single
        Dim Ado As Single
        ReDim DateInx(Mm + 1)
        Dim Mf() As Single

        Glvar.Bghdt = Glvar.Bghdt

        ' Scans Glvar.Bghdt from index 0 until the start date, collecting closes for dates not
        ' after the end date that have data; reaching the terminator or 5001 entries first returns
        ' 0. S counts the stored closes.
        Xa = -1
        S = 0

        Do
            Xa = Xa + 1
            If Glvar.Bghdt(Xa) <= 0 Then
                HistVolaBer = 0
                Exit Function
            End If
            If Xa >= 5001 Then
                HistVolaBer = 0
                Exit Function
            End If
            If Glvar.Bghdt(Xa) <= Ade Then
                If IORtn.OHLCMrktLadS(Glvar.EFxq, Glvar.EBrse, Hex(Glvar.Bghdt(Xa)), Glvar.EISIN, Glvar.RegKfA) = "Data" Then
                    Ao = Glvar.BOpen
                    Ahe = Glvar.BHigh
                    Adf = Glvar.BLow
                    Ado = Glvar.BClose
                    DateInx(S) = Ado
                    S = S + 1
                End If
            End If
        Loop Until Glvar.Bghdt(Xa) = Ehdt

        ' Reverses the closes so Mf runs from the start date to the end date.
        ReDim Mf(S - 1)
        For Xa = 0 To S - 1
            Mf(S - 1 - Xa) = DateInx(Xa)
        Next

        Dim daf As Single
        daf = HistVolaBerX(Mf)
        ' With rs > 0 and a positive result, the ByRef arguments receive the snapped end date, the
        ' start date and the IORtn.Dtdf span plus 1.
        If daf > 0 And rs > 0 Then
            Dt = Ade
            Ede = Ehdt
            daysx = IORtn.Dtdf(Ehdt, Ade) + 1
        End If
        HistVolaBer = daf
    End Function

    ''' <summary>
    ''' Sample standard deviation of percentage log returns, scaled by 15.81139. A zero ends the
    ''' series at the value before it; a zero at index 3 or lower returns 0. Example: closes 100,
    ''' 102, 101, 103 give returns 1.980, -0.985, 1.961 with mean 0.985; squared deviations sum to
    ''' 5.824, sqrt(5.824/2) = 1.706, result ≈ 26.98.
    ''' </summary>
    Private Function HistVolaBerX(ByVal Mzg() As Single) As Single
        Dim Gs, Xa, Xc As Integer
        Dim X1, Y1, LnD, SLnD, VR, LnDA As Single

        Gs = Mzg.Count - 1

        ' Exit For at Gs keeps Xa on the last index; letting the loop finish would leave Xa at Gs
        ' + 1 and the copy below would read past the end.
        For Xa = 0 To Gs
            If Mzg(Xa) = 0 Then
                Xa = Xa - 1
                If Xa < 3 Then
                    HistVolaBerX = 0
                    Exit Function
                End If
                Exit For
            End If
            If Xa = Gs Then Exit For
        Next
        Dim Mf(Xa) As Single
        For Xc = 0 To Xa
            Mf(Xc) = Mzg(Xc)
        Next
        Gs = Mf.Count - 1
        Dim LnD1(Gs) As Single
        Y1 = 0
        LnD1(0) = 0
        For Xa = 0 To Gs - 1
            X1 = Mf(Xa + 1) - Mf(Xa)
            ' 1 + X1/Mf(Xa) equals the next value over the current one, so this is the log of the
            ' day-to-day ratio times 100; LnD1(0) stays 0 and is skipped.
            LnD = Math.Log(1 + X1 / Mf(Xa)) * 100
            LnD1(Xa + 1) = LnD
            Y1 = Y1 + LnD
        Next
        LnDA = Y1 / Gs
        VR = 0
        For Xa = 1 To Gs
            SLnD = LnD1(Xa) - LnDA
            SLnD = SLnD * SLnD
            VR = VR + SLnD
        Next

        ' Divides by Gs - 1, one less than the number of returns.
        Y1 = Math.Sqrt((VR) / (Gs - 1))
        HistVolaBerX = 15.81139 * Y1
    End Function

    ''' <summary>
    ''' Range-based volatility: looks back daysx·2 - 1 days from Dt (Mm 6 to 5000, so daysx 4 to
    ''' 2500) and collects 100·(high - low)/close per listed day with data. Write-back rules match
    ''' HistVolaBer; min is passed on as Tahz.
    ''' </summary>
    Public Function HistVolaBerF(ByRef min As Integer, ByRef daysx As Integer, ByRef Dt As Integer, ByRef Ede As Integer, ByVal rs As Integer) As Single
        Dim Xa, S As Integer
        Dim Ade, Ehdt As Integer
        Dim Ao, Ahe, Adf As Single
        Dim Mm As Integer = daysx * 2 - 1

        If Mm >= 5001 Then
            HistVolaBerF = 0
            Exit Function
        End If
        If Mm < 6 Then ' Anzahl Werte
            HistVolaBerF = 0
            Exit Function
        End If
        Ade = TagD(Dt)
        If Ade = 0 Then
            HistVolaBerF = 0
            Exit Function
        End If
        Ehdt = IORtn.DtneE(Dt, -Mm)
        Ehdt = TagD(Ehdt)
        If Ehdt = 0 Then
            HistVolaBerF = 0
            Exit Function
        End If

        Dim DateInx() As Single
        Dim Ado As Single
        ReDim DateInx(Mm)
        Dim Mf() As Single

        Glvar.Bghdt = Glvar.Bghdt

        Xa = -1
        ' S starts at -1 and is incremented before storing, so it ends as the last index used.
        S = -1

        Do
            Xa = Xa + 1
            If Glvar.Bghdt(Xa) <= 0 Then
                HistVolaBerF = 0
                Exit Function
            End If
            If Xa >= 5001 Then
                HistVolaBerF = 0
                Exit Function
            End If
            If Glvar.Bghdt(Xa) <= Ade Then
                If IORtn.OHLCMrktLadS(Glvar.EFxq, Glvar.EBrse, Hex(Glvar.Bghdt(Xa)), Glvar.EISIN, Glvar.RegKfA) = "Data" Then
                    S = S + 1
                    Ao = Glvar.BOpen
                    Ahe = Glvar.BHigh
                    Adf = Glvar.BLow
                    Ado = Glvar.BClose
                    DateInx(S) = 100 * (Ahe - Adf) / Ado
                End If
            End If
        Loop Until Glvar.Bghdt(Xa) = Ehdt

        ReDim Mf(S)
        For Xa = 0 To S
            Mf(S - Xa) = DateInx(Xa)
        Next

        Dim daf As Single
        daf = HistVolaBerXF(Mf, min)
        If daf > 0 And rs > 0 Then
            Dt = Ade
            Ede = Ehdt
            daysx = IORtn.Dtdf(Ehdt, Ade) + 1
        End If
        HistVolaBerF = daf
    End Function

    ''' <summary>
    ''' Weighted root mean square of log-transformed ranges: each value becomes ln(1 + r/100)·100,
    ''' and its square is weighted by position + 1, so entries nearer the end date count more. At
    ''' least 7 values are needed. Xm ends as the weight sum (B+1)(B+2)/2.
    ''' </summary>
    Private Function HistVolaBerXF(ByVal ms() As Single, ByVal Tahz As Integer) As Single
        Dim Xa, B As Integer
        Dim Xm As Single
        Dim Xc, Xd, Xe, Xf As Single

        B = ms.Count - 1
        If B < 6 Then
            HistVolaBerXF = 0
            Exit Function
        End If
        Xm = 1
        Xd = 0
        Xm = 0

        For Xa = 0 To B
            Xc = 1 + ms(Xa) / 100
            Xc = Math.Log(Xc) * 100
            Xd = Xd + Xc * Xc * (Xa + 1) '  GWTD
            Xm = Xm + Xa + 1
        Next
        ' Example: seven ranges of 1 give Xc 0.995 each and Xd/Xm = 0.990, so Xf = 0.995/2/1.26 ≈
        ' 0.395; with Tahz 900 the result is sqrt(584) × 0.395 ≈ 9.54.
        Xf = CSng(Math.Sqrt(Xd / Xm)) / 2 / 1.26

        Xe = CSng(Math.Sqrt(525600 / Tahz)) * Xf

        HistVolaBerXF = Xe
    End Function

    ''' <summary>
    ''' Sets the mode in Glvar.nas and mirrors it on the VoTla/VoTls buttons here and on
    ''' fmStrategie: "a" highlights VoTla, "s" highlights VoTls, "n" dims both. Each also blanks
    ''' VoTl6 until VAusg writes a result; any other character changes nothing.
    ''' </summary>
    Public Sub LbasFbw4(ByVal asx As Char)

        If asx = "n" Then
            VoTla.BackColor = Glvar.VHgFas
            VoTls.BackColor = Glvar.VHgFas
            VoTla.ForeColor = Glvar.Vsf
            VoTls.ForeColor = Glvar.Vsf

            VoTl6.Text = "- - -"
            fmStrategie.VoTla.BackColor = Glvar.VHgFas
            fmStrategie.VoTls.BackColor = Glvar.VHgFas
            fmStrategie.VoTla.ForeColor = Glvar.Vsf
            fmStrategie.VoTls.ForeColor = Glvar.Vsf
            Glvar.nas = "n"
        End If

        If asx = "a" Then
            VoTla.BackColor = Glvar.Vhgn
            VoTls.BackColor = Glvar.VHgFas

            VoTla.ForeColor = Glvar.Vfbr
            VoTls.ForeColor = Glvar.Vsf

            VoTl6.Text = "- - -"
            fmStrategie.VoTla.BackColor = Glvar.Vhgn
            fmStrategie.VoTls.BackColor = Glvar.VHgFas
            fmStrategie.VoTla.ForeColor = Glvar.Vfbr
            fmStrategie.VoTls.ForeColor = Glvar.Vsf
            Glvar.nas = "a"
        End If

        If asx = "s" Then
            VoTls.BackColor = Glvar.Vhgn
            VoTla.BackColor = Glvar.VHgFas

            VoTls.ForeColor = Glvar.Vfbr
            VoTla.ForeColor = Glvar.Vsf

            VoTl6.Text = "- - -"
            fmStrategie.VoTls.BackColor = Glvar.Vhgn
            fmStrategie.VoTla.BackColor = Glvar.VHgFas
            fmStrategie.VoTls.ForeColor = Glvar.Vfbr
            fmStrategie.VoTla.ForeColor = Glvar.Vsf
            Glvar.nas = "s"
        End If
    End Sub

    ''' <summary>
    ''' Snaps a date to the entry of Glvar.Bghdt with the smallest absolute IORtn.Dtdf, stopping
    ''' early on an exact match or at the first entry ≤ 0; returns 0 when the best distance is 10 or
    ''' more. On ties the lower index wins, since only a strictly smaller distance replaces the
    ''' match.
    ''' </summary>
    Public Function TagD(ByVal YHdt As Integer) As Integer
        ' When the entry at index 0 is at or past RegaDatum, RegaDatum itself maps to the entry at
        ' index 1.
        If Glvar.Bghdt(0) >= Glvar.RegaDatum And YHdt = Glvar.RegaDatum Then Return Glvar.Bghdt(1)
        Dim i, Z, Zz As Integer
        i = 0
        Dim MinStrDif As Integer = 100000
        Dim vfv As Integer = 0
        Do
            Z = Glvar.Bghdt(i)
            Zz = Math.Abs(IORtn.Dtdf(Z, YHdt))
            If Zz < MinStrDif Then
                MinStrDif = Zz
                vfv = Z
            End If
            i = i + 1
        Loop Until MinStrDif = 0 Or Glvar.Bghdt(i) <= 0

        If MinStrDif < 10 Then Return vfv Else Return 0
    End Function

    ''' <summary>
    ''' Rewrites all labels and boxes from Glvar and the form fields; a result whose start or end
    ''' date is still 0 shows as dashes.
    ''' </summary>
    Private Sub VAusg()
        Dim gfyu, Negl, WErgd As String

        Rba = "a"
        Vouebrs.Text = Txta.TVo_0
        Vouebrs.ForeColor = Glvar.Vfbr
        txtTageHist.Text = Format(Glvar.EHVT, "####")
        txtTageFend.Text = Format(Glvar.EHVnFT, "####")
        optHistVolaX.Text = Txta.TVo_1
        optVolaFendX.Text = Txta.TVo_2
        lblAnzahlTage.Text = Txta.TVo_4
        VoTl1.Text = Txta.TVo_5
        VoTl8.Text = Txta.TVo_6
        VoTl12.Text = Txta.TVo_8
        VoTl14.Text = Txta.TVo_9
        VoTl16.Text = Txta.TVo_11
        Tauslgo.Image = HFStart.AuslstopR
        Tauslgo.ForeColor = Glvar.Vfbr

        VoTl16.Image = HFStart.VBBsR

        VoTl16.ForeColor = Glvar.Vfbr

        TTausl.Text = Format(Glvar.VauslT, "####")
        Tauslp.Text = "+ - " & Format(Glvar.Vausl, "###.##") & " %"
        Tausl1.Text = Format(LxCl, "#####.##")
        Dim AusVa As Single
        ' The band is applied to LxCl: LxCl 50 with Vausl 4 gives 2, shown as the bounds 52 and
        ' 48.
        AusVa = LxCl / 100 * Glvar.Vausl
        Tausl4.Text = Format(AusVa, "####.##")
        Tausl2.Text = Format(LxCl + AusVa, "#####.##")
        Tausl3.Text = Format(LxCl - AusVa, "#####.##")
        VTfhd.Text = Format(Glvar.VahmT, "####")

        If StDh = 0 Or EDH = 0 Then
            gfyu = "-  -  -"
            Negl = "-  -  -"
            WErgd = "-  -  -"
            VoTl2.Text = gfyu
            VoTl3a.Text = Negl
            VoTl6.Text = WErgd
        Else
            VoTl2.Text = IORtn.DItS(StDh, 7)
            VoTl3a.Text = IORtn.DItS(EDH, 7)
            VoTl6.Text = Format(Glvar.EHV, "###.##") & " %"
        End If
        If StDf = 0 Or EDF = 0 Then
            gfyu = "-  -  -"
            Negl = "-  -  -"
            WErgd = "-  -  -"
            VoTl4.Text = gfyu
            VoTl5a.Text = Negl
            VoTl7.Text = WErgd
        Else
            VoTl4.Text = IORtn.DItS(StDf, 7)
            VoTl5a.Text = IORtn.DItS(EDF, 7)
            VoTl7.Text = Format(Glvar.EHVnF, "###.##") & " %"
        End If

        Rba = "i"
    End Sub

End Class
