' Handles the buttons and timers of panel GSeP9 on this form, along with two helpers that turn
' hex-coded YYYYMMDD dates into weekday names and into rate text lines. Most handlers switch a
' one-character flag in Glvar between "i" and "a" (the API button also uses "p"), then call
' GSentwS.GrSerber and/or GSeagb to rebuild and redraw. Three timers carry state across calls:
' GP9TMov steps the slider toward 0 through GP9S1t, GrRTgrzn repeats or polls the API request
' every 3000 ms, and GSeMf1 fires once to reset short-lived flags after a request. Mouse
' enter/leave pairs open and close the FormToolTipGSentw tooltip and set a hover image.
Partial Public Class GSentw
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns an English weekday abbreviation for a date packed as hex digits. For example,
    ''' &amp;H20240322 gives Hex "20240322", which parses as year 2024, month 3, day 22, a Friday,
    ''' so the result is "Fri".
    ''' </summary>
    Function DatWoTag(ByVal Dtm As Integer) As String
        Dim Wotag As String
        Dim Yr As Integer, Mn As Integer, Dy As Integer
        Dim deq As Date, dp As Integer, sa As String
        Dim sdp As String
        ' A repeat of the last input returns the cached name. The cache is written only after a
        ' successful lookup below.
        If Dtm = Glvar.Dtmalt Then Return Glvar.Dtmsalt
        sdp = Hex(Dtm) : Yr = Val(Mid(sdp, 1, 4)) : Mn = Val(Mid(sdp, 5, 2)) : Dy = Val(Mid(sdp, 7, 2))
        ' New Date throws ArgumentOutOfRangeException when the digits do not form a real calendar
        ' date, such as month 13.
        deq = New Date(Yr, Mn, Dy)
        dp = deq.DayOfWeek : Wotag = ""
        If dp = 0 Then
            Wotag = "Sun"
        ElseIf dp = 1 Then
            Wotag = "Mon"
        ElseIf dp = 2 Then
            Wotag = "Tue"
        ElseIf dp = 3 Then
            Wotag = "Wed"
        ElseIf dp = 4 Then
            Wotag = "Thu"
        ElseIf dp = 5 Then
            Wotag = "Fri"
        ElseIf dp = 6 Then
            Wotag = "Sat"
        Else : Return "Err"
        End If
        Glvar.Dtmalt = Dtm : Glvar.Dtmsalt = Wotag
        Return Wotag
    End Function
    ''' <summary>
    ''' Appends four semicolon-separated lines to Glvar.Gzis, one each for CHF, EUR, GBP and USD.
    ''' Each line holds the hex date, the currency code and the five BZLfz/BZins pairs, and all four
    ''' lines reuse the same pair list.
    ''' </summary>
    Private Sub Zinserz(ByVal G9PD As Integer)
        Dim i As Integer, s As String, sh As String, dsd As Integer
        sh = Trim(Hex(G9PD))
        ' Only a repeat of the immediately previous date is skipped; an older date that comes back
        ' is appended again.
        If sh = Glvar.GZinsalt Then Exit Sub
        s = Trim(Glvar.BZLfz(0)) & ";" & Trim(Glvar.BZins(0)) & ";" & Trim(Glvar.BZLfz(1)) & ";" & Trim(Glvar.BZins(1)) &
        ";" & Trim(Glvar.BZLfz(2)) & ";" & Trim(Glvar.BZins(2)) & ";" & Trim(Glvar.BZLfz(3)) & ";" & Trim(Glvar.BZins(3)) &
        ";" & Trim(Glvar.BZLfz(4)) & ";" & Trim(Glvar.BZins(4)) & vbCrLf
        s = sh & ";CHF;" & s & sh & ";EUR;" & s & sh & ";GBP;" & s & sh & ";USD;" & s
        Glvar.Gzis = Glvar.Gzis + s
        Glvar.GZinsalt = Trim(Hex(G9PD))
    End Sub
    Private Sub LactC_Click(sender As Object, e As EventArgs) Handles LactC.Click
        ' skip to center
        Dim i As Integer
        ' The Double from / is converted to Integer with banker's rounding. A span of 10 gives 5;
        ' a span of 1 gives 0.5, which rounds to 0, so the guard skips the move. The value is half
        ' the span and is not offset by Minimum.
        i = (GP9S1.Maximum - GP9S1.Minimum) / 2
        If i < 1 Then Return
        GP9S1t(i)
    End Sub
    Private Sub Lact_Click(sender As Object, e As MouseEventArgs) Handles Lact.Click
        '22.03.24
        Dim Dvsd As Integer, DM As Integer, Gdt As Integer
        Dim Dtx As Integer
        ' The target date depends on mode and button. In mode "a" it is the earlier of RegaDatum
        ' and GP9SEd; otherwise a left click uses RegaDatum and any other button uses Bghdt(1).
        Dvsd = Glvar.GP9SEd : DM = Glvar.RegaDatum : Gdt = Glvar.Bghdt(1)
        If Glvar.ESeSe = "a" Then
            If DM > Dvsd Then Dtx = Dvsd Else Dtx = DM
        Else
            If e.Button = MouseButtons.Left Then Dtx = DM Else Dtx = Gdt
        End If
        ' Each decimal digit sits in its own hex nibble, so integer order matches calendar order.
        ' A date outside the two literal bounds, including an unset 0, does nothing.
        If Dtx < &H19901231 Or Dtx > &H20501231 Then Exit Sub
        Dim Z As Integer = IORtn.Dtdf(Dtx, Glvar.GP9SEd)
        ' A negative Dtdf result is clamped so GP9S1t never receives a position below zero.
        If Z < 0 Then Z = 0
        GP9S1t(Z)
    End Sub
    Private Sub GP9BSM_Click(sender As Object, e As EventArgs) Handles GP9BSM.Click
        ' Any value other than "i" becomes "i". GrSerber then rebuilds with the current GP4Skeai,
        ' and GSeagb redraws.
        If Glvar.GP9FlSM = "i" Then Glvar.GP9FlSM = "a" Else Glvar.GP9FlSM = "i"
        GSentwS.GrSerber(Glvar.GP4Skeai)
        GSeagb()
    End Sub
    Private Sub GP9BSM_MouseEnter(sender As Object, e As EventArgs) Handles GP9BSM.MouseEnter
        ' The button's location inside GSeP9 is offset by the panel's location to place the
        ' tooltip in form coordinates; 61 is the tooltip number passed to TTa.
        FormToolTipGSentw.TTa(GSeP9.Location + New Size(GP9BSM.Location), 61)
        If Glvar.GP9FlSM = "i" Then GP9BSM.Image = HFStart.GSeGhR
    End Sub
    Private Sub GP9BSM_MouseLeave(sender As Object, e As EventArgs) Handles GP9BSM.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
    Private Sub GP9BSml_Click(sender As Object, e As EventArgs) Handles GP9BSml.Click
        ' GP9FlSml cannot be toggled while ESeSe is "a".
        If Glvar.ESeSe = "a" Then Exit Sub
        If Glvar.GP9FlSml = "i" Then Glvar.GP9FlSml = "a" Else Glvar.GP9FlSml = "i"
        GSentwS.GrSerber(Glvar.GP4Skeai)
        GSeagb()
    End Sub
    Private Sub GP9BSml_MouseEnter(sender As Object, e As EventArgs) Handles GP9BSml.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + New Size(GP9BSml.Location), 63)
        If Glvar.GP9FlSml = "a" Then Exit Sub
        GP9BSml.Image = HFStart.GSeGhR
    End Sub
    Private Sub GP9BSml_MouseLeave(sender As Object, e As EventArgs) Handles GP9BSml.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
    Private Sub GP9BSmsm_Click(sender As Object, e As EventArgs) Handles GP9BSmsm.Click
        ' GP9FlSmsm depends on GP9FlSml and is toggled only while GP9FlSml is not "i".
        If Glvar.GP9FlSml = "i" Then Exit Sub
        If Glvar.GP9FlSmsm = "i" Then Glvar.GP9FlSmsm = "a" Else Glvar.GP9FlSmsm = "i"
        GSentwS.GrSerber(Glvar.GP4Skeai)
        GSeagb()
    End Sub
    Private Sub GP9BSmsm_MouseEnter(sender As Object, e As EventArgs) Handles GP9BSmsm.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + New Size(GP9BSmsm.Location), 85)
        If Glvar.GP9FlSml = "i" Then Exit Sub
        If Glvar.GP9FlSmsm = "a" And Glvar.GP9FlSml = "a" Then Exit Sub
        GP9BSmsm.Image = HFStart.GSeGhR
    End Sub
    Private Sub GP9BSmsm_MouseLeave(sender As Object, e As EventArgs) Handles GP9BSmsm.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
    Private Sub KdSpLg_MouseEnter(sender As Object, e As EventArgs) Handles KdSpLg.MouseEnter
        ' The record from KundenspezEinstlngn.KdspzfL is fetched anew on each event: Bildh is
        ' shown on enter, Bildd on leave, and Link1 is used on click.
        Dim rgs As KundenspezEinstlngn.KdNrSpz
        rgs = KundenspezEinstlngn.KdspzfL()
        KdSpLg.Image = rgs.Bildh
    End Sub
    Private Sub KdSpLg_MouseLeave(sender As Object, e As EventArgs) Handles KdSpLg.MouseLeave
        Dim rgs As KundenspezEinstlngn.KdNrSpz
        rgs = KundenspezEinstlngn.KdspzfL()
        KdSpLg.Image = rgs.Bildd
    End Sub
    Private Sub KdSpLg_Click(sender As Object, e As EventArgs) Handles KdSpLg.Click
        Dim rgs As KundenspezEinstlngn.KdNrSpz
        rgs = KundenspezEinstlngn.KdspzfL()
        ' An empty Link1 disables the click; any other string goes to Process.Start, which opens
        ' it through the shell.
        If rgs.Link1 = "" Then Exit Sub
        System.Diagnostics.Process.Start(rgs.Link1)
    End Sub
    Private Sub GP9BAPI_Click(sender As Object, e As MouseEventArgs) Handles GP9BAPI.Click
        ' The repeating timer is stopped first so no tick interleaves with this click.
        GrRTgrzn.Stop()
        If e.Button = MouseButtons.Left Then Glvar.ZtAPIFlag = "i" Else Glvar.ZtAPIFlag = "a"
        ' While permanent mode runs, a click only switches it off and leaves GrRTgrzn stopped.
        If Glvar.Updvbi And Glvar.APIpermanent > 0 Then
            Glvar.APIpermanent = 0 : Glvar.EXAPIVdG = "i" : Glvar.EXAPItext = ""
            GSeagb() : GSentwG.GeGraus() : Return
        End If
        ' "a" means a request already ran and GSeMf1 has not yet reset it, so further clicks are
        ' ignored until then.
        If Glvar.GP9FlAPI = "a" Then Exit Sub
        GSeMf1.Stop()
        Glvar.GP6Heai = "i" : Glvar.GrRTvorh = "n" : Glvar.GrRTz = 0
        ' "i" becomes "a" and starts a request, "p" becomes "i" and ends polling begun by a double
        ' click, and any other value stays unchanged.
        If Glvar.GP9FlAPI = "i" Then Glvar.GP9FlAPI = "a" Else If Glvar.GP9FlAPI = "p" Then Glvar.GP9FlAPI = "i"
        GSentwS.GrFehlausschr("i")
        If Glvar.GP9FlAPI = "i" Then GSeagb() : Exit Sub
        GP9BAPI.Image = HFStart.GSeGaR
        GP9BAPI.ForeColor = Glvar.Bgw
        ' DoEvents lets the pressed image and colour paint before the synchronous Eingabe call.
        Application.DoEvents()
        Glvar.HDUl = 0 : Eingb.Eingabe("K", 0, "API", "GRAFIKEINGABE", "")
        ' GSeMf1 is restarted after the request; its single tick returns GP9FlAPI from "a" to "i".
        GSeMf1.Start()
        GSeagb()
        If Glvar.Updvbi Then GSentwG.GeGraus()
    End Sub
    Private Sub GrRTgrzn_Tick(sender As Object, e As EventArgs) Handles GrRTgrzn.Tick
        ' With Updvbi set, each tick repeats the request and re-arms at 3000 ms; while EXAPIVdG is
        ' "i" it only re-arms.
        If Not Glvar.Updvbi Then GoTo A1
        GrRTgrzn.Stop()
        If Glvar.EXAPIVdG = "i" Then GrRTgrzn.Start() : Exit Sub
        Eingb.Eingabe("K", 0, "API", "GRAFIKEINGABE", "")
        GrRTgrzn.Interval = 3000
        GrRTgrzn.Start()
        Exit Sub
