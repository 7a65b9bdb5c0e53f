' Stand-in for Telerik Reporting (commercial, not served by any registry here; a renderer).
' This file: the report definition types the reports build in InitializeComponent (Report, sections, TextBox,
' PictureBox, Shape, Group, ReportParameter, Data.Grouping). They only keep what the reports set; layout and
' style values are stored and never drawn. Telerik.Reporting.Processing.ReportProcessor runs a report.
Imports System.ComponentModel
Imports System.Globalization

Namespace Telerik.Reporting

    ''' <summary>Base of every report element: a name, a style and child items.</summary>
    Public MustInherit Class ReportItemBase
        Public Property Name As String
        Public ReadOnly Property Style As New Telerik.Reporting.Drawing.Style()
        Public ReadOnly Property Items As New ItemCollection()
        Public Property Visible As Boolean = True

        ''' <summary>The child items of a report or section.</summary>
        Public Class ItemCollection
            Inherits List(Of ReportItemBase)

            ''' <summary>True when a direct child has this name.</summary>
            Public Function ContainsKey(ByVal key As String) As Boolean
                For Each item As ReportItemBase In Me
                    If String.Equals(item.Name, key, StringComparison.OrdinalIgnoreCase) Then Return True
                Next
                Return False
            End Function
        End Class

        ''' <summary>This item and every item below it, depth first.</summary>
        Friend Iterator Function Tree() As IEnumerable(Of ReportItemBase)
            Yield Me
            For Each child As ReportItemBase In Me.Items
                For Each item As ReportItemBase In child.Tree()
                    Yield item
                Next
            Next
        End Function
    End Class

    ''' <summary>An item with a place and a size in its section.</summary>
    Public MustInherit Class ReportItem
        Inherits ReportItemBase
        Public Property Location As Telerik.Reporting.Drawing.PointU
        Public Property Size As Telerik.Reporting.Drawing.SizeU
    End Class

    ''' <summary>A text item: a literal or an expression ("=Fields.x", "=Func(Parameters.X)").</summary>
    Public Class TextBox
        Inherits ReportItem
        Public Property Value As String = ""
        Public Property Angle As Double
        Public Property CanGrow As Boolean
        Public Property CanShrink As Boolean
        Public Property Format As String
        Public Property StyleName As String
        Public Property Culture As CultureInfo

        ''' <summary>Raised for each data row, with a Processing.TextBox holding the row's value as sender.</summary>
        Public Event ItemDataBound As EventHandler

        Friend ReadOnly Property HasItemDataBound As Boolean
            Get
                Return ItemDataBoundEvent IsNot Nothing
            End Get
        End Property

        Friend Sub RaiseItemDataBound(ByVal processed As Telerik.Reporting.Processing.TextBox)
            RaiseEvent ItemDataBound(processed, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>An image item (the company logo).</summary>
    Public Class PictureBox
        Inherits ReportItem
        Public Property Value As Object
        Public Property Sizing As Telerik.Reporting.Drawing.ImageSizeMode
    End Class

    ''' <summary>A drawn shape (lines).</summary>
    Public Class Shape
        Inherits ReportItem
        Public Property ShapeType As Telerik.Reporting.Drawing.Shapes.ShapeBase
    End Class

    Public Enum PageBreak
        None
        After
    End Enum

    ''' <summary>Base of the report's bands.</summary>
    Public MustInherit Class ReportSectionBase
        Inherits ReportItemBase
        Public Property Height As Telerik.Reporting.Drawing.Unit
        Public Property PageBreak As PageBreak
        Public Property PrintOnEveryPage As Boolean
    End Class

    Public Class DetailSection
        Inherits ReportSectionBase
    End Class

    Public Class PageHeaderSection
        Inherits ReportSectionBase
    End Class

    Public Class PageFooterSection
        Inherits ReportSectionBase
    End Class

    Public Class ReportHeaderSection
        Inherits ReportSectionBase
    End Class

    Public Class ReportFooterSection
        Inherits ReportSectionBase
    End Class

    Public Class GroupHeaderSection
        Inherits ReportSectionBase
    End Class

    Public Class GroupFooterSection
        Inherits ReportSectionBase
    End Class

    ''' <summary>A grouping of the detail rows with its header and footer bands.</summary>
    Public Class Group
        Public Property Name As String
        Public Property GroupHeader As GroupHeaderSection
        Public Property GroupFooter As GroupFooterSection
        Public ReadOnly Property Grouping As New GroupingCollection()
    End Class

    Public Class GroupCollection
        Inherits List(Of Group)
    End Class

    Public Class GroupingCollection
        Inherits List(Of Telerik.Reporting.Data.Grouping)
    End Class

    Public Enum ReportParameterType
        [Boolean]
        DateTime
        Float
        [Integer]
        [String]
    End Enum

    ''' <summary>A named report parameter; expressions read it as Parameters.Name.</summary>
    Public Class ReportParameter
        Public Property Name As String
        Public Property Type As ReportParameterType
        Public Property Value As Object
    End Class

    ''' <summary>The report's parameters, found by name without regard to case.</summary>
    Public Class ReportParameterCollection
        Inherits List(Of ReportParameter)

        Default Public Overloads ReadOnly Property Item(ByVal name As String) As ReportParameter
            Get
                For Each parameter As ReportParameter In Me
                    If String.Equals(parameter.Name, name, StringComparison.OrdinalIgnoreCase) Then Return parameter
                Next
                Throw New KeyNotFoundException("The report has no parameter named '" & name & "'.")
            End Get
        End Property
    End Class

    ''' <summary>Paper size, orientation and margins.</summary>
    Public Class PageSettings
        Public Property Landscape As Boolean
        Public ReadOnly Property Margins As New Telerik.Reporting.Drawing.MarginsU()
        Public Property PaperKind As System.Drawing.Printing.PaperKind
        Public Property PaperSize As Telerik.Reporting.Drawing.SizeU
    End Class

    ''' <summary>
    ''' Base of every report class. It keeps its parameters, items, groups and data source. When it is processed
    ''' with no DataSource of its own it raises NeedDataSource with a Processing.Report as sender, on which the
    ''' report's own handler sets DataSource and DataMember.
    ''' </summary>
    Public Class Report
        Inherits ReportItemBase
        Implements ISupportInitialize

        Public Property DataSource As Object
        Public Property Width As Telerik.Reporting.Drawing.Unit
        Public ReadOnly Property Groups As New GroupCollection()
        Public ReadOnly Property PageSettings As New PageSettings()
        Public ReadOnly Property ReportParameters As New ReportParameterCollection()
        Public ReadOnly Property StyleSheet As New Telerik.Reporting.Drawing.StyleSheet()

        Public Event NeedDataSource As EventHandler

        Friend Sub RaiseNeedDataSource(ByVal processed As Telerik.Reporting.Processing.Report)
            RaiseEvent NeedDataSource(processed, EventArgs.Empty)
        End Sub

        ''' <summary>Every item of the report, including the bands of its groups, each once.</summary>
        Friend Function AllItems() As IEnumerable(Of ReportItemBase)
            Dim seen As New HashSet(Of ReportItemBase)()
            Dim result As New List(Of ReportItemBase)()
            Dim roots As New List(Of ReportItemBase)(Me.Items)
            For Each g As Group In Me.Groups
                If g.GroupHeader IsNot Nothing Then roots.Add(g.GroupHeader)
                If g.GroupFooter IsNot Nothing Then roots.Add(g.GroupFooter)
            Next
            For Each root As ReportItemBase In roots
                For Each item As ReportItemBase In root.Tree()
                    If seen.Add(item) Then result.Add(item)
                Next
            Next
            Return result
        End Function

        Private Sub BeginInitialization() Implements ISupportInitialize.BeginInit
        End Sub

        Private Sub EndInitialization() Implements ISupportInitialize.EndInit
        End Sub
    End Class

End Namespace

Namespace Telerik.Reporting.Data

    ''' <summary>One grouping expression of a group, e.g. "=Fields.idEscenario".</summary>
    Public Class Grouping
        Public Sub New(ByVal expression As String)
            Me.Expression = expression
        End Sub

        Public ReadOnly Property Expression As String
    End Class

End Namespace
