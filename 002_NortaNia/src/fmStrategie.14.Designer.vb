Partial Class fmStrategie
    Inherits System.Windows.Forms.Form

    Friend WithEvents COIV16 As TextBox
    Friend WithEvents COLfzt16 As TextBox
    Friend WithEvents COKontrakte16 As NumericUpDown
    Friend WithEvents COPraemie16 As TextBox
    Friend WithEvents COKurs16 As TextBox
    Friend WithEvents COStrike16 As ComboBox
    Friend WithEvents COVerf16 As ComboBox
    Friend WithEvents CBAktion1 As Button
    Friend WithEvents CBTrade2 As Button
    Friend WithEvents CBTrade1 As Button
    Friend WithEvents CBAktion2 As Button
    Friend WithEvents CBUnderl2 As ComboBox
    Friend WithEvents CBUnderl1 As ComboBox
    Friend WithEvents CBUTrade As Label
    Friend WithEvents COTrade16 As Button
    Friend WithEvents COTrade15 As Button
    Friend WithEvents COTrade14 As Button
    Friend WithEvents COTrade13 As Button
    Friend WithEvents COTrade12 As Button
    Friend WithEvents COTrade11 As Button
    Friend WithEvents COTrade10 As Button
    Friend WithEvents COTrade9 As Button
    Friend WithEvents COTrade8 As Button
    Friend WithEvents COTrade7 As Button
    Friend WithEvents COTrade6 As Button
End Class
