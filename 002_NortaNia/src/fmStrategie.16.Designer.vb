Partial Class fmStrategie
    Inherits System.Windows.Forms.Form

    Friend WithEvents CKEinstellungen As System.Windows.Forms.Button
    Friend WithEvents CKReset As System.Windows.Forms.Button
    Friend WithEvents CKCopy As System.Windows.Forms.Button
    Friend WithEvents CGRTPIC1 As System.Windows.Forms.Label
    Friend WithEvents CGRTDAT1 As System.Windows.Forms.Label
    Friend WithEvents COSB2 As System.Windows.Forms.Label
    Friend WithEvents COSB1 As System.Windows.Forms.Label
    Friend WithEvents COSB4 As System.Windows.Forms.Label
    Friend WithEvents COSB3 As System.Windows.Forms.Label
    Friend WithEvents COSB7 As System.Windows.Forms.Label
    Friend WithEvents COSB6 As System.Windows.Forms.Label
    Friend WithEvents COSB5 As System.Windows.Forms.Label
    Friend WithEvents COSB15 As System.Windows.Forms.Label
    Friend WithEvents COSB14 As System.Windows.Forms.Label
    Friend WithEvents COSB13 As System.Windows.Forms.Label
    Friend WithEvents COSB12 As System.Windows.Forms.Label
    Friend WithEvents COSB11 As System.Windows.Forms.Label
    Friend WithEvents COSB10 As System.Windows.Forms.Label
    Friend WithEvents COSB9 As System.Windows.Forms.Label
    Friend WithEvents COSB8 As System.Windows.Forms.Label
    Friend WithEvents COSB16 As System.Windows.Forms.Label
    Friend WithEvents CKAPI As System.Windows.Forms.Label
    Friend WithEvents CKSmile As System.Windows.Forms.Button
    Friend WithEvents CKEAOpt As System.Windows.Forms.Button
    Friend WithEvents CKVola As System.Windows.Forms.Label
    Friend WithEvents lblGesamt As System.Windows.Forms.Label
    Friend WithEvents COEG1SH As System.Windows.Forms.Label
    Friend WithEvents COEG1Delta As System.Windows.Forms.Label
    Friend WithEvents COEG1Gamma As System.Windows.Forms.Label
    Friend WithEvents COEG1Vega As System.Windows.Forms.Label
    Friend WithEvents COEG1Theta As System.Windows.Forms.Label
    Friend WithEvents COUTrade As System.Windows.Forms.Label
    Friend WithEvents THFSt As System.Windows.Forms.Timer
    Friend WithEvents COEG1KT As System.Windows.Forms.Label
    Friend WithEvents COMBOTg As System.Windows.Forms.Label
    Friend WithEvents Zllbl As System.Windows.Forms.Label
    Friend WithEvents LHlpUst As System.Windows.Forms.Label
    Friend WithEvents OrdmB As System.Windows.Forms.Label
    Friend WithEvents Tastentimer As System.Windows.Forms.Timer
    Friend WithEvents AdvmB As System.Windows.Forms.Label
    Friend WithEvents CKNsyn As System.Windows.Forms.Label
    Friend WithEvents CtBwEL As System.Windows.Forms.Label
    Friend WithEvents CtBwVL As System.Windows.Forms.Label
    Friend WithEvents CtBwVT As Windows.Forms.TextBox
End Class
