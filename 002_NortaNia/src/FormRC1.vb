''' <summary>
''' On load, prefixes the window title with Glvar.AnzOTs and opens Glvar.RCDldURL1 in the embedded
''' browser.
''' </summary>
Public Class FormRC1
    Private Sub FormRC1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = Glvar.AnzOTs & "  " & Me.Text
        Me.Opacity = 1

        WebBrowserRC1.Navigate(Glvar.RCDldURL1)


    End Sub

End Class
