' Event handlers of the GSentw form react to a toggle button, three linked vertical scale scroll
' bars with four range buttons, an offset scroll bar, and several display toggles and input
' fields. All state lives in shared Glvar fields, mostly two-state text flags using "i" and "a".
' Most handlers change those fields and then call IVErst, GrSerber("a") and/or GSeagb so the
' graphics and button images show the new state. Each scroll bar is mapped upside down (stored
' value = upper + lower − Value), so the top of a bar stands for the largest value, and a label is
' moved beside the thumb to show that value.
Option Strict Off
Option Explicit On

Imports System.Math
Imports System.Runtime.InteropServices.Marshal


Partial Public Class GSentw
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' While ESeSe is "a", any click only shows the Txta.TAw_10e message. A left click flips
    ''' GP6Heai and redraws. Any other button resynchronises, but only when GP6Heai is not "i", HDUl
    ''' is positive and GP9Sysl is at least 2.
    ''' </summary>
    Private Sub GP6B4_Click(sender As Object, e As MouseEventArgs) Handles GP6B4.Click
        If Glvar.ESeSe = "a" Then
            Glvar.Msgbtxt = Txta.TAw_10e : StepMsg.StepMsgT() : Exit Sub
        End If
        If e.Button = MouseButtons.Left Then
            ' Any value other than "i" counts as active here, so an unexpected flag value is
            ' switched to "i".
            If Glvar.GP6Heai = "i" Then
                Glvar.GP6Heai = "a"
            Else
                Glvar.GP6Heai = "i"
            End If
            Glvar.GP9FlAPI = "i"
            GrSerber("a")
            GSeagb()
        Else
            If Glvar.GP6Heai <> "i" And Glvar.HDUl > 0 And Glvar.GP9Sysl >= 2 Then
                ' GP9PD is passed to the input routine as a hexadecimal string, e.g. 255 becomes
                ' "FF".
                Dim Exc As String = Hex(Glvar.GP9PD)
                Eingb.Eingabe("K", 0, "NeusynchronisationGrafik", "x", Exc) : GSentwinit("i")
                ' After GSentwinit, the current date position for system GP9Sysl is read back and
                ' applied through GP9S1t before the redraw.
                Dim Lstd As Integer = TscrAktDat(Glvar.GP9Sysl) : GP9S1t(Lstd) : GSeagb()
            End If
        End If
    End Sub

    Private Sub GP6B4_MouseEnter(sender As Object, e As EventArgs) Handles GP6B4.MouseEnter
        ' The tooltip position is the panel location plus the button location, which puts it in
        ' form coordinates. 79 selects the tooltip text.
        FormToolTipGSentw.TTa(GSeP6.Location + GP6B4.Location, 79)
        ' The hover image appears only while the function is off, so an active button keeps its
        ' image.
        If Glvar.GP6Heai = "i" Then GP6B4.Image = HFStart.GSeGhR
    End Sub

    Private Sub GP6B4_MouseLeave(sender As Object, e As EventArgs) Handles GP6B4.MouseLeave
        FormToolTipGSentw.FormToolTipCl() : GSeagb()
    End Sub


#Region "GP7 Sch1/Pnop Skalen"
    ''' <summary>
    ''' The handler acts only while the pointer is over GP7S1, because Sc1F is set to "i" on
    ''' MouseLeave. Value changes made in code while the pointer is elsewhere, such as those from
    ''' GP7S2m or GP7S3l, are therefore not handled a second time.
    ''' </summary>
    Private Sub GP7S1_ValueChanged(sender As Object, e As EventArgs) Handles GP7S1.ValueChanged
        If GBbrt <> "n" AndAlso Glvar.Sc1F <> "i" Then
            ' Inverts the bar. With Gdmn = 0 and Gdmx = 100, a Value of 30 gives 70.
            Dim NWrt As Integer = Glvar.Gdmx + Glvar.Gdmn - GP7S1.Value
            ' When GAVf is "e", the three values are coupled and all move together. Otherwise only
            ' the upper value moves and the middle one is re-centred.
            If Glvar.GAVf = "e" Then
                Glvar.GP7IVk = NWrt : Glvar.GP7IVm = NWrt : Glvar.GP7IVl = NWrt
                GP7S1k(Glvar.GP7IVk) : GP7S2m(Glvar.GP7IVm) : GP7S3l(Glvar.GP7IVl)
            Else
                Glvar.GP7IVk = NWrt : GP7S1k(Glvar.GP7IVk)
                ' The middle is the rounded midpoint of k and l. For k = 70 and l = 30 it is 50.
                ' For k = 71 it is 50.5, which CInt rounds to even, giving 50.
                Glvar.GP7IVm = CInt((Glvar.GP7IVl + Glvar.GP7IVk) / 2.0) : GP7S2m(Glvar.GP7IVm)
            End If
            IVErst() : GrSerber("a") : GSeagb()
        End If
    End Sub

    Private Sub GP7S2_ValueChanged(sender As Object, e As EventArgs) Handles GP7S2.ValueChanged
        ' Dragging the middle bar moves k and l by the offsets Sc1D and Sc3D, which are captured
        ' when the pointer enters GP7S2.
        If GBbrt <> "n" AndAlso Glvar.Sc2F <> "i" Then
            Glvar.GP7IVm = Glvar.Gdmx + Glvar.Gdmn - GP7S2.Value : GP7S2m(Glvar.GP7IVm)
            ' Each result is clamped to Gdmn..Gdmx. With k = 70, m = 50, l = 30 the offsets are
            ' +20 and −20, so m = 90 gives k = 110, clamped to 100, and l = 70. The offsets do not
            ' change during the hover, so moving m back to 50 restores k = 70.
            Glvar.GP7IVk = CInt(Glvar.GP7IVm + Glvar.Sc1D)
            If Glvar.GP7IVk > Glvar.Gdmx Then Glvar.GP7IVk = Glvar.Gdmx
            If Glvar.GP7IVk < Glvar.Gdmn Then Glvar.GP7IVk = Glvar.Gdmn
            GP7S1k(Glvar.GP7IVk)
            Glvar.GP7IVl = CInt(Glvar.GP7IVm + Glvar.Sc3D)
            If Glvar.GP7IVl > Glvar.Gdmx Then Glvar.GP7IVl = Glvar.Gdmx
            If Glvar.GP7IVl < Glvar.Gdmn Then Glvar.GP7IVl = Glvar.Gdmn
            GP7S3l(Glvar.GP7IVl)
            IVErst() : GrSerber("a") : GSeagb()
        End If
    End Sub

    ''' <summary>
    ''' Mirror of GP7S1_ValueChanged for the lower value l. The middle value is re-centred between l
    ''' and the unchanged k.
    ''' </summary>
    Private Sub GP7S3_ValueChanged(sender As Object, e As EventArgs) Handles GP7S3.ValueChanged
        If GBbrt <> "n" AndAlso Glvar.Sc3F <> "i" Then
            Dim NWrt As Integer = Glvar.Gdmx + Glvar.Gdmn - GP7S3.Value
            If Glvar.GAVf = "e" Then
                Glvar.GP7IVk = NWrt : Glvar.GP7IVm = NWrt : Glvar.GP7IVl = NWrt
                GP7S1k(Glvar.GP7IVk) : GP7S2m(Glvar.GP7IVm) : GP7S3l(Glvar.GP7IVl)
            Else
                Glvar.GP7IVl = NWrt : GP7S3l(Glvar.GP7IVl)
                Glvar.GP7IVm = CInt((Glvar.GP7IVl + Glvar.GP7IVk) / 2.0) : GP7S2m(Glvar.GP7IVm)
            End If
            IVErst() : GrSerber("a") : GSeagb()
        End If
    End Sub

    ''' <summary>
    ''' Sets the hover flag that lets the matching ValueChanged handler act. Entering GP7S2 also
    ''' stores the current distances of k and l from m.
    ''' </summary>
    Private Sub GP7S1b3_MouseEnter(sender As Object, e As EventArgs) Handles GP7S1.MouseEnter, GP7S2.MouseEnter, GP7S3.MouseEnter
        Dim Aktb As String = sender.name.ToString
        If Aktb = "GP7S1" Then
            Glvar.Sc1F = "a"
        ElseIf Aktb = "GP7S2" Then
            Glvar.Sc2F = "a"
            Glvar.Sc1D = Glvar.GP7IVk - Glvar.GP7IVm : Glvar.Sc3D = Glvar.GP7IVl - Glvar.GP7IVm
        ElseIf Aktb = "GP7S3" Then
            Glvar.Sc3F = "a"
        End If
    End Sub

    ''' <summary>
    ''' Clearing the flag makes value changes on this bar that are made in code, while the pointer
    ''' is away, leave the linked values alone.
    ''' </summary>
    Private Sub GP7S1b3_MouseLeave(sender As Object, e As EventArgs) Handles GP7S1.MouseLeave, GP7S2.MouseLeave, GP7S3.MouseLeave
        Dim Aktb As String = sender.name.ToString
        If Aktb = "GP7S1" Then
            Glvar.Sc1F = "i"
        ElseIf Aktb = "GP7S2" Then
            Glvar.Sc2F = "i"
        ElseIf Aktb = "GP7S3" Then
            Glvar.Sc3F = "i"
        End If
    End Sub

    ''' <summary>
    ''' Resets all three values and both offsets to zero and applies the current Gdmn..Gdmx range.
    ''' Zero must lie inside that range, because the bar values set through GP7S1k, GP7S2m and
    ''' GP7S3l must fall between Minimum and Maximum.
    ''' </summary>
    Private Sub GP7SIVRinit()
        Glvar.GP7IVk = 0 : Glvar.GP7IVm = 0 : Glvar.GP7IVl = 0
        Glvar.Sc1D = 0 : Glvar.Sc3D = 0
        GP7S1.Maximum = Glvar.Gdmx : GP7S2.Maximum = Glvar.Gdmx : GP7S3.Maximum = Glvar.Gdmx
        GP7S1.Minimum = Glvar.Gdmn : GP7S2.Minimum = Glvar.Gdmn : GP7S3.Minimum = Glvar.Gdmn
        GP7S1k(0) : GP7S2m(0) : GP7S3l(0)
    End Sub

    ''' <summary>
    ''' Sets the bar to h, in inverted form, and moves GP7SL1 to the thumb height.
    ''' </summary>
    Private Sub GP7S1k(ByVal h As Integer)
        GP7S1.Value = Glvar.Gdmx + Glvar.Gdmn - h
        Dim nhxy As New Point, x As Integer = GP7S1.Location.X, y As Integer = GP7S1.Location.Y, yf As Integer = GP7S1.Size.Height
        ' The track starts 21 px below the top and ends 21 px above the bottom. dy is pixels per
        ' unit and needs Gdmx greater than Gdmn. Example: y = 0, height 242, range 0..100 gives yi
        ' = 21, yb = 221 and dy = 2.01.
        Dim yi As Integer = y + 21, yb As Integer = y + yf - 21, dy As Single = (yb - yi + 1) / (Glvar.Gdmx - Glvar.Gdmn)
        ' In that example, h = 100 gives yN = 12 and h = 0 gives yN = 213. The −9 raises the label
        ' about half its height so it is centred on the thumb.
        Dim yN As Integer = CInt(yi + dy * (Glvar.Gdmx - h) - 9)
        nhxy = New Point(x + 16, yN) : GP7SL1.Location = nhxy : GP7SL1.Text = Format(h, "##0")
    End Sub

    Private Sub GP7S2m(ByVal h As Integer)
        GP7S2.Value = Glvar.Gdmx + Glvar.Gdmn - h
        Dim nhxy As New Point, x As Integer = GP7S2.Location.X, y As Integer = GP7S2.Location.Y, yf As Integer = GP7S2.Size.Height
        Dim yi As Integer = y + 21, yb As Integer = y + yf - 21, dy As Single = (yb - yi + 1) / (Glvar.Gdmx - Glvar.Gdmn)
        Dim yN As Integer = CInt(yi + dy * (Glvar.Gdmx - h) - 9)
        nhxy = New Point(x + 16, yN) : GP7SL2.Location = nhxy : GP7SL2.Text = Format(h, "##0")
    End Sub

    Private Sub GP7S3l(ByVal h As Integer)
        GP7S3.Value = Glvar.Gdmx + Glvar.Gdmn - h
        Dim nhxy As New Point, x As Integer = GP7S3.Location.X, y As Integer = GP7S3.Location.Y, yf As Integer = GP7S3.Size.Height
        Dim yi As Integer = y + 21, yb As Integer = y + yf - 21, dy As Single = (yb - yi + 1) / (Glvar.Gdmx - Glvar.Gdmn)
        Dim yN As Integer = CInt(yi + dy * (Glvar.Gdmx - h) - 9)
        nhxy = New Point(x + 16, yN) : GP7SL3.Location = nhxy : GP7SL3.Text = Format(h, "##0")
    End Sub

    ''' <summary>
    ''' Range buttons GP7B1..GP7B4 behave as a radio group. The other three flags are cleared first.
    ''' The range and the values are reset only when this button was not already active, so a second
    ''' click only redraws.
    ''' </summary>
    Private Sub GP7B1_Click(sender As Object, e As EventArgs) Handles GP7B1.Click
        Glvar.GP7B2F = "i" : Glvar.GP7B3F = "i" : Glvar.GP7B4F = "i"
        If Glvar.GP7B1F = "i" Then
            Glvar.GP7B1F = "a"
            Glvar.Gdmx = Glvar.GP7B1O : Glvar.Gdmn = Glvar.GP7B1U
            GP7SIVRinit()
        End If
        IVErst() : GSeagb() : GeGraus()
    End Sub

    Private Sub GP7B2_Click(sender As Object, e As EventArgs) Handles GP7B2.Click
        Glvar.GP7B1F = "i" : Glvar.GP7B3F = "i" : Glvar.GP7B4F = "i"
        If Glvar.GP7B2F = "i" Then
            Glvar.GP7B2F = "a"
            Glvar.Gdmx = Glvar.GP7B2O : Glvar.Gdmn = Glvar.GP7B2U
            GP7SIVRinit()
        End If
        IVErst() : GSeagb() : GeGraus()
    End Sub

    Private Sub GP7B3_Click(sender As Object, e As EventArgs) Handles GP7B3.Click
        Glvar.GP7B1F = "i" : Glvar.GP7B2F = "i" : Glvar.GP7B4F = "i"
        If Glvar.GP7B3F = "i" Then
            Glvar.GP7B3F = "a"
            Glvar.Gdmx = Glvar.GP7B3O : Glvar.Gdmn = Glvar.GP7B3U
            GP7SIVRinit()
        End If
        IVErst() : GSeagb() : GeGraus()
    End Sub

    Private Sub GP7B4_Click(sender As Object, e As EventArgs) Handles GP7B4.Click
        Glvar.GP7B1F = "i" : Glvar.GP7B2F = "i" : Glvar.GP7B3F = "i"
        If Glvar.GP7B4F = "i" Then
            Glvar.GP7B4F = "a"
            Glvar.Gdmx = Glvar.GP7B4O : Glvar.Gdmn = Glvar.GP7B4U
            GP7SIVRinit()
        End If
        IVErst() : GSeagb() : GeGraus()
    End Sub

    ''' <summary>
    ''' The hover image appears only on range buttons that are not active.
    ''' </summary>
    Private Sub GP7B1b4_MouseEnter(sender As Object, e As EventArgs) Handles GP7B4.MouseEnter, GP7B2.MouseEnter, GP7B3.MouseEnter, GP7B1.MouseEnter
        Dim Aktb As String = sender.name.ToString
        If Aktb = "GP7B1" And Glvar.GP7B1F = "i" Then GP7B1.Image = HFStart.GSeGhR
        If Aktb = "GP7B2" And Glvar.GP7B2F = "i" Then GP7B2.Image = HFStart.GSeGhR
        If Aktb = "GP7B3" And Glvar.GP7B3F = "i" Then GP7B3.Image = HFStart.GSeGhR
        If Aktb = "GP7B4" And Glvar.GP7B4F = "i" Then GP7B4.Image = HFStart.GSeGhR
    End Sub

    Private Sub GP7B1_MouseLeave(sender As Object, e As EventArgs) Handles GP7B4.MouseLeave, GP7B2.MouseLeave, GP7B3.MouseLeave, GP7B1.MouseLeave
        GSeagb()
    End Sub

    ''' <summary>
    ''' GP7L14 resets all scale values to zero. GP7L15 moves k and l onto the middle value m and
    ''' clears both offsets, so they have no spread.
    ''' </summary>
    Private Sub GP7L14_Click(sender As Object, e As EventArgs) Handles GP7L14.Click, GP7L15.Click
        Dim Aktb As String = sender.name.ToString
        If Aktb = "GP7L14" Then GP7SIVRinit()
        If Aktb = "GP7L15" Then
            Glvar.GP7IVk = Glvar.GP7IVm : Glvar.GP7IVl = Glvar.GP7IVm : Glvar.Sc1D = 0 : Glvar.Sc3D = 0
            GP7S1k(Glvar.GP7IVk) : GP7S2m(Glvar.GP7IVm) : GP7S3l(Glvar.GP7IVl)
        End If
        IVErst() : GrSerber("a") : GSeagb()
    End Sub

    ''' <summary>
    ''' Highlights the label with Vfbr and shows its tooltip, 80 or 81.
    ''' </summary>
    Private Sub GP7L14b15_MouseEnter(sender As Object, e As EventArgs) Handles GP7L14.MouseEnter, GP7L15.MouseEnter
        Dim Aktb As String = sender.name.ToString
        If Aktb = "GP7L14" Then
            GP7L14.ForeColor = Glvar.Vfbr
            FormToolTipGSentw.TTa(GSeP7.Location + GP7L14.Location, 80)
        End If
        If Aktb = "GP7L15" Then
            GP7L15.ForeColor = Glvar.Vfbr
            FormToolTipGSentw.TTa(GSeP7.Location + GP7L15.Location, 81)
        End If
    End Sub

    Private Sub GP7L14b15_MouseLeave(sender As Object, e As EventArgs) Handles GP7L14.MouseLeave, GP7L15.MouseLeave
        FormToolTipGSentw.FormToolTipCl() : GSeagb()
    End Sub

    ''' <summary>
    ''' Asks for the value of GP7IVEk. Nothing changes while ESeSe is "i", and an empty result from
    ''' the tolerant number parser leaves the old value in place.
    ''' </summary>
    Private Sub GP7L4_Click(sender As Object, e As EventArgs) Handles GP7L4.Click
        If Glvar.ESeSe <> "i" Then
            Dim GSiVe As String = Eingb.Eingabezahltolerant(InputBox(Txta.TGS_60g))
            If GSiVe <> "" Then Glvar.GP7IVEk = Val(GSiVe) : GSeagb()
        End If
    End Sub

    ''' <summary>
    ''' Same input path as GP7L4_Click, but it sets GP7IVEl.
    ''' </summary>
    Private Sub GP7L5_Click(sender As Object, e As EventArgs) Handles GP7L5.Click
        If Glvar.ESeSe <> "i" Then
            Dim GSiVe As String = Eingb.Eingabezahltolerant(InputBox(Txta.TGS_60h))
            If GSiVe <> "" Then Glvar.GP7IVEl = Val(GSiVe) : GSeagb()
        End If
    End Sub
