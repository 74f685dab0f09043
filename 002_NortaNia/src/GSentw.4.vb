' Lays out and drives a window that holds a graph field, side panels and a band area, and keeps
' its drawing state in shared Glvar flags that are mostly "a"/"i" strings. Resizing goes through
' GSentwsizeanp. It places the panels using the Glvar.DPISkF factor, recomputes the GSentwG scale
' factors for the graph and reallocates the buffered graphics. A timer polls the request bits in
' Glvar.GrSmARef and either reinitialises the form or reruns GSentwS.GrSerber. Custom window
' buttons, the toggle buttons GSeT01 to GSeT18 and the label P3L0 flip flags and then call GSeagb,
' as nearly every handler here does after a state change.
Partial Public Class GSentw
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Graphics object made from GrFld on each resize; it is held so the old one can be disposed
    ''' before a new one is created, and MBfw is allocated against it.
    ''' </summary>
    Private GrFldGrf As Graphics

    '##################################################################################################
    Private Sub GSentw_SizeChanged(sender As Object, e As System.EventArgs) Handles Me.SizeChanged
        ' When GBbrt is "n" a size change does nothing at all, not even storing the geometry.
        If GBbrt <> "n" Then
            ' A minimized window shows the system control box; in any other state it is hidden and
            ' the layout is recalculated.
            If Me.WindowState = FormWindowState.Minimized Then
                Me.ControlBox = True
            Else
                Me.ControlBox = False
                GSentwsizeanp()
                '-----
                GSeagb()
                '-----
            End If
            'Speichern der HF-Finstergröße und Lage
            If Me.WindowState <> FormWindowState.Minimized And Frmflg = "a" Then
                Glvar.GSentwAz = 1
                Glvar.XGSentw = Me.Left
                Glvar.YGSentw = Me.Top
                Glvar.WGSentw = Me.Width
                Glvar.HGSentw = Me.Height
            End If
        End If
    End Sub
    ''' <summary>
    ''' Recomputes every control position from the current form size and updates the GSentwG plot
    ''' geometry, so it must run before anything draws into MBfw.
    ''' </summary>
    Private Sub GSentwsizeanp()
        'Anpassung der Elementgeometrie an die Fenstergröße
        Dim Wnt As Integer
        Dim Hnt As Integer
        Dim Xvbp0 As Integer
        Wnt = Me.Width
        Hnt = Me.Height
        ' Xvbp0 is the shared left edge of the left column of panels GSeP4, GSeP3 and GSeP2.
        Xvbp0 = CInt(4 * Glvar.DPISkF)
        GSeP4.Location = New Point(Xvbp0, (CInt(4 * Glvar.DPISkF)))
        GSeP4.Size = New System.Drawing.Size(82, 85)
        GSeP3.Location = New Point(Xvbp0, (CInt(90 * Glvar.DPISkF)))
        GSeP3.Size = New System.Drawing.Size(82, 104)
        GSeP2.Location = New Point(Xvbp0, (CInt(195 * Glvar.DPISkF)))
        GSeP2.Size = New System.Drawing.Size(82, 502)
        Dim Xvbp4 As Integer
        ' The right column hangs from the right edge: with DPISkF 1 and width 1280, x = 1280 - 150
        ' = 1130.
        Xvbp4 = Wnt - (CInt(150 * Glvar.DPISkF))
        GSeP1.Location = New Point(Xvbp4, 0)
        GSeP1.Size = New System.Drawing.Size(142, 16)
        GSeP5.Location = New Point(Xvbp4, (CInt(19 * Glvar.DPISkF)))
        GSeP5.Size = New System.Drawing.Size(138, 166)
        GSeP6.Location = New Point(Xvbp4, (CInt(186 * Glvar.DPISkF)))
        GSeP6.Size = New System.Drawing.Size(138, 29)
        GSeP7.Location = New Point(Xvbp4, (CInt(216 * Glvar.DPISkF)))
        GSeP7.Size = New System.Drawing.Size(138, 264)
        GSeP8.Location = New Point(Xvbp4, (CInt(481 * Glvar.DPISkF)))
        GSeP8.Size = New System.Drawing.Size(138, 216)
        Dim GSeP9b As Integer 'Bänder
        ' Band area width, e.g. 1280 - 248 = 1032; its top is Hnt - 187 scaled, so at height 730
        ' it starts at y 543.
        GSeP9b = Wnt - (CInt(248 * Glvar.DPISkF))
        GSeP9.Location = New Point((CInt(92 * Glvar.DPISkF)), Hnt - (CInt(187 * Glvar.DPISkF)))
        GSeP9.Size = New System.Drawing.Size(GSeP9b, (CInt(150 * Glvar.DPISkF)))
        Dim Ivkgb As Integer
        ' GP9S1 is 44 scaled pixels narrower than the band panel, e.g. 1032 - 44 = 988.
        Ivkgb = GSeP9b - (CInt(44 * Glvar.DPISkF))
        GP9S1.Width = Ivkgb
        GP9S1.Height = (CInt(14 * Glvar.DPISkF))
        GP9S1.Location = New Point((CInt(20 * Glvar.DPISkF)), (CInt(123 * Glvar.DPISkF)))
        ' GP9S1t is re-run with the stored Glvar.GP9Rz only when FlTs is "g".
        If FlTs = "g" Then GP9S1t(Glvar.GP9Rz)
        GP9LRz.Size = New Size(96, 14)
        GP9Z2.AutoSize = False
        GP9Z2.Width = GSeP9b - (CInt(45 * Glvar.DPISkF))
        GP9Z2.Location = New Point((CInt(21 * Glvar.DPISkF)), (CInt(104 * Glvar.DPISkF)))
        GP9Z1.AutoSize = False
        GP9Z1.Width = GSeP9b - (CInt(45 * Glvar.DPISkF))
        GP9Z1.Location = New Point((CInt(21 * Glvar.DPISkF)), (CInt(139 * Glvar.DPISkF)))
        Dim Eu4a As Integer
        Dim Eu6a As Integer
        Eu4a = CInt(123 * Glvar.DPISkF)
        ' LactC sits 2 scaled pixels right of GP9S1's right edge, e.g. 20 + 988 + 2 = 1010.
        Eu6a = GP9S1.Location.X + GP9S1.Width + CInt(2 * Glvar.DPISkF)
        LactC.Location = New Point(Eu6a, Eu4a)

        GrFld.AutoSize = False
        ' The graph field takes the same width as the band area, and Ggrlx relates it to 776, e.g.
        ' 1032 / 776 ≈ 1.33.
        GSentwG.GFgB = Wnt - (CInt(248 * Glvar.DPISkF))
        GrFld.Width = GSentwG.GFgB
        GSentwG.Ggrlx = CSng(GSentwG.GFgB / 776)
        ' Graph height is the form height less 197 scaled pixels, e.g. 730 - 197 = 533, giving
        ' Ggrly = 533 / 543 ≈ 0.98.
        GSentwG.GFgH = Hnt - (CInt(197 * Glvar.DPISkF))
        GrFld.Height = GSentwG.GFgH
        GSentwG.Ggrly = CSng(GSentwG.GFgH / 543)
        GrFld.Location = New Point((CInt(92 * Glvar.DPISkF)), (CInt(4 * Glvar.DPISkF)))
        ' The inner plot area runs from x 44 to GFgB - 48, without DPI scaling; its inclusive
        ' width is e.g. 1032 - 48 - 44 + 1 = 941, so Gzrlx = 941 / 685 ≈ 1.37.
        GSentwG.GFlx = 44
        GSentwG.GFrx = GSentwG.GFgB - 46 - 2
        GSentwG.GFBrx = GSentwG.GFrx - GSentwG.GFlx + 1
        GSentwG.Gzrlx = CSng(GSentwG.GFBrx / 685)
        ' Vertically the plot runs from y 25 to GFgH - 35, e.g. 25 to 498, giving GFHoy 474 and
        ' Gzrly = 474 / 484 ≈ 0.98.
        GSentwG.GFoy = 25
        GSentwG.GFuy = GSentwG.GFgH - 35
        GSentwG.GFHoy = GSentwG.GFuy - GSentwG.GFoy + 1
        GSentwG.Gzrly = CSng(GSentwG.GFHoy / 484)
        '-----------------Instanzierung-------------------
        BCcw = BufferedGraphicsManager.Current
        ' The old buffer is freed before the Graphics it was allocated against, and a new pair is
        ' made for the new ClientRectangle; otherwise MBfw would keep the old size.
        If MBfw IsNot Nothing Then MBfw.Dispose()
        If GrFldGrf IsNot Nothing Then GrFldGrf.Dispose()
        GrFldGrf = GrFld.CreateGraphics()
        MBfw = BCcw.Allocate(GrFldGrf, GrFld.ClientRectangle)
    End Sub
    ''' <summary>
    ''' Each tick does work only when Grakti is not "a", EkOa is not "e", GrSmARef is nonzero and
    ''' GBbrt is not "n".
    ''' </summary>
    Private Sub GrAutorefresh_Tick(sender As Object, e As System.EventArgs) Handles GrAutorefresh.Tick
        If Glvar.Grakti <> "a" Then
            ' In the "e" case the tick only sets GP4Fkai to "i" and leaves GrSmARef pending.
            If Glvar.EkOa = "e" Then
                Glvar.GP4Fkai = "i"
            Else
                '- - - - - - - - - - - - - - - - - - - - -
                If Glvar.GrSmARef <> 0 Then
                    If GBbrt <> "n" Then
                        ' The timer is stopped while the refresh runs and restarted only after
                        ' GSeagb.
                        GrAutorefresh.Stop()
                        If Glvar.ESeSe = "a" Then
                            Glvar.GP6Heai = "i"
                        End If
                        'Aufruf Subs
                        GrupArefr()
                        ' GrnStr "a" is consumed once here: it is reset to "i" and GSserberf is
                        ' set to "i".
                        If Glvar.GrnStr = "a" Then
                            Glvar.GrnStr = "i"
                            Glvar.GSserberf = "i"
                        End If
                        'Mark
                        If Glvar.Smmdlng = "n" Then
                            Glvar.GP6Smai = "i"
                            If (Glvar.GrSmARef And 2) > 0 Then 'Wechsel System
                                GSentwinit("i")
                                Glvar.GrSmARef = 0
                                Dim CgSyA As Integer
                                ' TscrAktDat maps the selected GP9Sysl to the value that GP9S1t is
                                ' set to after reinitialising.
                                CgSyA = TscrAktDat(Glvar.GP9Sysl)
                                GP9S1t(CgSyA)
                            ElseIf (Glvar.GrSmARef And 1) > 0 Then
                                GSentwS.GrSerber("a")
                                Glvar.GrSmARef = 0
                            End If
                        End If
                        If Glvar.Smmdlng = "a" Then
                            ' Mask 240 keeps bits 4 to 7, and the request is handled only when
                            ' exactly bit 7 is set among them; e.g. 130 gives 128 and takes the
                            ' bit-2 path, while 146 gives 144, so nothing is done and GrSmARef
                            ' stays nonzero.
                            If (Glvar.GrSmARef And 240) = 128 Then 'näheres in MarkMrtw
                                If (Glvar.GrSmARef And 2) > 0 Then 'Wechsel System
                                    GSentwinit("i")
                                    Glvar.GrSmARef = 0
                                    Dim CgSyA As Integer
                                    CgSyA = TscrAktDat(Glvar.GP9Sysl)
                                    GP9S1t(CgSyA)
                                ElseIf (Glvar.GrSmARef And 1) > 0 Then
                                    'Aufruf Sub
                                    GSentwS.GrSerber("a")
                                    Glvar.GrSmARef = 0
                                End If
                            End If
                        End If
                        ' Runs on every processed tick, even when no request bit was handled.
                        GSeagb()
                        GrAutorefresh.Start()
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub GSFMi_Click(sender As Object, e As EventArgs) Handles GSP1Mi.Click
        Me.WindowState = FormWindowState.Minimized
    End Sub
    ''' <summary>
    ''' All four window buttons share this handler and are told apart by control name; GSeMf1 is
    ''' stopped while the pointer is over any of them and started again on leave.
    ''' </summary>
    Private Sub GSFMi_MouseEnter(sender As Object, e As System.EventArgs) Handles GSP1Mi.MouseEnter, GSP1No.MouseEnter,
        GSP1Ma.MouseEnter, GSP1Cl.MouseEnter
        Dim Blns As String
        Blns = sender.name.ToString
        If Blns = "GSP1Mi" Then GSP1Mi.Image = My.Forms.HFStart.M1R
        If Blns = "GSP1No" Then GSP1No.Image = My.Forms.HFStart.NnormhR
        If Blns = "GSP1Ma" Then GSP1Ma.Image = My.Forms.HFStart.NmaxhR
        If Blns = "GSP1Cl" Then GSP1Cl.Image = My.Forms.HFStart.C1R
        GSeMf1.Stop()
    End Sub
    Private Sub GSFMi_MouseLeave(sender As Object, e As System.EventArgs) Handles GSP1Mi.MouseLeave, GSP1No.MouseLeave,
        GSP1Ma.MouseLeave, GSP1Cl.MouseLeave
        GSeMf1.Start()
        GSeagb()
    End Sub
    Private Sub GSFNo_Click(sender As Object, e As EventArgs) Handles GSP1No.Click
        ' Restores a fixed 1280 x 730 size before switching to Normal, which raises SizeChanged
        ' and relays the form.
        Me.Size = New System.Drawing.Size(1280, 730)
        Me.WindowState = FormWindowState.Normal
    End Sub
    Private Sub GSFMa_Click(sender As Object, e As EventArgs) Handles GSP1Ma.Click
        Me.WindowState = FormWindowState.Maximized
    End Sub
    Private Sub GSFCl_Click(sender As Object, e As EventArgs) Handles GSP1Cl.Click
        Me.Close()
    End Sub

    '##################################################################################################
    '##################################################################################################
    Private Sub GSeP1_MouseEnter(sender As Object, e As System.EventArgs) Handles GSeP1.MouseEnter
        '-------------------------------------
        GSeP1.BackgroundImage = Nothing
        GSP1Mi.Visible = True
        GSP1No.Visible = True
        GSP1Ma.Visible = True
        GSP1Cl.Visible = True
        GSeP1.BackColor = Glvar.VWbl
    End Sub
    Private Sub wgdm()
        GSeP1.BackgroundImage = My.Resources.GMinomacl
        GSP1Mi.Visible = False
        GSP1No.Visible = False
        GSP1Ma.Visible = False
        GSP1Cl.Visible = False
        GSeP1.BackColor = Glvar.Bgc
    End Sub

    '##################################################################################################
    '##################################################################################################
    Private Sub GSeT_Click(sender As Object, e As EventArgs) Handles GSeT01.Click,
        GSeT02.Click, GSeT03.Click, GSeT04.Click, GSeT05.Click, GSeT06.Click, GSeT07.Click, GSeT08.Click,
        GSeT09.Click, GSeT10.Click, GSeT11.Click, GSeT12.Click, GSeT13.Click, GSeT14.Click, GSeT15.Click, GSeT16.Click,
        GSeT17.Click, GSeT18.Click, GSeTscl.Click
        '---------------------------------
        Dim EFiA As String
        Dim ZEFlP3 As Integer
        Dim XGraut As Integer
        ' The control name selects the action: GSeTscl switches all flags at once, the numbered
        ' buttons switch one flag each.
        EFiA = sender.name.ToString
        If EFiA = "GSeTscl" Then
            Glvar.GSeTscly = "a"
            ' GSeTsclx alternates between "r" and "s"; any other value becomes "r".
            If Glvar.GSeTsclx = "r" Then
                Glvar.GSeTsclx = "s"
            Else
                Glvar.GSeTsclx = "r"
            End If
            XGraut = 1
            ' Indices 1 to 16 of Gdaot and 1 to 2 of Gdabt are walked. "r" turns every "a" into
            ' "i", "s" turns every "i" into "a", and entries holding other values are left as they
            ' are.
            Do
                If Glvar.Gdaot(XGraut) = "a" And Glvar.GSeTsclx = "r" Then Glvar.Gdaot(XGraut) = "i"
                If Glvar.Gdaot(XGraut) = "i" And Glvar.GSeTsclx = "s" Then Glvar.Gdaot(XGraut) = "a"
                XGraut += 1
            Loop While XGraut <= 16
            XGraut = 1
            Do
                If Glvar.Gdabt(XGraut) = "a" And Glvar.GSeTsclx = "r" Then Glvar.Gdabt(XGraut) = "i"
                If Glvar.Gdabt(XGraut) = "i" And Glvar.GSeTsclx = "s" Then Glvar.Gdabt(XGraut) = "a"
                XGraut += 1
            Loop While XGraut <= 2
            GSentwG.GeGraus()
            GSeagb()
            GSeMf1.Start()
            ' Leaves early so GeGraus and GSeagb run only once, after GSeMf1 has been started.
            Exit Sub
        Else
            ' Characters 5 and 6 of the name give the index, e.g. "GSeT07" gives "07" and then 7.
            ZEFlP3 = CInt(Val(Mid(EFiA, 5, 2)))    '1 ==> 01
            ' Buttons 1 to 16 toggle Gdaot between "a" and "i"; any other stored value is left
            ' unchanged.
            If ZEFlP3 < 17 Then 'Strukturelemente
                If Glvar.Gdaot(ZEFlP3) = "a" Then
                    Glvar.Gdaot(ZEFlP3) = "i"
                ElseIf Glvar.Gdaot(ZEFlP3) = "i" Then
                    Glvar.Gdaot(ZEFlP3) = "a"
                End If
            End If
            If ZEFlP3 >= 17 Then 'Strukturelemente
                ' Buttons 17 and 18 map onto Gdabt indices 1 and 2, e.g. 18 - 17 + 1 = 2.
                ZEFlP3 = ZEFlP3 - 17 + 1                '1 => 1
                If Glvar.Gdabt(ZEFlP3) = "a" Then
                    Glvar.Gdabt(ZEFlP3) = "i"
                ElseIf Glvar.Gdabt(ZEFlP3) = "i" Then
                    Glvar.Gdabt(ZEFlP3) = "a"
                End If
            End If
        End If
        GSentwG.GeGraus()
        GSeagb()
    End Sub
    Private Sub GSeT_MouseEnter(sender As Object, e As System.EventArgs) Handles GSeT01.MouseEnter, GSeT02.MouseEnter, GSeT03.MouseEnter,
        GSeT04.MouseEnter, GSeT05.MouseEnter, GSeT06.MouseEnter, GSeT07.MouseEnter, GSeT08.MouseEnter, GSeT09.MouseEnter, GSeT10.MouseEnter,
        GSeT11.MouseEnter, GSeT12.MouseEnter, GSeT13.MouseEnter, GSeT14.MouseEnter, GSeT15.MouseEnter, GSeT16.MouseEnter, GSeTscl.MouseEnter,
        GSeT17.MouseEnter, GSeT18.MouseEnter
        '----------------------------------
        Dim EFiA As String
        EFiA = sender.name.ToString
        ' Only the toggle-all button shows a tooltip, using entry 54 at its position inside GSeP2.
        If EFiA = "GSeTscl" Then FormToolTipGSentw.TTa(GSeP2.Location + GSeTscl.Location, 54)  'GSeTscl           '54 = L50 Sybdrgrbeit
        If EFiA = "GSeTscl" And Glvar.GSeTsclx = "r" Then GSeTscl.Image = My.Forms.HFStart.GSeThR 'sichbar + links
        ' A button gets the hover image only while its flag is "i"; for GSeTscl the condition is
        ' GSeTsclx being "r".
        If EFiA = "GSeT01" And Glvar.Gdaot(1) = "i" Then GSeT01.Image = My.Forms.HFStart.GSeThR 'sichtbar = rot
        If EFiA = "GSeT02" And Glvar.Gdaot(2) = "i" Then GSeT02.Image = My.Forms.HFStart.GSeThR 'sichtbar = rot
        If EFiA = "GSeT03" And Glvar.Gdaot(3) = "i" Then GSeT03.Image = My.Forms.HFStart.GSeThR 'sichtbar = rot
        If EFiA = "GSeT04" And Glvar.Gdaot(4) = "i" Then GSeT04.Image = My.Forms.HFStart.GSeThR 'sichtbar = rot
        If EFiA = "GSeT05" And Glvar.Gdaot(5) = "i" Then GSeT05.Image = My.Forms.HFStart.GSeThR 'sichtbar = rot
        If EFiA = "GSeT06" And Glvar.Gdaot(6) = "i" Then GSeT06.Image = My.Forms.HFStart.GSeThR 'sichtbar = rot
        If EFiA = "GSeT07" And Glvar.Gdaot(7) = "i" Then GSeT07.Image = My.Forms.HFStart.GSeThR 'sichtbar = rot
        If EFiA = "GSeT08" And Glvar.Gdaot(8) = "i" Then GSeT08.Image = My.Forms.HFStart.GSeThR 'sichtbar = rot
        If EFiA = "GSeT09" And Glvar.Gdaot(9) = "i" Then GSeT09.Image = My.Forms.HFStart.GSeThR 'sichtbar = rot
        If EFiA = "GSeT10" And Glvar.Gdaot(10) = "i" Then GSeT10.Image = My.Forms.HFStart.GSeThR 'sichtbar = rot
        If EFiA = "GSeT11" And Glvar.Gdaot(11) = "i" Then GSeT11.Image = My.Forms.HFStart.GSeThR 'sichtbar = rot
        If EFiA = "GSeT12" And Glvar.Gdaot(12) = "i" Then GSeT12.Image = My.Forms.HFStart.GSeThR 'sichtbar = rot
        If EFiA = "GSeT13" And Glvar.Gdaot(13) = "i" Then GSeT13.Image = My.Forms.HFStart.GSeThR 'sichtbar = rot
        If EFiA = "GSeT14" And Glvar.Gdaot(14) = "i" Then GSeT14.Image = My.Forms.HFStart.GSeThR 'sichtbar = rot
        If EFiA = "GSeT15" And Glvar.Gdaot(15) = "i" Then GSeT15.Image = My.Forms.HFStart.GSeThR 'sichtbar = rot
        If EFiA = "GSeT16" And Glvar.Gdaot(16) = "i" Then GSeT16.Image = My.Forms.HFStart.GSeThR 'sichtbar = rot
        If EFiA = "GSeT17" And Glvar.Gdabt(1) = "i" Then GSeT17.Image = My.Forms.HFStart.GSeThR 'sichtbar = rot
        If EFiA = "GSeT18" And Glvar.Gdabt(2) = "i" Then GSeT18.Image = My.Forms.HFStart.GSeThR 'sichtbar = rot

    End Sub
    Private Sub GSeT_MouseLeave(sender As Object, e As System.EventArgs) Handles GSeT01.MouseLeave, GSeT02.MouseLeave, GSeT03.MouseLeave,
        GSeT04.MouseLeave, GSeT05.MouseLeave, GSeT06.MouseLeave, GSeT07.MouseLeave, GSeT08.MouseLeave, GSeT09.MouseLeave,
        GSeT10.MouseLeave, GSeT11.MouseLeave, GSeT12.MouseLeave, GSeT13.MouseLeave, GSeT14.MouseLeave, GSeT15.MouseLeave, GSeT16.MouseLeave,
        GSeTscl.MouseLeave, GSeT17.MouseLeave, GSeT18.MouseLeave
        '--------------------------------------
        FormToolTipGSentw.FormToolTipCl()
        ' Closes any tooltip and calls GSeagb to finish the hover.
        GSeagb()
    End Sub

    '##################################################################################################
    '############ Zahlendarst gleiche Folge im Paneele 17 aus TPs und Stammb ##########################
    Private Sub GP2BPIVD_Click(sender As Object, e As EventArgs) Handles GP2BPIVD.Click
        ' GP2FlPIVDM works as a latch: while it is "a" clicks are ignored, and this handler only
        ' ever sets it.
        If Glvar.GP2FlPIVDM = "a" Then
            Exit Sub
        End If
        Glvar.GP2FlPIVDM = "a"
        ' GP2FlPIVD alternates between "I" and "P"; any other value becomes "I".
        If Glvar.GP2FlPIVD = "I" Then
            Glvar.GP2FlPIVD = "P"
        Else
            Glvar.GP2FlPIVD = "I"
        End If
        ' GrFehlausschr is called with "i" first and then "a", in that order, after the mode
        ' change.
        GSentwS.GrFehlausschr("i")
        GSentwS.GrFehlausschr("a")
        GSeagb()
        GSeMf1.Start()
    End Sub

    Private Sub GP2BPIVD_MouseEnter(sender As Object, e As EventArgs) Handles GP2BPIVD.MouseEnter
        ' The hover image appears only while the latch GP2FlPIVDM is "i".
        If Glvar.GP2FlPIVDM = "i" Then GP2BPIVD.Image = My.Forms.HFStart.GSeGhR
        FormToolTipGSentw.TTa(GSeP2.Location + GP2BPIVD.Location, 55)
    End Sub

    Private Sub GP2BPIVD_MouseLeave(sender As Object, e As EventArgs) Handles GP2BPIVD.MouseLeave
        FormToolTipGSentw.FormToolTipCl()
        GSeagb()
    End Sub


    '########## PanelTPs ############
    Private Sub P3L0_MouseDown(sender As Object, e As MouseEventArgs) Handles P3L0.MouseDown
        '---------------------------------------------
        If Glvar.Togi <> "i" Then
            If Not (Glvar.GSeGtgai = "i" Or Glvar.GP3Fl6 = "i") Then
                If e.Button = MouseButtons.Left Then
                    ' A left click only shows a hint text, and any other button does the work.
                    ' Togi is set to "i" after that work, so a second press is ignored until the
                    ' pointer enters again.
                    P3L0.Text = "rightclick!"
                Else
                    '-----------
                    Eingabe("K", 0, "Teilst", "invert", "")
                    GrnznaStA()
                    Glvar.Togi = "i"
                End If
            End If
        End If
    End Sub
    Private Sub P3L0_MouseEnter(sender As Object, e As EventArgs) Handles P3L0.MouseEnter
        '-----
        FormToolTipGSentw.TTa(GSeP3.Location + P3L0.Location, 100)
        ' Uses the same condition as MouseDown, so Togi is made ready only when a press could be
        ' accepted.
        If Not (Glvar.GSeGtgai = "i" Or Glvar.GP3Fl6 = "i") Then
            Glvar.Togi = "a"
            P3L0.ForeColor = Glvar.Vfbr
            P3L0.Text = "invert"
        End If
    End Sub
    Private Sub P3L0_MouseLeave(sender As Object, e As EventArgs) Handles P3L0.MouseLeave
        ' Leaving always resets Togi to "i", so a press can never be carried over from an earlier
        ' hover.
        Glvar.Togi = "i"
        FormToolTipGSentw.FormToolTipCl()
        '---------##########################
        GSeagb()
    End Sub


End Class
