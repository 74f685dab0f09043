''' <summary>
''' Help window that shows pages under Tp_16a in WebBrowser1 and keeps its position and size in
''' shared variables for the next opening. Drcthlp is "a" while open and "n" once closing.
''' </summary>
Public Class DirectHelp
   ''' <summary>
   ''' Stays "i" until Load has placed the form, so the events that placement raises do not
   ''' overwrite the stored geometry.
   ''' </summary>
   Dim Frmflg As Char = "i"
   Private Sub DirectHelp_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      If DirectHelpAz = 0 Then
         XDirectHelp = XForm1 + 40 : YDirectHelp = YForm1 + 20
         Me.Left = XDirectHelp : Me.Top = YDirectHelp : Me.Height = 600
      Else
         Me.Left = XDirectHelp : Me.Top = YDirectHelp
         Me.Width = WDirectHelp : Me.Height = HDirectHelp
      End If
      Frmflg = "a"
      Me.Text = CStr(AnzOTs) & "  " & Me.Text
      Drcthlp = "a"
   End Sub

   Private Sub DirectHelp_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.LocationChanged, Me.SizeChanged
      If Me.WindowState <> FormWindowState.Minimized And Frmflg = "a" Then
         DirectHelpAz = 1
         XDirectHelp = Me.Left : YDirectHelp = Me.Top
         WDirectHelp = Me.Width : HDirectHelp = Me.Height
      End If
   End Sub

   Private Sub DirectHelp_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
      Frmflg = "i"
      Drcthlp = "n"
   End Sub
   Public Sub DirectHelpst(ByVal pelte As String)
      WebBrowser1.Navigate(Tp_16a & pelte)
   End Sub
End Class
