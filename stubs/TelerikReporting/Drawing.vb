' Stand-in for Telerik Reporting (commercial, not served by any registry here; a renderer).
' This file: the measures and styles the report definitions set (Unit, PointU, SizeU, Style, StyleRule, shapes).
' They keep the values given; nothing is drawn.
Imports System.Drawing

Namespace Telerik.Reporting.Drawing

    Public Enum UnitType
        Cm
        Inch
        Point
    End Enum

    ''' <summary>A length with its unit.</summary>
    Public Structure Unit
        Public Sub New(ByVal value As Double, ByVal type As UnitType)
            Me.Value = value
            Me.Type = type
        End Sub

        Public ReadOnly Property Value As Double
        Public ReadOnly Property Type As UnitType

        Public Shared Function Cm(ByVal value As Double) As Unit
            Return New Unit(value, UnitType.Cm)
        End Function

        Public Shared Function Inch(ByVal value As Double) As Unit
            Return New Unit(value, UnitType.Inch)
        End Function

        Public Shared Function Point(ByVal value As Double) As Unit
            Return New Unit(value, UnitType.Point)
        End Function

        ''' <summary>A bare number is a length in centimetres.</summary>
        Public Shared Narrowing Operator CType(ByVal value As Double) As Unit
            Return New Unit(value, UnitType.Cm)
        End Operator
    End Structure

    Public Structure PointU
        Public Sub New(ByVal x As Unit, ByVal y As Unit)
            Me.X = x
            Me.Y = y
        End Sub

        Public ReadOnly Property X As Unit
        Public ReadOnly Property Y As Unit
    End Structure

    Public Structure SizeU
        Public Sub New(ByVal width As Unit, ByVal height As Unit)
            Me.Width = width
            Me.Height = height
        End Sub

        Public ReadOnly Property Width As Unit
        Public ReadOnly Property Height As Unit
    End Structure

    ''' <summary>The four page margins.</summary>
    Public Class MarginsU
        Public Property Top As Unit
        Public Property Bottom As Unit
        Public Property Left As Unit
        Public Property Right As Unit
    End Class

    Public Enum HorizontalAlign
        Left
        Center
        Right
    End Enum

    Public Enum VerticalAlign
        Top
        Middle
        Bottom
    End Enum

    Public Enum BorderType
        None
        Solid
        Dashed
        Dotted
        [Double]
    End Enum

    Public Enum ImageSizeMode
        AutoSize
        Fit
        ScaleProportional
        Stretch
        ZoomToFit
    End Enum

    Public Enum BackgroundRepeat
        Repeat
        NoRepeat
    End Enum

    ''' <summary>The text font of a style.</summary>
    Public Class StyleFont
        Public Property Name As String
        Public Property Size As Unit
        Public Property Bold As Boolean
        Public Property Italic As Boolean
        Public Property Strikeout As Boolean
        Public Property Underline As Boolean
    End Class

    Public Class StyleBorderType
        Public Property [Default] As BorderType
        Public Property Top As BorderType
        Public Property Bottom As BorderType
    End Class

    Public Class StyleBorderColor
        Public Property [Default] As Color
    End Class

    Public Class StyleBorderWidth
        ''' <summary>
        ''' This stub keeps only the bottom side; in Telerik Reporting a style's border width also
        ''' has Default, Top, Left and Right.
        ''' </summary>
        Public Property Bottom As Unit
    End Class

    Public Class StylePadding
        ''' <summary>
        ''' This stub keeps only the left side; in Telerik Reporting a style's padding also has Top,
        ''' Bottom and Right.
        ''' </summary>
        Public Property Left As Unit
    End Class

    Public Class StyleBackgroundImage
        Public Property Repeat As BackgroundRepeat
    End Class

    ''' <summary>The look of a report item.</summary>
    Public Class Style
        Public Property BackgroundColor As Color
        Public Property Color As Color
        Public Property TextAlign As HorizontalAlign
        Public Property VerticalAlign As VerticalAlign
        Public Property Visible As Boolean = True
        Public Property LineWidth As Unit
        Public ReadOnly Property Font As New StyleFont()
        Public ReadOnly Property BorderStyle As New StyleBorderType()
        Public ReadOnly Property BorderColor As New StyleBorderColor()
        Public ReadOnly Property BorderWidth As New StyleBorderWidth()
        Public ReadOnly Property Padding As New StylePadding()
        Public ReadOnly Property BackgroundImage As New StyleBackgroundImage()
    End Class

    Public Interface ISelector
    End Interface

    ''' <summary>Selects the items whose StyleName is the given name.</summary>
    Public Class StyleSelector
        Implements ISelector

        Public Sub New(ByVal styleName As String)
            Me.StyleName = styleName
        End Sub

        Public ReadOnly Property StyleName As String
    End Class

    Public Class SelectorCollection
        Inherits List(Of ISelector)
    End Class

    ''' <summary>A style given to the items its selectors pick.</summary>
    Public Class StyleRule
        Public ReadOnly Property Selectors As New SelectorCollection()
        Public ReadOnly Property Style As New Style()
    End Class

    Public Class StyleSheet
        Inherits List(Of StyleRule)
    End Class

End Namespace

Namespace Telerik.Reporting.Drawing.Shapes

    Public Enum LineDirection
        EW
        BottomRight
    End Enum

    Public MustInherit Class ShapeBase
    End Class

    Public Class LineShape
        Inherits ShapeBase

        Public Sub New(ByVal direction As LineDirection)
            Me.Direction = direction
        End Sub

        Public ReadOnly Property Direction As LineDirection
    End Class

End Namespace
