' Declares the state and controls of a Windows Forms form: private counters, file paths and
' timestamps, then repeating sets of buttons, text boxes, labels, combo boxes and numeric spinners
' that share a numeric suffix per set.
<Microsoft.VisualBasic.ComClass()>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class fmStrategie
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A class-level Dim is private in Visual Basic, so einbl, AdvWatchFile, AdvLastAccess and
    ''' Advbusy are reachable only inside this form.
    ''' </summary>
    Dim einbl As Single
    ''' <summary>
    ''' The only public field, so any code holding the form can read or set it.
    ''' </summary>
    Public WaitAPI As Integer
    Dim AdvWatchFile As String
    Dim AdvLastAccess As DateTime
    Dim Advbusy As Integer
    Private ApiWatchFile As String
    Private lastAccess As DateTime
    ''' <summary>
    ''' Date and DateTime are one type in Visual Basic, so APIFaZ compares directly with lastAccess.
    ''' </summary>
    Private APIFaZ As Date
    Private APIbusy As Integer
    Private HVflg As Integer

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' Friend WithEvents lets code in this assembly attach handlers through Handles clauses, and
    ''' assigning a new control to the field moves those handlers to it.
    ''' </summary>
    Friend WithEvents COAktion12 As Button
    Friend WithEvents COZins12 As TextBox
    Friend WithEvents COStAz12 As Label
    Friend WithEvents COSH12 As Label
    Friend WithEvents COTheta12 As Label
    Friend WithEvents COVega12 As Label
    Friend WithEvents COGamma12 As Label
    Friend WithEvents CODelta12 As Label
    Friend WithEvents COIDivid12 As Label
    Friend WithEvents COHdt12 As ComboBox
    Friend WithEvents COIV12 As TextBox
    Friend WithEvents COLfzt12 As TextBox
    Friend WithEvents COKontrakte12 As NumericUpDown
    Friend WithEvents COPraemie12 As TextBox
    Friend WithEvents COKurs12 As TextBox
    Friend WithEvents COStrike12 As ComboBox
    Friend WithEvents COVerf12 As ComboBox
    Friend WithEvents Panel11 As Panel
    Friend WithEvents COTyp11 As Button
    Friend WithEvents COAktion11 As Button
    Friend WithEvents COZins11 As TextBox
    Friend WithEvents COStAz11 As Label
    Friend WithEvents COSH11 As Label
    Friend WithEvents COTheta11 As Label
    Friend WithEvents COVega11 As Label
    Friend WithEvents COGamma11 As Label
    Friend WithEvents CODelta11 As Label
    Friend WithEvents COIDivid11 As Label
    Friend WithEvents COHdt11 As ComboBox
    Friend WithEvents COIV11 As TextBox
    Friend WithEvents COLfzt11 As TextBox
    Friend WithEvents COKontrakte11 As NumericUpDown
    Friend WithEvents COPraemie11 As TextBox
    Friend WithEvents COKurs11 As TextBox
    Friend WithEvents COStrike11 As ComboBox
    Friend WithEvents COVerf11 As ComboBox
    Friend WithEvents Panel10 As Panel
    ''' <summary>
    ''' The controls ending in 10 follow the same order as those ending in 11, opening with the
    ''' COTyp and COAktion buttons.
    ''' </summary>
    Friend WithEvents COTyp10 As Button
    Friend WithEvents COAktion10 As Button
    Friend WithEvents COZins10 As TextBox
    Friend WithEvents COStAz10 As Label
    Friend WithEvents COSH10 As Label
    Friend WithEvents COTheta10 As Label

End Class
