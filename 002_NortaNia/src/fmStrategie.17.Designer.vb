Partial Class fmStrategie
    Inherits System.Windows.Forms.Form

    Friend WithEvents CoofCaT As System.Windows.Forms.TextBox
    Friend WithEvents CoofCaL As System.Windows.Forms.Label
    Friend WithEvents CtBwELz As System.Windows.Forms.Label
    Friend WithEvents DivAtw As System.Windows.Forms.Label
    Friend WithEvents PAusuebng As System.Windows.Forms.Panel
    Friend WithEvents LAusuebng As System.Windows.Forms.Label
    Friend WithEvents CAusuebng As System.Windows.Forms.ComboBox
    Friend WithEvents TAusuebng As System.Windows.Forms.TextBox
    Friend WithEvents LAusuebng1 As System.Windows.Forms.Label
    Friend WithEvents TFileW As System.Windows.Forms.Timer
    Friend WithEvents AFileW As System.Windows.Forms.Timer
    Friend WithEvents PSGrA As System.Windows.Forms.Panel
    Friend WithEvents LSGrA As System.Windows.Forms.Label
    Friend WithEvents PSGrB As System.Windows.Forms.Panel
    Friend WithEvents LSGrB As System.Windows.Forms.Label
    Friend WithEvents PSGrC As System.Windows.Forms.Panel
    Friend WithEvents LSGrC As System.Windows.Forms.Label
    Friend WithEvents PSGrD As System.Windows.Forms.Panel
    Friend WithEvents LSGrD As System.Windows.Forms.Label
    Friend WithEvents DynTgpk As System.Windows.Forms.Label
    Friend WithEvents LBovAz1 As System.Windows.Forms.Label
    Friend WithEvents LBovAz2 As System.Windows.Forms.Label
    Friend WithEvents CKAPIMiMa As System.Windows.Forms.Label
    Friend WithEvents ZsInfo As System.Windows.Forms.Label
    Friend WithEvents MrktAuswAnzg As System.Windows.Forms.Label
    Friend WithEvents mrktAuswAnzg1 As System.Windows.Forms.Label
    Friend WithEvents VoTla As System.Windows.Forms.Label
    Friend WithEvents VoTls As System.Windows.Forms.Label

End Class
