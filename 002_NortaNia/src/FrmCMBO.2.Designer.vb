Partial Class FrmCMBO
    Inherits System.Windows.Forms.Form

    Friend WithEvents THFSt As System.Windows.Forms.Timer
    Friend WithEvents FCMBClose As System.Windows.Forms.Button
    Friend WithEvents FCMBMiniM As System.Windows.Forms.Button
    Friend WithEvents CT1 As System.Windows.Forms.Label
    Friend WithEvents CT2 As System.Windows.Forms.Label
    Friend WithEvents CT3 As System.Windows.Forms.Label
    Friend WithEvents CT4 As System.Windows.Forms.Label
    Friend WithEvents CT5 As System.Windows.Forms.Label
    Friend WithEvents CT6 As System.Windows.Forms.Label
    Friend WithEvents CT7 As System.Windows.Forms.Label
    Friend WithEvents CT8 As System.Windows.Forms.Label
    Friend WithEvents CT9 As System.Windows.Forms.Label
    Friend WithEvents CT10 As System.Windows.Forms.Label
    Friend WithEvents CT11 As System.Windows.Forms.Label
    Friend WithEvents CT12 As System.Windows.Forms.Label
    Friend WithEvents CT13 As System.Windows.Forms.Label
    Friend WithEvents CT14 As System.Windows.Forms.Label
    Friend WithEvents CT15 As System.Windows.Forms.Label
    Friend WithEvents CT16 As System.Windows.Forms.Label
    Friend WithEvents CMBLZ2 As System.Windows.Forms.Label
    Friend WithEvents CMBTB1 As System.Windows.Forms.TextBox
    Friend WithEvents CMBLtSpK As System.Windows.Forms.Label
    Friend WithEvents CMBLtUeb As System.Windows.Forms.Label
    Friend WithEvents CMBop As System.Windows.Forms.Label
    Friend WithEvents CMBcl As System.Windows.Forms.Label
    Friend WithEvents CMBLtop As System.Windows.Forms.Label
    Friend WithEvents CMBLtcl As System.Windows.Forms.Label
    Friend WithEvents CMBLZ1 As System.Windows.Forms.Label
    Friend WithEvents CMBInfo As System.Windows.Forms.Label
    Friend WithEvents CMBRes As System.Windows.Forms.Label
    Friend WithEvents CBPt As System.Windows.Forms.Panel
    Friend WithEvents CBX1 As System.Windows.Forms.Label
    Friend WithEvents CBX4 As System.Windows.Forms.Label
    Friend WithEvents CBX5 As System.Windows.Forms.Label
    Friend WithEvents Zllbl As System.Windows.Forms.Label
    Friend WithEvents LHlpUst As System.Windows.Forms.Label
    Friend WithEvents DatenAktual As System.Windows.Forms.Timer
    Friend WithEvents CBT1 As System.Windows.Forms.Label
    Friend WithEvents CBT2 As System.Windows.Forms.Label
    Friend WithEvents Tastentimer As System.Windows.Forms.Timer
End Class
