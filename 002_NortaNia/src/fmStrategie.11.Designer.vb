Partial Class fmStrategie
    Inherits System.Windows.Forms.Form

    Friend WithEvents COKontrakte7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents COPraemie7 As System.Windows.Forms.TextBox
    Friend WithEvents COKurs7 As System.Windows.Forms.TextBox
    Friend WithEvents COStrike7 As System.Windows.Forms.ComboBox
    Friend WithEvents COVerf7 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents COTyp6 As System.Windows.Forms.Button
    Friend WithEvents COAktion6 As System.Windows.Forms.Button
    Friend WithEvents COZins6 As System.Windows.Forms.TextBox
    Friend WithEvents COStAz6 As System.Windows.Forms.Label
    Friend WithEvents COSH6 As System.Windows.Forms.Label
    Friend WithEvents COTheta6 As System.Windows.Forms.Label
    Friend WithEvents COVega6 As System.Windows.Forms.Label
    Friend WithEvents COGamma6 As System.Windows.Forms.Label
    Friend WithEvents CODelta6 As System.Windows.Forms.Label
    Friend WithEvents COIDivid6 As System.Windows.Forms.Label
    Friend WithEvents COHdt6 As System.Windows.Forms.ComboBox
    Friend WithEvents COIV6 As System.Windows.Forms.TextBox
    Friend WithEvents COLfzt6 As System.Windows.Forms.TextBox
    Friend WithEvents COKontrakte6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents COPraemie6 As System.Windows.Forms.TextBox
    Friend WithEvents COKurs6 As System.Windows.Forms.TextBox
    Friend WithEvents COStrike6 As System.Windows.Forms.ComboBox
    Friend WithEvents COVerf6 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents COTyp15 As System.Windows.Forms.Button
    Friend WithEvents COAktion15 As System.Windows.Forms.Button
    Friend WithEvents COZins15 As System.Windows.Forms.TextBox
    Friend WithEvents COStAz15 As System.Windows.Forms.Label
    Friend WithEvents COSH15 As System.Windows.Forms.Label
    Friend WithEvents COTheta15 As System.Windows.Forms.Label
    Friend WithEvents COVega15 As System.Windows.Forms.Label
    Friend WithEvents COGamma15 As System.Windows.Forms.Label
    Friend WithEvents CODelta15 As System.Windows.Forms.Label
    Friend WithEvents COIDivid15 As System.Windows.Forms.Label
    Friend WithEvents COHdt15 As System.Windows.Forms.ComboBox
    Friend WithEvents COIV15 As System.Windows.Forms.TextBox
    Friend WithEvents COLfzt15 As System.Windows.Forms.TextBox
    Friend WithEvents COKontrakte15 As System.Windows.Forms.NumericUpDown
    Friend WithEvents COPraemie15 As System.Windows.Forms.TextBox
    Friend WithEvents COKurs15 As System.Windows.Forms.TextBox
End Class
