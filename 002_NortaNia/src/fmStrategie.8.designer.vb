Partial Class fmStrategie
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents RCGrfk As System.Windows.Forms.Label
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents CBG2Delta As System.Windows.Forms.Label
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents CBG3SH As System.Windows.Forms.Label
    Friend WithEvents CBG3Theta As System.Windows.Forms.Label
    Friend WithEvents CBG3Vega As System.Windows.Forms.Label
    Friend WithEvents CBG3Gamma As System.Windows.Forms.Label
    Friend WithEvents CBG3Delta As System.Windows.Forms.Label
    Friend WithEvents Label149 As System.Windows.Forms.Label
    Friend WithEvents CBKontraktwert2 As System.Windows.Forms.TextBox
    Friend WithEvents CBKontraktwert1 As System.Windows.Forms.TextBox
    Friend WithEvents CKTrStrike As System.Windows.Forms.Button
    Friend WithEvents CBIB As System.Windows.Forms.Button
    Friend WithEvents COTyp1 As System.Windows.Forms.Button
    Friend WithEvents COAktion1 As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents COTyp2 As System.Windows.Forms.Button
    Friend WithEvents COAktion2 As System.Windows.Forms.Button
    Friend WithEvents COZins2 As System.Windows.Forms.TextBox
    Friend WithEvents COStAz2 As System.Windows.Forms.Label
    Friend WithEvents COSH2 As System.Windows.Forms.Label
    Friend WithEvents COTheta2 As System.Windows.Forms.Label
    Friend WithEvents COVega2 As System.Windows.Forms.Label
    Friend WithEvents COGamma2 As System.Windows.Forms.Label
    Friend WithEvents CODelta2 As System.Windows.Forms.Label
    Friend WithEvents COIDivid2 As System.Windows.Forms.Label
    Friend WithEvents COHdt2 As System.Windows.Forms.ComboBox
    Friend WithEvents COIV2 As System.Windows.Forms.TextBox
    Friend WithEvents COLfzt2 As System.Windows.Forms.TextBox
    Friend WithEvents COKontrakte2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents COPraemie2 As System.Windows.Forms.TextBox
    Friend WithEvents COKurs2 As System.Windows.Forms.TextBox
    Friend WithEvents COStrike2 As System.Windows.Forms.ComboBox
    Friend WithEvents COVerf2 As System.Windows.Forms.ComboBox
    Friend WithEvents COTrade2 As System.Windows.Forms.Button
    Friend WithEvents COTrade1 As System.Windows.Forms.Button
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents COTyp5 As System.Windows.Forms.Button
    Friend WithEvents COAktion5 As System.Windows.Forms.Button
    Friend WithEvents COZins5 As System.Windows.Forms.TextBox
    Friend WithEvents COStAz5 As System.Windows.Forms.Label
End Class
