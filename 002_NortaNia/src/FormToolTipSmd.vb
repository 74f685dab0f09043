' Shows a small help tip that does not take focus, placed near a point and filled with text chosen
' by a numeric code. TTa sets the text and help page, stores the position, and shows and repaints
' the form. The Paint handler draws the text roughly centred, and clicking the tip passes a page
' name to DirectHelpstX. The tip closes when the pointer leaves or when the Sxwt timer ticks;
' FormToolTipCl starts that timer or closes the tip at once.
Imports System.ComponentModel.Design

Public Class FormToolTipSmd
    Dim Hli As String = ""
    Dim Hre As String = ""
    Dim Ftx As Integer
    Dim Fty As Integer
    Dim TAsgbtxt As String
    ''' <summary>
    ''' Does nothing unless F9hlpm is on. When F9HlpUst is "a", closing waits for the Sxwt tick,
    ''' leaving time for the pointer to reach the tip; any other value closes it at once.
    ''' </summary>
    Public Sub FormToolTipCl()
        If F9hlpm = True Then
            If F9HlpUst = "a" Then
                Sxwt.Start()
            Else
                Me.Close()
            End If
        End If
    End Sub

    Private Sub Sxwt_Tick(sender As Object, e As EventArgs) Handles Sxwt.Tick
        Me.Close()
    End Sub

    ''' <summary>
    ''' Entering the tip cancels the pending timed close, so the tip stays until the pointer leaves,
    ''' which closes it immediately.
    ''' </summary>
    Private Sub FormToolTipSmd_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Sxwt.Stop()
    End Sub
    Private Sub FormToolTipSmd_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        Me.Close()
    End Sub
    Private Sub FormToolTipSmd_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        ' An empty page name takes the other one. TTa clears Hre and sets only Hli, so both
        ' buttons normally open the same page. If both are empty, both stay empty.
        If Hre = "" Then
            Hre = Hli
        ElseIf Hli = "" Then
            Hli = Hre
        End If
        If e.Button = Windows.Forms.MouseButtons.Left Then
            DirectHelpstX(Hli)
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            DirectHelpstX(Hre)
        End If
    End Sub
    ''' <summary>
    ''' Returning True lets Show display the tip without taking focus from the form underneath.
    ''' </summary>
    Protected Overrides ReadOnly Property ShowWithoutActivation() As Boolean
        Get
            Return True
        End Get
    End Property

    Private Sub FormToolTipSmd_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        ' Any scale other than 1 multiplies all drawing coordinates below by DPISkF.
        If DPISkF <> 1 Then
            e.Graphics.PageScale = DPISkF
            e.Graphics.PageUnit = System.Drawing.GraphicsUnit.Pixel
        End If

        Dim myFxt As New Font("Arial", 8, FontStyle.Regular)
        Dim myNb As Color = Color.FromArgb(12, 9, 157)
        Dim myNbPs As New SolidBrush(myNb)
        ' Centres the text on x = 87 at about 4.5 units per character. For 20 characters, TxtB is
        ' 10 and x is 87 - 45 = 42. CInt rounds half to even, so 21 characters (10.5) also gives
        ' 10.
        Dim TxtB As Integer = CInt(Len(TAsgbtxt) / 2)
        e.Graphics.DrawString(TAsgbtxt, myFxt, myNbPs, 87 - (TxtB * 4.5), 1)
        myNbPs.Dispose()
        myFxt.Dispose()
    End Sub
    Private Sub FormToolTipSmd_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Reapplies the position that TTa stored in Ftx and Fty when the form loads.
        Me.Left = Ftx
        Me.Top = Fty
    End Sub
    Public Sub TTa(xy As Point, Sn As Integer)
        Dim SmdstX As Integer = Smdst.Location.X
        Dim SmdstY As Integer = Smdst.Location.Y
        Dim xm As Integer = xy.X
        Dim ym As Integer = xy.Y
        If F9hlpm = True Then
            ' Moves the tip 20 units above the point and caps x at 813 scaled by DPISkF, then adds
            ' Smdst's origin. With DPISkF at 1.5, x = 1300 is capped to CInt(1219.5) = 1220.
            ym = ym - 20
            xm = xm + 0
            If xm > 813 * DPISkF Then
                xm = CInt(813 * DPISkF)
            End If
            xm = SmdstX + xm
            ym = SmdstY + ym
            ' Both page names are cleared on every call, and only codes 23 to 48 set text and Hli.
            ' A code with no branch, such as 27, keeps the previous text and leaves no page.
            Hli = ""
            Hre = ""
            If Sn = 23 Then
                TAsgbtxt = TSmd_SmTgclac : Hli = "SmileModellUe.html"
            End If
            If Sn = 24 Then
                TAsgbtxt = Tsmd_Smsvt : Hli = "SmileModellUe.html"
            End If
            If Sn = 25 Then
                TAsgbtxt = Tsmd_SmSaz : Hli = "SmileModellUe.html"
            End If
            If Sn = 26 Then
                TAsgbtxt = Tsmd_SmFK : Hli = "SmileModellUe.html"
            End If
            If Sn = 28 Then
                TAsgbtxt = Tsmd_SmVT : Hli = "SmileModellUe.html"
            End If
            If Sn = 29 Then
                TAsgbtxt = Tsmd_SmabPr : Hli = "SmileModellUe.html"
            End If
            If Sn = 30 Then
                TAsgbtxt = Tsmd_Smreset : Hli = "SmileModellUe.html"
            End If
            If Sn = 31 Then
                TAsgbtxt = Tsmd_SmDaz : Hli = "SmileModellUe.html"
            End If
            If Sn = 32 Then
                TAsgbtxt = Tsmd_SmSKE : Hli = "SmileModellUe.html"
            End If
            If Sn = 33 Then
                TAsgbtxt = Tsmd_SmTgIVPr : Hli = "SmileModellUe.html"
            End If
            If Sn = 34 Then
                TAsgbtxt = Tsmd_Sm3D : Hli = "SmileModellUe.html"
            End If
            If Sn = 35 Then
                TAsgbtxt = Tsmd_SmKS : Hli = "KursSim.html"
            End If
            If Sn = 36 Then
                TAsgbtxt = Tsmd_Sm1F3F : Hli = "SmileModellUe.html"
            End If
            If Sn = 37 Then
                TAsgbtxt = Tsmd_SmDA : Hli = "SmileModellUe.html"
            End If
            If Sn = 38 Then
                TAsgbtxt = Tsmd_SmDB : Hli = "SmileModellUe.html"
            End If
            If Sn = 39 Then
                TAsgbtxt = Tsmd_SmDC : Hli = "SmileModellUe.html"
            End If
            If Sn = 40 Then
                TAsgbtxt = Tsmd_SmBr : Hli = "SmileModellUe.html"
            End If
            If Sn = 41 Then
                TAsgbtxt = Tsmd_Smpmivd : Hli = "SmileModellUe.html"
            End If
            If Sn = 42 Then
                TAsgbtxt = Tsmd_Smpmivu : Hli = "SmileModellUe.html"
            End If
            If Sn = 43 Then
                TAsgbtxt = Tsmd_Smotm : Hli = "SmileModellUe.html"
            End If
            If Sn = 44 Then
                TAsgbtxt = Tsmd_SmBCKo : Hli = "SmileModellUe.html"
            End If
            If Sn = 45 Then
                TAsgbtxt = Tsmd_Smalldefault : Hli = "SmileModellUe.html"
            End If
            If Sn = 46 Then
                TAsgbtxt = Tsmd_SmMMF : Hli = "SmileModellUe.html"
            End If
            If Sn = 47 Then
                TAsgbtxt = Tsmd_SmZmgr : Hli = "SmileModellUe.html"
            End If
            If Sn = 48 Then
                TAsgbtxt = Tsmd_SmZmkl : Hli = "SmileModellUe.html"
            End If
            Ftx = xm
            Fty = ym
            ' Stopping Sxwt cancels a close left pending from an earlier FormToolTipCl, so the
            ' reused tip is not closed right after it is shown. Refresh repaints it with the new
            ' text at once.
            Sxwt.Stop()
            Me.Left = xm
            Me.Top = ym
            Me.Show()
            Me.Refresh()
        End If
    End Sub
End Class
