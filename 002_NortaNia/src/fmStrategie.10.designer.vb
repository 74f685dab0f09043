Partial Class fmStrategie
    Inherits System.Windows.Forms.Form

    Friend WithEvents COHdt3 As System.Windows.Forms.ComboBox
    Friend WithEvents COIV3 As System.Windows.Forms.TextBox
    Friend WithEvents COLfzt3 As System.Windows.Forms.TextBox
    Friend WithEvents COKontrakte3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents COPraemie3 As System.Windows.Forms.TextBox
    Friend WithEvents COKurs3 As System.Windows.Forms.TextBox
    Friend WithEvents COStrike3 As System.Windows.Forms.ComboBox
    Friend WithEvents COVerf3 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents COTyp8 As System.Windows.Forms.Button
    Friend WithEvents COAktion8 As System.Windows.Forms.Button
    Friend WithEvents COZins8 As System.Windows.Forms.TextBox
    Friend WithEvents COStAz8 As System.Windows.Forms.Label
    Friend WithEvents COSH8 As System.Windows.Forms.Label
    Friend WithEvents COTheta8 As System.Windows.Forms.Label
    Friend WithEvents COVega8 As System.Windows.Forms.Label
    Friend WithEvents COGamma8 As System.Windows.Forms.Label
    Friend WithEvents CODelta8 As System.Windows.Forms.Label
    Friend WithEvents COIDivid8 As System.Windows.Forms.Label
    Friend WithEvents COHdt8 As System.Windows.Forms.ComboBox
    Friend WithEvents COIV8 As System.Windows.Forms.TextBox
    Friend WithEvents COLfzt8 As System.Windows.Forms.TextBox
    Friend WithEvents COKontrakte8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents COPraemie8 As System.Windows.Forms.TextBox
    Friend WithEvents COKurs8 As System.Windows.Forms.TextBox
    Friend WithEvents COStrike8 As System.Windows.Forms.ComboBox
    Friend WithEvents COVerf8 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents COTyp7 As System.Windows.Forms.Button
    Friend WithEvents COAktion7 As System.Windows.Forms.Button
    Friend WithEvents COZins7 As System.Windows.Forms.TextBox
    Friend WithEvents COStAz7 As System.Windows.Forms.Label
    Friend WithEvents COSH7 As System.Windows.Forms.Label
    Friend WithEvents COTheta7 As System.Windows.Forms.Label
    Friend WithEvents COVega7 As System.Windows.Forms.Label
    Friend WithEvents COGamma7 As System.Windows.Forms.Label
    Friend WithEvents CODelta7 As System.Windows.Forms.Label
    Friend WithEvents COIDivid7 As System.Windows.Forms.Label
    Friend WithEvents COHdt7 As System.Windows.Forms.ComboBox
    Friend WithEvents COIV7 As System.Windows.Forms.TextBox
    Friend WithEvents COLfzt7 As System.Windows.Forms.TextBox
End Class
