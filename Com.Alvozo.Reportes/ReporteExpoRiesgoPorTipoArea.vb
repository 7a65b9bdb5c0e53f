' Builds a landscape, legal-size Telerik report on risk exposure for one company and one BCP
' monitoring. The report holds a matrix with one row per area type and one column per selected
' category, followed by two bar charts. IdEmpresa and IdMonitoreoBcp must be set before rendering:
' each setter stores the value in the field that the event handlers read and copies it into the
' report parameter that the designer expressions read. When the report is processed, its
' NeedDataSource handler adds category text boxes to the header and detail bands, fills an
' in-memory DataTable with the matrix plus three summary rows, and binds that table to the
' processing instance. Each chart builds its own series in its NeedDataSource handler, and the
' shared functions give captions and company data to expressions such as =Pagina() + PageNumber or
' =Licencia(Parameters.IdEmpresa).
Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
''' <summary>
''' The detail band is designed with only TextBox10; every category, total, weighting and ranking
''' cell is added at processing time by ReporteExpoRiesgoPorTipoArea_NeedDataSource.
''' </summary>
Public Class ReporteExpoRiesgoPorTipoArea
    Inherits Telerik.Reporting.Report

    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    ''' <summary>
    ''' Detail-row label that joins the idTipoArea and descripcionTipoArea columns created in the
    ''' NeedDataSource handler; the three summary rows leave both of those columns empty.
    ''' </summary>
    Friend WithEvents TextBox10 As Telerik.Reporting.TextBox
    Friend WithEvents ReportHeaderSection1 As Telerik.Reporting.ReportHeaderSection
    Friend WithEvents TextBox7 As Telerik.Reporting.TextBox
    Friend WithEvents Shape2 As Telerik.Reporting.Shape
    Friend WithEvents Shape4 As Telerik.Reporting.Shape
    ''' <summary>
    ''' Its value expression calls the shared function of the same name, so the title text comes
    ''' from the Idioma resources rather than from this field.
    ''' </summary>
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    Friend WithEvents TextBox3 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    Friend WithEvents txtZalsanex As Telerik.Reporting.TextBox
    Friend WithEvents Shape1 As Telerik.Reporting.Shape
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents pageInfoTextBox As Telerik.Reporting.TextBox
    Friend WithEvents ReportFooterSection1 As Telerik.Reporting.ReportFooterSection
    ''' <summary>
    ''' Bar chart of ponderacionExpoRiesgo per area type; its series and axis items are rebuilt in
    ''' Chart1_NeedDataSource.
    ''' </summary>
    Friend WithEvents Chart1 As Telerik.Reporting.Chart
    ''' <summary>
    ''' Bar chart of ponderacionExpoRiesgo per category, filled in Chart2_NeedDataSource.
    ''' </summary>
    Friend WithEvents Chart2 As Telerik.Reporting.Chart
    ''' <summary>
    ''' Rotated 270 degrees and placed at the left edge of Chart1, so it reads as that chart's
    ''' vertical axis caption; TextBox4 does the same beside Chart2.
    ''' </summary>
    Friend WithEvents TextBox23 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Caption placed directly under Chart1 with the same width, 10.7 cm; TextBox2 plays the same
    ''' role under Chart2.
    ''' </summary>
    Friend WithEvents TextBox24 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox2 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox4 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox12 As Telerik.Reporting.TextBox

    'NOTE: The following procedure is required by the telerik Reporting Designer
    'It can be modified using the telerik Reporting Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim ChartMarginsTitle1 As Telerik.Reporting.Charting.Styles.ChartMarginsTitle = New Telerik.Reporting.Charting.Styles.ChartMarginsTitle
        Dim Corners1 As Telerik.Reporting.Charting.Styles.Corners = New Telerik.Reporting.Charting.Styles.Corners
        Dim ChartMargins1 As Telerik.Reporting.Charting.Styles.ChartMargins = New Telerik.Reporting.Charting.Styles.ChartMargins
        Dim ChartMarginsTitle2 As Telerik.Reporting.Charting.Styles.ChartMarginsTitle = New Telerik.Reporting.Charting.Styles.ChartMarginsTitle
        Dim Corners2 As Telerik.Reporting.Charting.Styles.Corners = New Telerik.Reporting.Charting.Styles.Corners
        Dim ChartMargins2 As Telerik.Reporting.Charting.Styles.ChartMargins = New Telerik.Reporting.Charting.Styles.ChartMargins
        Dim ReportParameter1 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter
        Dim ReportParameter2 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReporteExpoRiesgoPorTipoArea))
        Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection
        Me.DetailSection1 = New Telerik.Reporting.DetailSection
        Me.TextBox10 = New Telerik.Reporting.TextBox
        Me.ReportHeaderSection1 = New Telerik.Reporting.ReportHeaderSection
        Me.TextBox7 = New Telerik.Reporting.TextBox
        Me.Shape2 = New Telerik.Reporting.Shape
        Me.Shape4 = New Telerik.Reporting.Shape
        Me.txtTitulo = New Telerik.Reporting.TextBox
        Me.TextBox3 = New Telerik.Reporting.TextBox
        Me.TextBox1 = New Telerik.Reporting.TextBox
        Me.txtZalsanex = New Telerik.Reporting.TextBox
        Me.Shape1 = New Telerik.Reporting.Shape
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection
        Me.pageInfoTextBox = New Telerik.Reporting.TextBox
        Me.ReportFooterSection1 = New Telerik.Reporting.ReportFooterSection
        Me.Chart1 = New Telerik.Reporting.Chart
        Me.Chart2 = New Telerik.Reporting.Chart
        Me.TextBox23 = New Telerik.Reporting.TextBox
        Me.TextBox24 = New Telerik.Reporting.TextBox
        Me.TextBox2 = New Telerik.Reporting.TextBox
        Me.TextBox4 = New Telerik.Reporting.TextBox
        Me.TextBox12 = New Telerik.Reporting.TextBox
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeaderSection1
        '
        Me.PageHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageHeaderSection1.Name = "PageHeaderSection1"
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(0.46772468090057373, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox10})
        Me.DetailSection1.Name = "DetailSection1"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.010456085205078125, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.946990013122559, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.41999998688697815, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox10.Value = "=Fields.idTipoArea + "" "" + Fields.descripcionTipoArea"
        '
        'ReportHeaderSection1
        '
        Me.ReportHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(4.619999885559082, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox7, Me.Shape2, Me.Shape4, Me.txtTitulo, Me.TextBox3, Me.TextBox1, Me.txtZalsanex, Me.Shape1})
        Me.ReportHeaderSection1.Name = "ReportHeaderSection1"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.2677249908447266, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.973545074462891, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.4735448658466339, Telerik.Reporting.Drawing.UnitType.Cm))
        '
        'Shape2
        '
        Me.Shape2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0520833320915699, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(1.2079166173934937, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.ShapeType = New Telerik.Reporting.Drawing.Shapes.LineShape(Telerik.Reporting.Drawing.Shapes.LineDirection.EW)
        Me.Shape2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(22.694080352783203, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.13227513432502747, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape2.Style.LineWidth = New Telerik.Reporting.Drawing.Unit(2.0R, Telerik.Reporting.Drawing.UnitType.Point)
        '
        'Shape4
        '
        Me.Shape4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0520833320915699, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Shape4.Name = "Shape4"
        Me.Shape4.ShapeType = New Telerik.Reporting.Drawing.Shapes.LineShape(Telerik.Reporting.Drawing.Shapes.LineDirection.EW)
        Me.Shape4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(22.694080352783203, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.21038177609443665, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape4.Style.LineWidth = New Telerik.Reporting.Drawing.Unit(2.0R, Telerik.Reporting.Drawing.UnitType.Point)
        '
        'txtTitulo
        '
        Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.700000047683716, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.3927206993103027, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(15.573545455932617, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Style.Color = System.Drawing.Color.DarkCyan
        Me.txtTitulo.Style.Font.Bold = True
        Me.txtTitulo.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtTitulo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtTitulo.Value = "=ReporteMatrizExpoRiesgoCategoriasVsTiposArea()"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.026455026119947433, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.639153242111206, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(8.449206352233887, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox3.Value = "=NombreEmpresaActual(Parameters.IdEmpresa)"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.10582010447978973, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.0306875705718994, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.873544692993164, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388887524604797, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Style.Font.Bold = False
        Me.TextBox1.StyleName = "PageInfo"
        Me.TextBox1.Value = "=NOW().toString(""dd/MM/yyyy"")"
        '
        'txtZalsanex
        '
        Me.txtZalsanex.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.10582010447978973, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.26349183917045593, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtZalsanex.Name = "txtZalsanex"
        Me.txtZalsanex.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.873544692993164, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388889908790588, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtZalsanex.Style.Color = System.Drawing.Color.Blue
        Me.txtZalsanex.Style.Font.Bold = True
        Me.txtZalsanex.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtZalsanex.Value = "ControlRisk"
        '
        'Shape1
        '
        Me.Shape1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.03125, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(1.7591667175292969, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.Shape1.Name = "Shape1"
        Me.Shape1.ShapeType = New Telerik.Reporting.Drawing.Shapes.LineShape(Telerik.Reporting.Drawing.Shapes.LineDirection.EW)
        Me.Shape1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(22.746990203857422, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.13227513432502747, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape1.Style.LineWidth = New Telerik.Reporting.Drawing.Unit(2.0R, Telerik.Reporting.Drawing.UnitType.Point)
        '
        'PageFooterSection1
        '
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.8734446167945862, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.pageInfoTextBox, Me.TextBox12})
        Me.PageFooterSection1.Name = "PageFooterSection1"
        Me.PageFooterSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Double
        '
        'pageInfoTextBox
        '
        Me.pageInfoTextBox.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(14.525297164916992, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.24689044058322906, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.pageInfoTextBox.Name = "pageInfoTextBox"
        Me.pageInfoTextBox.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(8.12169361114502, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6000000238418579, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.pageInfoTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.pageInfoTextBox.StyleName = "PageInfo"
        Me.pageInfoTextBox.Value = "=Pagina() + PageNumber"
        '
        'ReportFooterSection1
        '
        Me.ReportFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(8.453546524047852, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.ReportFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.Chart1, Me.Chart2, Me.TextBox23, Me.TextBox24, Me.TextBox2, Me.TextBox4})
        Me.ReportFooterSection1.Name = "ReportFooterSection1"
        '
        'Chart1
        '
        Me.Chart1.BitmapResolution = 96.0!
        ChartMarginsTitle1.Bottom = CType(resources.GetObject("ChartMarginsTitle1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMarginsTitle1.Left = CType(resources.GetObject("ChartMarginsTitle1.Left"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMarginsTitle1.Right = CType(resources.GetObject("ChartMarginsTitle1.Right"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMarginsTitle1.Top = CType(resources.GetObject("ChartMarginsTitle1.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.ChartTitle.Appearance.Dimensions.Margins = ChartMarginsTitle1
        Me.Chart1.ChartTitle.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
        Me.Chart1.ChartTitle.Appearance.Visible = False
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.Black
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.Chart1.ChartTitle.Visible = False
        Me.Chart1.ImageFormat = System.Drawing.Imaging.ImageFormat.Emf
        Me.Chart1.IntelligentLabelsEnabled = True
        Me.Chart1.Legend.Appearance.Border.Color = System.Drawing.Color.Black
        Me.Chart1.Legend.Appearance.ItemTextAppearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Chart1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.5820105671882629, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.1800004243850708, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Name = "Chart1"
        Me.Chart1.PlotArea.Appearance.Border.Color = System.Drawing.Color.Gray
        Corners1.BottomLeft = Telerik.Reporting.Charting.Styles.CornerType.Round
        Corners1.BottomRight = Telerik.Reporting.Charting.Styles.CornerType.Round
        Corners1.RoundSize = 6
        Corners1.TopLeft = Telerik.Reporting.Charting.Styles.CornerType.Round
        Corners1.TopRight = Telerik.Reporting.Charting.Styles.CornerType.Round
        Me.Chart1.PlotArea.Appearance.Corners = Corners1
        ChartMargins1.Bottom = CType(resources.GetObject("ChartMargins1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins1.Left = CType(resources.GetObject("ChartMargins1.Left"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins1.Right = CType(resources.GetObject("ChartMargins1.Right"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins1.Top = CType(resources.GetObject("ChartMargins1.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.PlotArea.Appearance.Dimensions.Margins = ChartMargins1
        Me.Chart1.PlotArea.Appearance.FillStyle.FillType = Telerik.Reporting.Charting.Styles.FillType.Solid
        Me.Chart1.PlotArea.Appearance.FillStyle.MainColor = System.Drawing.Color.White
        Me.Chart1.PlotArea.Appearance.Position.Auto = False
        Me.Chart1.PlotArea.Appearance.Position.X = 40.4!
        Me.Chart1.PlotArea.Appearance.Position.Y = 14.45!
        Me.Chart1.PlotArea.EmptySeriesMessage.Appearance.Visible = True
        Me.Chart1.PlotArea.EmptySeriesMessage.Visible = True
        Me.Chart1.PlotArea.XAxis.Appearance.MajorGridLines.Color = System.Drawing.Color.DimGray
        Me.Chart1.PlotArea.XAxis.Appearance.MajorGridLines.Width = CType(0.0!, Single)
        Me.Chart1.PlotArea.XAxis.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Chart1.PlotArea.YAxis.Appearance.MajorGridLines.Color = System.Drawing.Color.Black
        Me.Chart1.PlotArea.YAxis.Appearance.MinorGridLines.Width = CType(0.0!, Single)
        Me.Chart1.PlotArea.YAxis.Appearance.MinorTick.Width = CType(0.0!, Single)
        Me.Chart1.PlotArea.YAxis.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Chart1.PlotArea.YAxis2.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Chart1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(10.699999809265137, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.650000095367432, Telerik.Reporting.Drawing.UnitType.Cm))
        '
        'Chart2
        '
        Me.Chart2.BitmapResolution = 96.0!
        ChartMarginsTitle2.Bottom = CType(resources.GetObject("ChartMarginsTitle2.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMarginsTitle2.Left = CType(resources.GetObject("ChartMarginsTitle2.Left"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMarginsTitle2.Right = CType(resources.GetObject("ChartMarginsTitle2.Right"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMarginsTitle2.Top = CType(resources.GetObject("ChartMarginsTitle2.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart2.ChartTitle.Appearance.Dimensions.Margins = ChartMarginsTitle2
        Me.Chart2.ChartTitle.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
        Me.Chart2.ChartTitle.Appearance.Visible = False
        Me.Chart2.ChartTitle.TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.Black
        Me.Chart2.ChartTitle.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.Chart2.ChartTitle.Visible = False
        Me.Chart2.ImageFormat = System.Drawing.Imaging.ImageFormat.Emf
        Me.Chart2.IntelligentLabelsEnabled = True
        Me.Chart2.Legend.Appearance.Border.Color = System.Drawing.Color.Black
        Me.Chart2.Legend.Appearance.ItemTextAppearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Chart2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(12.116402626037598, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.1800004243850708, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart2.Name = "Chart2"
        Me.Chart2.PlotArea.Appearance.Border.Color = System.Drawing.Color.Gray
        Corners2.BottomLeft = Telerik.Reporting.Charting.Styles.CornerType.Round
        Corners2.BottomRight = Telerik.Reporting.Charting.Styles.CornerType.Round
        Corners2.RoundSize = 6
        Corners2.TopLeft = Telerik.Reporting.Charting.Styles.CornerType.Round
        Corners2.TopRight = Telerik.Reporting.Charting.Styles.CornerType.Round
        Me.Chart2.PlotArea.Appearance.Corners = Corners2
        ChartMargins2.Bottom = CType(resources.GetObject("ChartMargins2.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins2.Left = CType(resources.GetObject("ChartMargins2.Left"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins2.Right = CType(resources.GetObject("ChartMargins2.Right"), Telerik.Reporting.Charting.Styles.Unit)
        ChartMargins2.Top = CType(resources.GetObject("ChartMargins2.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart2.PlotArea.Appearance.Dimensions.Margins = ChartMargins2
        Me.Chart2.PlotArea.Appearance.FillStyle.FillType = Telerik.Reporting.Charting.Styles.FillType.Solid
        Me.Chart2.PlotArea.Appearance.FillStyle.MainColor = System.Drawing.Color.White
        Me.Chart2.PlotArea.Appearance.Position.Auto = False
        Me.Chart2.PlotArea.Appearance.Position.X = 40.4!
        Me.Chart2.PlotArea.Appearance.Position.Y = 14.45!
        Me.Chart2.PlotArea.EmptySeriesMessage.Appearance.Visible = True
        Me.Chart2.PlotArea.EmptySeriesMessage.Visible = True
        Me.Chart2.PlotArea.XAxis.Appearance.MajorGridLines.Color = System.Drawing.Color.DimGray
        Me.Chart2.PlotArea.XAxis.Appearance.MajorGridLines.Width = CType(0.0!, Single)
        Me.Chart2.PlotArea.XAxis.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Chart2.PlotArea.YAxis.Appearance.MajorGridLines.Color = System.Drawing.Color.Black
        Me.Chart2.PlotArea.YAxis.Appearance.MinorGridLines.Width = CType(0.0!, Single)
        Me.Chart2.PlotArea.YAxis.Appearance.MinorTick.Width = CType(0.0!, Single)
        Me.Chart2.PlotArea.YAxis.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Chart2.PlotArea.YAxis2.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Chart2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(10.699999809265137, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.650000095367432, Telerik.Reporting.Drawing.UnitType.Cm))
        '
        'TextBox23
        '
        Me.TextBox23.Angle = 270.0R
        Me.TextBox23.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.1800004243850708, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.5468895435333252, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.652911186218262, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox23.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox23.Style.Font.Bold = False
        Me.TextBox23.Style.Font.Italic = False
        Me.TextBox23.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox23.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox23.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox23.Value = "=ExpoRiesgo()"
        '
        'TextBox24
        '
        Me.TextBox24.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.5820105671882629, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.851958274841309, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(10.699999809265137, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.4854840040206909, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox24.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox24.Style.Font.Italic = True
        Me.TextBox24.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox24.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox24.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox24.Value = "=TipoArea()"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(12.116402626037598, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.851958274841309, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(10.69301986694336, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.4854840040206909, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox2.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox2.Style.Font.Italic = True
        Me.TextBox2.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox2.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox2.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox2.Value = "=Categoria()"
        '
        'TextBox4
        '
        Me.TextBox4.Angle = 270.0R
        Me.TextBox4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(11.481481552124023, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.1800004243850708, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.5468895435333252, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.652911186218262, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox4.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox4.Style.Font.Bold = False
        Me.TextBox4.Style.Font.Italic = False
        Me.TextBox4.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox4.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox4.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox4.Value = "=ExpoRiesgo()"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.5820105671882629, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.24689044058322906, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(11.499798774719238, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox12.Value = "=Licencia(Parameters.IdEmpresa)"
        '
        'ReporteExpoRiesgoPorTipoArea
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1, Me.ReportHeaderSection1, Me.ReportFooterSection1})
        Me.PageSettings.Landscape = True
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Legal
        ReportParameter1.Name = "IdEmpresa"
        ReportParameter1.Type = Telerik.Reporting.ReportParameterType.[Integer]
        ReportParameter2.Name = "IdMonitoreoBcp"
        ReportParameter2.Type = Telerik.Reporting.ReportParameterType.[Integer]
        Me.ReportParameters.Add(ReportParameter1)
        Me.ReportParameters.Add(ReportParameter2)
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(22.8529109954834, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' InitializeComponent must run first so that the sections and parameters exist. Leaving
    ''' DataSource as Nothing is what makes Telerik raise NeedDataSource, which is where the data
    ''' gets bound.
    ''' </summary>
    Public Sub New()
        Me.InitializeComponent()
        Me.DataSource = Nothing
    End Sub

    Private _idEmpresa As Int32
    ''' <summary>
    ''' The setter writes the report parameter as well as the field. The queries in the handlers
    ''' read this field, while the header and footer expressions read Parameters.IdEmpresa.
    ''' Assigning only the parameter would therefore leave the field at 0 for the queries.
    ''' </summary>
    Public Property IdEmpresa() As Int32
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Int32)
            Me.InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Looks the parameter up by name, so it relies on the IdEmpresa parameter that
    ''' InitializeComponent adds.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Int32)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Private _idMonitoreoBcp As Int32
    ''' <summary>
    ''' Same pairing as IdEmpresa: the field feeds the DAO queries and the parameter IdMonitoreoBcp
    ''' feeds expressions.
    ''' </summary>
    Public Property IdMonitoreoBcp() As Int32
        Get
            Return Me._idMonitoreoBcp
        End Get
        Set(ByVal value As Int32)
            Me.InicializarMonitoreo(value)
            Me._idMonitoreoBcp = value
        End Set
    End Property

    Protected Sub InicializarMonitoreo(ByVal IdMonitoreoBcp As Int32)
        Me.ReportParameters("IdMonitoreoBcp").Value = IdMonitoreoBcp
    End Sub

    ''' <summary>
    ''' Declared without a return type, so it returns Object. It reads nombreEmpresa from row 0 of
    ''' tblEmpresa, which requires CargarEmpresa to return at least one row for this id.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Int32)


        Dim _daoEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim _ds As DsEmpresa = _daoEmpresa.CargarEmpresa(IdEmpresa)

        Return _ds.tblEmpresa(0).nombreEmpresa

    End Function

    ''' <summary>
    ''' Shared so that report expressions can call it by name; this one and the caption functions
    ''' below each return a single Idioma resource string.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categorias
    End Function

    Public Shared Function TipoArea() As String
        Return My.Resources.Idioma.TipoArea
    End Function

    Public Shared Function ExpoRiesgo() As String
        Return My.Resources.Idioma.ExpoRiesgo
    End Function

    Public Shared Function ReporteMatrizExpoRiesgoCategoriasVsTiposArea() As String
        Return My.Resources.Idioma.ReporteMatrizExpoRiesgoCategoriasVsTiposArea
    End Function

    ''' <summary>
    ''' The matrix layout rests on one column order. For N categories, dtAuxiliar holds idTipoArea
    ''' (0), descripcionTipoArea (1), one column per category (2 to N+1), then categoria as the row
    ''' total, ponderacionCategoria and rankingCategoria, for Count = N+5. All of the r arithmetic
    ''' below depends on that order.
    ''' </summary>
    Private Sub ReporteExpoRiesgoPorTipoArea_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        ' The data is bound to this processing instance, while the report definition keeps
        ' DataSource as Nothing.
        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)
        ' Receives the name stems of every dynamic item created further down, for both the header
        ' and the detail band, and runs before any new item is added.
        ItemsDinamicos.Quitar(Me.ReportHeaderSection1, "txtNombreCategoria", "txtCategoria", "txtTotalCategoria", "txtPonderacionCategoria", "txtRankingCategoria")
        ItemsDinamicos.Quitar(Me.DetailSection1, "txtNombreCategoria", "txtCategoria", "txtTotalCategoria", "txtPonderacionCategoria", "txtRankingCategoria")

        'Limpiar la tabla del reporte
        Dim dt As New DataTable("Table")
        ' dt starts with no columns; it gets its schema from Merge at the end.
        dt.Clear()
        'Objeto de negocio con la lógica para obtener los datos
        Dim monitoreoBcp As IMonitoreoBcp = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.MonitoreoBcp)
        Dim _daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo)
        Dim _daoCategoriaMonitoreo As IDaoCategoriaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoCategoriaMonitoreo)

        ' The rows of ds become the matrix rows, and the rows of dsCategorias become both the
        ' category columns and the summary-row cells, in the same order.
        Dim ds As DsTipoArea = monitoreoBcp.ConsultarTiposAreaSeleccionadasEnMonitoreoActual(Me.IdEmpresa, Me.IdMonitoreoBcp)
        Dim dsCategorias As DsCategoriaBcp = monitoreoBcp.ConsultarCategoriasSeleccionadasEnMonitoreoActual(Me.IdEmpresa, Me.IdMonitoreoBcp)
        'Creacion de tabla datatable con columnas hasta categorias
        Dim dtAuxiliar As New DataTable()
        ' Column types: ids are Int32, while every matrix cell, including numbers, is stored as a
        ' string.
        Dim typeInt As System.Type = System.Type.GetType("System.Int32")
        Dim typeString As System.Type = System.Type.GetType("System.String")
        Dim textbox As Telerik.Reporting.TextBox

        dtAuxiliar.Columns.Add("idTipoArea", typeInt)
        dtAuxiliar.Columns.Add("descripcionTipoArea", typeString)
        Dim r As Integer = 0
        'columnas de categorias
        For Each filaCategoria As DsCategoriaBcp.TblCategoriaBcpRow In dsCategorias.TblCategoriaBcp
            ' The column is named from idCategoriaRiesgo; the detail cell created in this same
            ' pass binds to "=Fields.categoria" plus that id, so the two names match.
            dtAuxiliar.Columns.Add("categoria" & filaCategoria.idCategoriaRiesgo, typeString)

            'Crear un textbox y adicionarlo en la seccion de detail
            'Definir su location y size que será local a la seccion en posición x=0, y=0
            Dim objTextBox = New Telerik.Reporting.TextBox()

            ' Column slot r is placed at x = 5.4076 + 2.2327*r + 0.5 cm. For example, r=0 gives
            ' 5.908 cm and r=2 gives 10.373 cm. The 2.0327 cm width leaves a 0.2 cm gap between
            ' slots.
            Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {objTextBox})
            'Establecer la posición (x,y) donde va a pintar el label
            objTextBox.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.407607078552246 + (2.232703685760498 * r) + 0.5, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.809523820877075, Telerik.Reporting.Drawing.UnitType.Cm))
            objTextBox.Name = "txtNombreCategoria" & r
            'Establecer el tamaño en ancho y alto
            objTextBox.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.032703685760498, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.059999984502792356, Telerik.Reporting.Drawing.UnitType.Cm))
            ' Reads category r by index; r equals the number of passes so far, so it is the same
            ' row as filaCategoria.
            objTextBox.Value = dsCategorias.TblCategoriaBcp.Item(r).descripcionCategoria
            objTextBox.Style.Font.Bold = True

            'Definir su location y size que será local a la seccion en posición x=0, y=0
            Dim objTextBoxCategoria = New Telerik.Reporting.TextBox()

            ' The detail cell uses the same x as its header, so each category value sits under its
            ' name.
            Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {objTextBoxCategoria})
            'Establecer la posición (x,y) donde va a pintar el label
            objTextBoxCategoria.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.407607078552246 + (2.232703685760498 * r) + 0.5, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0531102754175663, Telerik.Reporting.Drawing.UnitType.Cm))
            objTextBoxCategoria.Name = "txtCategoria" & r
            'Establecer el tamaño en ancho y alto
            objTextBoxCategoria.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.032703685760498, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.059999984502792356, Telerik.Reporting.Drawing.UnitType.Cm))
            objTextBoxCategoria.Value = "=Fields.categoria" & filaCategoria.idCategoriaRiesgo
            objTextBoxCategoria.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
            objTextBoxCategoria.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center


            r = r + 1 'recorre la cantidad de categorias
        Next

        ' After the loop r equals the category count, so this branch runs. It places the Total
        ' header one slot further on, at r = N+1.
        If r = dsCategorias.TblCategoriaBcp.Count Then
            r = r + 1
            'Definir su location y size que será local a la seccion en posición x=0, y=0
            Dim objTextBoxTotal = New Telerik.Reporting.TextBox()

            Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {objTextBoxTotal})
            'Establecer la posición (x,y) donde va a pintar el label
            objTextBoxTotal.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.407607078552246 + (2.232703685760498 * r) + 0.5, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.809523820877075, Telerik.Reporting.Drawing.UnitType.Cm))
            objTextBoxTotal.Name = "txtNombreCategoria" & r
            'Establecer el tamaño en ancho y alto
            objTextBoxTotal.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.032703685760498, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.059999984502792356, Telerik.Reporting.Drawing.UnitType.Cm))
            objTextBoxTotal.Value = My.Resources.Idioma.Total
            objTextBoxTotal.Style.Font.Bold = True
        End If
        'Encabezados para agrupacion de categorias
        If (r) = (dsCategorias.TblCategoriaBcp.Count) Then
            r = r + 2
            'Definir su location y size que será local a la seccion en posición x=0, y=0
            Dim objTexbox = New Telerik.Reporting.TextBox()
            Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {objTexbox})
            'Establecer la posición (x,y) donde va a pintar el label
            objTexbox.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.407607078552246 + (2.232703685760498 * r) + 0.5, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.809523820877075, Telerik.Reporting.Drawing.UnitType.Cm))
            objTexbox.Name = "txtNombreCategoria" & r
            'Establecer el tamaño en ancho y alto
            objTexbox.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.032703685760498, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.059999984502792356, Telerik.Reporting.Drawing.UnitType.Cm))
            objTexbox.Value = My.Resources.Idioma.Total
            objTexbox.Style.Font.Bold = True
        End If

        ' Cell for the per-area-type total. Its base is 4.4076 instead of 5.4076. With N=3, so
        ' r=4, it starts at 4.4076 + 8.9308 + 0.5 = 13.84 cm.
        dtAuxiliar.Columns.Add("categoria", typeString)
        'Definir su location y size que será local a la seccion en posición x=0, y=0
        textbox = New Telerik.Reporting.TextBox()

        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {textbox})
        'Establecer la posición (x,y) donde va a pintar el label
        textbox.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4.407607078552246 + (2.232703685760498 * r) + 0.5, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0531102754175663, Telerik.Reporting.Drawing.UnitType.Cm))
        textbox.Name = "txtTotalCategoria" & r
        'Establecer el tamaño en ancho y alto
        textbox.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.032703685760498, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.059999984502792356, Telerik.Reporting.Drawing.UnitType.Cm))
        textbox.Value = "=Fields.categoria"
        textbox.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        textbox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center

        dtAuxiliar.Columns.Add("ponderacionCategoria", typeString)
        ' Weighting and ranking take the next two slots, r = N+2 and N+3. With N=3 that is 16.07
        ' cm and 18.30 cm, still inside the 22.85 cm report width.
        r = r + 1
        'Definir su location y size que será local a la seccion en posición x=0, y=0
        textbox = New Telerik.Reporting.TextBox()

        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {textbox})
        'Establecer la posición (x,y) donde va a pintar el label
        textbox.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4.407607078552246 + (2.232703685760498 * r) + 0.5, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0531102754175663, Telerik.Reporting.Drawing.UnitType.Cm))
        textbox.Name = "txtPonderacionCategoria" & r
        'Establecer el tamaño en ancho y alto
        textbox.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.032703685760498, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.059999984502792356, Telerik.Reporting.Drawing.UnitType.Cm))
        textbox.Value = "=Fields.ponderacionCategoria"
        textbox.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        textbox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center

        dtAuxiliar.Columns.Add("rankingCategoria", typeString)
        r = r + 1
        'Definir su location y size que será local a la seccion en posición x=0, y=0
        textbox = New Telerik.Reporting.TextBox()

        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {textbox})
        'Establecer la posición (x,y) donde va a pintar el label
        textbox.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4.407607078552246 + (2.232703685760498 * r) + 0.5, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0531102754175663, Telerik.Reporting.Drawing.UnitType.Cm))
        textbox.Name = "txtRankingCategoria" & r
        'Establecer el tamaño en ancho y alto
        textbox.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.032703685760498, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.059999984502792356, Telerik.Reporting.Drawing.UnitType.Cm))
        textbox.Value = "=Fields.rankingCategoria"
        textbox.Style.BorderStyle.Default = Telerik.Reporting.Drawing.BorderType.Solid
        textbox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center

        'llenar con valores la data table auxiliar
        'filas
        For Each filaTipoArea As DsTipoArea.TblTipoAreaRow In ds.TblTipoArea

            Dim dRow As DataRow
            dRow = dtAuxiliar.NewRow()
            dRow.Item("idTipoArea") = filaTipoArea.idTipoArea
            dRow.Item("descripcionTipoArea") = filaTipoArea.descripcionTipoArea

            Dim monReturn As Decimal = CDec(0.0)
            Dim valorCelda As String
            'columnas de categorias
            For r = 2 To dtAuxiliar.Columns.Count - 4
                ' dRow(0) is the idTipoArea just stored. The lookup uses idCategoriaBcp, whereas
                ' the column name was built from idCategoriaRiesgo.
                Dim dsExpoRiesgo As DsTipoAreaMonitoreo = monitoreoBcp.ConsultarExpoRiesgoDeTipoAreaPorCategoria(dRow(0), dsCategorias.TblCategoriaBcp.Item(r - 2).idCategoriaBcp, Me.IdMonitoreoBcp)
                'obtener la exporiesgo por categoria asociada a Tipo de Area
                valorCelda = ""
                ' When several rows come back, only the last value is kept; with none, the cell
                ' stays "". Values are rounded to 2 decimals, so 3.456 becomes "3.46".
                For Each filaMonitoreo As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow In dsExpoRiesgo.TblTipoAreaMonitoreo
                    valorCelda = CStr(Math.Round(filaMonitoreo.valorExpoRiesgo, 2))
                Next
                dRow.Item(dtAuxiliar.Columns(r)) = valorCelda

            Next

            ' A VB For leaves r one past its upper bound, so r is Count-3, the total column. This
            ' check and the two after it therefore hold, and each advances r to the next column.
            ' With no categories the loop body is skipped, r stays 2, and 2 is again Count-3.
            If r = dtAuxiliar.Columns.Count - 3 Then
                valorCelda = ""
                'obtener los totales exporiesgo por tipo de area
                Dim dsTipoAreaMonitoreoTotales As DsTipoAreaMonitoreo = _daoTipoAreaMonitoreo.ConsultarTotalExpoRiesgoPorTipoAreaEnMonitoreoActual(dRow(0), Me.IdMonitoreoBcp)
                ' Takes row 0, so the DAO must return at least one total row. Unlike the category
                ' cells, the total is not rounded.
                valorCelda = CStr(dsTipoAreaMonitoreoTotales.TblTipoAreaMonitoreo(0).valorExpoRiesgo)
                dRow.Item(dtAuxiliar.Columns(r)) = valorCelda
                r = r + 1
            End If
            If r = dtAuxiliar.Columns.Count - 2 Then
                'obtener la ponderacion por tipo de area
                valorCelda = ""
                ' Passes dRow(0) as Object; the weighting Decimal is stored as its string form.
                Dim ponderacion As Decimal = _daoTipoAreaMonitoreo.ObtenerPonderacionExpoRiesgoPorTipoSegunCategorias(dRow(0), Me.IdMonitoreoBcp)
                valorCelda = CStr(ponderacion)
                dRow.Item(dtAuxiliar.Columns(r)) = valorCelda
                r = r + 1
            End If

            If r = dtAuxiliar.Columns.Count - 1 Then
                'obtener el ranking por tipo de area
                valorCelda = ""
                Dim ranking As Decimal = _daoTipoAreaMonitoreo.ObtenerRankingExpoRiesgoPorTipoSegunCategorias(dRow(0), Me.IdMonitoreoBcp)
                valorCelda = CStr(ranking)
                dRow.Item(dtAuxiliar.Columns(r)) = valorCelda
            End If

            ' The row is added only after every column has been set, so no partly filled area-type
            ' row is left in the table.
            dtAuxiliar.Rows.Add(dRow)


        Next

        ' Three summary rows follow the area-type rows: category totals, category weightings and
        ' category rankings. Each one fills only columns 2 to N+1; the id, the description and the
        ' three right-hand columns remain DBNull.
        Dim row As DataRow
        Dim id As Integer
        Dim j As Integer
        Dim indice As Integer
        'Total de categoria por tipo de Area
        Dim valorConsulta As String
        valorConsulta = ""
        ' j is the target column and indice is the category position. Both advance once per r, so
        ' j = indice + 2 keeps each value under its own category column.
        j = 2
        indice = 0
        row = dtAuxiliar.NewRow()
        For r = 2 To dtAuxiliar.Columns.Count - 4
            'Tabla de TIPO Totales de categorias por Tipo de Area
            id = dsCategorias.TblCategoriaBcp.Item(indice).idCategoriaBcp
            ' The category totals come from the area-type DAO, while the weighting and ranking
            ' rows below query the category DAO.
            valorConsulta = CStr(_daoTipoAreaMonitoreo.ObtenerTotalExpoRiesgoPorCategoriaAsociadaATipoArea(id, Me.IdMonitoreoBcp))
            row(j) = valorConsulta
            j = j + 1
            indice = indice + 1
        Next
        'Table de Ponderacion
        indice = 0
        j = 2
        Dim ponderacionCategoria As DataRow
        ponderacionCategoria = dtAuxiliar.NewRow()
        For r = 2 To dtAuxiliar.Columns.Count - 4
            id = dsCategorias.TblCategoriaBcp.Item(indice).idCategoriaBcp
            valorConsulta = CStr(_daoCategoriaMonitoreo.ObtenerPonderacionExpoRiesgoPorCategoriaAsociadaATipoArea(id, Me.IdMonitoreoBcp))
            ponderacionCategoria(j) = valorConsulta
            j = j + 1
            indice = indice + 1
        Next
        'Tabla de ranking
        indice = 0
        j = 2
        Dim rankingCategoria As DataRow
        rankingCategoria = dtAuxiliar.NewRow()
        For r = 2 To dtAuxiliar.Columns.Count - 4
            id = dsCategorias.TblCategoriaBcp.Item(indice).idCategoriaBcp
            valorConsulta = CStr(_daoCategoriaMonitoreo.ObtenerRankingExpoRiesgoPorCategoriaAsociadaATipoArea(id, Me.IdMonitoreoBcp))
            rankingCategoria(j) = valorConsulta
            j = j + 1
            indice = indice + 1
        Next


        ' Added in the order totals, weighting, ranking, so they print in that order after the
        ' area-type rows.
        dtAuxiliar.Rows.Add(row)
        dtAuxiliar.Rows.Add(ponderacionCategoria)
        dtAuxiliar.Rows.Add(rankingCategoria)


        'rellenar la data table para de reporte con la auxliar
        dt.Merge(dtAuxiliar)
        ' dt was created empty, so Merge brings in dtAuxiliar's columns and rows. DataMember uses
        ' "Table", the name given to dt's constructor.
        processingReport.DataMember = "Table"
        processingReport.DataSource = dt

    End Sub

    ''' <summary>
    ''' Fills Chart1 with one bar per area type, using ponderacionExpoRiesgo from
    ''' ConsultarExposicionARiesgoDelPlanPorTipoArea for this monitoring.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        'Definiendo los valores por defecto de unos componentes del grafico
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        ' The legend is hidden because each bar gets its own color and is named on the X axis
        ' instead.
        Chart1.Legend.Visible = False

        'Definiendo los colores que se van a utilizar en el degradado de las barras
        Dim Colores() As Color = {Color.DarkCyan, Color.Maroon, Color.Purple, _
        Color.DarkRed, Color.Khaki, Color.DodgerBlue, Color.DarkMagenta, _
        Color.MediumVioletRed, Color.SeaGreen}
        ' Both arrays hold 9 colors; the entry at the same index gives the main and second
        ' gradient colors of one bar.
        Dim Colores2() As Color = {Color.MediumAquamarine, Color.Chocolate, _
        Color.MediumPurple, Color.Red, Color.FloralWhite, Color.DeepSkyBlue, _
        Color.Orchid, Color.MediumOrchid, Color.LightSeaGreen}


        'Creando una nueva serie
        Dim s As New Telerik.Reporting.Charting.ChartSeries()

        'Limpiando el grafico
        Chart1.Series.Clear()
        ' The series and axis items are cleared so that each run starts from an empty chart before
        ' the new series is added.
        Chart1.PlotArea.XAxis.Clear()

        'Característica de la serie
        s.Name = My.Resources.Idioma.TipoArea
        s.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar


        'Definiendo los colores del degradado
        s.Appearance.FillStyle.MainColor = Color.YellowGreen
        s.Appearance.FillStyle.SecondColor = Color.Green
        'Define si se mostrarán las etiquetas teniendo en cuenta
        s.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        s.Appearance.TextAppearance.TextProperties.Color = Color.Black

        'Define donde se ubicarán las etiquetas de las barras
        s.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        'Declarando los objetos necesarios para realizar las consultas

        Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo)
        Dim ds As DsTipoAreaMonitoreo
        Dim descripcionTipoArea As String
        Dim descripcionTipoAreaEditada As String
        Dim palabraCorta As String
        Dim palabras() As String


        'Definiendo las barras para cada valor
        ds = daoTipoAreaMonitoreo.ConsultarExposicionARiesgoDelPlanPorTipoArea(Me.IdMonitoreoBcp)

        For Each tipoAreaMonitoreo As DsTipoAreaMonitoreo.TblTipoAreaMonitoreoRow In ds.TblTipoAreaMonitoreo
            'Agregando la barra
            s.AddItem(tipoAreaMonitoreo.ponderacionExpoRiesgo)

            'Obteniendo el nombre del Tipo de Area para el eje X
            descripcionTipoArea = ""
            'Recortando a un máximo de 4 caracteres por palabra para el eje X
            descripcionTipoAreaEditada = tipoAreaMonitoreo.descripcionTipoArea
            ' Splitting on single spaces yields empty entries for repeated spaces, and those
            ' entries still count toward the i < 4 limit.
            palabras = Split(descripcionTipoAreaEditada, " ")
            For i As Integer = 0 To palabras.Length - 1
                If (palabras(i) <> "") Then
                    If (i < 4) Then
                        ' Only words longer than 4 characters are kept, cut to 4, and each adds a
                        ' leading space. For example, "Centro de Datos Principal" becomes " Cent
                        ' Dato Prin", and "de" is dropped.
                        If (palabras(i).Count > 4) Then
                            palabraCorta = palabras(i).Remove(4)
                            descripcionTipoArea = descripcionTipoArea + " " + palabraCorta
                        End If
                    End If
                End If
            Next
            ' Adds one axis label per bar, in the same order as s.AddItem, so each label matches
            ' its bar.
            Chart1.PlotArea.XAxis.AddItem(descripcionTipoArea)
        Next

        'Definiendo los colores de la barra por cada valor
        Dim iColores As Integer = 0
        ' Colors cycle every 9 bars: iColores resets after 8, so the 10th bar reuses the first
        ' pair.
        For Each item As Telerik.Reporting.Charting.ChartSeriesItem In s.Items
            'Los colores se van cambiando
            If iColores > 8 Then
                iColores = 0
            End If
            item.Appearance.FillStyle.MainColor = Colores(iColores)
            item.Appearance.FillStyle.SecondColor = Colores2(iColores)
            'Aumentando el contador para cambiar los colores
            iColores = iColores + 1
        Next

        'Definiendo las etiquetas del eje X
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        ' The labels are positioned manually at Y = 20 and rotated 290 degrees so that the
        ' abbreviated names fit under narrow bars.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0!
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290.0!
        ' AutoScale is off so the axis shows the items added above instead of generated values.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black


        'Añadiendo la serie
        Chart1.Series.Add(s)

    End Sub

    ''' <summary>
    ''' Same construction as Chart1, but with one bar per category from
    ''' ConsultarFactorExpoDelPlanPorCategorias and a lighter 9-color palette.
    ''' </summary>
    Private Sub Chart2_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart2.NeedDataSource
        'Definiendo los valores por defecto de unos componentes del grafico
        Chart2.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Right
        Chart2.Legend.Visible = False

        'Definiendo los colores que se van a utilizar en el degradado de las barras
        Dim Colores() As Color = {Color.PaleGreen, Color.LightBlue, Color.LightYellow, _
        Color.Honeydew, Color.Plum, Color.Lavender, Color.Beige, _
        Color.GhostWhite, Color.SeaGreen}
        Dim Colores2() As Color = {Color.MediumSeaGreen, Color.DodgerBlue, Color.Yellow, _
        Color.DarkSeaGreen, Color.Orchid, Color.Gray, Color.Khaki, _
         Color.CadetBlue, Color.LightSeaGreen}

        'Creando una nueva serie
        Dim s As New Telerik.Reporting.Charting.ChartSeries()

        'Limpiando el grafico
        Chart2.Series.Clear()
        Chart2.PlotArea.XAxis.Clear()

        'Característica de la serie
        s.Name = My.Resources.Idioma.TipoArea
        s.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar

        'Definiendo los colores del degradado
        s.Appearance.FillStyle.MainColor = Color.YellowGreen
        s.Appearance.FillStyle.SecondColor = Color.Green
        'Define si se mostrarán las etiquetas teniendo en cuenta
        s.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Bottom
        s.Appearance.TextAppearance.TextProperties.Color = Color.Black


        'Define donde se ubicarán las etiquetas de las barras
        s.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        'Declarando los objetos necesarios para realizar las consultas

        Dim daoTipoAreaMonitoreo As IDaoTipoAreaMonitoreo = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoTipoAreaMonitoreo)
        Dim ds As DsCategoriaMonitoreoBcp
        Dim descripcionCategoria As String
        Dim descripcionCategoriaEditada As String
        Dim palabraCorta As String
        Dim palabras() As String

        'Definiendo las barras para cada valor
        ds = daoTipoAreaMonitoreo.ConsultarFactorExpoDelPlanPorCategorias(Me.IdMonitoreoBcp)

        For Each categoriaMonitoreo As DsCategoriaMonitoreoBcp.TblCategoriaMonitoreoBcpRow In ds.TblCategoriaMonitoreoBcp
            'Agregando la barra
            s.AddItem(categoriaMonitoreo.ponderacionExpoRiesgo)

            'Obteniendo el nombre de la Categoria para el eje X
            descripcionCategoria = ""
            'Recortando a un máximo de 4 caracteres por palabra para el eje X
            descripcionCategoriaEditada = categoriaMonitoreo.descripcionCategoria
            ' Category names are shortened with the same rule as in Chart1: the first four split
            ' positions, words over 4 characters cut to 4, shorter words dropped.
            palabras = Split(descripcionCategoriaEditada, " ")
            For i As Integer = 0 To palabras.Length - 1
                If (palabras(i) <> "") Then
                    If (i < 4) Then
                        If (palabras(i).Count > 4) Then
                            palabraCorta = palabras(i).Remove(4)
                            descripcionCategoria = descripcionCategoria + " " + palabraCorta
                        End If
                    End If
                End If
            Next
            Chart2.PlotArea.XAxis.AddItem(descripcionCategoria)
        Next

        'Definiendo los colores de la barra por cada valor
        Dim iColores As Integer = 0
        For Each item As Telerik.Reporting.Charting.ChartSeriesItem In s.Items
            'Los colores se van cambiando
            If iColores > 8 Then
                iColores = 0
            End If
            item.Appearance.FillStyle.MainColor = Colores(iColores)
            item.Appearance.FillStyle.SecondColor = Colores2(iColores)
            'Aumentando el contador para cambiar los colores
            iColores = iColores + 1
        Next

        'Definiendo las etiquetas del eje X
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20.0!
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290.0!
        ' With AutoScale off, the category labels added in the loop are used as the axis items.
        Chart2.PlotArea.XAxis.AutoScale = False
        Chart2.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart2.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black


        'Añadiendo la serie
        Chart2.Series.Add(s)
    End Sub

    'Reporte de Exposicion al riesgo para obtener la licencia dinamicamente
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim _daoEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' The license data is read through a directly created DaoEmpresa.
        Dim daoEmpresa As DaoEmpresa = New DaoEmpresa
        Dim ds As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        ' Takes nombreEmpresa from the first row of the first returned table, so LicenciaAdquirida
        ' must return at least one row. The text starts with the ControlRisk mark and the
        ' localized Licencia word.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
