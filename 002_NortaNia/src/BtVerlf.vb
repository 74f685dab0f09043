' Declares part of a Windows Forms form: three timers, a panel, labels, combo boxes and a chart
' control, plus form-level state shared by the rest of the class. That state includes a database
' object, fixed-size arrays of option and base records, arrays of nine Single values, and colors,
' brushes and pens for drawing on the chart. Field initializers run in declaration order before
' the constructor body, which then calls InitializeComponent. Dispose releases the component
' container before passing on to the base class.
Imports System.Math
Imports System.Drawing.Text
Imports OTDatabaseModuleT

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class BtVerlf
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the component container throws,
        ' so the form's own resources are still released.
        Try
            ' Components are disposed only on an explicit Dispose (disposing True); if the
            ' container was never created it is Nothing and is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents BtVerlfEbld As Timer
    Friend WithEvents BtP1 As Panel
    Friend WithEvents BtLprgr As Label
    Friend WithEvents AwP1LGV As Label
    Friend WithEvents AwP1BVtg As Label
    Friend WithEvents AwP1LVtg As Label
    Friend WithEvents AwP1LFk As Label
    Friend WithEvents AwP1LPrIV As Label
    Friend WithEvents AWP1BPI As Label
    Friend WithEvents AwP1C1B As ComboBox
    Friend WithEvents AwP1L1IV As Label
    Friend WithEvents AwP1L2IV As Label
    Friend WithEvents AwP1C2B As ComboBox
    Friend WithEvents AwP1C2A As ComboBox
    Friend WithEvents AwP1Ausw As Label
    Friend WithEvents AwP1CDf As ComboBox
    Friend WithEvents AwP1LDf As Label
    Friend WithEvents BtNlt As Timer
    Friend WithEvents dChart As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents dChBtEl As Label
    Friend WithEvents dChBtCLB As Label
    Friend WithEvents dChBtDt As Label
    Friend WithEvents dChBtFk As Label
    Friend WithEvents AswARefr As Timer
    Friend WithEvents AwP1Ba As Label
    Friend WithEvents AwP1BT As Label
    Friend WithEvents AwP1C1A As ComboBox
    Friend WithEvents AwP1LDt As Label
    Friend WithEvents AwHlpUst As Label
    Friend WithEvents AwP1Bl As Label
    Friend WithEvents KdSpLg As Label

    Dim OTDb As New OTDatabaseT

    Dim Brt As Integer = 0
    Dim XH0Curr As String = ""
    Dim XH0GV As Single = 0
    Dim XH0GVDatum As Integer = 0
    Dim XH0TrDt As Integer = 0
    Dim Grst As Integer = 0
    Dim einbl As Single = 0
    Dim Frmflg As Char = "i"c
    Dim XFrmBt As Integer
    Dim YFrmBt As Integer
    Dim Tzk As Integer = 0
    Dim FlRingt As Integer = 0
    Dim BtFlE As Char = "i"c

    Dim opkn As OptBrchngn.ODaten
    ''' <summary>
    ''' VB bounds are upper indices, so opkS and opkG hold 18 records (0 to 17) and bpkS and bpkG
    ''' hold 4 (0 to 3).
    ''' </summary>
    Dim opkS(17) As OptBrchngn.ODaten
    Dim bpkS(3) As GSstrukt.BDaten
    Dim opkG(17) As OptBrchngn.ODaten
    Dim bpkG(3) As GSstrukt.BDaten

    Public Vbsf1 As Color = Color.FromArgb(131, 169, 239)
    Dim OTP As Integer = -1
    Dim UTP As Integer = -1
    Dim OUX As Integer = 0
    ''' <summary>
    ''' Each of these arrays has nine elements, indices 0 to 8.
    ''' </summary>
    Dim YO(8) As Single
    Dim YU(8) As Single
    Dim YOd(8) As Single
    Dim YUd(8) As Single
    Dim YGLd(8) As Single
    Dim LZX As Single
    Dim RZX As Single
    Dim oypx(8) As Single
    Dim uypx(8) As Single
    Dim liRp As Single = 8
    Dim reRp As Single = 92
    Dim GBrAzPix1p As Single
    Dim HUmrf As Single
    Dim MdX As Integer = -1
    Dim MdY As Integer = -1

    Dim ZMi As Integer
    Dim ZMa As Integer
    Dim YZMi As Single
    Dim YZMa As Single
    Dim Butlr As Integer = 0
    ''' <summary>
    ''' Declared without bounds, so RUS stays Nothing until an array is assigned to it.
    ''' </summary>
    Dim RUS() As Integer

    Dim dChartFocus As Integer = 0
    Dim XC As Integer
    Dim YC As Integer
    Dim Zoomf As Integer = 0
    Dim dFksichtbar As Integer = 0
    Dim Cursorfl As Char = "s"c
    Dim MdXm As Integer = -1
    Dim MdYm As Integer = -1

    Dim dChartZF As Color = System.Drawing.Color.FromArgb(25, 23, 64, 183)
    ''' <summary>
    ''' Built from dChartZF during construction, so dChartZF must stay declared above it; alpha 25
    ''' makes the fill almost transparent, and later changes to dChartZF do not alter this brush.
    ''' </summary>
    Dim dChartZFf As New SolidBrush(dChartZF)
    Dim dChartZF1 As Color = Color.FromArgb(255, 0, 0)
    Dim dChartZFf1 As New Pen(dChartZF1, 1)
    Dim dChartCF1S As Color = Color.FromArgb(255, 255, 255)
    Dim dChartCF1A As Color = Color.FromArgb(80, 80, 80)
    ''' <summary>
    ''' Starts as the white dChartCF1S; dChartCF1A is a grey alternative of the same type.
    ''' </summary>
    Dim dChartCF1 As Color = dChartCF1S
    Dim dChartVSF As Color = Color.FromArgb(9, 12, 157)
    Dim dChartFrb As Color = Color.FromArgb(178, 34, 34)
    Dim dChartRnh As Color = Color.FromArgb(198, 0, 0)
    Dim dChartNF1 As Color = Color.FromArgb(125, 255, 0, 0)
    ''' <summary>
    ''' Alpha 125 gives a half-transparent red pen one pixel wide.
    ''' </summary>
    Dim dChartNFf1 As New Pen(dChartNF1, 1)

    Dim paintai As Integer = 0
    Dim Aztx(20) As String
    Dim UiHgTrAlt(20) As Integer
    Dim ZlHgTr As Integer = 0
    ''' <summary>
    ''' Eight entries with Sun at both index 0 and index 7, so any index from 0 to 7 yields a day
    ''' name.
    ''' </summary>
    Dim Wth() As String = {"Sun", "Mon", "Tue", "Wed", "Thu", "Fri", "Sat", "Sun"}

    ''' <summary>
    ''' Field initializers, including the new OTDatabaseT, have already run when InitializeComponent
    ''' is called here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