' Polling mode "p" counts ticks in GrRTz. Starting from 0, ticks 1 to 3 with GrRTvorh "n" only
' re-arm, and tick 4 drops to "i", about 12 s. Any other GrRTvorh sends a request and resets the
' count.
A1:     If Glvar.GP9FlAPI = "a" Then Exit Sub
        GrRTgrzn.Stop() : GrRTgrzn.Interval = 3000 : Glvar.GrRTz += 1
        If Glvar.GP9FlAPI <> "p" Or Glvar.GrRTz >= 4 Or Glvar.GP6Heai = "a" Then Glvar.GP9FlAPI = "i" : GSeagb() : Exit Sub
        If Glvar.GrRTvorh = "n" Then GrRTgrzn.Start() : Exit Sub
        Glvar.GrRTvorh = "n"
        Eingb.Eingabe("K", 0, "API", "GRAFIKEINGABE", "")
        Glvar.GrRTz = 0 : GrRTgrzn.Start()
    End Sub
    ''' <summary>
    ''' Windows Forms raises Click before DoubleClick, so this handler sets GP9FlAPI itself. Without
    ''' Updvbi it enters polling unless EAPIModus is "i"; with Updvbi, any Eingabe result except
    ''' "FEHLER" turns on permanent mode.
    ''' </summary>
    Private Sub GP9BAPI_DoubleClick(sender As Object, e As EventArgs) Handles GP9BAPI.DoubleClick
        If Glvar.Updvbi Then GoTo A1
        Glvar.ZtAPIFlag = "i" : Glvar.GrRTz = 0
        Glvar.GP9FlAPI = "i"
        If Glvar.EAPIModus = "i" Then Exit Sub
C1:     GSeMf1.Stop() : Glvar.GP9FlAPI = "p" : GSeagb() : GrRTgrzn.Interval = 3000 : GrRTgrzn.Start()
        Exit Sub
A1:     If Eingb.Eingabe("K", 0, "API", "GRAFIKEINGABE", "") = "FEHLER" Then Exit Sub
        Glvar.APIpermanent = 1 : GSeagb() : GrRTgrzn.Interval = 3000 : GrRTgrzn.Start()
    End Sub
    Private Sub GP9BAPI_MouseEnter(sender As Object, e As EventArgs) Handles GP9BAPI.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + New Size(GP9BAPI.Location), 65)
        If Glvar.APIpermanent > 0 Then Exit Sub
        If Glvar.GP9FlAPI = "i" Then GP9BAPI.Image = HFStart.GSeGhR
    End Sub
    Private Sub GP9BAPI_MouseLeave(sender As Object, e As EventArgs) Handles GP9BAPI.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
    Private Sub GP9BMov_Click(sender As Object, e As MouseEventArgs) Handles GP9BMov.Click
        ' A right click also sets GP9FlMovA, which makes every step call ProjAufPlatte(1).
        If e.Button = MouseButtons.Right Then Glvar.GP9FlMovA = "a" Else Glvar.GP9FlMovA = "i"
        If Glvar.GP9FlMov = "i" Then
            ' GP9Rz keeps its value when a run is stopped midway, so the next start resumes there;
            ' only at 0 does it restart from GP9Sysl.
            If Glvar.GP9Rz = 0 Then Glvar.GP9Rz = Glvar.GP9Sysl
            Glvar.GP9FlMov = "a" : Glvar.BovVgDiv = 0 : Glvar.BovVgDivT = ""
            ' 10000 / GP9Sysl spreads a full run over about 10 s: GP9Sysl 50 gives 200 ms for each
            ' of 50 steps. When GP9BFlArb is "a", 700 ms is used instead.
            If Glvar.GP9Sysl > 0 And Glvar.GP9BFlArb = "i" Then GP9TMov.Interval = 10000 / Glvar.GP9Sysl : GP9TMov.Start()
            If Glvar.GP9BFlArb = "a" Then GP9TMov.Interval = 700 : GP9TMov.Start()
        Else
            GSentwS.XachseUeberDieZeit = ""
            Glvar.GP9FlMovA = "i" : Glvar.GP9FlMov = "i" : GP9TMov.Stop()
        End If
        GSeagb()
    End Sub
    Private Sub GP9BMov_MouseEnter(sender As Object, e As EventArgs) Handles GP9BMov.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + New Size(GP9BMov.Location), 68)
        If Glvar.GP9FlMov = "i" Then GP9BMov.Image = HFStart.GSeGhR
    End Sub
    Private Sub GP9BMov_MouseLeave(sender As Object, e As EventArgs) Handles GP9BMov.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub
    Private Sub GP9TMov_Tick(sender As Object, e As EventArgs) Handles GP9TMov.Tick
        Glvar.GP9Rz -= 1
        If Glvar.GP9Rz < 0 Then Glvar.GP9Rz = 0
        GP9S1t(Glvar.GP9Rz)
        If Glvar.GP9FlMovA = "a" Then GSentwS.ProjAufPlatte(1)
        If Glvar.GP9Rz <> 0 Then Exit Sub ' Move bis 0
        ' At 0 the run ends, both move flags return to "i" and the x-axis text is cleared.
        GP9TMov.Stop() : Glvar.GP9FlMov = "i" : Glvar.GP9FlMovA = "i"
        GSentwS.XachseUeberDieZeit = ""
        GSeagb()
    End Sub
    ''' <summary>
    ''' Forces GSeGAai through GSeGDai to "a" only for the duration of IVErst and GrSerber("a"),
    ''' then restores the saved values.
    ''' </summary>
    Private Sub GrnznaStA()
        Dim x1 As Char, x2 As Char, x3 As Char, x4 As Char
        x1 = Glvar.GSeGAai : x2 = Glvar.GSeGBai : x3 = Glvar.GSeGCai : x4 = Glvar.GSeGDai
        Glvar.GSeGAai = "a" : Glvar.GSeGBai = "a" : Glvar.GSeGCai = "a" : Glvar.GSeGDai = "a"
        IVErst()
        GSentwS.GrSerber("a")
        Glvar.GSeGAai = x1 : Glvar.GSeGBai = x2 : Glvar.GSeGCai = x3 : Glvar.GSeGDai = x4
        ' Or 17 sets bits 1 and 16 of GrSmARef while keeping its other bits.
        GSeagb() : Glvar.GrSmARef = Glvar.GrSmARef Or 17
    End Sub
    ''' <summary>
    ''' Stops itself on its first tick, so it fires once per Start; it clears these flags, then
    ''' calls wgdm and GSeagb.
    ''' </summary>
    Private Sub GSeMf1_Tick(sender As Object, e As EventArgs) Handles GSeMf1.Tick
        Glvar.GP9FlStIm = "i" : Glvar.GP9FlCopy = "i" : Glvar.GP9FlDld = "i" : Glvar.GP9FlAw = "i"
        Glvar.GSeTscly = "i"
        Glvar.GP4resai = "i" : Glvar.GP6adai = "i"
        Glvar.AdvmFl = "i"
        ' Only "a" is cleared; polling state "p" is left running.
        If Glvar.GP9FlAPI = "a" Then Glvar.GP9FlAPI = "i"
        Glvar.GP2FlPIVDM = "i"
        Glvar.GP9BFlSnl = "i" : Glvar.GP9BFlSns = "i"
        wgdm()
        GSeagb()
        GSeMf1.Stop()
    End Sub
End Class
