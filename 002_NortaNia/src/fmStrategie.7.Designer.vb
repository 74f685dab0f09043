Partial Class fmStrategie
    Inherits System.Windows.Forms.Form

    Friend WithEvents lblKontraktwert As System.Windows.Forms.Label
    Friend WithEvents CKKontraktwert As System.Windows.Forms.TextBox
    Friend WithEvents CKVortrag As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents COKurs1 As System.Windows.Forms.TextBox
    Friend WithEvents COStrike1 As System.Windows.Forms.ComboBox
    Friend WithEvents COVerf1 As System.Windows.Forms.ComboBox
    Friend WithEvents COKontrakte1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents COPraemie1 As System.Windows.Forms.TextBox
    Friend WithEvents COHdt1 As System.Windows.Forms.ComboBox
    Friend WithEvents COIV1 As System.Windows.Forms.TextBox
    Friend WithEvents COLfzt1 As System.Windows.Forms.TextBox
    Friend WithEvents COSH1 As System.Windows.Forms.Label
    Friend WithEvents COIDivid1 As System.Windows.Forms.Label
    Friend WithEvents COTheta1 As System.Windows.Forms.Label
    Friend WithEvents COVega1 As System.Windows.Forms.Label
    Friend WithEvents COGamma1 As System.Windows.Forms.Label
    Friend WithEvents CODelta1 As System.Windows.Forms.Label
    Friend WithEvents COStAz1 As System.Windows.Forms.Label
    Friend WithEvents CKStrategieLaden As System.Windows.Forms.Button
    Friend WithEvents CKStrategieSpeichern As System.Windows.Forms.Button
    Friend WithEvents COZins1 As System.Windows.Forms.TextBox
    Friend WithEvents CKGruppieren As System.Windows.Forms.Button
    Friend WithEvents CKDivDat As System.Windows.Forms.TextBox
    Friend WithEvents Panel17 As System.Windows.Forms.Panel
    Friend WithEvents CBSH1 As System.Windows.Forms.Label
    Friend WithEvents CBDelta1 As System.Windows.Forms.Label
    Friend WithEvents CBLfzt1 As System.Windows.Forms.TextBox
    Friend WithEvents CBHdt1 As System.Windows.Forms.ComboBox
    Friend WithEvents CBMenge1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CBVerf1 As System.Windows.Forms.ComboBox
    Friend WithEvents CBKurs1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel18 As System.Windows.Forms.Panel
    Friend WithEvents CBSH2 As System.Windows.Forms.Label
    Friend WithEvents CBDelta2 As System.Windows.Forms.Label
    Friend WithEvents CBLfzt2 As System.Windows.Forms.TextBox
    Friend WithEvents CBHdt2 As System.Windows.Forms.ComboBox
    Friend WithEvents CBMenge2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents CBVerf2 As System.Windows.Forms.ComboBox
    Friend WithEvents CBKurs2 As System.Windows.Forms.TextBox
    Friend WithEvents CBG2SH As System.Windows.Forms.Label
End Class
