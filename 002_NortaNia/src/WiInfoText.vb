''' <summary>
''' Clicking WiText copies the text of the file at Glvar.Tp_20T to the clipboard, skipping a missing
''' file or empty text, which Clipboard.SetText would reject; loading the form does nothing.
''' </summary>
Public Class WiInfoText
    Private Sub WiInfoText_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub WiText_Click(sender As Object, e As EventArgs) Handles WiText.Click
        If System.IO.File.Exists(Glvar.Tp_20T) Then
            Dim infoText As String = My.Computer.FileSystem.ReadAllText(Glvar.Tp_20T)
            If Not String.IsNullOrEmpty(infoText) Then Clipboard.SetText(infoText)
        End If

    End Sub

End Class
