' Works out one value for a project day and shows how the simulated positions deviate from their
' historical values, using the shared slot tables (16 option slots and 2 B slots) held in Glvar
' and module state. Bglgfnd first tries a live recalculation through OpDaktual or BwpDaktual for
' the earliest-expiring active slot. Failing that, it reads stored market data from GesMrktLadS
' and matches records by the hex expiry code. GrFehlausschr totals historical and simulated
' values, finds the slot with the largest deviation and writes the labels GSeD01–GSeD18. DefUlwrtY
' interpolates a boundary value from the GXUl grid and one of four Y tables.
Imports OptBrchngn
Imports OTDatabaseModuleT


Partial Module GSentwS

    ''' <summary>
    ''' Returns a value for project day prjd, or 0 when nothing matches or any exception occurs. It
    ''' tries a live slot recalculation first, then a direct label rule, then the option records
    ''' (iOpt), then the F-type B records (KFt).
    ''' </summary>
    Private Function Bglgfnd(prjd As Integer) As Single
        Dim lOp As ODaten
        Dim lBz As BDaten
        Dim dtlbl, VTG As String
        Dim TrA, pzt As Integer

        ' The live path runs only when both ECoBw flags are 1. It picks a single slot with the
        ' lowest expiry across both slot kinds.
        If Glvar.ECoBw(0) = 1 And Glvar.ECoBw(1) = 1 Then
            Dim OpK As Integer
            Dim AnrK As Integer
            Dim AnrB As Integer
            AnrK = 0
            AnrB = 0
            OpK = 553652785
            ' Strict < means that on equal expiries the lower slot number is kept.
            For TrA = 1 To 16
                If Glvar.ETra(TrA) = "a" And OpK > Glvar.EVT(TrA) Then
                    OpK = Glvar.EVT(TrA)
                    AnrK = TrA
                End If
            Next

            ' OpK carries over from the option scan, so a B slot wins only if it expires strictly
            ' earlier than every active option slot.
            For TrA = 1 To 2
                If Glvar.EBTra(TrA) = "a" And OpK > Glvar.EBVT(TrA) Then
                    OpK = Glvar.EBVT(TrA)
                    AnrB = TrA
                End If
            Next
            ' Clearing AnrK makes at most one of the two recalculation blocks below run.
            If AnrB > 0 Then
                AnrK = 0
            End If

            ' hdt is set equal to Prjd before recalculation. Only a result flagged "o" ends the
            ' function; otherwise control falls through to the stored-data lookup.
            If AnrK > 0 Then
                lOp = OpzinStrukt(AnrK)
                lOp.Prjd = prjd
                lOp.hdt = lOp.Prjd
                lOp = OpDaktual(lOp, 0)
                If lOp.Erg = "o" Then
                    Bglgfnd = lOp.KUl
                    Exit Function
                End If
            End If
            If AnrB > 0 Then
                lBz = BwzinStrukt(AnrB)
                lBz.Prjd = prjd
                lBz.hdt = lBz.Prjd
                lBz = BwpDaktual(lBz)
                If lBz.Erg = "o" Then
                    Bglgfnd = lBz.KUl
                    Exit Function
                End If
            End If
        End If

        dtlbl = ""
        VTG = ""

        Try
            ' cbat is assigned here, not declared, so the loaded data stays in that variable after
            ' the call. The day is passed as a hex string.
            cbat = GesMrktLadS(Glvar.EFxq, Glvar.EBrse, Hex(prjd), Glvar.BISIN, Glvar.RegKfA)

            If cbat.Erg = "No Data" Then
                Bglgfnd = 0
                Exit Function
            End If

            dtlbl = cbat.ULI.Dtlbl
            ' Only the third character of the label is kept; A, E or C select the FAbgx rule
            ' below.
            dtlbl = Mid(dtlbl, 3, 1)

            Dim ukBw, pA As Integer
            ukBw = cbat.iOpt.Length
            If ukBw = 0 Then
                Bglgfnd = 0
                Exit Function
            End If

            If dtlbl = "A" Or dtlbl = "E" Or dtlbl = "C" Then

                Bglgfnd = Vals(FAbgx(cbat))
                Exit Function

            End If
            Dim dtag As Integer
            dtag = 553652784

            ' Considers active option slots already opened by prjd (EOHdt <= prjd) and keeps the
            ' earliest expiry. It is then hex-formatted so it compares with the Vrf codes in iOpt.
            For TrA = 1 To 16
                If Glvar.ETra(TrA) = "a" And Glvar.EVT(TrA) < dtag And prjd >= Glvar.EOHdt(TrA) Then
                    dtag = Glvar.EVT(TrA)
                    VTG = Hex(dtag)
                End If
            Next
            ' If no iOpt record carries that code, the search moves on to the B slots instead of
            ' returning.
            If VTG <> "" Then
                pzt = ukBw - 1
                For pA = 0 To pzt
                    If cbat.iOpt(pA).Vrf = VTG Then
                        Bglgfnd = Vals(cbat.iOpt(pA).OBgl)
                        Exit Function
                    End If
                Next
            End If
            dtag = 553652784
            VTG = ""
            For TrA = 1 To 2
                ' Only active B slots of type "F" that were opened by prjd count here. Their price
                ' is read from KFt, not from iOpt.
                If Glvar.EBTra(TrA) = "a" And Glvar.EBTyp(TrA) = "F" And Glvar.EBVT(TrA) < dtag And prjd >= Glvar.EBHdt(TrA) Then
                    dtag = Glvar.EBVT(TrA)
                    VTG = Hex(dtag)
                End If
            Next

            If VTG = "" Then
                Bglgfnd = 0
                Exit Function
            End If

            ukBw = cbat.KFt.Length
            If ukBw = 0 Then
                Bglgfnd = 0
                Exit Function
            End If

            pzt = ukBw - 1
            For pA = 0 To pzt
                If cbat.KFt(pA).Vrf = VTG Then
                    Bglgfnd = Vals(cbat.KFt(pA).FPr)
                    Exit Function
                End If
            Next
            Bglgfnd = 0

        Catch ex As Exception
            ' Any failure while loading or parsing counts as "no value".
            Bglgfnd = 0
        End Try

    End Function

    ''' <summary>
    ''' Fills 16 option labels and 2 B labels with deviation figures, or leaves them at " - - - " in
    ''' colour Vsf. The one slot with the largest deviation is coloured Vfbr. Passing ini = "i" only
    ''' resets the display.
    ''' </summary>
    Public Sub GrFehlausschr(ini As Char)
        'virtuelle Farben sowie default setzen

        Dim RndA, RndB As Single

        Dim Rohb, Sysabw As Single
        Dim Suap As Single


        Dim TrA, TAk As Integer

        Dim FbOpx(17), FbBzx(3) As Color
        Dim FbOp(17), FbBz(3) As String

        Dim ioDV, io, ioDVg, ioDg As Single

        Dim GrU As Integer

        For TAk = 1 To 16
            FbOp(TAk) = " - - - "
            FbOpx(TAk) = Vsf
        Next

        For TAk = 1 To 2
            FbBz(TAk) = " - - - "
            FbBzx(TAk) = Vsf
        Next
        GrgrOPSystabw = 0
        GrgrIPSystabw = 0

        ' Every early exit jumps to GSentwS2, so the controls always receive either defaults or
        ' computed values.
        If ini <> "i" Then
            If GP6Heai = "i" Or HDUl = 0 Then
                GoTo GSentwS2
            End If

            RndA = 0
            Rohb = 0

            ' For each active option slot opened by day GP9PD: store the IV difference, add the
            ' absolute price gap to Sysabw, and sum the simulated (RndA) and historical (Rohb)
            ' values.
            For TrA = 1 To 16
                If ETraa(TrA) = "a" Then
                    If GP9PD >= EOHdt(TrA) Then
                        GrHeMIVd(TrA) = GrHeIV(TrA) - GrMHeIV(TrA) 'IV-Punktediff( neg = schlechterer Wert  )
                        Sysabw = Sysabw + Math.Abs((GrHeOPr(TrA) - GrMHeOPr(TrA)))  'absolute Preisdifferenz
                        RndA = RndA + GrMHeOPr(TrA)  'Simulation-Wert anwachsen lassen für Risk&Reward Diagramm
                        Rohb = Rohb + GrHeOPr(TrA)   'historischer Wert
                    End If
                End If
            Next

            ' B slots of type "U" and "F" are summed identically. Any other type is left out of
            ' both totals and gets no deviation entry.
            For TrA = 1 To 2
                If EBTraa(TrA) = "a" Then
                    If EBTyp(TrA) = "U" Then
                        If GP9PD >= EBHdt(TrA) Then
                            RndA = RndA + GrMHeBPr(TrA)
                            Rohb = Rohb + GrHeBPr(TrA)
                        End If
                    ElseIf EBTyp(TrA) = "F" Then
                        If GP9PD >= EBHdt(TrA) Then
                            RndA = RndA + GrMHeBPr(TrA)
                            Rohb = Rohb + GrHeBPr(TrA)
                        End If
                    End If
                End If
            Next

            ' RndB is added to both totals. Example: HDUl 120, GDhUdE 100, GDhDfk 0.5 gives RndB =
            ' 10.
            RndB = 0
            If GP6Heai = "a" And GP9FlDh = "a" Then
                If GDhUdE > 0 Then
                    If GP9PD >= GDhDat Then
                        RndB = (HDUl - GDhUdE) * GDhDfk
                    End If
                End If
            End If

            GrHeGV = Rohb + RndB 'historischer GesamtwertMOD
            GrMHeGV = RndA + RndB  ' simulierter Gesamtwert
            ' Positive when the historical total exceeds the simulated one.
            GrMHegpr = Rohb - RndA 'GesamtpreisDiff


            GrSuaAbw = Sysabw

            If GP9FlVtg = "a" Then
                GrHeGV = GrHeGV + EVortrag
                GrMHeGV = GrMHeGV + EVortrag
            End If

            GrU = 0


            ' On day GP9EEi all deviation shares are zeroed and no slot is highlighted. The labels
            ' keep their defaults.
            If GP9PD = GP9EEi Then
                For TrA = 1 To 16 'Fehlerübernahme
                    GrHeMOPrd(TrA) = 0
                Next
                For TrA = 1 To 2
                    GrHeMBPrd(TrA) = 0
                Next

                GrgrOPSystabw = 0
                GrgrIPSystabw = 0
                GrU = 0
                GoTo GSentwS2
            End If

            ' Each slot's share of the total absolute gap, in percent, with its sign flipped.
            ' Example: gaps +3 and −1 give Sysabw 4, so the stored shares are −75 and +25. The
            ' window here also requires GP9PD <= EVT.
            For TrA = 1 To 16 'Fehlerübernahme
                If ETraa(TrA) = "a" Then
                    If GP9PD >= EOHdt(TrA) And GP9PD <= EVT(TrA) Then
                        Suap = 100 * (GrMHeOPr(TrA) - GrHeOPr(TrA)) / Sysabw
                        GrHeMOPrd(TrA) = -Suap   'negativ, wenn nach oben abgewichen (Anteil der einzelnen OpP in %)
                    End If
                End If
            Next

            ioDV = 0
            io = 0
            ioDVg = 0
            ioDg = 0
            ' ioDVg and ioDg hold the slot number with the largest absolute IV difference and the
            ' largest absolute share. Strict > keeps the lower slot on ties, and 0 means no slot
            ' qualified.
            For TrA = 1 To 16
                If ETraa(TrA) = "a" Then
                    If GP9PD >= EOHdt(TrA) And GP9PD <= EVT(TrA) Then
                        If Math.Abs(GrHeMIVd(TrA)) > ioDV Then
                            ioDV = Math.Abs(GrHeMIVd(TrA))
                            ioDVg = TrA
                        End If
                        If Math.Abs(GrHeMOPrd(TrA)) > io Then
                            io = Math.Abs(GrHeMOPrd(TrA))
                            ioDg = TrA
                        End If
                    End If
                End If
            Next

            ' GP2FlPIVD = "I" selects IV differences for both the highlight and the label text.
            ' Any other value selects the price shares.
            If GP2FlPIVD = "I" Then
                GrU = ioDVg
            Else
                GrU = ioDg
            End If


            GrgrOPSystabw = ioDg
            GrgrIPSystabw = ioDVg

            If GrU > 0 And GrU < 17 Then
                FbOpx(GrU) = Vfbr
            End If

            If GrU >= 17 Then
                GrU = GrU - 17 + 1
                FbBzx(GrU) = Vfbr
            End If

            ' Label text is formatted to two decimals. Slots outside their open-to-expiry window
            ' keep " - - - ".
            For TrA = 1 To 16
                If ETraa(TrA) = "a" Then
                    If GP9PD >= EOHdt(TrA) And GP9PD <= EVT(TrA) Then
                        If GP2FlPIVD = "I" Then
                            FbOp(TrA) = Format(GrHeMIVd(TrA), "0.00")
                        Else
                            FbOp(TrA) = Format(GrHeMOPrd(TrA), "0.00")
                        End If
                    End If
                End If
            Next

        End If


