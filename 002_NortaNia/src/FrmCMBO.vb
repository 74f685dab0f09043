' Declares the controls and per-instance state of a Windows Forms window: labels, a track bar, a
' numeric field and radio buttons, plus arrays, character flags, colors and file paths. The
' constructor builds the layout through InitializeComponent, and Dispose frees the component
' container before the base form is released.
Imports System.ComponentModel
Imports System.Media
Imports System.Threading
Imports System.Windows.Forms.DataVisualization.Charting
Imports OptBrchngn
Imports OTDatabaseModuleT
Imports NortaNia.GSstrukt

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class FrmCMBO
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents VDMlogo As Label
    Friend WithEvents CMBsend As Label
    Friend WithEvents CBFeinjust As Label
    Friend WithEvents TrBr As TrackBar
    Friend WithEvents LAskZl1 As Label
    Friend WithEvents LBidZl1 As Label
    Friend WithEvents LBAZl1 As Label
    Friend WithEvents LAskT1 As Label
    Friend WithEvents LBidT1 As Label
    Friend WithEvents VZ7 As Label
    Friend WithEvents VZ6 As Label
    Friend WithEvents AnzUD As NumericUpDown
    Friend WithEvents LAnzT1 As Label
    Friend WithEvents VZ1 As Label
    Friend WithEvents VZ2 As Label
    Friend WithEvents VZ3 As Label
    Friend WithEvents VZ4 As Label
    Friend WithEvents VZ5 As Label
    Friend WithEvents CMBResT As Label
    Friend WithEvents LAttention As Label
    Friend WithEvents justPfeilou As Label
    Friend WithEvents CMBrealt As Label
    Friend WithEvents CMBLKto As Label
    Friend WithEvents CMBKbB As Label
    Friend WithEvents CMBKbS As Label
    Friend WithEvents CMBLCoSi As Label
    Friend WithEvents RBGTC As RadioButton
    Friend WithEvents RBDAY As RadioButton
    Friend WithEvents CMBHelp As Label
    Friend WithEvents UndrlAe1 As Label
    Friend WithEvents UndrlAe2 As Label

    ''' <summary>
    ''' OZ has 18 slots (indices 0 to 17) and BZ has 4 (0 to 3), because a Visual Basic array bound
    ''' is the highest index.
    ''' </summary>
    Dim OZ(17) As CBopt
    Dim BZ(3) As CBbsw
    Dim AErgG As AErg
    Dim CocFl As Char = "e"c
    Dim CMBresFl As Char = "i"c
    Dim CMBRealtFl As Char = "i"c
    Dim CMBsendFl As Char = "i"c
    Dim CMBorgsFl As Char = "i"c
    Dim CMBwrFl As Char = "i"c
    Dim CMBLimP As Single = 50.0F
    Dim OFrgai As Char = "i"c
    Dim CBInfo As String = ""
    Dim Vsf As Color = Color.FromArgb(12, 9, 157)      ' color für 1.Trade
    Dim Vfbr As Color = Color.FromArgb(182, 34, 122)     ' color für 2.Trade
    Dim Schwarz As Color = Color.FromArgb(0, 0, 0)
    Dim Weiss As Color = Color.FromArgb(255, 255, 255)
    Dim gelb As Color = Color.FromArgb(236, 240, 184)
    Dim HgTl1 As Color = Color.FromArgb(214, 245, 255)
    Dim HgLSp As Color = Color.FromArgb(213, 225, 251)
    ''' <summary>
    ''' Alpha is 0, so this color is fully transparent whatever its RGB values are.
    ''' </summary>
    Dim HlpBc As Color = Color.FromArgb(0, 200, 200, 200)
    Dim FensterBewegen As Boolean = False
    Private differencePoint As New Point
    ''' <summary>
    ''' Tp_19 is joined to the file name with no separator added, so it must already end with one;
    ''' both paths are fixed when the form is created.
    ''' </summary>
    Dim AdrOrdW As String = Tp_19 & "AdrOrdW.txt"
    Dim AdrRouting As String = Tp_19 & "pellania_api_rout.ini"
    Dim OrderRoute As String = "LYNX"
    Dim einbl As Single = 0
    Dim Datenakt As Integer = 0
    Dim Acbat As New GMrkt
    Dim bzt As Integer = 0
    Dim altKaes As Integer = 0
    Dim es As PaintEventArgs

    ''' <summary>
    ''' Field initializers run before InitializeComponent, so the paths and the GMrkt instance
    ''' already exist while the layout is built.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the components
        ' throws; components are freed only on an explicit Dispose, not during finalization.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
