
' Partial designer class for a Windows form that declares five F12U and ten F12P text boxes and a
' label as WithEvents fields, so event handlers can bind to them, along with four private state
' fields. The constructor runs InitializeComponent, and Dispose releases the component container
' before handing off to the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Form12
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents F12U6 As System.Windows.Forms.TextBox
    Friend WithEvents F12U7 As System.Windows.Forms.TextBox
    Friend WithEvents F12U8 As System.Windows.Forms.TextBox
    Friend WithEvents F12U9 As System.Windows.Forms.TextBox
    Friend WithEvents F12U10 As System.Windows.Forms.TextBox
    Friend WithEvents F12P1 As System.Windows.Forms.TextBox
    Friend WithEvents F12P2 As System.Windows.Forms.TextBox
    Friend WithEvents F12P3 As System.Windows.Forms.TextBox
    Friend WithEvents F12P4 As System.Windows.Forms.TextBox
    Friend WithEvents F12P5 As System.Windows.Forms.TextBox
    Friend WithEvents F12P6 As System.Windows.Forms.TextBox
    Friend WithEvents F12P7 As System.Windows.Forms.TextBox
    Friend WithEvents F12P8 As System.Windows.Forms.TextBox
    Friend WithEvents F12P9 As System.Windows.Forms.TextBox
    Friend WithEvents F12P10 As System.Windows.Forms.TextBox
    Friend WithEvents KdSpLg As System.Windows.Forms.Label

    ''' <summary>
    ''' These four fields start at zero, False, a Point at (0,0), and zero.
    ''' </summary>
    Dim SynAsyn As Integer = 0
    Dim FensterBewegen As Boolean = False
    Dim differencePoint As New Point
    Dim einbl As Single = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' AndAlso skips the container when disposing is False, as during finalization, or when
            ' no container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form still releases its own resources even if
            ' disposing the container throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
