Imports System.Drawing.Drawing2D
Imports System.Math
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GSentw
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GP9BCopyF As Button

    ''' <summary>
    ''' The context owns the memory of every buffer it allocates. Dispose MBfw before disposing or
    ''' replacing BCcw. Allocate a new buffer when the drawing surface is resized, because a buffer
    ''' keeps the size it was allocated with.
    ''' </summary>
    Public BCcw As BufferedGraphicsContext
    ''' <summary>
    ''' Drawing goes into this buffer first and reaches the screen only when Render is called, so
    ''' partial frames are never shown.
    ''' </summary>
    Public MBfw As BufferedGraphics

    ''' <summary>
    ''' Starts as Nothing, so calling a member on it before the first assignment throws.
    ''' </summary>
    Dim GP9Itxt As String 'Text im Feld

#Region "Globale Definitionen"
    ''' <summary>
    ''' The other colours of this window are set in GSentw.2.vb; Wfb is assigned in GSentw.10.vb.
    ''' </summary>
    Dim Wfb As Color


#End Region

End Class
