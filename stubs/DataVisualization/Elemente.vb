' Small stand-in for the .NET Framework chart control (System.Windows.Forms.DataVisualization),
' written for this project because Mono's copy is not implemented. Only the types, members and
' enum values that NortaNia calls; the drawing is in Chart.vb.
Namespace System.Windows.Forms.DataVisualization.Charting

    ''' <summary>
    ''' The values start at FastLine, so a new Series draws as a line chart here; in the real
    ''' SeriesChartType a Series defaults to Column.
    ''' </summary>
    Public Enum SeriesChartType
        FastLine
        FastPoint
        Candlestick
    End Enum
    Public Enum ChartValueType
        Auto
        [Single]
        [Date]
    End Enum
    ''' <summary>
    ''' The values are numbered as in Drawing2D.DashStyle, so Chart.vb can cast them directly. The
    ''' real ChartDashStyle numbers NotSet, Dash, DashDot, DashDotDot, Dot, Solid from 0, so the
    ''' default 0 means Solid here, not NotSet.
    ''' </summary>
    Public Enum ChartDashStyle  ' values of Drawing2D.DashStyle
        Solid = 0
        Dash = 1
        DashDot = 3
    End Enum
    Public Enum MarkerStyle
        None
        Diamond
    End Enum
    Public Enum AxisEnabled
        Auto
        [True]
        [False]
    End Enum
    Public Enum TickMarkStyle
        OutsideArea
        InsideArea
    End Enum
    Public Enum GradientStyle
        None
        TopBottom
    End Enum
    Public Enum AreaAlignmentStyles
        All
    End Enum
    Public Enum TextAntiAliasingQuality
        High
        Normal
    End Enum
    Public Enum TextOrientation
        Horizontal
    End Enum
    Public Enum LegendStyle
        Column
    End Enum
    Public Enum Docking
        Left
    End Enum

    ''' <summary>Place in percent of the chart (areas, titles, legends) or of the area (inner plot); Auto uses Std.</summary>
    Public Class ElementPosition
        ''' <summary>
        ''' Auto always means the fixed Std rectangle, so two auto areas or titles overlap here; the
        ''' real chart lays auto elements out around one another.
        ''' </summary>
        Public Property Auto As Boolean = True
        Public Property X As Single
        Public Property Y As Single
        Public Property Width As Single
        Public Property Height As Single
        Friend Std As RectangleF
        Friend Sub New(x As Single, y As Single, w As Single, h As Single)
            Std = New RectangleF(x, y, w, h)
        End Sub
    End Class

    Public Class Grid
        Public Property Enabled As Boolean = True
        Public Property Interval As Double   ' 0 = the axis interval
        Public Property LineColor As Color = Color.Black
        Public Property LineWidth As Integer = 1
        Public Property LineDashStyle As ChartDashStyle
    End Class

    Public Class TickMark
        Inherits Grid
        Public Property TickMarkStyle As TickMarkStyle
        Public Property Size As Single = 1   ' percent of the chart height
    End Class

    Public Class LabelStyle
        Public Property Font As Font = Chart.Std
    End Class

    Public Class AxisScrollBar
        Public Property Size As Double
    End Class

    Public Class Cursor
        Public Property AutoScroll As Boolean = True
    End Class

    Public Class Axis
        Public Property Enabled As AxisEnabled
        Public Property Minimum As Double = Double.NaN   ' NaN = from the data
        Public Property Maximum As Double = Double.NaN
        Public Property Interval As Double               ' 0 = automatic
        Public Property IntervalOffset As Double
        Public Property MajorGrid As New Grid
        ''' <summary>
        ''' Minor grids and minor tick marks are never drawn in this stub, even when enabled; the
        ''' real chart draws them.
        ''' </summary>
        Public Property MinorGrid As New Grid With {.Enabled = False}
        Public Property MajorTickMark As New TickMark
        Public Property MinorTickMark As New TickMark With {.Enabled = False}
        Public Property LabelStyle As New LabelStyle
        Public Property LineColor As Color = Color.Black
        Public Property LineWidth As Integer = 1
        Public Property ScrollBar As New AxisScrollBar
        Public Property IsLabelAutoFit As Boolean = True
        Public Property TitleForeColor As Color
        Public Property TitleAlignment As StringAlignment
    End Class

    Public Class ChartArea
        Public Property Name As String = ""
        Public Property AxisX As New Axis
        Public Property AxisX2 As New Axis
        Public Property AxisY As New Axis
        Public Property AxisY2 As New Axis
        Public Property Position As New ElementPosition(0, 0, 100, 100)
        Public Property InnerPlotPosition As New ElementPosition(8, 4, 84, 84)
        Public Property BackColor As Color
        Public Property BackSecondaryColor As Color
        Public Property BackGradientStyle As GradientStyle
        Public Property BorderColor As Color
        Public Property BorderDashStyle As ChartDashStyle
        Public Property BorderWidth As Integer = 1
        Public Property ShadowColor As Color
        Public Property ShadowOffset As Integer
        Public Property CursorX As New Cursor
        Public Property CursorY As New Cursor
        Public Property IsSameFontSizeForAllAxes As Boolean
        Public Property AlignmentStyle As AreaAlignmentStyles
    End Class

    Public Class DataPoint
        Public Property XValue As Double
        Public Property YValues As Double()
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)
        Friend Ch As Control   ' the chart that drew these points, repainted on change
        ''' <summary>Adds a point; a Date X becomes its OLE date, as in the original.</summary>
        Public Function AddXY(xValue As Object, ParamArray yValue As Object()) As Integer
            Add(New DataPoint With {.XValue = Zahl(xValue), .YValues = yValue.Select(AddressOf Zahl).ToArray()})
            Return Count - 1
        End Function
        Private Shared Function Zahl(v As Object) As Double
            Return If(TypeOf v Is Date, CDate(v).ToOADate(), Convert.ToDouble(v))
        End Function
        Protected Overrides Sub InsertItem(index As Integer, item As DataPoint)
            MyBase.InsertItem(index, item) : Ch?.Invalidate()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems() : Ch?.Invalidate()
        End Sub
    End Class

    Public Class Series
        Public Property Name As String = ""
        Public Property ChartArea As String = ""   ' "" = the first area
        Public Property Legend As String = ""
        Public Property ChartType As SeriesChartType
        Public Property Points As New DataPointCollection
        Public Property Color As Color
        Public Property BorderWidth As Integer = 1
        Public Property BorderDashStyle As ChartDashStyle
        Public Property ShadowColor As Color = Color.FromArgb(128, 0, 0, 0)
        Public Property ShadowOffset As Integer
        Public Property MarkerStyle As MarkerStyle
        Public Property MarkerSize As Integer = 5
        Public Property MarkerColor As Color
        Public Property MarkerBorderWidth As Integer = 1
        Public Property MarkerStep As Integer = 1
        Public Property XValueType As ChartValueType
        Public Property YValueType As ChartValueType
        Public Property YValuesPerPoint As Integer = 1
        Public Property IsVisibleInLegend As Boolean = True
        Private ReadOnly Cp As New Dictionary(Of String, String)
        ''' <summary>Custom properties such as PriceUpColor, PriceDownColor.</summary>
        Default Public Property Item(name As String) As String
            Get
                Dim v As String = Nothing : Cp.TryGetValue(name, v) : Return v
            End Get
            Set(v As String)
                Cp(name) = v
            End Set
        End Property
        ''' <summary>The custom properties as "Name=Value, Name=Value".</summary>
        Public Property CustomProperties As String
            Get
                Return String.Join(", ", Cp.Select(Function(k) k.Key & "=" & k.Value))
            End Get
            Set(v As String)
                Cp.Clear()
                For Each p In v.Split(","c)
                    Dim kv = p.Split("="c)
                    If kv.Length = 2 Then Cp(kv(0).Trim()) = kv(1).Trim()
                Next
            End Set
        End Property
    End Class

    Public Class Title
        Public Property Name As String = ""
        Public Property Text As String = ""
        Public Property Font As Font = Chart.Std
        Public Property ForeColor As Color = Color.Black
        Public Property BackColor As Color
        Public Property BorderColor As Color
        Public Property ShadowColor As Color
        Public Property Alignment As ContentAlignment = ContentAlignment.MiddleCenter
        Public Property TextOrientation As TextOrientation
        Public Property Visible As Boolean = True
        Public Property Position As New ElementPosition(0, 0, 100, 6)
    End Class

    Public Class Legend
        Public Property Name As String = ""
        Public Property Enabled As Boolean = True
        Public Property Title As String = ""
        Public Property Font As Font = Chart.Std
        Public Property ForeColor As Color = Color.Black
        Public Property BackColor As Color
        Public Property TitleForeColor As Color = Color.Black
        Public Property TitleAlignment As StringAlignment
        ''' <summary>
        ''' Docking is not read when drawing, so the legend stays at its Position, by default near
        ''' the top right; the real Legend docks, by default to the right.
        ''' </summary>
        Public Property Docking As Docking
        Public Property DockedToChartArea As String = ""
        Public Property LegendStyle As LegendStyle
        Public Property IsTextAutoFit As Boolean = True
        Public Property MaximumAutoSize As Single = 50
        Public Property Position As New ElementPosition(80, 6, 20, 20)
    End Class

End Namespace
