Partial Class Smdst
    Inherits System.Windows.Forms.Form

    Friend WithEvents CKMiniM As System.Windows.Forms.Button
    Friend WithEvents CKClose As System.Windows.Forms.Button
    Friend WithEvents SmT1 As System.Windows.Forms.Label
    Friend WithEvents SmT2 As System.Windows.Forms.Label
    Friend WithEvents SmT3 As System.Windows.Forms.Label
    Friend WithEvents SmT4 As System.Windows.Forms.Label
    Friend WithEvents SmT5 As System.Windows.Forms.Label
    Friend WithEvents SmT6 As System.Windows.Forms.Label
    Friend WithEvents SmT7 As System.Windows.Forms.Label
    Friend WithEvents SmT8 As System.Windows.Forms.Label
    Friend WithEvents SmT9 As System.Windows.Forms.Label
    Friend WithEvents SmT10 As System.Windows.Forms.Label
    Friend WithEvents SmT11 As System.Windows.Forms.Label
    Friend WithEvents SmT12 As System.Windows.Forms.Label
    Friend WithEvents SmT13 As System.Windows.Forms.Label
    Friend WithEvents SmT14 As System.Windows.Forms.Label
    Friend WithEvents SmT15 As System.Windows.Forms.Label
    Friend WithEvents SmT16 As System.Windows.Forms.Label
    Friend WithEvents SmBt As System.Windows.Forms.TextBox
    Friend WithEvents SmBtTl As System.Windows.Forms.Label
    Friend WithEvents SmBCko As System.Windows.Forms.Button
    Friend WithEvents SmLskr As System.Windows.Forms.Label
    Friend WithEvents Smotm As System.Windows.Forms.Button
    Friend WithEvents SmTgIVPr As System.Windows.Forms.Button
    Friend WithEvents SmLBtA As System.Windows.Forms.Label
    Friend WithEvents SmLBtB As System.Windows.Forms.Label
    Friend WithEvents SmLBtC As System.Windows.Forms.Label
    Friend WithEvents Smpkru As System.Windows.Forms.Label
    Friend WithEvents Smpkrd As System.Windows.Forms.Label
    Friend WithEvents Smplru As System.Windows.Forms.Label
    Friend WithEvents Smplrd As System.Windows.Forms.Label
    Friend WithEvents Smalldefault As System.Windows.Forms.Button
    Friend WithEvents SmVerf1 As System.Windows.Forms.Label
    Friend WithEvents SmVerf2 As System.Windows.Forms.Label
    Friend WithEvents SmVerf3 As System.Windows.Forms.Label
    Friend WithEvents SmVerf4 As System.Windows.Forms.Label
    Friend WithEvents SmVerf5 As System.Windows.Forms.Label
    Friend WithEvents SmVerf6 As System.Windows.Forms.Label
    Friend WithEvents SmVerf7 As System.Windows.Forms.Label
    Friend WithEvents SmVerf8 As System.Windows.Forms.Label
    Friend WithEvents SmVerf9 As System.Windows.Forms.Label

End Class
