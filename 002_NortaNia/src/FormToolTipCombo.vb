' Shows a small help tip beside controls of the FrmCMBO window. TTa maps the number Sn to a tip
' text and a help page, places the form relative to FrmCMBO and shows it, and Paint draws the
' text. A mouse click on the tip passes the stored page name to DirectHelpstX. FormToolTipCl
' closes the tip either at once or, when F9HlpUst is "a", through the Sxwt timer. Entering the tip
' with the mouse stops that timer, and leaving it closes the form.
Option Strict Off
Option Explicit On

Imports System.Drawing.Drawing2D
Imports System.Math

Public Class FormToolTipCombo

    ''' <summary>
    ''' Page for the left button; TTa clears it and then sets it for each known Sn.
    ''' </summary>
    Dim Hli As String = ""  'Verknüpfte Help-Datei
    ''' <summary>
    ''' No case in this form sets it, so MouseDown copies Hli into it.
    ''' </summary>
    Dim Hre As String = ""  'für rechten Button
    ''' <summary>
    ''' Screen position computed in TTa, kept here so the Load handler can apply it again.
    ''' </summary>
    Dim Ftx As Integer      'für Form
    Dim Fty As Integer
    Dim TAsgbtxt As String  'Text der zur Anzeige kommen soll

    '-------------------------------------------------------------
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    '-------------------------------------------------------------------------------------------------------------
    Public Sub FormToolTipCl()

        ' Nothing happens when F9hlpm is False; TTa also shows nothing in that case.
        If F9hlpm = False Then Exit Sub

        ' The close is delayed here: the timer's Tick closes the form, unless the mouse enters the
        ' tip first.
        If F9HlpUst = "a" Then Sxwt.Start() : Exit Sub

        Me.Close()

    End Sub

    '-------------------------------------------------------------
    Private Sub Sxwt_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Sxwt.Tick

        Me.Close()

    End Sub

    '-------------------------------------------------------------
    Private Sub FormToolTipCombo_MouseEnter(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseEnter

        ' Hovering keeps the tip open by cancelling a pending delayed close.
        Sxwt.Stop()

    End Sub

    '-------------------------------------------------------------
    Private Sub FormToolTipCombo_MouseLeave(ByVal sender As Object, ByVal e As EventArgs) Handles Me.MouseLeave

        Me.Close()

    End Sub

    '-------------------------------------------------------------
    Private Sub FormToolTipCombo_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown

        ' Each button falls back to the other's page, so a tip with only one page opens it on
        ' either button.
        If Hre = "" Then Hre = Hli
        If Hli = "" Then Hli = Hre

        If e.Button = Windows.Forms.MouseButtons.Left Then DirectHelpstX(Hli)
        If e.Button = Windows.Forms.MouseButtons.Right Then DirectHelpstX(Hre)

    End Sub

    '-------------------------------------------------------------
    Protected Overrides ReadOnly Property ShowWithoutActivation() As Boolean
        Get
            ' Showing the tip does not take focus from the active window.
            Return True
        End Get
    End Property

    '-------------------------------------------------------------
    Private Sub FrmCMBO_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

        ' A scale other than 1 enlarges all drawing coordinates and the font by DPISkF, in pixel
        ' units.
        If DPISkF <> 1 Then
            e.Graphics.PageScale = DPISkF
            e.Graphics.PageUnit = GraphicsUnit.Pixel
        End If

        Dim drawFont As New Font("Arial", 8, FontStyle.Regular)
        Dim messageColor As Color = Color.FromArgb(12, 9, 157)
        Dim drawBrush As New SolidBrush(messageColor)
        ' Centres the text by hand around x = 80, allowing about 5 units per character. With
        ' Option Strict Off the halved length is rounded to an Integer. For example, 13 characters
        ' give 6.5, which rounds to 6, so drawing starts at 80 - 30 = 50.
        Dim drawLen As Integer = Len(TAsgbtxt) / 2
        e.Graphics.DrawString(TAsgbtxt, drawFont, drawBrush, 80 - (drawLen * 5), 1)
        drawBrush.Dispose()
        drawFont.Dispose()

    End Sub

    '-------------------------------------------------------------
    Private Sub FrmCMBO_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Applies the position stored by TTa when the form loads on its first Show.
        Me.Left = Ftx
        Me.Top = Fty
    End Sub

    '-------------------------------------------------------------
    Public Sub TTa(Sn As Integer, x As Integer, y As Integer)

        ' Offsets arrive relative to FrmCMBO and are turned into screen coordinates below.
        Dim ox As Integer = FrmCMBO.Location.X
        Dim oy As Integer = FrmCMBO.Location.Y

        If F9hlpm = False Then Exit Sub

        y += 0          'default
        x += 38
        ' The clamp acts on the offset, before the window position and any Sn-specific shift are
        ' added. For example, x = 850 becomes 888, is cut to 862, and with FrmCMBO at 100 ends at
        ' 962.
        If x > 862 Then x = 862

        x = ox + x
        y = oy + y

        Hli = ""
        Hre = ""

        ' Each Sn value matches at most one line. An unknown Sn keeps the previous text and leaves
        ' the help page empty.
        If Sn = 83 Then TAsgbtxt = Txta.FrmCMBO_CMBRes : Hli = "Combo.html"
        If Sn = 84 Then TAsgbtxt = Txta.FrmCMBO_CMBSe : Hli = "Combo.html"
        If Sn = 86 Then TAsgbtxt = Txta.FrmCMBO_CMBop : Hli = "Combo.html"
        If Sn = 85 Then x += 5 : TAsgbtxt = Txta.FrmCMBO_CMBTB1 : Hli = "Combo.html"
        If Sn = 87 Then TAsgbtxt = Txta.FrmCMBO_CMBcl : Hli = "Combo.html"

        ' These cases cancel the 38-unit shift and raise the tip by 22 units.
        If Sn = 88 Then x -= 38 : y -= 22 : TAsgbtxt = Txta.FrmCMBO_CBTypEp : Hli = "Combo.html"
        If Sn = 89 Then x -= 38 : y -= 22 : TAsgbtxt = Txta.FrmCMBO_CBtypGp : Hli = "Combo.html"
        If Sn = 90 Then x -= 38 : y -= 22 : TAsgbtxt = Txta.FrmCMBO_CBGsC : Hli = "Combo.html"
        If Sn = 91 Then x -= 38 : y -= 22 : TAsgbtxt = Txta.FrmCMBO_CBGsaP : Hli = "Combo.html"
        If Sn = 92 Then x -= 38 : y -= 22 : TAsgbtxt = Txta.FrmCMBO_CBGpaP : Hli = "Combo.html"
        If Sn = 93 Then x -= 0 : y -= 0 : TAsgbtxt = Txta.FrmCMBO_RealtD : Hli = "Combo.html"
        If Sn = 94 Then x -= 200 : y -= 24 : TAsgbtxt = Txta.FrmCMBO_SendOrd : Hli = "Combo.html"


        Ftx = x
        Fty = y
        ' Stops a delayed close left running by FormToolTipCl, so the newly placed tip stays open.
        ' Refresh then repaints it with the new text at once.
        Sxwt.Stop()
        Me.Left = x
        Me.Top = y
        Me.Show()
        Me.Refresh()

    End Sub

End Class