' Controls 1–16 show the option slots and 17–18 show the two B slots.
GSentwS2:
        GSentw.GSeD01.ForeColor = FbOpx(1)
        GSentw.GSeD02.ForeColor = FbOpx(2)
        GSentw.GSeD03.ForeColor = FbOpx(3)
        GSentw.GSeD04.ForeColor = FbOpx(4)
        GSentw.GSeD05.ForeColor = FbOpx(5)
        GSentw.GSeD06.ForeColor = FbOpx(6)
        GSentw.GSeD07.ForeColor = FbOpx(7)
        GSentw.GSeD08.ForeColor = FbOpx(8)
        GSentw.GSeD09.ForeColor = FbOpx(9)
        GSentw.GSeD10.ForeColor = FbOpx(10)
        GSentw.GSeD11.ForeColor = FbOpx(11)
        GSentw.GSeD12.ForeColor = FbOpx(12)
        GSentw.GSeD13.ForeColor = FbOpx(13)
        GSentw.GSeD14.ForeColor = FbOpx(14)
        GSentw.GSeD15.ForeColor = FbOpx(15)
        GSentw.GSeD16.ForeColor = FbOpx(16)
        GSentw.GSeD17.ForeColor = FbBzx(1)
        GSentw.GSeD18.ForeColor = FbBzx(2)

        GSentw.GSeD01.Text = FbOp(1)
        GSentw.GSeD02.Text = FbOp(2)
        GSentw.GSeD03.Text = FbOp(3)
        GSentw.GSeD04.Text = FbOp(4)
        GSentw.GSeD05.Text = FbOp(5)
        GSentw.GSeD06.Text = FbOp(6)
        GSentw.GSeD07.Text = FbOp(7)
        GSentw.GSeD08.Text = FbOp(8)
        GSentw.GSeD09.Text = FbOp(9)
        GSentw.GSeD10.Text = FbOp(10)
        GSentw.GSeD11.Text = FbOp(11)
        GSentw.GSeD12.Text = FbOp(12)
        GSentw.GSeD13.Text = FbOp(13)
        GSentw.GSeD14.Text = FbOp(14)
        GSentw.GSeD15.Text = FbOp(15)
        GSentw.GSeD16.Text = FbOp(16)
        GSentw.GSeD17.Text = FbBz(1)
        GSentw.GSeD18.Text = FbBz(2)

    End Sub

    ''' <summary>
    ''' Returns a boundary value for underlying level U. It finds the GXUl interval [GXUl(x),
    ''' GXUl(x+1)) that contains U, then interpolates in the Y table chosen by Gr. With four
    ''' neighbouring points the result is in YRet(0) only; otherwise it is whatever LIpfk returns.
    ''' It returns zeros when no interval contains U.
    ''' </summary>
    Public Function DefUlwrtY(U As Single, Gr As Integer, Dt As Integer) As Single()  'Grenzen-tiefere Grenze-höhere Grenze
        'Dt ist Verfalldatum!!
        'Gr = 1 = Grenzen(v/a), Gr = 2 = Grenzen UKs ; Gr = 3 = Grenzen Einzahlung  /   null = Grenzen fehlen
        Dim YRet(2), ULp, ULph As Single 'YRet= Ergebnis,Ulp= tiefere Grenze, ULph = höhere Grenze
        Dim x, pta, AnfX As Integer
        Dim ygp2, yak As Single
        Dim ygp3, ygp4, yak2, yak3, yak4 As Single

        x = 0
        AnfX = 1

        ' The scan starts at index 0 and stops after the first index whose GXUl value is 0. If U
        ' lies below GXUl(0) or above the last filled point, no interval matches.
        Do
            If GXUl(x) <= U And GXUl(x + 1) > U Then
                ULp = GXUl(x)
                ULph = GXUl(x + 1)

                ' Four-point interpolation needs a point below and two above. Example: GXUl
                ' 90,100,110,120,0 with U 105 gives x = 1 and uses indices 0–3, while U 95 gives x
                ' = 0 and falls back to the linear rule.
                If x = 0 Or GXUl(x + 1) = 0 Or GXUl(x + 2) = 0 Then  'Anfang od.vorletzter Wert = 0
                    AnfX = 0
                Else
                    ' An active option slot expiring exactly on Dt also forces the linear rule.
                    For pta = 1 To 16 'wenn verfallen alten Wert anwenden, sonst neuen : an den Verfallwert angepasst !!
                        If ETra(pta) = "a" Then
                            If EVT(pta) = Dt Then
                                AnfX = 0
                                Exit For
                            End If
                        End If

                    Next
                End If

                If AnfX = 1 Then
                    ygp2 = GXUl(x - 1)
                    ygp3 = GXUl(x + 2)

                End If

                ' Gr 1 uses the buy-side table GYGGk when both GP6Smai and Smmdlng are "a", and
                ' GYGGs otherwise. For a Gr other than 1–3, yak2 and yak3 stay 0.
                If Gr = 1 Then
                    If GP6Smai = "a" And Smmdlng = "a" Then  'Mod.Gr.
                        yak2 = GYGGk(x + 0)  'Grenzen(v/a) im Kaufsinn
                        yak3 = GYGGk(x + 1)
                        If AnfX = 1 Then
                            ygp4 = GYGGk(x - 1)
                            yak4 = GYGGk(x + 2)
                        End If

                    Else
                        yak2 = GYGGs(x + 0)  'Grenzen(v/a) im Verkaufsinn
                        yak3 = GYGGs(x + 1)
                        If AnfX = 1 Then
                            ygp4 = GYGGs(x - 1)
                            yak4 = GYGGs(x + 2)
                        End If
                    End If
                End If

                If Gr = 2 Then
                    yak2 = GYGGhs(x + 0)  'Grenzen(v/a) im Handelssinn
                    yak3 = GYGGhs(x + 1)
                    If AnfX = 1 Then
                        ygp4 = GYGGhs(x - 1)
                        yak4 = GYGGhs(x + 2)
                    End If
                End If

                If Gr = 3 Then
                    yak2 = GYGEa(x + 0)  'Grenzen(v/a) im Einzahlungssinn
                    yak3 = GYGEa(x + 1)
                    If AnfX = 1 Then
                        ygp4 = GYGEa(x - 1)
                        yak4 = GYGEa(x + 2)
                    End If
                End If

                ' SmKintpG receives four x/y pairs (indices 1–4, with index 0 unused) centred on
                ' the found interval.
                If AnfX = 1 Then
                    Dim Ggx(4), Yyx(4) As Single
                    Ggx(1) = ygp2
                    Ggx(2) = ULp
                    Ggx(3) = ULph
                    Ggx(4) = ygp3
                    Yyx(1) = ygp4
                    Yyx(2) = yak2
                    Yyx(3) = yak3
                    Yyx(4) = yak4
                    yak = SmKintpG(Ggx, Yyx, U)
                    YRet(0) = yak
                    DefUlwrtY = YRet
                    Exit Function
                Else
                    YRet = LIpfk(U, ULp, ULph, yak2, yak3) 'normale Interpolation
                    DefUlwrtY = YRet
                    Exit Function
                End If
            End If
            x = x + 1

        Loop Until GXUl(x) = 0
        ' Reached only when no interval matched.
        YRet(0) = 0
        YRet(1) = 0
        DefUlwrtY = YRet

    End Function
End Module