#End Region

#Region "GP8 Schalter 3 Pnp offset"
    ''' <summary>
    ''' The offset bar is inverted over GP8WU..GP8WO in the same way as the GP7 bars. It has no
    ''' hover flag, so every value change is handled.
    ''' </summary>
    Private Sub GP8S1_ValueChanged(sender As Object, e As EventArgs) Handles GP8S1.ValueChanged
        If GBbrt <> "n" Then
            Dim NWrt As Integer = (Glvar.GP8WO + Glvar.GP8WU) - GP8S1.Value
            Glvar.GP8We = NWrt : GP8S1C(NWrt) : IVErst() : GrSerber("a") : GSeagb()
        End If
    End Sub

    ''' <summary>
    ''' Sets the range again before Value on each call, so new GP8WO or GP8WU limits take effect.
    ''' The label is then placed with the same 21 px track margins and −9 centring as the GP7
    ''' labels, and GP8WO must be greater than GP8WU.
    ''' </summary>
    Private Sub GP8S1C(ByVal h As Integer)
        GP8S1.Maximum = Glvar.GP8WO : GP8S1.Minimum = Glvar.GP8WU : GP8S1.Value = (Glvar.GP8WO + Glvar.GP8WU) - h
        Dim nhxy As New Point, x As Integer = GP8S1.Location.X, y As Integer = GP8S1.Location.Y, yf As Integer = GP8S1.Size.Height
        Dim yi As Integer = y + 21, yb As Integer = y + yf - 21, dy As Single = CSng(yb - yi + 1) / CSng(Glvar.GP8WO - Glvar.GP8WU)
        Dim yN As Integer = CInt(yi + dy * (Glvar.GP8WO - h) - 9)
        nhxy = New Point(x + 14, yN) : GP8L3.Location = nhxy
        ' h is stored in tenths. Magnitudes of 10 or more show one decimal, e.g. −125 becomes
        ' "-12.5". Smaller ones show two decimals, e.g. 35 becomes "3.50" and 0 becomes "0.00".
        Dim AaWt As Single = h / 10.0F
        If Abs(AaWt) >= 10 Then GP8L3.Text = Format(AaWt, "##.0") Else If AaWt <= -10 Then GP8L3.Text = Format(AaWt, "##.0") Else GP8L3.Text = Format(AaWt, "0.00")
    End Sub

    ''' <summary>
    ''' Resets the offset to zero and redraws.
    ''' </summary>
    Private Sub GP8L5_Click(sender As Object, e As EventArgs) Handles GP8L5.Click
        Glvar.GP8We = 0 : GP8S1C(0) : IVErst() : GrSerber("a") : GSeagb()
    End Sub

    Private Sub GP8L5_MouseEnter(sender As Object, e As EventArgs) Handles GP8L5.MouseEnter
        GP8L5.ForeColor = Glvar.Vfbr
    End Sub

    Private Sub GP8L5_MouseLeave(sender As Object, e As EventArgs) Handles GP8L5.MouseLeave
        GSeagb()
    End Sub
