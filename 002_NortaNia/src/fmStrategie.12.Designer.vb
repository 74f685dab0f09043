Partial Class fmStrategie
    Inherits System.Windows.Forms.Form

    Friend WithEvents COStrike15 As System.Windows.Forms.ComboBox
    Friend WithEvents COVerf15 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents COTyp14 As System.Windows.Forms.Button
    Friend WithEvents COAktion14 As System.Windows.Forms.Button
    Friend WithEvents COZins14 As System.Windows.Forms.TextBox
    Friend WithEvents COStAz14 As System.Windows.Forms.Label
    Friend WithEvents COSH14 As System.Windows.Forms.Label
    Friend WithEvents COTheta14 As System.Windows.Forms.Label
    Friend WithEvents COVega14 As System.Windows.Forms.Label
    Friend WithEvents COGamma14 As System.Windows.Forms.Label
    Friend WithEvents CODelta14 As System.Windows.Forms.Label
    Friend WithEvents COIDivid14 As System.Windows.Forms.Label
    Friend WithEvents COHdt14 As System.Windows.Forms.ComboBox
    Friend WithEvents COIV14 As System.Windows.Forms.TextBox
    Friend WithEvents COLfzt14 As System.Windows.Forms.TextBox
    Friend WithEvents COKontrakte14 As System.Windows.Forms.NumericUpDown
    Friend WithEvents COPraemie14 As System.Windows.Forms.TextBox
    Friend WithEvents COKurs14 As System.Windows.Forms.TextBox
    Friend WithEvents COStrike14 As System.Windows.Forms.ComboBox
    Friend WithEvents COVerf14 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents COTyp13 As System.Windows.Forms.Button
    Friend WithEvents COAktion13 As System.Windows.Forms.Button
    Friend WithEvents COZins13 As System.Windows.Forms.TextBox
    Friend WithEvents COStAz13 As System.Windows.Forms.Label
    Friend WithEvents COSH13 As System.Windows.Forms.Label
    Friend WithEvents COTheta13 As System.Windows.Forms.Label
    Friend WithEvents COVega13 As System.Windows.Forms.Label
    Friend WithEvents COGamma13 As System.Windows.Forms.Label
    Friend WithEvents CODelta13 As System.Windows.Forms.Label
    Friend WithEvents COIDivid13 As System.Windows.Forms.Label
    Friend WithEvents COHdt13 As System.Windows.Forms.ComboBox
    Friend WithEvents COIV13 As System.Windows.Forms.TextBox
    Friend WithEvents COLfzt13 As System.Windows.Forms.TextBox
    Friend WithEvents COKontrakte13 As System.Windows.Forms.NumericUpDown
    Friend WithEvents COPraemie13 As System.Windows.Forms.TextBox
    Friend WithEvents COKurs13 As System.Windows.Forms.TextBox
    Friend WithEvents COStrike13 As System.Windows.Forms.ComboBox
    Friend WithEvents COVerf13 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents COTyp12 As System.Windows.Forms.Button
End Class
