Imports System.Windows.Forms.DataVisualization.Charting
Imports System.Data.OleDb
Imports System.Threading
Imports Ionic.Zip

Partial Public Class GSentw
    Inherits System.Windows.Forms.Form

    Private Sub GSentw_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Form is undergoing initialization
        Glvar.GSentwFl = "a" ' GSentw active
        GBbrt = "n" ' The normal in-progress, no keyboard mode
        Glvar.GSSkalf = "1" ' Normal 1-fold graph
        Glvar.GP3Fl6 = "i" ' Indicator fields not manipulated (changing from OFF to ON then back to normal) 
        Glvar.GrnStr = "i" ' Initially no clicks on line number which starts change

        IORtn.DHlpMwFa() ' Initialize the hourglass mouse pointer

        If Glvar.GSentwAz = 0 Then ' Trad position
            Location = New Point(Glvar.XForm1, Glvar.YForm1)
        Else ' Full Screen
            Left = Glvar.XGSentw
            Top = Glvar.YGSentw
            Width = Glvar.WGSentw
            Height = Glvar.HGSentw
        End If

        ' The flag is set only after the saved position has been applied. Otherwise the moves
        ' above would fire LocationChanged and switch the traditional position over to full-screen
        ' mode.
        Frmflg = "a" ' Form visible
        GSentwsizeanp()
        BCcw = BufferedGraphicsManager.Current ' Allocate drawing region
        ' The back buffer matches the panel's client rectangle at this moment.
        MBfw = BCcw.Allocate(GrFld.CreateGraphics(), GrFld.ClientRectangle)

        wgdm() ' Get desired matching table
        Glvar.GSserberf = "i" ' Set of relevant shares
        GSentwinit("i")

        GrAutorefresh.Start() ' Activate auto-refresh if necessary

        Refresh()
        einbl = 1
        THFSt.Interval = 5
        THFSt.Start()
        ' Opacity starts at 0 here, and the THFSt ticks fade the form in.
        Opacity = 0
        GBbrt = "j"
        KLOe() ' K-O fields
        ' set date in P9
        Dim inx As Integer = TscrAktDat(Glvar.GP9Sysl)
        GP9S1t(inx)

        GSentwS.GrYPGSk() ' Grafik 1, Auto refresh
        GSentwG.GeGraus() ' Graphic 2, decide whether to display based on saved selection

        Dim KdNrSpz As KundenspezEinstlngn.KdNrSpz
        KdNrSpz = KundenspezEinstlngn.KdspzfL()
        ' A KdNrBand of 0 means there is no customer-specific logo, so the label is hidden.
        If KdNrSpz.KdNrBand = 0 Then
            KdSpLg.Visible = False
        Else
            KdSpLg.Image = KdNrSpz.Bildd
        End If

        toolTip1y.AutoPopDelay = 5000
        toolTip1y.InitialDelay = 100
        toolTip1y.ReshowDelay = 100
        toolTip1y.ShowAlways = True
        toolTip1y.SetToolTip(GP9LGr, "") ' No specific info, just need a way to close hovering Balloon

        If Glvar.GP9FlSM = "i" And Glvar.GP6Smai = "i" Then
            Glvar.GP9FlSM = "a"
        End If

        GSeagb() ' Title bar info

    End Sub

    Private Sub GSentw_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        ' Mono clips a CreateGraphics surface to the part visible when it is made; at Load nothing is.
        MBfw = BCcw.Allocate(GrFld.CreateGraphics(), GrFld.ClientRectangle)
        GSentwG.GeGraus()
    End Sub

    Private Function TscrAktDat(Tage As Integer) As Integer
        ' P9Fusscr,P9Fusscr2,P9Fusscr3 
        Dim inx As Integer
        ' Tage / 2 is a floating division and the assignment rounds to even, so Tage 9 gives 4.5 -
        ' 2 = 2.5, which becomes 2, while Tage 11 gives 3.5, which becomes 4. Any Tage below 5
        ' ends at 0 after the clamp.
        inx = Tage / 2 - 2
        If inx < 0 Then inx = 0

        ' Only when RegaDatum lies inside the GP9SSt to GP9SEd range does the day difference
        ' replace the estimate. It is clamped to 0 through Tage, so the index never goes past the
        ' range.
        If Glvar.GP9SSt <= Glvar.RegaDatum And Glvar.GP9SEd >= Glvar.RegaDatum Then
            Dim akkdt As Integer
            akkdt = IORtn.Dtdf(Glvar.RegaDatum, Glvar.GP9SEd)
            If akkdt < 0 Then akkdt = 0
            If akkdt > Tage Then
                akkdt = Tage
            End If
            inx = akkdt
        End If
        TscrAktDat = inx
    End Function

    Public Sub GSentwinit(init As Char)

        ' The in-copies are updated right away, so a repeat call for the same share does nothing
        ' unless init is "i". Load always forces the full setup.
        If Glvar.inEBrse <> Glvar.EBrse Or Glvar.inEMarkt <> Glvar.EMarkt Or Glvar.inEISIN <> Glvar.EISIN Or Glvar.inEHdt <> Glvar.EHdt Or Glvar.inEeaOT <> Glvar.EeaOT Or init = "i" Then
            ' Share changes or init required

            Glvar.inEBrse = Glvar.EBrse
            Glvar.inEMarkt = Glvar.EMarkt
            Glvar.inEISIN = Glvar.EISIN
            Glvar.inEHdt = Glvar.EHdt
            Glvar.inEeaOT = Glvar.EeaOT
            GSentwS.GrFehlausschr("i")

            ' Compare stored data
            If Glvar.Smmdlng = "a" Then
                Glvar.ESmpkr = Glvar.ESmskr
                Glvar.ESmplr = Glvar.ESmslr
                Glvar.ESmpkIV = Glvar.ESmskIV
                Glvar.ESmplIV = Glvar.ESmslIV
                Glvar.ESmBt = 0
                Glvar.ESmW = 0

                Smerst.Smersthlp() ' Delete stored data (new share)
                Smdst.Grag() ' Position y coordinates in a column
                Smdst.SmdAusg() ' Fields initial output
            End If

            AKaneVf() ' Adjust profiles from Excel of 'one' lines 

            Dim i As Integer
            ' Only indexes 1 to 16 and 1 to 2 are used, and index 0 is never touched.
            For i = 1 To 16
                If Glvar.ETra(i) = "a" Then
                    Glvar.Gdaot(i) = "i"
                Else
                    Glvar.Gdaot(i) = "u"
                End If
            Next i
            For i = 1 To 2
                If Glvar.EBTra(i) = "a" Then
                    Glvar.Gdabt(i) = "i"
                Else
                    Glvar.Gdabt(i) = "u"
                End If
            Next i

            GrupUmst() ' Manage changes in groups if necessary

            KLOe() ' Fill in fields from Excel

            IVATM() ' Colors of the lower signal lines

            ' The blocks are checked in order and a later valid one overrides an earlier one, so
            ' B4 wins when several are set. If none is valid, Gdmn and Gdmx keep their earlier
            ' values.
            If Glvar.GP7B1F = "a" Then ' Is PROT valid?
                Glvar.Gdmn = Glvar.GP7B1U
                Glvar.Gdmx = Glvar.GP7B1O
            End If
            If Glvar.GP7B2F = "a" Then
                Glvar.Gdmn = Glvar.GP7B2U
                Glvar.Gdmx = Glvar.GP7B2O
            End If
            If Glvar.GP7B3F = "a" Then
                Glvar.Gdmn = Glvar.GP7B3U
                Glvar.Gdmx = Glvar.GP7B3O
            End If
            If Glvar.GP7B4F = "a" Then
                Glvar.Gdmn = Glvar.GP7B4U
                Glvar.Gdmx = Glvar.GP7B4O
            End If
            GP7SIVRinit() ' IVR Init

            GP7S1k(0) ' P7 Rollbar
            GP7S2m(0) ' P7 Rollbar
            GP7S3l(0) ' P7 Rollbar
            Glvar.GP8We = 0 ' Position of the roll bar
            GP8S1C(0) ' P 8text display
            IVErst() ' P 8 display texts
            Glvar.GP4Skeai = "i" ' Smd & Sk start field
            GSentwS.GrSerber(Glvar.GP4Skeai) '  Search Circles if necessary
            GSeagb() ' Title bar line, display protocol
        End If
    End Sub

    Private Sub GrupUmst()
        ' Manage group changes 
        ' Initial display
        If Glvar.GrupUmsti = 1 Then
            ' If this subroutine has already been activated, we leave
            Exit Sub
        End If
        Glvar.GrupUmsti = 1 ' Indicator for calling this sub 

        Glvar.GSeGAai = "a" ' Default if no groups
        Glvar.GSeGBai = "a"
        Glvar.GSeGCai = "a"
        Glvar.GSeGDai = "a"
        Glvar.GSeGtgai = "u"

        ' Without native group changes all four groups stay shown. With them, a group is shown
        ' only if at least one active line or lower line carries its number 1 to 4, and other
        ' numbers are ignored.
        If Glvar.EGai = "a" Then '  If native group changes are to be considered
            Glvar.GSeGtgai = "i" ' In GSentw graphic 1 native group changes are displayed
            ' Default does Not display groups
            Glvar.GSeGAai = "u"
            Glvar.GSeGBai = "u"
            Glvar.GSeGCai = "u"
            Glvar.GSeGDai = "u"

            Dim i As Integer
            For i = 1 To 16
                If Glvar.ETra(i) = "a" Then
                    If Glvar.EGO(i) = 1 Then Glvar.GSeGAai = "a"
                    If Glvar.EGO(i) = 2 Then Glvar.GSeGBai = "a"
                    If Glvar.EGO(i) = 3 Then Glvar.GSeGCai = "a"
                    If Glvar.EGO(i) = 4 Then Glvar.GSeGDai = "a"
                End If
            Next i
            For i = 1 To 2
                If Glvar.EBTra(i) = "a" Then
                    If Glvar.EGB(i) = 1 Then Glvar.GSeGAai = "a"
                    If Glvar.EGB(i) = 2 Then Glvar.GSeGBai = "a"
                    If Glvar.EGB(i) = 3 Then Glvar.GSeGCai = "a"
                    If Glvar.EGB(i) = 4 Then Glvar.GSeGDai = "a"
                End If
            Next i

        End If
    End Sub

    Private Sub GrupArefr()
        ' Manage group changes change become visible in the display
        'Refreshed with application resumption

        Dim go1 As Integer = 0
        Dim go2 As Integer = 0
        Dim go3 As Integer = 0
        Dim go4 As Integer = 0

        Dim i As Integer
        For i = 1 To 16
            If Glvar.ETra(i) = "a" Then
                If Glvar.EGO(i) = 1 Then go1 = 1
                If Glvar.EGO(i) = 2 Then go2 = 1
                If Glvar.EGO(i) = 3 Then go3 = 1
                If Glvar.EGO(i) = 4 Then go4 = 1
            End If
        Next i
        For i = 1 To 2
            If Glvar.EBTra(i) = "a" Then
                If Glvar.EGB(i) = 1 Then go1 = 1
                If Glvar.EGB(i) = 2 Then go2 = 1
                If Glvar.EGB(i) = 3 Then go3 = 1
                If Glvar.EGB(i) = 4 Then go4 = 1
            End If
        Next i

        ' A group with no active line is always hidden. A hidden group that has one is shown
        ' again, and any other value is kept. Unlike GrupUmst, EGai is not checked here.
        If go1 = 0 Then Glvar.GSeGAai = "u"
        If go2 = 0 Then Glvar.GSeGBai = "u"
        If go3 = 0 Then Glvar.GSeGCai = "u"
        If go4 = 0 Then Glvar.GSeGDai = "u"

        If go1 = 1 And Glvar.GSeGAai = "u" Then Glvar.GSeGAai = "a"
        If go2 = 1 And Glvar.GSeGBai = "u" Then Glvar.GSeGBai = "a"
        If go3 = 1 And Glvar.GSeGCai = "u" Then Glvar.GSeGCai = "a"
        If go4 = 1 And Glvar.GSeGDai = "u" Then Glvar.GSeGDai = "a"

    End Sub

    Private Sub GSentw_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        ' Form is closed
        Frmflg = "i"
        Glvar.GrFgb1 = "a"
        GrAutorefresh.Stop()
        GrAutorefresh.Dispose()
        THFSt.Stop()
        THFSt.Dispose()
        GSeMf1.Stop()
        GSeMf1.Dispose()
        GrRTgrzn.Stop()
        GrRTgrzn.Dispose()
        Glvar.GP9FlAPI = "i" ' Per GP3Auto disattiva il reload di API
        Glvar.GrRTvorh = "n" ' In the future, do not perform Realtimes

        ' The buffer is allocated from the context, so it is released first. The timers are
        ' stopped before this, so no tick can draw into a freed buffer.
        MBfw.Dispose() ' Free drawing area
        BCcw.Dispose()

        ' Close forms that could remain open

        If Glvar.Vlnstlng = "a" Then
            Application.DoEvents()
            ' If form closing is not managed by buttons but with ALT_F4 remains open 
            frmHistVola.Close()
        End If
        If Glvar.StrAusw = "a" Then
            Application.DoEvents()
            BtVerlf.Close()
        End If
        If Glvar.FrmFSIAnalyse = "a" Then
            Application.DoEvents()
            FSIAnalyse.Close()
        End If

        Glvar.GSentwFl = "n" ' Indicate that GSentw has been closed

    End Sub

    Private Sub THFSt_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles THFSt.Tick
        ' Slowly appears when loading is complete
        If einbl < 2.9 Then
            If einbl >= 2 And einbl < 2.9 Then
                ' When it has appeared make it duration for this hint
                Opacity = 1
                ' 3.5 fails the outer test, so any later tick leaves the opacity alone.
                einbl = 3.5
                THFSt.Interval = 10000
                THFSt.Stop()
            Else
                ' Each 5 ms tick grows einbl by 3 percent, so the opacity of einbl - 1 rises from
                ' 0.03 and crosses 1 after about 24 ticks (1.03^24 is about 2.03).
                einbl = einbl * 1.03
                Opacity = einbl - 1
                THFSt.Interval = 5
            End If
        End If
    End Sub

    Private Sub GSentw_LocationChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.LocationChanged

        ' A minimized window reports a parking position far off screen, so it is not stored. Any
        ' visible move switches the next load to the stored position and size.
        If Not WindowState = FormWindowState.Minimized And Frmflg = "a" Then
            ' Manage the change of the position of the visible form
            Glvar.GSentwAz = 1
            Glvar.XGSentw = Left
            Glvar.YGSentw = Top
            Glvar.WGSentw = Width
            Glvar.HGSentw = Height
        End If

    End Sub

End Class