#End Region

#Region "GSeP9 Spulen"
    ''' <summary>
    ''' A right click on an active button cycles GP9FlMoHi through M, H, A and back to M; any other
    ''' value restarts at M. Any other click toggles GP9BFlGr.
    ''' </summary>
    Private Sub GP9BGr_Click(sender As Object, e As MouseEventArgs) Handles GP9BGr.Click
        ' ** Von e.Button kann festgestellt werden, ob die linke oder die Rechte Maustaste gedrückt wurde 
        If Glvar.GP9BFlGr = "a" And e.Button = MouseButtons.Right Then
            ' ** Menüsteuerung für die Gammadiv/theta Auflösung ** 
            If Glvar.GP9FlMoHi = "M" Then
                Glvar.GP9FlMoHi = "H"
            ElseIf Glvar.GP9FlMoHi = "H" Then
                Glvar.GP9FlMoHi = "A"
            ElseIf Glvar.GP9FlMoHi = "A" Then
                Glvar.GP9FlMoHi = "M"
            Else
                Glvar.GP9FlMoHi = "M"
            End If
            GeGraus()
            ' When GP4Fkai is "a", GrPrZtp is also called again with GP9FkAp. A zero GP9FkAp is
            ' replaced by GP9Udlb.
            If Glvar.GP4Fkai = "a" Then
                Dim AkBw As Single = Glvar.GP9FkAp
                If AkBw = 0 Then AkBw = Glvar.GP9Udlb
                GrPrZtp(Glvar.GP9PD, AkBw)
            End If
        Else
            ' In this one-line If, the tooltip is cleared only in the Else branch, which is the
            ' one that switches the function off.
            If Glvar.GP9BFlGr = "i" Then Glvar.GP9BFlGr = "a" Else Glvar.GP9BFlGr = "i" : toolTip1y.SetToolTip(GP9LGr, "")
            GSeagb() : GrSerber("a")
        End If
    End Sub

    Private Sub GP9BGr_MouseEnter(sender As Object, e As EventArgs) Handles GP9BGr.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + GP9BGr.Location, 105)
        If Glvar.GP9BFlGr = "i" Then GP9BGr.Image = HFStart.GSeGhR
    End Sub

    Private Sub GP9BGr_MouseLeave(sender As Object, e As EventArgs) Handles GP9BGr.MouseLeave
        FormToolTipGSentw.FormToolTipCl() : GSeagb()
    End Sub

    ''' <summary>
    ''' Clicking the label does the same M, H, A cycle as a right click on GP9BGr, but only while
    ''' GP9BFlGr is not "i".
    ''' </summary>
    Private Sub GP9LGr_Click(sender As Object, e As EventArgs) Handles GP9LGr.Click
        If Glvar.GP9BFlGr <> "i" Then
            If Glvar.GP9FlMoHi = "M" Then
                Glvar.GP9FlMoHi = "H"
            ElseIf Glvar.GP9FlMoHi = "H" Then
                Glvar.GP9FlMoHi = "A"
            ElseIf Glvar.GP9FlMoHi = "A" Then
                Glvar.GP9FlMoHi = "M"
            Else
                Glvar.GP9FlMoHi = "M"
            End If
            GeGraus()
            If Glvar.GP4Fkai = "a" Then
                Dim AkBw As Single = Glvar.GP9FkAp
                If AkBw = 0 Then AkBw = Glvar.GP9Udlb
                GrPrZtp(Glvar.GP9PD, AkBw)
            End If
        End If
    End Sub

    Private Sub GP9LGr_MouseEnter(sender As Object, e As EventArgs) Handles GP9LGr.MouseEnter
        ' The GammaDivTheta tooltip appears only while the function is on.
        If Glvar.GP9BFlGr = "a" Then toolTip1y.SetToolTip(GP9LGr, Glvar.GammaDivTheta)
    End Sub

    Private Sub GP9LGr_MouseLeave(sender As Object, e As EventArgs) Handles GP9LGr.MouseLeave
        toolTip1y.SetToolTip(GP9LGr, "")
    End Sub

    Private Sub GP9BWb_Click(sender As Object, e As MouseEventArgs) Handles GP9BWb.Click
        ' A right click on an active button switches GP9LFlWb between M and H. Any value other
        ' than M becomes M, and the toggle below is skipped.
        If Glvar.GP9BFlWb = "a" And e.Button = MouseButtons.Right Then
            If Glvar.GP9LFlWb = "M" Then Glvar.GP9LFlWb = "H" Else Glvar.GP9LFlWb = "M"
            GSeagb() : GrSerber("a") : Exit Sub
        End If
        ' Switching GP9BFlWb on also switches GP9BFlVtf off, so the two are never on together
        ' through this handler.
        If Glvar.GP9BFlWb = "i" Then Glvar.GP9BFlWb = "a" : Glvar.GP9BFlVtf = "i" Else Glvar.GP9BFlWb = "i"
        GSeagb() : GrSerber("a")
    End Sub

    Private Sub GP9BWb_MouseEnter(sender As Object, e As EventArgs) Handles GP9BWb.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + GP9BWb.Location, 106)
        If Glvar.GP9BFlWb = "i" Then GP9BWb.Image = HFStart.GSeGhR
    End Sub

    Private Sub GP9BWb_MouseLeave(sender As Object, e As EventArgs) Handles GP9BWb.MouseLeave
        FormToolTipGSentw.FormToolTipCl() : GSeagb()
    End Sub

    ''' <summary>
    ''' Uses MouseDown, so it responds as the button is pressed. A right press toggles the character
    ''' flag GP9BphVAR between 'p' and 'h', with any other value becoming 'p'. Any other button
    ''' toggles GP9BFlVAR.
    ''' </summary>
    Private Sub GP9BVAR_MouseDown(sender As Object, e As MouseEventArgs) Handles GP9BVAR.MouseDown
        If e.Button = MouseButtons.Right Then
            If Glvar.GP9BphVAR = "p"c Then Glvar.GP9BphVAR = "h"c Else Glvar.GP9BphVAR = "p"c
        Else
            If Glvar.GP9BFlVAR = "i" Then Glvar.GP9BFlVAR = "a" Else Glvar.GP9BFlVAR = "i"
        End If
        GrSerber("a") : GSeagb()
    End Sub

    Private Sub GP9BVAR_MouseEnter(sender As Object, e As EventArgs) Handles GP9BVAR.MouseEnter
        FormToolTipGSentw.TTa(GSeP9.Location + GP9BVAR.Location, 107)
        If Glvar.GP9BFlVAR = "i" Then GP9BVAR.Image = HFStart.GSeGhR
    End Sub

    Private Sub GP9BVAR_MouseLeave(sender As Object, e As EventArgs) Handles GP9BVAR.MouseLeave
        FormToolTipGSentw.FormToolTipCl() : GSeagb()
    End Sub

    ''' <summary>
    ''' A right press clears GP9BMVAR and GP9BVVAR, switches the function off and redraws. Any other
    ''' press empties the box for a new entry.
    ''' </summary>
    Private Sub GP9TVAR_MouseDown(sender As Object, e As MouseEventArgs) Handles GP9TVAR.MouseDown
        If e.Button = MouseButtons.Right Then
            Glvar.GP9BMVAR = 0 : Glvar.GP9BVVAR = 0 : Glvar.GP9BFlVAR = "i" : GrSerber("a") : GSeagb() : Exit Sub
        End If
        GP9TVAR.Text = ""
    End Sub

    ''' <summary>
    ''' Only Enter is handled. The value is accepted only when it is above 50 and at most 99.997: 95
    ''' is taken, while 50 or 99.998 keeps the old GP9BCVAR. The function is switched on and redrawn
    ''' even when the value is rejected.
    ''' </summary>
    Private Sub GP9TVAR_KeyDown(sender As Object, e As KeyEventArgs) Handles GP9TVAR.KeyDown
        Dim JsnW As Single = 0
        If e.KeyCode = Keys.Enter Then
            JsnW = Vals(Eingb.Eingabezahltolerant(GP9TVAR.Text))
            If JsnW > 50 And JsnW <= 99.997 Then Glvar.GP9BCVAR = JsnW
            ' SuppressKeyPress stops the Enter key from also reaching the text box as a key press.
            e.SuppressKeyPress = True : Glvar.GP9BFlVAR = "a" : GrSerber("a") : GSeagb()
        End If
    End Sub
#End Region

End Class
