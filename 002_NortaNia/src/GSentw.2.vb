' Holds the form's per-instance state: integer, single and single-character fields, a tooltip and
' a fixed set of colors, plus its constructor and disposal. Field initializers run before the
' constructor body calls InitializeComponent, so these defaults are already set when it runs.
Imports System.Windows.Forms.DataVisualization.Charting 'ChartValueType

Partial Public Class GSentw
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim SkEw As Integer = 0
    Dim GBbrt As Char = "n"c
    Dim FlP5b3 As Char = "n"c  'showevent z Mtab
    Dim AmSmug As Char = "a"c
    Dim FlTs As Char = "s"c
    Dim Frmflg As Char = "i"c
    Dim einbl As Single = 0
    Dim toolTip1y As New ToolTip
    ''' <summary>
    ''' Each color comes from a 32-bit ARGB literal whose leading FF byte makes it fully opaque.
    ''' </summary>
    Dim VDMHg As Color = Color.FromArgb(&HFFD8E4F8)
    Dim VDMCg As Color = Color.FromArgb(&HFFECF8FF)
    Dim VDMMf As Color = Color.FromArgb(&HFFD5EFFF)
    Dim VDMWs As Color = Color.FromArgb(&HFFFDFDFD)
    Dim VDMSt As Color = Color.FromArgb(&HFF0C099D)
    Dim VDMFb As Color = Color.FromArgb(&HFFB6227A)
    Dim VDMHgNO As Color = Color.FromArgb(&HFF83AAF1)
    Dim GSeP4H As Color = Color.FromArgb(&HFF0C099D)
    Dim VfbrN As Color = Color.FromArgb(&HFF0C099D)
    ''' <summary>
    ''' Alpha 0 makes this color fully transparent. Its RGB 216, 228, 248 is the same as VDMHg's
    ''' D8E4F8.
    ''' </summary>
    Dim Transp As Color = Color.FromArgb(0, 216, 228, 248)
    Dim VDMWsN As Color = Color.FromArgb(&HFFFFFFFF)
    Dim PG9iBC As Color = Color.FromArgb(&HFFA2C0F5)
    Dim PG9Tl As Color = Color.FromArgb(&HFFA2C0F5)
    Dim P79SLFc As Color = Color.FromArgb(&HFFB6270A)
    Dim PG9HgF As Color = Color.FromArgb(&HFF83AAF1)
    Dim GP9LRZHg As Color = Color.FromArgb(&HFF0B0BA9)
    Dim GP5LHg As Color = Color.FromArgb(&HFFB5CDF8)
    Dim GP6Hg As Color = Color.FromArgb(&HFF83AAF1)
    Dim GP9StWgg As Color = Color.FromArgb(&HFF00C800)
    Dim GP9StWgr As Color = Color.FromArgb(&HFFC71585)
    Dim GP9LBcg As Color = Color.FromArgb(&HFFF8EF7A)
    Dim GP9LBcr As Color = Color.FromArgb(&HFFC71585)
    Dim GP9LFCP As Color = Color.FromArgb(&HFFC80000)
    Dim GP9LFCH As Color = Color.FromArgb(&HFF12640F)

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose still runs if disposing the component container
        ' throws.
        Try
            ' Contained components are released only on explicit disposal (disposing True), and
            ' only if the container exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
