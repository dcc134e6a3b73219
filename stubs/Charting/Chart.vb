' Stand-in for System.Windows.Forms.DataVisualization.Charting: the Chart control and the parts of it the analysis forms set (Mono's copy throws on Add and draws nothing); drawing is in ChartDrawing.vb.
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms

Namespace System.Windows.Forms.DataVisualization.Charting

    Public Enum SeriesChartType
        Point = 0
        FastPoint = 1
        Line = 3
        Spline = 4
        FastLine = 6
        Bar = 7
        Column = 10
        Area = 13
        SplineArea = 14
        Pie = 17
        Range = 21
        SplineRange = 22
        RangeBar = 23
        RangeColumn = 24
        BoxPlot = 28
    End Enum

    Public Enum ChartColorPalette
        None = 0
        Bright = 1
        Grayscale = 2
        Excel = 3
        Light = 4
        Pastel = 5
        EarthTones = 6
        SemiTransparent = 7
        Berry = 8
        Chocolate = 9
        Fire = 10
        SeaGreen = 11
        BrightPastel = 12
    End Enum

    Public Enum BorderSkinStyle
        None = 0
        Emboss = 1
    End Enum

    Public Enum ChartDashStyle
        NotSet = 0
        Dash = 1
        DashDot = 2
        DashDotDot = 3
        Dot = 4
        Solid = 5
    End Enum

    Public Enum IntervalAutoMode
        FixedCount = 0
        VariableCount = 1
    End Enum

    <Flags()> Public Enum AreaAlignmentStyles
        None = 0
        Position = 1
        PlotPosition = 2
        AxesView = 4
        Cursor = 8
        All = 15
    End Enum

    ''' <summary>Anything drawn by a chart; a change asks the chart it belongs to to repaint.</summary>
    Public MustInherit Class ChartElement
        Friend Chart As Chart
        Friend Sub Changed()
            If Chart IsNot Nothing Then Chart.Invalidate()
        End Sub
    End Class

    ''' <summary>The chart's lists; adding, removing or clearing repaints the chart.</summary>
    Public Class ChartElementCollection(Of T As ChartElement)
        Inherits Collection(Of T)
        Friend Chart As Chart
        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
            MyBase.InsertItem(index, item)
            Attach(item)
            item.Changed()
        End Sub
        Protected Overrides Sub SetItem(ByVal index As Integer, ByVal item As T)
            MyBase.SetItem(index, item)
            Attach(item)
            item.Changed()
        End Sub
        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            If Chart IsNot Nothing Then Chart.Invalidate()
        End Sub
        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            If Chart IsNot Nothing Then Chart.Invalidate()
        End Sub
        Protected Overridable Sub Attach(ByVal item As T)
            item.Chart = Chart
        End Sub
    End Class

    Partial Public Class Chart
        Inherits Control
        Implements ISupportInitialize

        Private _Palette As ChartColorPalette = ChartColorPalette.BrightPastel
        Public ReadOnly Property Series As New SeriesCollection
        Public ReadOnly Property ChartAreas As New ChartAreaCollection
        Public ReadOnly Property Titles As New TitleCollection
        Public ReadOnly Property Legends As New LegendCollection
        Public ReadOnly Property BorderSkin As New BorderSkin
        Public Property BorderColor As Color = Color.Black
        Public Property BorderWidth As Integer = 1
        Public Property BorderlineDashStyle As ChartDashStyle = ChartDashStyle.NotSet

        Public Sub New()
            SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or
                     ControlStyles.ResizeRedraw Or ControlStyles.SupportsTransparentBackColor, True)
            BackColor = Color.White
            Series.Chart = Me
            ChartAreas.Chart = Me
            Titles.Chart = Me
            Legends.Chart = Me
            BorderSkin.Chart = Me
        End Sub

        Public Property Palette As ChartColorPalette
            Get
                Return _Palette
            End Get
            Set(ByVal value As ChartColorPalette)
                _Palette = value
                Invalidate()
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            Invalidate()
        End Sub
    End Class

    Public Class BorderSkin
        Inherits ChartElement
        Private _SkinStyle As BorderSkinStyle
        Public Property SkinStyle As BorderSkinStyle
            Get
                Return _SkinStyle
            End Get
            Set(ByVal value As BorderSkinStyle)
                _SkinStyle = value
                Changed()
            End Set
        End Property
    End Class

    Public Class Title
        Inherits ChartElement
        Private _Visible As Boolean = True
        ''' <summary>
        ''' Setting Text does not repaint the chart in this stub, unlike the library, whose Title
        ''' repaints on a change of Text.
        ''' </summary>
        Public Property Text As String = ""
        Public Property Visible As Boolean
            Get
                Return _Visible
            End Get
            Set(ByVal value As Boolean)
                _Visible = value
                Changed()
            End Set
        End Property
    End Class

    Public Class TitleCollection
        Inherits ChartElementCollection(Of Title)
        Public Overloads Function Add(ByVal text As String) As Title
            Dim t As New Title With {.Text = text}
            Add(t)
            Return t
        End Function
    End Class

    Public Class Legend
        Inherits ChartElement
        Public Property Name As String = ""
    End Class

    Public Class LegendCollection
        Inherits ChartElementCollection(Of Legend)
        Public Overloads Function Add(ByVal name As String) As Legend
            Dim l As New Legend With {.Name = name}
            Add(l)
            Return l
        End Function
    End Class

    ''' <summary>
    ''' Only a label and one y value are kept, unlike the library's DataPoint, which also holds
    ''' XValue and a YValues array.
    ''' </summary>
    Public Class DataPoint
        Public Property AxisLabel As String = ""
        Public Property YValue As Double
    End Class

    Public Class DataPointCollection
        Inherits Collection(Of DataPoint)
        Friend Owner As Series

        ''' <summary>Adds a point: x is the category label, the first y value the amount (blank or non-numeric counts as 0).</summary>
        Public Function AddXY(ByVal xValue As Object, ByVal ParamArray yValue As Object()) As Integer
            Dim y As Double = 0
            ' Only the first y value is used and the others are dropped, while the library stores
            ' every y value of the point.
            If yValue IsNot Nothing AndAlso yValue.Length > 0 AndAlso Not IsDBNull(yValue(0)) AndAlso IsNumeric(yValue(0)) Then y = CDbl(yValue(0))
            Add(New DataPoint With {.AxisLabel = If(IsDBNull(xValue) OrElse xValue Is Nothing, "", CStr(xValue)), .YValue = y})
            Owner.Changed()
            Return Count - 1
        End Function
    End Class

    Public Class Series
        Inherits ChartElement
        Private _ChartType As SeriesChartType = SeriesChartType.Column
        Private _Color As Color = Color.Empty
        Private _IsVisibleInLegend As Boolean = True
        Private ReadOnly CustomProperties As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        ''' <summary>
        ''' Name, Font and LabelForeColor here do not repaint the chart when set, unlike the
        ''' library's Series, which invalidates its chart on such changes.
        ''' </summary>
        Public Property Name As String = ""
        Public ReadOnly Property Points As New DataPointCollection
        Public Property Font As Font = New Font("Microsoft Sans Serif", 8)
        Public Property LabelForeColor As Color = Color.Black

        Public Sub New()
            Points.Owner = Me
        End Sub

        Public Sub New(ByVal name As String)
            Me.New()
            Me.Name = name
        End Sub

        Public Property ChartType As SeriesChartType
            Get
                Return _ChartType
            End Get
            Set(ByVal value As SeriesChartType)
                _ChartType = value
                Changed()
            End Set
        End Property

        Public Property Color As Color
            Get
                Return _Color
            End Get
            Set(ByVal value As Color)
                _Color = value
                Changed()
            End Set
        End Property

        Public Property IsVisibleInLegend As Boolean
            Get
                Return _IsVisibleInLegend
            End Get
            Set(ByVal value As Boolean)
                _IsVisibleInLegend = value
                Changed()
            End Set
        End Property

        ''' <summary>Custom properties such as "PieLabelStyle" ("Disabled" hides the pie slice labels).</summary>
        Default Public Property Item(ByVal name As String) As String
            Get
                Dim v As String = Nothing
                CustomProperties.TryGetValue(name, v)
                Return v
            End Get
            Set(ByVal value As String)
                CustomProperties(name) = value
                Changed()
            End Set
        End Property
    End Class

    Public Class SeriesCollection
        Inherits ChartElementCollection(Of Series)
        Protected Overrides Sub Attach(ByVal item As Series)
            MyBase.Attach(item)
            If item.Name = "" Then item.Name = "Series" & Count
        End Sub
    End Class

    Public Class Grid
        Inherits ChartElement
        Private _Enabled As Boolean = True
        Public Property Enabled As Boolean
            Get
                Return _Enabled
            End Get
            Set(ByVal value As Boolean)
                _Enabled = value
                Changed()
            End Set
        End Property
    End Class

    Public Class LabelStyle
        Public Property Angle As Integer
    End Class

    Public Class Axis
        Inherits ChartElement
        ''' <summary>
        ''' None of these axis properties, nor LabelStyle.Angle, repaint the chart when set in this
        ''' stub, while the library's Axis invalidates its chart on each change.
        ''' </summary>
        Public Property Title As String = ""
        Public Property TitleAlignment As StringAlignment = StringAlignment.Center
        Public ReadOnly Property LabelStyle As New LabelStyle
        Public ReadOnly Property MajorGrid As New Grid
        Public Property IntervalAutoMode As IntervalAutoMode
        Public Property IsLabelAutoFit As Boolean = True
        Public Property IsStartedFromZero As Boolean = True
        Public Property Interval As Double
        Public Property IsReversed As Boolean
    End Class

    Public Class Area3DStyle
        Inherits ChartElement
        Private _Enable3D As Boolean
        Public Property Enable3D As Boolean
            Get
                Return _Enable3D
            End Get
            Set(ByVal value As Boolean)
                _Enable3D = value
                Changed()
            End Set
        End Property
    End Class

    Public Class ElementPosition
        Public Property Auto As Boolean = True
        Public Property X As Single
        Public Property Y As Single
        Public Property Width As Single
        Public Property Height As Single
    End Class

    Public Class ChartArea
        Inherits ChartElement
        Public Property Name As String = ""
        ''' <summary>
        ''' Name, BackColor, BorderDashStyle, AlignmentStyle and the Position values do not repaint
        ''' the chart when set, unlike the library's ChartArea.
        ''' </summary>
        Public Property BackColor As Color = Color.Empty
        Public Property BorderDashStyle As ChartDashStyle
        Public Property AlignmentStyle As AreaAlignmentStyles
        Public ReadOnly Property AxisX As New Axis
        Public ReadOnly Property AxisY As New Axis
        Public ReadOnly Property Position As New ElementPosition
        Public ReadOnly Property Area3DStyle As New Area3DStyle

        Public Sub New()
        End Sub

        Public Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        Friend Sub SetChart(ByVal c As Chart)
            Chart = c
            AxisX.Chart = c
            AxisY.Chart = c
            AxisX.MajorGrid.Chart = c
            AxisY.MajorGrid.Chart = c
            Area3DStyle.Chart = c
        End Sub
    End Class

    Public Class ChartAreaCollection
        Inherits ChartElementCollection(Of ChartArea)
        Public Overloads Function Add(ByVal name As String) As ChartArea
            Dim a As New ChartArea(name)
            Add(a)
            Return a
        End Function
        Protected Overrides Sub Attach(ByVal item As ChartArea)
            item.SetChart(Chart)
        End Sub
    End Class

End Namespace
