Partial Class GSentw
    Inherits System.Windows.Forms.Form

End Class
