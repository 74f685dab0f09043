' A Windows Forms form class whose constructor runs InitializeComponent and whose Dispose override
' releases the component container before handing off to the base form. The rest of the class
' declares state: control fields, two timers, two buffered-graphics pairs (per their comments, one
' for the output area and one for the scale output area), and many Single, Integer and Char fields
' that start at fixed initial values.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Smdst
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes MyBase.Dispose run even if disposing the container throws.
        Try
            ' Components are released only on explicit disposal (disposing True), not from a
            ' finalizer, and the Nothing check covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind event handlers to these fields, and assigning a new
    ''' control to a field moves those handlers to the new instance.
    ''' </summary>
    Friend WithEvents SmBr As Button
    Friend WithEvents SmLskIV As Label
    Friend WithEvents SmLslIV As Label
    Friend WithEvents SmskIV As Label
    Friend WithEvents SmslIV As Label
    Friend WithEvents SmLpkIV As Label
    Friend WithEvents SmLplIV As Label
    Friend WithEvents SmpkIV As TextBox
    Friend WithEvents SmplIV As TextBox
    Friend WithEvents SmpkIVd As Label
    Friend WithEvents SmpkIVu As Label
    Friend WithEvents SmplIVu As Label
    Friend WithEvents SmplIVd As Label
    Friend WithEvents SmpmIVd As Label
    Friend WithEvents SmpmIVu As Label
    Friend WithEvents SmLsW As Label
    Friend WithEvents SmsW As TextBox
    Friend WithEvents SmsWu As Label
    Friend WithEvents SmsWd As Label
    Friend WithEvents SmMMF As Button
    Friend WithEvents SmKS As Button
    Friend WithEvents SmKsA As Label
    Friend WithEvents THFSt As Timer
    Friend WithEvents SmAutorefresh As Timer
    Friend WithEvents Zllbl As Label
    Friend WithEvents LHlpUst As Label
    Friend WithEvents SmLWingref As Label
    Friend WithEvents SmTWingref As Label
    Friend WithEvents SmFtbA As Label
    Friend WithEvents SmFtbB As Label
    Friend WithEvents SmFtbC As Label
    Friend WithEvents SmLFkDe As Label
    Friend WithEvents SmTFkDe As TextBox
    Friend WithEvents SmLZmdn As Button
    Friend WithEvents SmLZmup As Button
    Friend WithEvents SmLVdBe As Label
    Friend WithEvents SmLVdAg As Label
    Friend WithEvents KdSpLg As Label

#Region " Variablen Definitionen "

    ''' <summary>
    ''' Each context allocates its BufferedGraphics, so drawing goes to an off-screen buffer and is
    ''' rendered in one step.
    ''' </summary>
    Private BCc As BufferedGraphicsContext
    Private MBf As BufferedGraphics    'für Ausgabe Bereich
    Private BCcx As BufferedGraphicsContext
    Private MBfx As BufferedGraphics    'für Masstab Ausgabe Bereich
    Public PlX As Single
    Public PrX As Single
    Private PuY As Single
    Private PoY As Single
    Private AlX, ArX, AgX, AuY, AoY, AgY As Single
    Public ZlX, ZrX As Single
    Private ZgX As Single
    Private ZuY, ZoY, ZgY As Single
    Private BZlX, BZrX As Single
    Private BZgX As Single
    Private BZuY, BZoY, BZgY As Single
    ''' <summary>
    ''' VB array bounds are inclusive, so SmGFarbe(17) and GzbS(17) each hold 18 elements, indices 0
    ''' to 17.
    ''' </summary>
    Private SmGFarbe(17) As Integer
    ''' <summary>
    ''' Most Char flags start as "i"c, while MTlr starts as "l"c, ClAk as "1"c and CuFl3D as "s"c.
    ''' </summary>
    Private Grakt As Char = "i"c
    Private Dktpchk As Char = "i"c
    Private Skakin As Char = "i"c
    Private zoomrst As Char = "i"c
    Private MDX As Integer
    Private MDY As Integer
    Private MMX As Integer
    Private MMY As Integer
    Private MUX As Integer
    Private MUY As Integer
    Private Zoomf As Integer = 0
    ''' <summary>
    ''' The Md-prefixed Singles repeat the layout of the Z and BZ sets: lX, rX, gX, uY, oY, gY.
    ''' </summary>
    Private MdZlX, MdZrX As Single
    Private MdZgX As Single
    Private MdZuY, MdZoY, MdZgY As Single
    Private MTlr As Char = "l"c
    Private Zbaxst As Integer
    Private Zbayst As Integer
    Private Zbaxl As Integer
    Private Zbayl As Integer
    Private ClAk As Char = "1"c
    Private FkXWert, FkYWert, FkXWerte, FkYWerte As Single
    Private FkPiX As Integer = 0
    Private FkPiY As Integer = 0
    ''' <summary>
    ''' With no initializer, Fkag123 and Fkeg start as the null character, ChrW(0).
    ''' </summary>
    Private Fkag123 As Char
    Private Fkeg As Char
    Private CuFl3D As Char = "s"c
    Private FkDeX As Single = 0
    Private GzbS(17) As Char
    Private inaktiv As Boolean = True
    Private FensterBewegen As Boolean = False
    ''' <summary>
    ''' New Point() starts at (0, 0).
    ''' </summary>
    Private differencePoint As Point = New Point()
    Private einbl As Single = 0
    Private weikel As Char = "i"c
    Private ZchnABCaus As Integer = 0
    Private ZchnLzp As Integer = 0

#End Region

End Class
