' Stand-in for Telerik Reporting (commercial, not served by any registry here; a renderer).
' This file: the Chart item and the charting types reached from it. A chart keeps its series and their items
' (value and label) as its NeedDataSource handler adds them, and the X axis labels; the appearance objects
' only keep the values set on them. Nothing is drawn: the processor lists each series' items as a table.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Globalization

Namespace Telerik.Reporting

    ''' <summary>A chart item. Processing raises NeedDataSource with the chart itself as sender.</summary>
    Public Class Chart
        Inherits ReportItem

        Public Property BitmapResolution As Single
        Public Property ImageFormat As System.Drawing.Imaging.ImageFormat
        Public Property IntelligentLabelsEnabled As Boolean
        Public Property DefaultType As Telerik.Reporting.Charting.ChartSeriesType
        Public ReadOnly Property Appearance As New Telerik.Reporting.Charting.Styles.LayoutStyle()
        Public ReadOnly Property ChartTitle As New Telerik.Reporting.Charting.ChartTitle()
        Public ReadOnly Property Legend As New Telerik.Reporting.Charting.ChartLegend()
        Public ReadOnly Property PlotArea As New Telerik.Reporting.Charting.ChartPlotArea()
        Public ReadOnly Property Series As New Telerik.Reporting.Charting.ChartSeriesCollection()

        Public Event NeedDataSource As EventHandler

        Friend Sub RaiseNeedDataSource()
            ' This stub passes the definition Chart itself as sender, unlike Telerik Reporting,
            ' which passes the processing chart built from it, so a handler written for this stub
            ' that casts sender to Chart would fail there.
            RaiseEvent NeedDataSource(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace

Namespace Telerik.Reporting.Charting

    Public Enum ChartSeriesType
        Bar
        StackedBar
        StackedBar100
        Pie
        PieCenter
        Line
        Area
        Point
        Column
        StackedColumn
        BarHorizontal
    End Enum

    ''' <summary>A text of the chart.</summary>
    Public Class TextBlock
        Public Property Text As String
        Public Property Visible As Boolean = True
        Public ReadOnly Property Appearance As New Telerik.Reporting.Charting.Styles.StyleTextBlock()
    End Class

    ''' <summary>Base of the chart's labels (title, legend, axis labels).</summary>
    Public Class ChartBaseLabel
        Public Property Visible As Boolean = True
        Public ReadOnly Property TextBlock As New TextBlock()
    End Class

    Public Class ChartTitle
        Inherits ChartBaseLabel
        Public ReadOnly Property Appearance As New Telerik.Reporting.Charting.Styles.LayoutStyle()
    End Class

    Public Class ExtendedLabel
        Inherits ChartBaseLabel
        Public ReadOnly Property Appearance As New Telerik.Reporting.Charting.Styles.StyleExtendedLabel()
    End Class

    Public Class ChartLegend
        Inherits ExtendedLabel
        Public ReadOnly Property Position As New Telerik.Reporting.Charting.Styles.LayoutPosition()
    End Class

    Public Class ChartAxisLabel
        Inherits ChartBaseLabel
        Public ReadOnly Property Appearance As New Telerik.Reporting.Charting.Styles.StyleAxisLabel()
    End Class

    Public Class ChartEmptySeriesMessage
        Public Property Visible As Boolean = True
        Public ReadOnly Property Appearance As New Telerik.Reporting.Charting.Styles.Style()
    End Class

    Public Class ChartAxis
        Public ReadOnly Property Appearance As New Telerik.Reporting.Charting.Styles.StyleAxis()
        Public ReadOnly Property AxisLabel As New ChartAxisLabel()
    End Class

    ''' <summary>The category axis; its labels name the series items by position.</summary>
    Public Class ChartXAxis
        Inherits ChartAxis

        Friend ReadOnly Labels As New List(Of String)()

        Public Property AutoScale As Boolean = True
        Public Property Visible As Telerik.Reporting.Charting.Styles.ChartAxisVisibility

        Public Sub AddItem(ByVal label As String)
            Me.Labels.Add(label)
        End Sub

        Public Sub Clear()
            Me.Labels.Clear()
        End Sub
    End Class

    Public Class ChartYAxis
        Inherits ChartAxis
    End Class

    Public Class ChartPlotArea
        Public ReadOnly Property Appearance As New Telerik.Reporting.Charting.Styles.StylePlotArea()
        Public ReadOnly Property EmptySeriesMessage As New ChartEmptySeriesMessage()
        Public ReadOnly Property XAxis As New ChartXAxis()
        Public ReadOnly Property YAxis As New ChartYAxis()
        Public ReadOnly Property YAxis2 As New ChartYAxis()
    End Class

    ''' <summary>One value of a series, with its optional label.</summary>
    Public Class ChartSeriesItem
        Friend Sub New(ByVal value As Double, ByVal label As String)
            Me.Value = value
            Me.Label = label
        End Sub

        Public ReadOnly Property Value As Double
        Public ReadOnly Property Label As String
        Public ReadOnly Property Appearance As New Telerik.Reporting.Charting.Styles.StyleSeriesItem()
    End Class

    Public Class ChartSeriesItemsCollection
        Inherits List(Of ChartSeriesItem)
    End Class

    ''' <summary>A named series of values.</summary>
    Public Class ChartSeries
        Public Property Name As String
        Public Property Type As ChartSeriesType
        Public ReadOnly Property Appearance As New Telerik.Reporting.Charting.Styles.StyleSeries()
        Public ReadOnly Property Items As New ChartSeriesItemsCollection()

        Default Public ReadOnly Property Item(ByVal index As Integer) As ChartSeriesItem
            Get
                Return Me.Items(index)
            End Get
        End Property

        Public Function AddItem(ByVal value As Double) As ChartSeriesItem
            Return Me.AddItem(value, Nothing)
        End Function

        Public Function AddItem(ByVal value As Double, ByVal label As String) As ChartSeriesItem
            Dim item As New ChartSeriesItem(value, label)
            Me.Items.Add(item)
            Return item
        End Function
    End Class

    Public Class ChartSeriesCollection
        Inherits List(Of ChartSeries)

        ''' <summary>Empties every series, keeping the series themselves.</summary>
        Public Sub ClearItems()
            For Each serie As ChartSeries In Me
                serie.Items.Clear()
            Next
        End Sub
    End Class

End Namespace

Namespace Telerik.Reporting.Charting.Styles

    Public Enum AlignedPositions
        None
        Top
        Bottom
        Left
        Right
        Center
        TopLeft
        TopRight
        BottomLeft
        BottomRight
        TopCenter
        BottomCenter
        [End]
        InsideBase
        Tangent
        NotSet
        [Default]
        Auto
    End Enum

    Public Enum ChartAxisVisibility
        Auto
        [True]
        [False]
        Show
        ShowAll
        ShowBasic
        Shown
        Visible
        Yes
    End Enum

    Public Enum CornerType
        Round
        Rectangle
        Square
        Straight
        Bevel
        Cut
        Rounded
        Angled
        Sharp
        Regular
        Squared
        Beveled
        Flat
        Line
        [Default]
        Curve
    End Enum

    Public Enum FillType
        Solid
        Gradient
    End Enum

    Public Enum Overflow
        Hidden
    End Enum

    ''' <summary>
    ''' A chart length in pixels ("10px", or a bare number) or in percent of the chart ("5%"). The reports read
    ''' these from their .resx files, so the type converts from that text.
    ''' </summary>
    <TypeConverter(GetType(ChartUnitConverter))>
    Public Class Unit
        Public Sub New(ByVal value As Single, ByVal percentage As Boolean)
            Me.Value = value
            Me.Percentage = percentage
        End Sub

        Public ReadOnly Property Value As Single
        Public ReadOnly Property Percentage As Boolean

        Public Shared Function Parse(ByVal text As String) As Unit
            Dim s As String = text.Trim()
            If s.EndsWith("%") Then
                Return New Unit(Single.Parse(s.Substring(0, s.Length - 1), CultureInfo.InvariantCulture), True)
            End If
            If s.EndsWith("px", StringComparison.OrdinalIgnoreCase) Then s = s.Substring(0, s.Length - 2)
            Return New Unit(Single.Parse(s, CultureInfo.InvariantCulture), False)
        End Function

        Public Overrides Function ToString() As String
            Return Me.Value.ToString(CultureInfo.InvariantCulture) & If(Me.Percentage, "%", "px")
        End Function
    End Class

    ''' <summary>Reads a chart Unit from its text in a resource file.</summary>
    Public Class ChartUnitConverter
        Inherits TypeConverter

        Public Overrides Function CanConvertFrom(ByVal context As ITypeDescriptorContext, ByVal sourceType As Type) As Boolean
            Return sourceType Is GetType(String) OrElse MyBase.CanConvertFrom(context, sourceType)
        End Function

        Public Overrides Function ConvertFrom(ByVal context As ITypeDescriptorContext, ByVal culture As CultureInfo, ByVal value As Object) As Object
            If TypeOf value Is String Then Return Unit.Parse(CStr(value))
            Return MyBase.ConvertFrom(context, culture, value)
        End Function
    End Class

    Public Class ChartMargins
        Public Property Top As Unit
        Public Property Bottom As Unit
        Public Property Left As Unit
        Public Property Right As Unit
    End Class

    Public Class ChartMarginsTitle
        Inherits ChartMargins
    End Class

    Public Class ChartPaddings
        Public Property Bottom As Unit
    End Class

    Public Class Corners
        Public Property TopLeft As CornerType
        Public Property TopRight As CornerType
        Public Property BottomLeft As CornerType
        Public Property BottomRight As CornerType
        Public Property RoundSize As Integer
    End Class

    Public Class StyleBorder
        Public Property Color As Color
    End Class

    Public Class FillStyle
        Public Property FillType As FillType
        Public Property MainColor As Color
        Public Property SecondColor As Color
    End Class

    Public Class StyleTextProperties
        Public Property Color As Color
        Public Property Font As Font
    End Class

    Public Class StyleMarker
        Public Property Figure As String
    End Class

    Public Class StyleGridLine
        Public Property Color As Color
        Public Property Width As Single
    End Class

    Public Class StyleTick
        Public Property Width As Single
    End Class

    Public Class StyleDimensions
        Public Property Margins As New ChartMargins()
        Public Property Paddings As New ChartPaddings()
    End Class

    Public Class LayoutPosition
        Public Property AlignedPosition As AlignedPositions
        Public Property Auto As Boolean = True
        Public Property X As Single
        Public Property Y As Single
    End Class

    Public Class Style
        Public Property Visible As Boolean = True
        Public ReadOnly Property Border As New StyleBorder()
    End Class

    Public Class LayoutStyle
        Inherits Style
        Public ReadOnly Property Dimensions As New StyleDimensions()
        Public ReadOnly Property Position As New LayoutPosition()
    End Class

    Public Class StyleTextBlock
        Inherits LayoutStyle
        Public ReadOnly Property TextProperties As New StyleTextProperties()
    End Class

    Public Class StyleAxisLabel
        Inherits LayoutStyle
        Public Property RotationAngle As Single
    End Class

    Public Class StyleAxis
        Public ReadOnly Property LabelAppearance As New StyleAxisLabel()
        Public ReadOnly Property MajorGridLines As New StyleGridLine()
        Public ReadOnly Property MinorGridLines As New StyleGridLine()
        Public ReadOnly Property MinorTick As New StyleTick()
        Public ReadOnly Property TextAppearance As New StyleTextBlock()
    End Class

    Public Class StyleExtendedLabel
        Inherits LayoutStyle
        Public Property Overflow As Overflow
        Public ReadOnly Property ItemMarkerAppearance As New StyleMarker()
        Public ReadOnly Property ItemTextAppearance As New StyleTextBlock()
    End Class

    Public Class StylePlotArea
        Inherits LayoutStyle
        Public Property Corners As New Corners()
        Public ReadOnly Property FillStyle As New FillStyle()
    End Class

    Public Class StyleSeriesItemLabel
        Inherits LayoutStyle

        Public Enum ItemLabelLocation
            Auto
            Automatic
            BestFit
            Center
            CenterPoint
            [Default]
            [End]
            Inside
            InsideBase
            InsideEnd
            MaxItemValue
            OutEnd
            Outside
            OutsideEnd
            Top
        End Enum

        Public Property LabelLocation As ItemLabelLocation
    End Class

    Public Class StyleSeries
        Public ReadOnly Property FillStyle As New FillStyle()
        Public ReadOnly Property LabelAppearance As New StyleSeriesItemLabel()
        Public ReadOnly Property TextAppearance As New StyleTextBlock()
    End Class

    Public Class StyleSeriesItem
        Public ReadOnly Property FillStyle As New FillStyle()
    End Class

End Namespace
