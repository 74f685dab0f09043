Partial Public Class fmStrategie
    Inherits System.Windows.Forms.Form


End Class
