Partial Class fmStrategie

    Inherits System.Windows.Forms.Form

    Friend WithEvents COSH5 As System.Windows.Forms.Label
    Friend WithEvents COTheta5 As System.Windows.Forms.Label
    Friend WithEvents COVega5 As System.Windows.Forms.Label
    Friend WithEvents COGamma5 As System.Windows.Forms.Label
    Friend WithEvents CODelta5 As System.Windows.Forms.Label
    Friend WithEvents COIDivid5 As System.Windows.Forms.Label
    Friend WithEvents COHdt5 As System.Windows.Forms.ComboBox
    Friend WithEvents COIV5 As System.Windows.Forms.TextBox
    Friend WithEvents COLfzt5 As System.Windows.Forms.TextBox
    Friend WithEvents COKontrakte5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents COPraemie5 As System.Windows.Forms.TextBox
    Friend WithEvents COKurs5 As System.Windows.Forms.TextBox
    Friend WithEvents COStrike5 As System.Windows.Forms.ComboBox
    Friend WithEvents COVerf5 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents COTyp4 As System.Windows.Forms.Button
    Friend WithEvents COAktion4 As System.Windows.Forms.Button
    Friend WithEvents COZins4 As System.Windows.Forms.TextBox
    Friend WithEvents COStAz4 As System.Windows.Forms.Label
    Friend WithEvents COSH4 As System.Windows.Forms.Label
    Friend WithEvents COTheta4 As System.Windows.Forms.Label
    Friend WithEvents COVega4 As System.Windows.Forms.Label
    Friend WithEvents COGamma4 As System.Windows.Forms.Label
    Friend WithEvents CODelta4 As System.Windows.Forms.Label
    Friend WithEvents COIDivid4 As System.Windows.Forms.Label
    Friend WithEvents COHdt4 As System.Windows.Forms.ComboBox
    Friend WithEvents COIV4 As System.Windows.Forms.TextBox
    Friend WithEvents COLfzt4 As System.Windows.Forms.TextBox
    Friend WithEvents COKontrakte4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents COPraemie4 As System.Windows.Forms.TextBox
    Friend WithEvents COKurs4 As System.Windows.Forms.TextBox
    Friend WithEvents COStrike4 As System.Windows.Forms.ComboBox
    Friend WithEvents COVerf4 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents COTyp3 As System.Windows.Forms.Button
    Friend WithEvents COAktion3 As System.Windows.Forms.Button
    Friend WithEvents COZins3 As System.Windows.Forms.TextBox
    Friend WithEvents COStAz3 As System.Windows.Forms.Label
    Friend WithEvents COSH3 As System.Windows.Forms.Label
    Friend WithEvents COIDivid3 As System.Windows.Forms.Label
    Friend WithEvents COTheta3 As System.Windows.Forms.Label
    Friend WithEvents COVega3 As System.Windows.Forms.Label
    Friend WithEvents COGamma3 As System.Windows.Forms.Label
    Friend WithEvents CODelta3 As System.Windows.Forms.Label
End Class
