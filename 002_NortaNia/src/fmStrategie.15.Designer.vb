Partial Public Class fmStrategie
    Inherits System.Windows.Forms.Form

    Friend WithEvents COTrade5 As System.Windows.Forms.Button
    Friend WithEvents COTrade4 As System.Windows.Forms.Button
    Friend WithEvents COTrade3 As System.Windows.Forms.Button
    Friend WithEvents CBZins2 As System.Windows.Forms.TextBox
    Friend WithEvents CBZins1 As System.Windows.Forms.TextBox
    Friend WithEvents CKDivFut As System.Windows.Forms.Label
    Friend WithEvents CKGrHaufheben As System.Windows.Forms.Button
    Friend WithEvents CKVolaTage As Label
    Friend WithEvents CKSnpshtSpeichern As Button
    Friend WithEvents CKStrtgTr As Button
    Friend WithEvents CKSnpshtLaden As Button
    Friend WithEvents CKLfztbisDivid As System.Windows.Forms.TextBox
    Friend WithEvents CKESWarnung As System.Windows.Forms.Label
    Friend WithEvents CKHdtWarnung As System.Windows.Forms.Label
    Friend WithEvents CKStepdn As System.Windows.Forms.Label
    Friend WithEvents CKStepup As System.Windows.Forms.Label
    Friend WithEvents CKStepr As System.Windows.Forms.Label
    Friend WithEvents CKStepschritt As System.Windows.Forms.TextBox
    Friend WithEvents CKStpnsyn As System.Windows.Forms.Label
    Friend WithEvents CKClose As System.Windows.Forms.Button
    Friend WithEvents CKMiniM As System.Windows.Forms.Button
    Friend WithEvents CKV As System.Windows.Forms.Button
    Friend WithEvents CKOPZ As System.Windows.Forms.Button
    Friend WithEvents CKEinzeleingabe As System.Windows.Forms.Button
    Friend WithEvents CKAuswertung As System.Windows.Forms.Button
    Friend WithEvents CKBoerse As System.Windows.Forms.Label
    Friend WithEvents CKBasiswert As System.Windows.Forms.Label
    Friend WithEvents CKHandelstag As System.Windows.Forms.Label
    Friend WithEvents CKHelp As System.Windows.Forms.Button
    Friend WithEvents CKNotiz As System.Windows.Forms.Button
    Friend WithEvents CKFileName As System.Windows.Forms.Label
End Class
