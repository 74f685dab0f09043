Partial Class fmStrategie
    Inherits System.Windows.Forms.Form

    Friend WithEvents COVega10 As System.Windows.Forms.Label
    Friend WithEvents COGamma10 As System.Windows.Forms.Label
    Friend WithEvents CODelta10 As System.Windows.Forms.Label
    Friend WithEvents COIDivid10 As System.Windows.Forms.Label
    Friend WithEvents COHdt10 As System.Windows.Forms.ComboBox
    Friend WithEvents COIV10 As System.Windows.Forms.TextBox
    Friend WithEvents COLfzt10 As System.Windows.Forms.TextBox
    Friend WithEvents COKontrakte10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents COPraemie10 As System.Windows.Forms.TextBox
    Friend WithEvents COKurs10 As System.Windows.Forms.TextBox
    Friend WithEvents COStrike10 As System.Windows.Forms.ComboBox
    Friend WithEvents COVerf10 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents COTyp9 As System.Windows.Forms.Button
    Friend WithEvents COAktion9 As System.Windows.Forms.Button
    Friend WithEvents COZins9 As System.Windows.Forms.TextBox
    Friend WithEvents COStAz9 As System.Windows.Forms.Label
    Friend WithEvents COSH9 As System.Windows.Forms.Label
    Friend WithEvents COTheta9 As System.Windows.Forms.Label
    Friend WithEvents COVega9 As System.Windows.Forms.Label
    Friend WithEvents COGamma9 As System.Windows.Forms.Label
    Friend WithEvents CODelta9 As System.Windows.Forms.Label
    Friend WithEvents COIDivid9 As System.Windows.Forms.Label
    Friend WithEvents COHdt9 As System.Windows.Forms.ComboBox
    Friend WithEvents COIV9 As System.Windows.Forms.TextBox
    Friend WithEvents COLfzt9 As System.Windows.Forms.TextBox
    Friend WithEvents COKontrakte9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents COPraemie9 As System.Windows.Forms.TextBox
    Friend WithEvents COKurs9 As System.Windows.Forms.TextBox
    Friend WithEvents COStrike9 As System.Windows.Forms.ComboBox
    Friend WithEvents COVerf9 As System.Windows.Forms.ComboBox
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents COTyp16 As System.Windows.Forms.Button
    Friend WithEvents COAktion16 As System.Windows.Forms.Button
    Friend WithEvents COZins16 As System.Windows.Forms.TextBox
    Friend WithEvents COStAz16 As System.Windows.Forms.Label
    Friend WithEvents COSH16 As System.Windows.Forms.Label
    Friend WithEvents COTheta16 As System.Windows.Forms.Label
    Friend WithEvents COVega16 As System.Windows.Forms.Label
    Friend WithEvents COGamma16 As System.Windows.Forms.Label
    Friend WithEvents CODelta16 As System.Windows.Forms.Label
    Friend WithEvents COIDivid16 As System.Windows.Forms.Label
    Friend WithEvents COHdt16 As System.Windows.Forms.ComboBox
End Class
