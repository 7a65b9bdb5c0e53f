Imports Com.Alvozo.LogicaNegocio
Imports System.Drawing
Imports Telerik.Reporting.Charting
Imports Telerik.Reporting.Charting.Styles
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa

''' <summary>
''' Inherent risk per category for one company and area. Set IdEmpresa, IdArea and IdTipoProceso
''' before rendering, with IdTipoProceso 0 for the general consolidation.
''' </summary>
Public Class ReporteConsolidadoGeneralRiesgoInherenteAreasYCategorias
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' The detail section repeats once for each row of the table bound in the report's
    ''' NeedDataSource handler, and its five text boxes read that table's columns by name.
    ''' </summary>
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents ReportHeaderSection1 As Telerik.Reporting.ReportHeaderSection
    ''' <summary>
    ''' The report footer prints once after all rows. It holds both charts, the rotated captions
    ''' beside them and the category captions under them.
    ''' </summary>
    Friend WithEvents ReportFooterSection1 As Telerik.Reporting.ReportFooterSection
    Friend WithEvents txtZalsanex As Telerik.Reporting.TextBox
    ''' <summary>
    ''' TextBox6 to TextBox10 are the column captions in the report header, and InitializeComponent
    ''' gives each the same x position and width as the detail field below it (TextBox11 to
    ''' TextBox15), so moving one without the other misaligns the columns.
    ''' </summary>
    Friend WithEvents TextBox9 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox8 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox7 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox6 As Telerik.Reporting.TextBox
    Friend WithEvents Shape2 As Telerik.Reporting.Shape
    Friend WithEvents Shape3 As Telerik.Reporting.Shape
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    Friend WithEvents TextBox3 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox2 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox10 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    Friend WithEvents Shape1 As Telerik.Reporting.Shape
    ''' <summary>
    ''' TextBox11 to TextBox15 bind to idCategoriaRiesgo, descripcionCategoria, TotalAmenazas,
    ''' valorRiesgoInherente and significadoRiesgoInherente, so the table returned by either
    ''' consolidation query must carry exactly these column names.
    ''' </summary>
    Friend WithEvents TextBox15 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox14 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox13 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox12 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox11 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' The page footer text joins the localized word from Pagina() with the engine's PageNumber.
    ''' </summary>
    Friend WithEvents pageInfoTextBox As Telerik.Reporting.TextBox
    ''' <summary>
    ''' The designer sets only the appearance of this chart. Its bars, one per category row with
    ''' height valorRiesgoInherente, are built in code in Chart1_NeedDataSource.
    ''' </summary>
    Friend WithEvents Chart1 As Telerik.Reporting.Chart
    ''' <summary>
    ''' Rotated 270 degrees beside Chart1 as its value caption (ValorRI()); TextBox17 plays the same
    ''' role beside Chart2 with TotalAmenazas().
    ''' </summary>
    Friend WithEvents TextBox5 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox4 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox16 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox17 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Bars for this chart are built in Chart2_NeedDataSource, one per category row with height
    ''' TotalAmenazas.
    ''' </summary>
    Friend WithEvents Chart2 As Telerik.Reporting.Chart
    ''' <summary>
    ''' The license footer comes from Licencia(Parameters.IdEmpresa), so the company parameter must
    ''' be set before rendering, just as the header's company name needs it.
    ''' </summary>
    Friend WithEvents TextBox18 As Telerik.Reporting.TextBox

    ''' <summary>
    ''' Backing fields read by all three NeedDataSource handlers; each has a twin report parameter
    ''' of the same name that the property setters keep equal.
    ''' </summary>
    Private _idEmpresa As Integer
    Private _idArea As Integer
    Private _idTipoProceso As Integer

    Private Sub InitializeComponent()
        Dim ChartPaddings1 As Telerik.Reporting.Charting.Styles.ChartPaddings = New Telerik.Reporting.Charting.Styles.ChartPaddings()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReporteConsolidadoGeneralRiesgoInherenteAreasYCategorias))
        Dim ChartMarginsTitle1 As Telerik.Reporting.Charting.Styles.ChartMarginsTitle = New Telerik.Reporting.Charting.Styles.ChartMarginsTitle()
        Dim Corners1 As Telerik.Reporting.Charting.Styles.Corners = New Telerik.Reporting.Charting.Styles.Corners()
        Dim ChartMargins1 As Telerik.Reporting.Charting.Styles.ChartMargins = New Telerik.Reporting.Charting.Styles.ChartMargins()
        Dim ChartPaddings2 As Telerik.Reporting.Charting.Styles.ChartPaddings = New Telerik.Reporting.Charting.Styles.ChartPaddings()
        Dim ChartMarginsTitle2 As Telerik.Reporting.Charting.Styles.ChartMarginsTitle = New Telerik.Reporting.Charting.Styles.ChartMarginsTitle()
        Dim Corners2 As Telerik.Reporting.Charting.Styles.Corners = New Telerik.Reporting.Charting.Styles.Corners()
        Dim ChartMargins2 As Telerik.Reporting.Charting.Styles.ChartMargins = New Telerik.Reporting.Charting.Styles.ChartMargins()
        Dim ReportParameter1 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Dim ReportParameter2 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Dim ReportParameter3 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Me.DetailSection1 = New Telerik.Reporting.DetailSection()
        Me.TextBox15 = New Telerik.Reporting.TextBox()
        Me.TextBox14 = New Telerik.Reporting.TextBox()
        Me.TextBox13 = New Telerik.Reporting.TextBox()
        Me.TextBox12 = New Telerik.Reporting.TextBox()
        Me.TextBox11 = New Telerik.Reporting.TextBox()
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection()
        Me.pageInfoTextBox = New Telerik.Reporting.TextBox()
        Me.ReportHeaderSection1 = New Telerik.Reporting.ReportHeaderSection()
        Me.txtZalsanex = New Telerik.Reporting.TextBox()
        Me.TextBox9 = New Telerik.Reporting.TextBox()
        Me.TextBox8 = New Telerik.Reporting.TextBox()
        Me.TextBox7 = New Telerik.Reporting.TextBox()
        Me.TextBox6 = New Telerik.Reporting.TextBox()
        Me.Shape2 = New Telerik.Reporting.Shape()
        Me.Shape3 = New Telerik.Reporting.Shape()
        Me.txtTitulo = New Telerik.Reporting.TextBox()
        Me.TextBox3 = New Telerik.Reporting.TextBox()
        Me.TextBox2 = New Telerik.Reporting.TextBox()
        Me.TextBox10 = New Telerik.Reporting.TextBox()
        Me.TextBox1 = New Telerik.Reporting.TextBox()
        Me.Shape1 = New Telerik.Reporting.Shape()
        Me.ReportFooterSection1 = New Telerik.Reporting.ReportFooterSection()
        Me.Chart1 = New Telerik.Reporting.Chart()
        Me.TextBox5 = New Telerik.Reporting.TextBox()
        Me.TextBox4 = New Telerik.Reporting.TextBox()
        Me.TextBox16 = New Telerik.Reporting.TextBox()
        Me.TextBox17 = New Telerik.Reporting.TextBox()
        Me.Chart2 = New Telerik.Reporting.Chart()
        Me.TextBox18 = New Telerik.Reporting.TextBox()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(0.6299999952316284, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox15, Me.TextBox14, Me.TextBox13, Me.TextBox12, Me.TextBox11})
        Me.DetailSection1.Name = "DetailSection1"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(13.09523868560791, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.9470913410186768, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6000006198883057, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox15.Value = "=Fields.significadoRiesgoInherente"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(10.978836059570312, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.999999761581421, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox14.Value = "=Fields.valorRiesgoInherente"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(8.62433910369873, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.3468894958496094, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox13.Value = "=Fields.TotalAmenazas"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.4814815521240234, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(7.094508647918701, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox12.Value = "=Fields.descripcionCategoria"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0793650820851326, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.3469898700714111, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox11.Value = "=Fields.idCategoriaRiesgo"
        '
        'PageFooterSection1
        '
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.699999988079071, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.pageInfoTextBox, Me.TextBox18})
        Me.PageFooterSection1.Name = "PageFooterSection1"
        Me.PageFooterSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
        '
        'pageInfoTextBox
        '
        Me.pageInfoTextBox.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(12.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.07354413717985153, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.pageInfoTextBox.Name = "pageInfoTextBox"
        Me.pageInfoTextBox.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.481481552124023, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999005436897278, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.pageInfoTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.pageInfoTextBox.StyleName = "PageInfo"
        Me.pageInfoTextBox.Value = "=Pagina() + PageNumber"
        '
        'ReportHeaderSection1
        '
        Me.ReportHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(4.179999828338623, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.txtZalsanex, Me.TextBox9, Me.TextBox8, Me.TextBox7, Me.TextBox6, Me.Shape2, Me.Shape3, Me.txtTitulo, Me.TextBox3, Me.TextBox2, Me.TextBox10, Me.TextBox1, Me.Shape1})
        Me.ReportHeaderSection1.Name = "ReportHeaderSection1"
        '
        'txtZalsanex
        '
        Me.txtZalsanex.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0793650820851326, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.26455026865005493, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtZalsanex.Name = "txtZalsanex"
        Me.txtZalsanex.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.873544692993164, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388889908790588, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtZalsanex.Style.Color = System.Drawing.Color.Blue
        Me.txtZalsanex.Style.Font.Bold = True
        Me.txtZalsanex.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtZalsanex.Value = "ControlRisk"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(10.978836059570312, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.174603223800659, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.999999761581421, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox9.Value = "=ValorRI()"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(8.62433910369873, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.174603223800659, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.3468894958496094, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox8.Value = "=TotalAmenazas()"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.4814815521240234, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.174603223800659, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(7.094508647918701, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox7.Value = "=Categoria()"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0793650820851326, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.174603223800659, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.3469898700714111, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox6.Value = "=Id()"
        '
        'Shape2
        '
        Me.Shape2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0793650820851326, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.9417989253997803, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.ShapeType = New Telerik.Reporting.Drawing.Shapes.LineShape(Telerik.Reporting.Drawing.Shapes.LineDirection.EW)
        Me.Shape2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(16.296297073364258, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.13227534294128418, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape2.Style.LineWidth = New Telerik.Reporting.Drawing.Unit(2.0, Telerik.Reporting.Drawing.UnitType.Point)
        '
        'Shape3
        '
        Me.Shape3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0793650820851326, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.9894180297851562, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.ShapeType = New Telerik.Reporting.Drawing.Shapes.LineShape(Telerik.Reporting.Drawing.Shapes.LineDirection.EW)
        Me.Shape3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(16.296297073364258, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.13227534294128418, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape3.Style.LineWidth = New Telerik.Reporting.Drawing.Unit(2.0, Telerik.Reporting.Drawing.UnitType.Point)
        '
        'txtTitulo
        '
        Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.4814815521240234, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.4338624477386475, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(13.84487247467041, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Style.Color = System.Drawing.Color.DarkCyan
        Me.txtTitulo.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtTitulo.Value = "=ReporteConsolidadoGeneralRiesgoInherenteAreasCategorias(Parameters.IdTipoProceso)"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(2.275132417678833, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.5873016119003296, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.728571891784668, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox3.Value = "=NombreEmpresaActual(Parameters.IdEmpresa)"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0793650820851326, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.5873016119003296, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.6469899415969849, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox2.Value = "=NombreEmpresa() + "":"""
        '
        'TextBox10
        '
        Me.TextBox10.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(13.09523868560791, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.174603223800659, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.9470913410186768, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6000006198883057, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox10.Value = "=SignificadoRI()"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0793650820851326, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.0052909851074219, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.873544692993164, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388887524604797, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Style.Font.Bold = False
        Me.TextBox1.StyleName = "PageInfo"
        Me.TextBox1.Value = "=NOW().toString(""dd/MM/yyyy"")"
        '
        'Shape1
        '
        Me.Shape1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0793650820851326, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.10582010447978973, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape1.Name = "Shape1"
        Me.Shape1.ShapeType = New Telerik.Reporting.Drawing.Shapes.LineShape(Telerik.Reporting.Drawing.Shapes.LineDirection.EW)
        Me.Shape1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(16.296297073364258, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.13227513432502747, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape1.Style.LineWidth = New Telerik.Reporting.Drawing.Unit(2.0, Telerik.Reporting.Drawing.UnitType.Point)
        '
        'ReportFooterSection1
        '
        Me.ReportFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(12.140000343322754, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.ReportFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.Chart1, Me.TextBox5, Me.TextBox4, Me.TextBox16, Me.TextBox17, Me.Chart2})
        Me.ReportFooterSection1.Name = "ReportFooterSection1"
        '
        'Chart1
        '
        ChartPaddings1.Bottom = CType(resources.GetObject("ChartPaddings1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.Appearance.Dimensions.Paddings = ChartPaddings1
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
        Me.Chart1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.7936508059501648, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.34391534328460693, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Name = "Chart1"
        Me.Chart1.PlotArea.Appearance.Border.Color = System.Drawing.Color.DarkGray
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
        Me.Chart1.PlotArea.Appearance.Position.X = 47.04!
        Me.Chart1.PlotArea.Appearance.Position.Y = 9.7!
        Me.Chart1.PlotArea.EmptySeriesMessage.Appearance.Visible = True
        Me.Chart1.PlotArea.EmptySeriesMessage.Visible = True
        Me.Chart1.PlotArea.XAxis.Appearance.MajorGridLines.Color = System.Drawing.Color.DimGray
        Me.Chart1.PlotArea.XAxis.Appearance.MajorGridLines.Width = 0.0!
        Me.Chart1.PlotArea.XAxis.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Chart1.PlotArea.YAxis.Appearance.MajorGridLines.Color = System.Drawing.Color.Black
        Me.Chart1.PlotArea.YAxis.Appearance.MinorGridLines.Width = 0.0!
        Me.Chart1.PlotArea.YAxis.Appearance.MinorTick.Width = 0.0!
        Me.Chart1.PlotArea.YAxis.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Chart1.PlotArea.YAxis2.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Chart1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(15.5755615234375, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.144743919372559, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Style.BackgroundColor = System.Drawing.Color.White
        '
        'TextBox5
        '
        Me.TextBox5.Angle = 270.0
        Me.TextBox5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.10582010447978973, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.34391534328460693, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.6469900012016296, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.144743919372559, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox5.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox5.Style.Font.Bold = False
        Me.TextBox5.Style.Font.Italic = False
        Me.TextBox5.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox5.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox5.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox5.Value = "=ValorRI()"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.7936508059501648, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.502645492553711, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(15.5755615234375, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.4854840040206909, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox4.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox4.Style.Font.Italic = True
        Me.TextBox4.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox4.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox4.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox4.Value = "=Categorias()"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.7671957612037659, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(11.296296119689941, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(15.5755615234375, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.4854840040206909, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox16.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox16.Style.Font.Italic = True
        Me.TextBox16.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox16.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox16.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox16.Value = "=Categorias()"
        '
        'TextBox17
        '
        Me.TextBox17.Angle = 270.0
        Me.TextBox17.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.10582010447978973, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(6.111111164093018, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.6469900012016296, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.144743919372559, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox17.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox17.Style.Font.Bold = False
        Me.TextBox17.Style.Font.Italic = False
        Me.TextBox17.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox17.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox17.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox17.Value = "=TotalAmenazas()"
        '
        'Chart2
        '
        ChartPaddings2.Bottom = CType(resources.GetObject("ChartPaddings2.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart2.Appearance.Dimensions.Paddings = ChartPaddings2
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
        Me.Chart2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.7671957612037659, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(6.111111164093018, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart2.Name = "Chart2"
        Me.Chart2.PlotArea.Appearance.Border.Color = System.Drawing.Color.DarkGray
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
        Me.Chart2.PlotArea.Appearance.Position.X = 47.04!
        Me.Chart2.PlotArea.Appearance.Position.Y = 9.7!
        Me.Chart2.PlotArea.EmptySeriesMessage.Appearance.Visible = True
        Me.Chart2.PlotArea.EmptySeriesMessage.Visible = True
        Me.Chart2.PlotArea.XAxis.Appearance.MajorGridLines.Color = System.Drawing.Color.DimGray
        Me.Chart2.PlotArea.XAxis.Appearance.MajorGridLines.Width = 0.0!
        Me.Chart2.PlotArea.XAxis.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Chart2.PlotArea.YAxis.Appearance.MajorGridLines.Color = System.Drawing.Color.Black
        Me.Chart2.PlotArea.YAxis.Appearance.MinorGridLines.Width = 0.0!
        Me.Chart2.PlotArea.YAxis.Appearance.MinorTick.Width = 0.0!
        Me.Chart2.PlotArea.YAxis.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Chart2.PlotArea.YAxis2.AxisLabel.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Chart2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(15.5755615234375, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.144743919372559, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart2.Style.BackgroundColor = System.Drawing.Color.White
        '
        'TextBox18
        '
        Me.TextBox18.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.10582010447978973, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.07354413717985153, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(11.499798774719238, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox18.Value = "=Licencia(Parameters.IdEmpresa)"
        '
        'ReporteConsolidadoGeneralRiesgoInherenteAreasYCategorias
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.DetailSection1, Me.PageFooterSection1, Me.ReportHeaderSection1, Me.ReportFooterSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.539682626724243, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
        ReportParameter1.Name = "IdEmpresa"
        ReportParameter1.Type = Telerik.Reporting.ReportParameterType.[Integer]
        ReportParameter2.Name = "IdArea"
        ReportParameter2.Type = Telerik.Reporting.ReportParameterType.[Integer]
        ReportParameter3.Name = "IdTipoProceso"
        ReportParameter3.Type = Telerik.Reporting.ReportParameterType.[Integer]
        Me.ReportParameters.Add(ReportParameter1)
        Me.ReportParameters.Add(ReportParameter2)
        Me.ReportParameters.Add(ReportParameter3)
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(16.481481552124023, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    ''' <summary>
    ''' With DataSource left as Nothing, the report raises NeedDataSource when it renders, and the
    ''' handler below supplies the rows for the chosen company, area and process type.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        ' Usar fuente de datos de Programación .
        ' para conectarse a una fuente de datos en el
        ' elemento NeedDataSource event handler.

        '  Aislar el informe desde el origen de datos,
        ' eliminar la propiedad DataSource desde el diseñador 
        ' informe y establecer a nada (Nothing)
        DataSource = Nothing

    End Sub

    Public Property IdEmpresa As Integer
        Get
            Return _idEmpresa
        End Get
        Set(value As Integer)
            ' The parameter is set before the field. The header and footer expressions read
            ' Parameters.IdEmpresa, while the data and chart queries read this property, so both
            ' must carry the same value.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Public Property IdArea As Integer
        Get
            Return _idArea
        End Get
        Set(value As Integer)
            ' No layout expression reads Parameters.IdArea; the area reaches the output only
            ' through this property, which the three queries pass as their first argument.
            InicializarArea(value)
            _idArea = value
        End Set
    End Property

    Public Property IdTipoProceso As Integer
        Get
            Return _idTipoProceso
        End Get
        Set(value As Integer)
            ' Parameters.IdTipoProceso drives the title and the property drives the queries;
            ' setting only one of them gives a title that does not match the data.
            InicializarTipoProceso(value)
            _idTipoProceso = value
        End Set
    End Property

    ''' <summary>
    ''' The lookup is by name, so the string must match the Name given to ReportParameter1 in
    ''' InitializeComponent.
    ''' </summary>
    Protected Sub InicializarEmpresa(IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Protected Sub InicializarArea(IdArea As Integer)
        ' VB names are case-insensitive, so idArea here is the IdArea argument of this method and
        ' not the _idArea field.
        Me.ReportParameters("IdArea").Value = idArea
    End Sub

    Protected Sub InicializarTipoProceso(IdTipoProceso As Integer)
        ' As in InicializarArea, idTipoProceso resolves to the method's own IdTipoProceso
        ' argument.
        Me.ReportParameters("IdTipoProceso").Value = idTipoProceso
    End Sub

    ''' <summary>
    ''' Returns the name from the first company row for IdEmpresa; with no row, Item(0) throws.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)

        Dim configuracion As IConfiguracionEmpresa
        ' The company-configuration service is resolved on every call. The function declares no
        ' return type, so its result is typed Object and the header expression turns it into text.
        configuracion = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresas As DsEmpresa

        dsEmpresas = configuracion.CargarEmpresa(IdEmpresa)
        Return (dsEmpresas.tblEmpresa.Item(0).nombreEmpresa)

    End Function

    'Devuelve el texto Pagina del archivo .resx para el idioma actual
    Public Shared Function Pagina() As String
        ' Layout expressions such as =Pagina() + PageNumber call these Public Shared functions by
        ' name, so renaming one breaks the matching TextBox Value string.
        Return My.Resources.Idioma.Pagina
    End Function
    'Devuelve el texto Nombre de la empresa del archivo .resx para el idioma actual
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    'Devuelve el texto Categoria de riesgo del archivo .resx para el idioma actual
    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.CategoriaRiesgo
    End Function
    'Devuelve el texto Total amenazas del archivo .resx para el idioma actual
    Public Shared Function TotalAmenazas() As String
        ' Used twice, as the header column caption (TextBox8) and as the rotated caption beside
        ' Chart2 (TextBox17).
        Return My.Resources.Idioma.TotalAmenazas
    End Function
    'Devuelve el texto Riesgo inherente del archivo .resx para el idioma actual
    Public Shared Function ValorRI() As String
        ' Used twice, as the header column caption (TextBox9) and as the rotated caption beside
        ' Chart1 (TextBox5).
        Return My.Resources.Idioma.RiesgoInherente
    End Function
    'Devuelve el texto significado del archivo .resx para el idioma actual
    Public Shared Function SignificadoRI() As String
        Return My.Resources.Idioma.SignificadoRI
    End Function
    'Devuelve el texto Id - Identificador Unico del archivo .resx para el idioma actual
    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function
    'Devuelve el texto Categoria del archivo .resx para el idioma actual
    Public Shared Function Categorias() As String
        ' Both category captions under the charts (TextBox4 and TextBox16) show this same text.
        Return My.Resources.Idioma.Categorias
    End Function

    ''' <summary>
    ''' Called from the txtTitulo expression with Parameters.IdTipoProceso, so the title follows the
    ''' report parameter while the rows follow the IdTipoProceso property.
    ''' </summary>
    Public Shared Function ReporteConsolidadoGeneralRiesgoInherenteAreasCategorias(ByVal IdTipoProceso As Integer) As String
        Try


            ' 0 gives the general title. Otherwise the process type name, taken from the first
            ' returned row, fills placeholder {0} of the resource text.
            If (IdTipoProceso <> 0) Then
                'Cargamos el nombre 
                Dim configuracion As IConfiguracionEmpresa
                configuracion = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
                Dim dsTipoMacroprocesos As DsTipoMacroproceso
                Dim nombreTipoMacroproceso As String
                dsTipoMacroprocesos = configuracion.CargarTipoMacroproceso(IdTipoProceso)
                ' Expects at least one row for IdTipoProceso; with none, Item(0) throws.
                nombreTipoMacroproceso = dsTipoMacroprocesos.TblTipoMacroproceso.Item(0).NOMBRETIPO

                Return String.Format(My.Resources.IdiomaConsolidado.ReporteConsolidadoTipoProcesoRiesgoInherenteAreasCategorias, nombreTipoMacroproceso)
            Else
                Return My.Resources.IdiomaConsolidado.ReporteConsolidadoGeneralRiesgoInherenteAreasCategorias
            End If

        Catch ex As Exception
            ' The catch adds no handling: a failure from the service or from Item(0) reaches
            ' whoever evaluated the title expression.
            Throw ex
        End Try
    End Function

    Private Sub ReporteConsolidadoGeneralRiesgoInherenteAreasCategorias_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim consolidadoServicio As IConsolidadoRiesgoInherente
        consolidadoServicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)
        Dim DsCategoriaRiesgo As DsCategoriaRiesgo

        ' The rows are assigned to this processing instance, not to Me, so the report definition
        ' keeps the Nothing set in New for later renders.
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)

        Dim table As New DataTable("Table")

        ' Zero selects the general consolidation; any other value restricts the query to that
        ' process type.
        If (IdTipoProceso <> 0) Then
            ' Argument order is area, process type, company; all three are Integers, so a swapped
            ' order still compiles and queries the wrong rows.
            DsCategoriaRiesgo = consolidadoServicio.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoria(IdArea, IdTipoProceso, IdEmpresa)

        Else
            DsCategoriaRiesgo = consolidadoServicio.ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoria(IdArea, IdEmpresa)

        End If


        ' Merge copies the typed rows into a plain table named "Table"; DataMember must name that
        ' same table or the detail section finds no rows.
        table.Merge(DsCategoriaRiesgo.TblCategoriaRiesgo)
        ' DataMember is set before DataSource so the named table is chosen when the source is
        ' assigned.
        processingReport.DataMember = "Table"

        processingReport.DataSource = table

    End Sub

    Private Sub Chart1_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource
        Chart1.Legend.Appearance.Position.AlignedPosition = CType(512, AlignedPositions)
        Chart1.Legend.Visible = False

        ' Series and axis labels are cleared first so a repeated run of this handler does not
        ' append to bars and labels from an earlier run.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        ' YellowGreen and Green stay as the fill only for bars whose colorNivel is not rojo,
        ' amarillo or verde; the loop overrides the others item by item.
        Dim chartSeries As New ChartSeries
        chartSeries.Name = "Categorias"
        chartSeries.Type = ChartSeriesType.Bar
        chartSeries.Appearance.FillStyle.MainColor = Color.YellowGreen
        chartSeries.Appearance.FillStyle.SecondColor = Color.Green

        chartSeries.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, AlignedPositions)
        chartSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
        chartSeries.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        ' Runs the same query as the detail section. The bars line up with the table rows only if
        ' both calls return the same rows in the same order.
        Dim consolidadoServicio As IConsolidadoRiesgoInherente
        consolidadoServicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)

        Dim DsCategoriaRiesgo As DsCategoriaRiesgo
        '0 es el ID para el cargue consolidado General y un id de tipoProceso el cargue para el tipo Proceso
        If (IdTipoProceso <> 0) Then
            DsCategoriaRiesgo = consolidadoServicio.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoria(IdArea, IdTipoProceso, IdEmpresa)

        Else
            DsCategoriaRiesgo = consolidadoServicio.ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoria(IdArea, IdEmpresa)

        End If

        Dim Categoria As DsCategoriaRiesgo.TblCategoriaRiesgoRow
        Dim nombre As String
        Dim descripcionCategoria As String
        Dim TextoCompletoSeparado() As String
        Dim i As Integer

        Dim auxiliarx As String
        Dim contador As Integer = 0

        ' Each row adds one bar and then one axis label in the same order, so label n names bar n.
        For Each Categoria In DsCategoriaRiesgo.TblCategoriaRiesgo.Rows
            ' Example with rows coloured rojo, other, verde: contador is 0, 1, 2 when each bar is
            ' styled, so bar 0 is red, bar 1 keeps the series fill and bar 2 is light green.
            chartSeries.AddItem(Categoria.valorRiesgoInherente)
            ' Colours the bar just added. contador is its index and advances once per row, whatever
            ' its colorNivel.
            If Categoria.colorNivel = "rojo" Then
                chartSeries.Item(contador).Appearance.FillStyle.MainColor = Color.Red
                chartSeries.Item(contador).Appearance.FillStyle.SecondColor = Color.DarkRed
                chartSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
                contador = contador + 1
            ElseIf Categoria.colorNivel = "amarillo" Then
                chartSeries.Item(contador).Appearance.FillStyle.MainColor = Color.Yellow
                chartSeries.Item(contador).Appearance.FillStyle.SecondColor = Color.Gold
                chartSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
                contador = contador + 1
            ElseIf Categoria.colorNivel = "verde" Then
                chartSeries.Item(contador).Appearance.FillStyle.MainColor = Color.LightGreen
                chartSeries.Item(contador).Appearance.FillStyle.SecondColor = Color.Green
                chartSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
                contador = contador + 1
            Else
                contador = contador + 1
            End If

            auxiliarx = ""

            descripcionCategoria = Categoria.descripcionCategoria

            ' Builds the short axis label from the first four space-separated pieces. Pieces of
            ' four characters or fewer are dropped and longer ones are cut to four, e.g. "Riesgo
            ' de mercado financiero" gives " Ries merc fina", with a leading space.
            TextoCompletoSeparado = Split(descripcionCategoria, " ")
            For i = 0 To TextoCompletoSeparado.Length - 1 Step +1
                ' Double spaces produce empty pieces; they are skipped here but still count toward
                ' the four-piece limit checked by i.
                If TextoCompletoSeparado(i) <> "" Then
                    If (i < 4) Then
                        ' Count() counts the string's characters through the LINQ extension,
                        ' giving the same number as Length.
                        If (TextoCompletoSeparado(i).Count() > 4) Then
                            ' Remove(4) keeps only the first four characters of the piece.
                            nombre = TextoCompletoSeparado(i).Remove(4)
                            auxiliarx = auxiliarx & " " & nombre
                        End If
                    End If
                End If
            Next

            ' If none of the first four pieces is longer than four characters, the label added
            ' here is an empty string.
            Me.Chart1.PlotArea.XAxis.AddItem(auxiliarx)

        Next


        ' AutoScale is off so the axis shows exactly the labels added in the loop instead of
        ' generated ticks. The labels are placed by hand at Y 20 and rotated 290 degrees.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20

        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' The series is attached last, after every item and per-item colour is set.
        Chart1.Series.Add(chartSeries)
    End Sub

    Private Sub Chart2_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chart2.NeedDataSource
        Chart2.Legend.Appearance.Position.AlignedPosition = CType(512, AlignedPositions)
        Chart2.Legend.Visible = False

        Chart2.Series.Clear()
        Chart2.PlotArea.XAxis.Clear()

        Dim chartSeries As New ChartSeries
        chartSeries.Name = "Categorias"
        chartSeries.Type = ChartSeriesType.Bar
        chartSeries.Appearance.FillStyle.MainColor = Color.LightBlue
        chartSeries.Appearance.FillStyle.SecondColor = Color.Blue

        chartSeries.Appearance.LabelAppearance.Position.AlignedPosition = CType(32, AlignedPositions)
        chartSeries.Appearance.TextAppearance.TextProperties.Color = Color.Black
        chartSeries.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Inside

        Dim consolidadoServicio As IConsolidadoRiesgoInherente
        ' This is the third run of the same query in one render, after the detail section and
        ' Chart1. Each handler reads IdArea, IdTipoProceso and IdEmpresa at the moment it runs.
        consolidadoServicio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConsolidadoRiesgoInherente)

        Dim DsCategoriaRiesgo As DsCategoriaRiesgo
        '0 es el ID para el cargue consolidado General y un id de tipoProceso el cargue para el tipo Proceso
        If (IdTipoProceso <> 0) Then
            DsCategoriaRiesgo = consolidadoServicio.ConsultarConsolidadoTipoProcesoDeRiesgoInherentePorAreaYCategoria(IdArea, IdTipoProceso, IdEmpresa)

        Else
            DsCategoriaRiesgo = consolidadoServicio.ConsultarConsolidadoGeneralDeRiesgoInherentePorAreaYCategoria(IdArea, IdEmpresa)

        End If
        Dim Categoria As DsCategoriaRiesgo.TblCategoriaRiesgoRow
        Dim nombre As String
        Dim descripcionCategoria As String
        Dim TextoCompletoSeparado() As String
        Dim i As Integer

        Dim auxiliarx As String

        For Each Categoria In DsCategoriaRiesgo.TblCategoriaRiesgo.Rows
            ' Bar height is the threat count; bars here are not coloured by level and keep the
            ' series colours.
            chartSeries.AddItem(Categoria.TotalAmenazas)

            auxiliarx = ""

            descripcionCategoria = Categoria.descripcionCategoria

            TextoCompletoSeparado = Split(descripcionCategoria, " ")
            For i = 0 To TextoCompletoSeparado.Length - 1 Step +1
                If TextoCompletoSeparado(i) <> "" Then
                    If (i < 4) Then
                        ' This is the same short-label rule as Chart1, so both charts give the
                        ' same row the same axis label.
                        If (TextoCompletoSeparado(i).Count() > 4) Then
                            nombre = TextoCompletoSeparado(i).Remove(4)
                            auxiliarx = auxiliarx & " " & nombre
                        End If
                    End If
                End If
            Next

            ' One label is added for each bar, even when it is empty, so the labels stay paired
            ' with the bars by position.
            Me.Chart2.PlotArea.XAxis.AddItem(auxiliarx)

        Next


        Chart2.PlotArea.XAxis.AutoScale = False
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = AlignedPositions.None
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20

        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart2.PlotArea.XAxis.AutoScale = False
        Chart2.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart2.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' As in Chart1, the series is attached only after all its items exist.
        Chart2.Series.Add(chartSeries)
    End Sub

    ''' <summary>
    ''' Footer text: product mark, localized license word and nombreEmpresa from the first row of
    ''' the first table returned by LicenciaAdquirida. Throws if that table has no rows.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String

        Dim configuracion As IConfiguracionEmpresa
        configuracion = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As DaoEmpresa

        ' DaoEmpresa is created directly here instead of being obtained through
        ' LocalizadorServicios like the other data calls in this class.
        daoEmpresa = New DaoEmpresa()
        Dim dsLicencia As DataSet
        dsLicencia = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        ' The company name is read by the column name nombreEmpresa from the first table, so
        ' LicenciaAdquirida must return that column in Tables(0).
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dsLicencia.Tables(0).Rows(0)("nombreEmpresa")

    End Function
End Class
