''' <summary>
''' Shows a short hint text for a numbered control near the strategy form, and opens a help page
''' when the hint is clicked. TTa maps the code Sn to a text and a help page, places the window
''' relative to fmStrategie and shows it. Paint draws the text roughly centred. FormToolTipCl closes
''' the hint at once, or in mode "a" leaves closing to the Sxwt timer. Entering the hint with the
''' mouse stops that timer, and leaving it closes the hint.
''' </summary>
Public Class FormToolTip
    ''' <summary>
    ''' Help page names for left and right clicks; TTa clears both on each call, and only code 32
    ''' sets Hre.
    ''' </summary>
    Dim Hli As String = ""
    Dim Hre As String = ""
    ''' <summary>
    ''' Screen position chosen by TTa, applied again in Load, which runs on the first Show.
    ''' </summary>
    Dim Ftx As Integer
    Dim Fty As Integer
    Dim TAsgbtxt As String
    ''' <summary>
    ''' In mode "a" the hint stays until Sxwt ticks, unless the mouse enters it first and stops the
    ''' timer.
    ''' </summary>
    Sub FormToolTipCl()
        If Glvar.F9HlpUst = "a" Then
            Sxwt.Start()
        Else
            Me.Close()
        End If
    End Sub
    Private Sub Sxwt_Tick(sender As Object, e As EventArgs) Handles Sxwt.Tick
        Me.Close()
    End Sub

    Private Sub FormToolTip_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Sxwt.Stop()
    End Sub

    Private Sub FormToolTip_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Me.Close()
    End Sub
    Private Sub FormToolTip_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        ' Each button falls back to the other's page, so a hint that only sets Hli opens the same
        ' page on both buttons.
        If Hre = "" Then Hre = Hli
        If Hli = "" Then Hli = Hre
        If e.Button = MouseButtons.Left Then
            DirectHelpX.DirectHelpstX(Hli)
        ElseIf e.Button = MouseButtons.Right Then
            DirectHelpX.DirectHelpstX(Hre)
        End If
    End Sub

    Protected Overrides ReadOnly Property ShowWithoutActivation As Boolean   ' Deactivates window focus and prevents form switching to it
        Get
            Return True
        End Get
    End Property
    Private Sub FormToolTip_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

        ' Scales drawing by the DPI factor so the text matches the scaled layout.
        If Glvar.DPISkF <> 1 Then       ' nur wenn vorher Maßstabskorrektur) Then
            e.Graphics.PageScale = Glvar.DPISkF
            e.Graphics.PageUnit = GraphicsUnit.Pixel
        End If

        Dim fnt As New Font("Arial", 8, FontStyle.Regular)
        Dim txc As Color = Color.FromArgb(12, 9, 157)
        Dim txb As New SolidBrush(txc)
        ' Centres on x = 80 assuming about 5 units per character, e.g. 20 characters give xh = 10
        ' and a start at 30; an unset text has Len 0 and starts at 80.
        Dim xh As Integer = Len(TAsgbtxt) \ 2
        e.Graphics.DrawString(TAsgbtxt, fnt, txb, 80 - xh * 5, 1)
        ' Font and brush are created on every paint, so they are released here.
        txb.Dispose()
        fnt.Dispose()
    End Sub
    Private Sub FormToolTip_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Left = Ftx
        Me.Top = Fty
    End Sub
    ''' <summary>
    ''' x and y are offsets from fmStrategie's top-left corner. Codes 1–36 use fixed texts and
    ''' 101–116 use database entries; any other code keeps the previous text with no help page.
    ''' </summary>
    Sub TTa(Sn As Integer, x As Integer, y As Integer)
        Dim Pux, Puy As Integer
        Pux = fmStrategie.Left
        Puy = fmStrategie.Top
        ' Hints are skipped only when help mode is off and Sn < 100, so codes of 100 and above
        ' always show.
        If Not (Glvar.F9hlpm = False And Sn < 100) Then         'kein Hilfe Bot-Modus
            ' A strategy form outside 0..4000, such as one at negative coordinates, is replaced by
            ' 50,50.
            If Not (Pux >= 0 And Pux <= 4000 And Puy >= 0 And Puy <= 4000) Then
                Pux = 50 : Puy = 50
            End If
            y = y + 30
            ' Clamps x to the scaled limit before adding the form position, e.g. DPISkF 1.25 gives
            ' 1077.5, which rounds to 1078 when stored in an Integer.
            If x > 862 * Glvar.DPISkF Then x = 862 * Glvar.DPISkF
            x = Pux + x
            y = Puy + y
            Hli = ""
            Hre = ""
            If Sn = 1 Then TAsgbtxt = Txta.TF1_StL : Hli = "StrategieLaden.html"
            If Sn = 2 Then TAsgbtxt = Txta.TF1_StS : Hli = "StrategieLaden.html"
            If Sn = 3 Then TAsgbtxt = Txta.TF1_SchSL : Hli = "StrategieLaden.html"
            If Sn = 4 Then TAsgbtxt = Txta.TF1_SchS : Hli = "StrategieLaden.html"
            If Sn = 5 Then TAsgbtxt = Txta.TF1_Grup : Hli = "Gruppierung.html"
            If Sn = 6 Then TAsgbtxt = Txta.TF1_GrupR : Hli = "Gruppierung.html"
            If Sn = 7 Then TAsgbtxt = Txta.TF1_Noz : Hli = "Notiz.html"
            If Sn = 8 Then TAsgbtxt = Txta.TF1_ZIW : Hli = "OptionsZerl.html"
            If Sn = 9 Then TAsgbtxt = Txta.TF1_StrTr : Hli = "StrategieTrans.html"
            If Sn = 10 Then TAsgbtxt = Txta.TF1_StrZTr : Hli = "StrategieTrans.html"
            If Sn = 11 Then TAsgbtxt = Txta.TF1_Hlp : Hli = "start1.htm"
            If Sn = 12 Then TAsgbtxt = Txta.TF1_Einst : Hli = "SystemEinst.html"
            If Sn = 13 Then TAsgbtxt = Txta.TF1_StrR : Hli = "StrategieEntw.html"
            If Sn = 14 Then TAsgbtxt = Txta.TF1_StrE : Hli = "StrategieExport.html"
            If Sn = 15 Then TAsgbtxt = Txta.TF1_StpS : Hli = "Steppen.html"
            If Sn = 16 Then TAsgbtxt = Txta.TF1_StpR : Hli = "Steppen.html"
            If Sn = 17 Then TAsgbtxt = Txta.TF1_StpE : Hli = "Steppen.html"
            If Sn = 18 Then TAsgbtxt = Txta.TF1_IBapi : Hli = "Brokeranbindung.html"
            If Sn = 19 Then TAsgbtxt = Txta.TF1_SmMod : Hli = "SmileModellierung.html"
            If Sn = 20 Then TAsgbtxt = Txta.TF1_OPR : Hli = "Warnung.html"
            If Sn = 21 Then TAsgbtxt = Txta.TF1_SE : Hli = "Sondereingabe.html"
            If Sn = 22 Then TAsgbtxt = Txta.TF1_StAusw : Hli = "Auswertung.html"
            ' This hint sits a further 33 pixels lower than the others.
            If Sn = 23 Then y = y + 33 : TAsgbtxt = Txta.TF1_CKV : Hli = "StrategieSim.html"
            If Sn = 24 Then TAsgbtxt = Txta.TF1_CKVola : Hli = "HistVola.html"
            If Sn = 25 Then TAsgbtxt = Txta.TF1_COMBOTg : Hli = "Combo.html"        'ComboLadder
            If Sn = 26 Then TAsgbtxt = Txta.TF1_CKBoerse : Hli = "Marktauswahl.html"        'Marktauswahl
            If Sn = 27 Then TAsgbtxt = Txta.TF1_CKHandelstag : Hli = "Marktauswahl.html"
            If Sn = 28 Then TAsgbtxt = Txta.TF1_CKBasiswert : Hli = "Marktauswahl.html"
            If Sn = 29 Then TAsgbtxt = Txta.TF1_Ordermodul : Hli = "Ordermodul.html"        'Modul
            If Sn = 30 Then TAsgbtxt = Txta.TF1_Advisormodul : Hli = "Advmodul.html"
            If Sn = 31 Then TAsgbtxt = Txta.TF1_Optimizermodul : Hli = "NeuroOpt.html"
            If Sn = 32 Then TAsgbtxt = Txta.TF1_NeuSyn : Hli = "Neusynchronisation.html" : Hre = "Neusynchronisation.html"
            If Sn = 33 Then TAsgbtxt = Txta.TF1_DynTgpk : Hli = "DynTagespaket.html"
            If Sn = 34 Then TAsgbtxt = Txta.TF1_DivVrtl : Hli = "Dividenden.html"
            If Sn = 35 Then TAsgbtxt = Txta.TF1_BackwCnt : Hli = "StratSimBwCt.html"
            If Sn = 36 Then TAsgbtxt = Txta.TF1_Ausbng : Hli = "Ausuebung.html"
            If Sn > 100 Then
                ' Codes 101–116 read EIdCtr(1..16) and show up to 12 characters after the first
                ' "-", e.g. "ab-cdef" gives "cdef", or the whole entry if it has no hyphen. Any
                ' exception is swallowed, which leaves the previous text and an empty Hli.
                If 101 <= Sn And Sn <= 116 Then 'EIdCtr
                    Try
                        Dim ecin As Integer = Sn - 100
                        Dim ect As String = Glvar.EIdCtr(ecin)
                        Dim ecp As Integer = InStr(ect, "-")
                        If ecp <= 0 Then
                            TAsgbtxt = Glvar.EIdCtr(ecin)
                        Else
                            ect = Mid(ect, ecp + 1, 12)
                            TAsgbtxt = ect
                        End If
                        Hli = "Database.html"
                    Catch ex As Exception
                    End Try
                End If
            End If
            Ftx = x : Fty = y
            ' Stops a close timer started earlier, so a stale tick cannot close the newly shown
            ' hint.
            Me.Sxwt.Stop()
            Me.Left = x : Me.Top = y
            Me.Show()
            ' Forces an immediate repaint with the new text.
            Me.Refresh()
        End If
    End Sub
End Class
