Imports Com.Alvozo.LogicaNegocio

''' <summary>
''' Reporte que muestra las amenazas que afectan a cada área con su respectivo Nivel de Riesgos Residual.
''' </summary>
Public Class ReportePerfilRiesgoRRPorArea
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Repeats once for each row of the table that ReportePerfilRiesgoRRPorArea_NeedDataSource
    ''' assigns. Its seven text boxes bind to the columns idArea, nombreArea and TotalAmenazas, and
    ''' to the four totals for each risk level.
    ''' </summary>
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection

    ''' <summary>
    ''' Holds the page number text box on the right and the licence line from Licencia on the left,
    ''' above a solid top border.
    ''' </summary>
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection

    ''' <summary>
    ''' Printed once at the top of the report. It holds the title, the company name and the column
    ''' headings. Each heading is placed at the same X offset as its detail value so that it sits
    ''' above it. For example, TextBox9 and TextBox14 both start at 9.7002 cm.
    ''' </summary>
    Friend WithEvents ReportHeaderSection1 As Telerik.Reporting.ReportHeaderSection

    ''' <summary>
    ''' Holds Chart1, with TextBox16 rotated 270 degrees as the vertical caption at its left and
    ''' TextBox17 as the caption beneath it.
    ''' </summary>
    Friend WithEvents ReportFooterSection1 As Telerik.Reporting.ReportFooterSection

    ''' <summary>
    ''' Shows a fixed literal text in bold blue at 12 points, above the date box.
    ''' </summary>
    Friend WithEvents txtZalsanex As Telerik.Reporting.TextBox

    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox

    Friend WithEvents Shape1 As Telerik.Reporting.Shape

    Friend WithEvents TextBox2 As Telerik.Reporting.TextBox

    Friend WithEvents TextBox3 As Telerik.Reporting.TextBox

    ''' <summary>
    ''' Its value comes from ReportePerfilRiesgoArea, which receives the IdTipoMacroproceso report
    ''' parameter and not the private field.
    ''' </summary>
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox

    Friend WithEvents Shape3 As Telerik.Reporting.Shape

    Friend WithEvents Shape2 As Telerik.Reporting.Shape

    Friend WithEvents TextBox6 As Telerik.Reporting.TextBox

    Friend WithEvents TextBox7 As Telerik.Reporting.TextBox

    Friend WithEvents TextBox8 As Telerik.Reporting.TextBox

    ''' <summary>
    ''' TextBox9, TextBox19, TextBox10 and TextBox4 are the four level headings. Each calls a shared
    ''' function that reads one fixed row index of the company's level table. Their X offsets of
    ''' 9.70, 11.50, 13.30 and 14.90 cm match TextBox14, TextBox20, TextBox15 and TextBox5.
    ''' </summary>
    Friend WithEvents TextBox9 As Telerik.Reporting.TextBox

    Friend WithEvents TextBox10 As Telerik.Reporting.TextBox

    Friend WithEvents TextBox4 As Telerik.Reporting.TextBox

    Friend WithEvents TextBox11 As Telerik.Reporting.TextBox

    Friend WithEvents TextBox12 As Telerik.Reporting.TextBox

    Friend WithEvents TextBox13 As Telerik.Reporting.TextBox

    Friend WithEvents TextBox14 As Telerik.Reporting.TextBox

    Friend WithEvents TextBox15 As Telerik.Reporting.TextBox

    Friend WithEvents TextBox5 As Telerik.Reporting.TextBox

    ''' <summary>
    ''' Joins the translated word from Pagina with the engine's PageNumber.
    ''' </summary>
    Friend WithEvents pageInfoTextBox As Telerik.Reporting.TextBox

    ''' <summary>
    ''' The designer sets only the appearance. Series and axis items are built at render time in
    ''' Chart1_NeedDataSource.
    ''' </summary>
    Friend WithEvents Chart1 As Telerik.Reporting.Chart

    Friend WithEvents TextBox16 As Telerik.Reporting.TextBox

    Friend WithEvents TextBox17 As Telerik.Reporting.TextBox

    Friend WithEvents TextBox18 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Detail value for the serious total, placed between the very high and high columns.
    ''' </summary>
    Friend WithEvents TextBox20 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Heading over TextBox20, filled from Grave, which reads row index 1.
    ''' </summary>
    Friend WithEvents TextBox19 As Telerik.Reporting.TextBox

    ''' <summary>
    ''' Identificador de la empresa
    ''' </summary>
    Private _idEmpresa As Integer

    ''' <summary>
    ''' Identificador de la empresa
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            ' Returns only the field. A value written straight into ReportParameters("IdEmpresa")
            ' is not reflected here.
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The value goes into the report parameter as well as the field. Expressions such as
            ' Licencia(Parameters.IdEmpresa) read the parameter, while NeedDataSource reads the
            ' field, so both must hold the same value.
            InicializarEmpresa(value)

            ' Stays 0 until assigned. Both NeedDataSource handlers pass this field to the service.
            _idEmpresa = value

        End Set
    End Property

    ''' <summary>
    ''' Identificador del tipo de macroproceso
    ''' </summary>
    Public Property IdTipoMacroproceso() As Integer
        Get
            ' The default of 0 selects the queries over all process types in both NeedDataSource
            ' handlers.
            Return _idTipoMacroproceso
        End Get
        Set(ByVal value As Integer)
            ' The title expression reads the parameter and the data queries read the field, so the
            ' two are kept in step here.
            InicializarTipoMacroproceso(value)

            ' Set after the parameter, so both hold the same value once the setter returns.
            _idTipoMacroproceso = value

        End Set
    End Property

    ''' <summary>
    ''' Indicador del tipo del macroproceso
    ''' </summary>
    Private _idTipoMacroproceso As Integer

    Private Sub InitializeComponent()
        Dim ChartPaddings1 As Telerik.Reporting.Charting.Styles.ChartPaddings = New Telerik.Reporting.Charting.Styles.ChartPaddings()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportePerfilRiesgoRRPorArea))
        Dim ChartMarginsTitle1 As Telerik.Reporting.Charting.Styles.ChartMarginsTitle = New Telerik.Reporting.Charting.Styles.ChartMarginsTitle()
        Dim Corners1 As Telerik.Reporting.Charting.Styles.Corners = New Telerik.Reporting.Charting.Styles.Corners()
        Dim ChartMargins1 As Telerik.Reporting.Charting.Styles.ChartMargins = New Telerik.Reporting.Charting.Styles.ChartMargins()
        Dim ReportParameter1 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Dim ReportParameter2 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Me.DetailSection1 = New Telerik.Reporting.DetailSection()
        Me.TextBox11 = New Telerik.Reporting.TextBox()
        Me.TextBox12 = New Telerik.Reporting.TextBox()
        Me.TextBox13 = New Telerik.Reporting.TextBox()
        Me.TextBox14 = New Telerik.Reporting.TextBox()
        Me.TextBox15 = New Telerik.Reporting.TextBox()
        Me.TextBox5 = New Telerik.Reporting.TextBox()
        Me.TextBox20 = New Telerik.Reporting.TextBox()
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection()
        Me.pageInfoTextBox = New Telerik.Reporting.TextBox()
        Me.TextBox18 = New Telerik.Reporting.TextBox()
        Me.ReportHeaderSection1 = New Telerik.Reporting.ReportHeaderSection()
        Me.txtZalsanex = New Telerik.Reporting.TextBox()
        Me.TextBox1 = New Telerik.Reporting.TextBox()
        Me.Shape1 = New Telerik.Reporting.Shape()
        Me.TextBox2 = New Telerik.Reporting.TextBox()
        Me.TextBox3 = New Telerik.Reporting.TextBox()
        Me.txtTitulo = New Telerik.Reporting.TextBox()
        Me.Shape3 = New Telerik.Reporting.Shape()
        Me.Shape2 = New Telerik.Reporting.Shape()
        Me.TextBox6 = New Telerik.Reporting.TextBox()
        Me.TextBox7 = New Telerik.Reporting.TextBox()
        Me.TextBox8 = New Telerik.Reporting.TextBox()
        Me.TextBox9 = New Telerik.Reporting.TextBox()
        Me.TextBox10 = New Telerik.Reporting.TextBox()
        Me.TextBox4 = New Telerik.Reporting.TextBox()
        Me.TextBox19 = New Telerik.Reporting.TextBox()
        Me.ReportFooterSection1 = New Telerik.Reporting.ReportFooterSection()
        Me.Chart1 = New Telerik.Reporting.Chart()
        Me.TextBox16 = New Telerik.Reporting.TextBox()
        Me.TextBox17 = New Telerik.Reporting.TextBox()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(0.6330000162124634R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox11, Me.TextBox12, Me.TextBox13, Me.TextBox14, Me.TextBox15, Me.TextBox5, Me.TextBox20})
        Me.DetailSection1.Name = "DetailSection1"
        '
        'TextBox11
        '
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.1000001430511475R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox11.Value = "=Fields.idArea"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.1001999378204346R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.573444843292236R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox12.Value = "=Fields.nombreArea"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(7.673845291137695R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.026156187057495R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox13.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox13.Value = "=Fields.TotalAmenazas"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(9.700201034545898R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.03290005028247833R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.7997996807098389R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox14.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox14.Value = "=Fields.totalAmenazasMuyAlto"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(13.300200462341309R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.032899241894483566R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.5995997190475464R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6000006198883057R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox15.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox15.Value = "=Fields.totalAmenazasAlto"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(14.899999618530273R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.6000001430511475R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6000000238418579R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox5.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox5.Value = "=Fields.totalAmenazasAceptable"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(11.500201225280762R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.7997997999191284R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6000006198883057R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox20.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox20.Value = "=Fields.totalAmenazasGrave"
        '
        'PageFooterSection1
        '
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.699999988079071R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.pageInfoTextBox, Me.TextBox18})
        Me.PageFooterSection1.Name = "PageFooterSection1"
        Me.PageFooterSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
        '
        'pageInfoTextBox
        '
        Me.pageInfoTextBox.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(12.100000381469727R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.05291005223989487R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.pageInfoTextBox.Name = "pageInfoTextBox"
        Me.pageInfoTextBox.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.421692848205566R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999005436897278R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.pageInfoTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.pageInfoTextBox.StyleName = "PageInfo"
        Me.pageInfoTextBox.Value = "=Pagina() + PageNumber"
        '
        'TextBox18
        '
        Me.TextBox18.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.2999999225139618R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.05291005223989487R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(11.499798774719238R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox18.Value = "=Licencia(Parameters.IdEmpresa)"
        '
        'ReportHeaderSection1
        '
        Me.ReportHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(4.179999828338623R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.txtZalsanex, Me.TextBox1, Me.Shape1, Me.TextBox2, Me.TextBox3, Me.txtTitulo, Me.Shape3, Me.Shape2, Me.TextBox6, Me.TextBox7, Me.TextBox8, Me.TextBox9, Me.TextBox10, Me.TextBox4, Me.TextBox19})
        Me.ReportHeaderSection1.Name = "ReportHeaderSection1"
        '
        'txtZalsanex
        '
        Me.txtZalsanex.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.05291005223989487R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.34391534328460693R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtZalsanex.Name = "txtZalsanex"
        Me.txtZalsanex.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.873544692993164R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388889908790588R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtZalsanex.Style.Color = System.Drawing.Color.Blue
        Me.txtZalsanex.Style.Font.Bold = True
        Me.txtZalsanex.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtZalsanex.Value = "ControlRisk"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.05291005223989487R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.0052909851074219R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.873544692993164R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388887524604797R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Style.Font.Bold = False
        Me.TextBox1.StyleName = "PageInfo"
        Me.TextBox1.Value = "=NOW().toString(""dd/MM/yyyy"")"
        '
        'Shape1
        '
        Me.Shape1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.05291005223989487R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.10582010447978973R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape1.Name = "Shape1"
        Me.Shape1.ShapeType = New Telerik.Reporting.Drawing.Shapes.LineShape(Telerik.Reporting.Drawing.Shapes.LineDirection.EW)
        Me.Shape1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(16.399999618530273R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.12999999523162842R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape1.Style.LineWidth = New Telerik.Reporting.Drawing.Unit(2.0R, Telerik.Reporting.Drawing.UnitType.Point)
        '
        'TextBox2
        '
        Me.TextBox2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.05291005223989487R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.5873016119003296R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.6469899415969849R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox2.Value = "=NombreEmpresa() + "":"""
        '
        'TextBox3
        '
        Me.TextBox3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(2.2486772537231445R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.5873016119003296R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.728571891784668R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox3.Value = "=NombreEmpresaActual(Parameters.IdEmpresa)"
        '
        'txtTitulo
        '
        Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.4814815521240234R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.4338624477386475R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(13.547090530395508R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Style.Color = System.Drawing.Color.DarkCyan
        Me.txtTitulo.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtTitulo.Value = "=ReportePerfilRiesgoArea(Parameters.IdTipoMacroproceso)"
        '
        'Shape3
        '
        Me.Shape3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.05291005223989487R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.9894180297851562R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.ShapeType = New Telerik.Reporting.Drawing.Shapes.LineShape(Telerik.Reporting.Drawing.Shapes.LineDirection.EW)
        Me.Shape3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(16.399999618530273R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.12999999523162842R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape3.Style.LineWidth = New Telerik.Reporting.Drawing.Unit(2.0R, Telerik.Reporting.Drawing.UnitType.Point)
        '
        'Shape2
        '
        Me.Shape2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.05291005223989487R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.9417989253997803R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.ShapeType = New Telerik.Reporting.Drawing.Shapes.LineShape(Telerik.Reporting.Drawing.Shapes.LineDirection.EW)
        Me.Shape2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(16.296297073364258R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.13227534294128418R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape2.Style.LineWidth = New Telerik.Reporting.Drawing.Unit(2.0R, Telerik.Reporting.Drawing.UnitType.Point)
        '
        'TextBox6
        '
        Me.TextBox6.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.05291005223989487R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.174603223800659R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.0470901727676392R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox6.Value = "=Id()"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.1001999378204346R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.174603223800659R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.492063522338867R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox7.Value = "=Area()"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(7.592463493347168R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.174603223800659R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.107537031173706R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox8.Value = "=TotalAmenazas()"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(9.700201034545898R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.174603223800659R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.799798846244812R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox9.Value = "=MuyAlto(Parameters.IdEmpresa)"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(13.300200462341309R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.174603223800659R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.5995997190475464R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6000000238418579R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox10.Value = "=Alto(Parameters.IdEmpresa)"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(14.899999618530273R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.174603223800659R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.6000001430511475R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6000000238418579R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox4.Value = "=Aceptable(Parameters.IdEmpresa)"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(11.500201225280762R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.174603223800659R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.799798846244812R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox19.Value = "=Grave(Parameters.IdEmpresa)"
        '
        'ReportFooterSection1
        '
        Me.ReportFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(8.360546112060547R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.ReportFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.Chart1, Me.TextBox16, Me.TextBox17})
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
        Me.Chart1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.5873016119003296R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.1870000958442688R, Telerik.Reporting.Drawing.UnitType.Cm))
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
        Me.Chart1.PlotArea.Appearance.Position.X = 42.4!
        Me.Chart1.PlotArea.Appearance.Position.Y = 14.2!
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
        Me.Chart1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.046889305114746R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.527741432189941R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Style.BackgroundColor = System.Drawing.Color.White
        '
        'TextBox16
        '
        Me.TextBox16.Angle = 270.0R
        Me.TextBox16.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.8465608358383179R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.1870000958442688R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.6469900012016296R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.527740478515625R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox16.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox16.Style.Font.Bold = False
        Me.TextBox16.Style.Font.Italic = False
        Me.TextBox16.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox16.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox16.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox16.Value = "=TotalAmenazas()"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.5873016119003296R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.767850875854492R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.046889305114746R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5203354358673096R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox17.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox17.Style.Font.Italic = True
        Me.TextBox17.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox17.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox17.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox17.Value = "=NivelRiesgo()"
        '
        'ReportePerfilRiesgoRRPorArea
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.DetailSection1, Me.PageFooterSection1, Me.ReportHeaderSection1, Me.ReportFooterSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
        ReportParameter1.Name = "IdEmpresa"
        ReportParameter1.Type = Telerik.Reporting.ReportParameterType.[Integer]
        ReportParameter2.Name = "IdTipoMacroproceso"
        ReportParameter2.Type = Telerik.Reporting.ReportParameterType.[Integer]
        Me.ReportParameters.Add(ReportParameter1)
        Me.ReportParameters.Add(ReportParameter2)
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(16.499998092651367R, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Builds only the layout. The caller must assign IdEmpresa and IdTipoMacroproceso before
    ''' rendering, because the handlers read the fields when the report is processed.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'Required by the Telerik Reporting designer
        InitializeComponent()

        'Initialize the report as not containing data.
        Me.DataSource = Nothing

    End Sub


    ''' <summary>
    ''' Inicialización del parámetro indicador de la empresa
    ''' </summary>
    ''' <param name="IdEmpresa">identificador de la empresa</param>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' The name must match the parameter declared in InitializeComponent and used in the
        ' designer expressions.
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Inicialización del parámetro indicador del Tipo Proceso 
    ''' </summary>
    ''' <param name="IdTipoMacroproceso">identificador del tipo macroproceso.</param>
    Protected Sub InicializarTipoMacroproceso(ByVal IdTipoMacroproceso As Integer)
        ' The key must equal ReportParameter2.Name, which is declared in InitializeComponent.
        ReportParameters("IdTipoMacroproceso").Value = IdTipoMacroproceso
    End Sub

    ''' <summary>
    ''' Permite obtener el nombre de la empresa actual
    ''' </summary>
    ''' <param name="IdEmpresa">Identificador de la empresa</param>
    ''' <returns>Nombre de la empresa</returns>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        ' The function is declared without a return type, so the name reaches the expression
        ' engine as Object.
        Dim configuracionRemoto As Configuracion.IConfiguracionEmpresa
        configuracionRemoto = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' Loads the company's dataset through the located configuration service, by id.
        Dim ds As DsEmpresa = configuracionRemoto.CargarEmpresa(IdEmpresa)
        ' This assumes the company exists. If the table is empty, this throws.
        Return ds.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' Permite obtener la traducción de Página
    ''' </summary>
    ''' <returns>Traducción de Página</returns>
    Public Shared Function Pagina() As String
        ' Read through the generated resource class, so the text follows the culture that class
        ' resolves.
        Return My.Resources.Idioma.Pagina
    End Function

    ''' <summary>
    ''' Permite obtener el nombre traducido del sistema (Empresa Version)
    ''' </summary>
    ''' <returns>Nombre del sistema</returns>
    Public Shared Function NombreEmpresa() As String
        ' TextBox2 appends a colon to this label and places it before the company name.
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    ''' <summary>Permite obtener la traducción del nombre área organizacional</summary>
    ''' <returns>Traducción del Área organizacional</returns>
    Public Shared Function Area() As String
        ' Heading for the area-name column, TextBox7.
        Return My.Resources.Idioma.AreaOrganizacional
    End Function

    ''' <summary>
    ''' Permite obtener la el total de amenazas traducida
    ''' </summary>
    ''' <returns>Texto traducido</returns>
    Public Shared Function TotalAmenazas() As String
        ' Used by both the column heading TextBox8 and the vertical chart caption TextBox16.
        Return My.Resources.Idioma.TotalAmenazas
    End Function

    ''' <summary>
    ''' Permite obtener el Impacto de MuyAlto con su respectivo intervalo
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    ''' <returns>Descripción del Impacto</returns>
    Public Shared Function MuyAlto(ByVal idEmpresa As Integer) As String
        Dim configuracionRemoto As LogicaNegocio.Configuracion.IConfiguracionElementoSGR
        configuracionRemoto = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR)
        ' Each call locates the service again and loads the whole level table for the company. The
        ' value of the descripcion column is returned through implicit conversion to String.
        Dim ds As DsRiesgoInherente = configuracionRemoto.ConsultarRiesgoInherente(idEmpresa)
        ' Index 0 is taken as the very high level. The rows returned by ConsultarRiesgoInherente
        ' must come in the order very high, serious, high, acceptable, or the header labels will
        ' sit over the wrong columns. With no rows, this throws.
        Return ds.TblRiesgoInherente.Rows(0)("descripcion")
    End Function
    ''' <summary>
    ''' Permite obtener el Impacto de Grave con su respectivo intervalo
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    ''' <returns>Descripción del Impacto</returns>
    Public Shared Function Grave(ByVal idEmpresa As Integer) As String
        Dim configuracionRemoto As LogicaNegocio.Configuracion.IConfiguracionElementoSGR
        configuracionRemoto = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR)
        Dim ds As DsRiesgoInherente = configuracionRemoto.ConsultarRiesgoInherente(idEmpresa)
        ' Index 1 is the serious level, so it relies on the same row order as MuyAlto. Each header
        ' function calls the service again, which means the header makes four separate lookups.
        Return ds.TblRiesgoInherente.Rows(1)("descripcion")
    End Function

    ''' <summary>
    ''' Permite obtener el Impacto de Alto con su respectivo intervalo
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    ''' <returns>Descripción del Impacto</returns>
    Public Shared Function Alto(ByVal idEmpresa As Integer) As String
        Dim configuracionRemoto As LogicaNegocio.Configuracion.IConfiguracionElementoSGR
        configuracionRemoto = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR)
        ' Same lookup as MuyAlto. Only the row index differs.
        Dim ds As DsRiesgoInherente = configuracionRemoto.ConsultarRiesgoInherente(idEmpresa)
        ' Index 2 is the high level. With fewer than three rows, this throws.
        Return ds.TblRiesgoInherente.Rows(2)("descripcion")
    End Function

    ''' <summary>
    ''' Permite obtener el Impacto de Aceptable con su respectivo intervalo
    ''' </summary>
    ''' <param name="idEmpresa">Identificador de la empresa</param>
    ''' <returns>Descripción del Impacto</returns>
    Public Shared Function Aceptable(ByVal idEmpresa As Integer) As String
        Dim configuracionRemoto As LogicaNegocio.Configuracion.IConfiguracionElementoSGR
        configuracionRemoto = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR)
        ' Index 3 is the last of the four positions that the header uses.
        Dim ds As DsRiesgoInherente = configuracionRemoto.ConsultarRiesgoInherente(idEmpresa)
        ' Index 3 is the acceptable level. The service must return at least four rows.
        Return ds.TblRiesgoInherente.Rows(3)("descripcion")
    End Function

    ''' <summary>
    ''' Permite obtener la traducción del identificador
    ''' </summary>
    ''' <returns>Traducción del identificador</returns>
    Public Shared Function Id() As String
        ' Heading for the narrow id column, TextBox6.
        Return My.Resources.Idioma.Id
    End Function

    ''' <summary>
    ''' Permite obtener la traducción de Nivel de Riesgo
    ''' </summary>
    ''' <returns>La traducción Nivel de Riesgo</returns>
    Public Shared Function NivelRiesgo() As String
        ' Caption printed under the chart by TextBox17.
        Return My.Resources.Idioma.NivelRiesgo
    End Function

    ''' <summary>
    ''' Permite obtener el nombre del reporte de perfil de riesgo residual.
    ''' </summary>
    ''' <returns>El nombre del reporte</returns>
    Public Shared Function ReportePerfilRiesgoArea(ByVal IdTipoMacroproceso) As String
        ' Zero gives the plain title. Any other value looks up the process-type name and puts it
        ' into the title format.
        If IdTipoMacroproceso <> 0 Then

            ' The parameter has no declared type, so it arrives as Object, and the comparison with
            ' 0 and the call below are late bound.
            Dim configuracionRemoto As Configuracion.IConfiguracionEmpresa
            configuracionRemoto = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
            Dim ds As DsTipoMacroproceso
            ' Loads the process type's dataset by id through the company configuration service.
            ds = configuracionRemoto.CargarTipoMacroproceso(IdTipoMacroproceso)
            Dim TipoProceso As String
            ' This takes the first row only. If the process type has no row, this throws.
            TipoProceso = ds.TblTipoMacroproceso(0).NOMBRETIPO

            ' String.Format fills the resource format string with TipoProceso as argument 0.
            Return String.Format(My.Resources.IdiomaConsolidado.ReportePerfilRiesgoRRPorAreaAndTipoProceso, TipoProceso)
        End If
        ' Reached for 0, which is the value when no process type was chosen.
        Return My.Resources.IdiomaConsolidado.ReportePerfilRiesgoRRPorArea
    End Function

    ''' <summary>
    ''' Runs the same query choice as the report's own NeedDataSource handler, as a separate call.
    ''' The bars therefore follow the detail rows only as long as both calls return the same rows in
    ''' the same order.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chart1.NeedDataSource

        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
        ' The legend is hidden, so the series names set below do not appear on the chart.
        Chart1.Legend.Visible = False
        Chart1.Legend.Appearance.ItemMarkerAppearance.Figure = "Rectangle"

        ' Series and axis items are cleared first, so that a repeated call does not add them a
        ' second time.
        Chart1.Series.Clear()
        Chart1.PlotArea.XAxis.Clear()

        Dim consolidadoRiesgoRemoto As ConsolidadoRiesgo.IConsolidadoRiesgoResidual

        Dim ds As DsRangoPeridaPerfil

        ' Four bar series, one for each risk level. Each gets one item for every row, so every
        ' area has four bars side by side.
        Dim seriesMuyAlto As New Telerik.Reporting.Charting.ChartSeries()
        Dim seriesGrave As New Telerik.Reporting.Charting.ChartSeries()
        Dim seriesAlto As New Telerik.Reporting.Charting.ChartSeries()
        Dim seriesAceptable As New Telerik.Reporting.Charting.ChartSeries()
        ' Index of the current row. It is advanced once at the end of each pass through the loop.
        Dim contador As Integer = 0

        ' The names come from the translated resources, except Grave, which is a literal.
        seriesMuyAlto.Name = My.Resources.Idioma.MuyAlto
        seriesMuyAlto.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        ' Colours at the series level. They are set again on each item inside the loop.
        seriesMuyAlto.Appearance.FillStyle.MainColor = Color.Red
        seriesMuyAlto.Appearance.FillStyle.SecondColor = Color.DarkRed

        seriesGrave.Name = "Grave"
        seriesGrave.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        seriesGrave.Appearance.FillStyle.MainColor = Color.Orange
        seriesGrave.Appearance.FillStyle.SecondColor = Color.DarkOrange

        seriesAlto.Name = My.Resources.Idioma.Alto
        seriesAlto.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        seriesAlto.Appearance.FillStyle.MainColor = Color.Yellow
        seriesAlto.Appearance.FillStyle.SecondColor = Color.Yellow

        seriesAceptable.Name = My.Resources.Idioma.Aceptable
        seriesAceptable.Type = Telerik.Reporting.Charting.ChartSeriesType.Bar
        seriesAceptable.Appearance.FillStyle.MainColor = Color.Green
        seriesAceptable.Appearance.FillStyle.SecondColor = Color.Green

        ' The residual-risk consolidation service. The report's NeedDataSource handler locates it
        ' the same way.
        consolidadoRiesgoRemoto = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConsolidadoRiesgoResidual)

        'Consultar todos los riesgos residuales
        If Me.IdTipoMacroproceso <> 0 Then
            ' A nonzero process type narrows the areas and counts to that type.
            ds = consolidadoRiesgoRemoto.ConsultarAmenazasPorNivelRRPorTipoProcesoArea(Me.IdEmpresa, Me.IdTipoMacroproceso)
        Else
            ' With 0, all areas of the company are returned.
            ds = consolidadoRiesgoRemoto.ConsultarAmenazasPorNivelRRArea(Me.IdEmpresa)
        End If

        Dim etiqueta As String = ""
        Dim cadena As String
        Dim contADorArea As Integer = 0
        Dim name As String
        ' Each label is built from the area name. The name is split on single spaces, and only
        ' positions 0 to 3 are looked at. Empty pieces from repeated spaces still use up a
        ' position. Only words longer than four characters are kept, cut to their first four
        ' characters, and each adds a leading space. For example, "Gestion de Recursos Humanos"
        ' gives " Gest Recu Huma", because "de" is dropped. A name made only of short words gives
        ' an empty label.
        For Each row As DsRangoPeridaPerfil.TblRangoPerdidaPerfilRow In ds.TblRangoPerdidaPerfil.Rows

            ' Reset for each row, so labels from earlier areas do not build up.
            etiqueta = ""
            Dim cadena2() As String
            Dim i As Integer

            name = row.nombreArea
            ' Split on a single space keeps empty pieces. For example, "Area  Tecnica" with two
            ' spaces gives "Area", "" and "Tecnica".
            cadena2 = Split(name, " ")
            For i = 0 To cadena2.Length - 1
                If Not cadena2(i) = "" Then
                    If i < 4 Then
                        ' Count over the string counts characters. In the example above, "Area"
                        ' has exactly four and is dropped, while "Tecnica" at index 2 becomes "
                        ' Tecn".
                        If cadena2(i).Count > 4 Then
                            ' Remove(4) keeps characters 0 to 3.
                            cadena = cadena2(i).Remove(4)
                            etiqueta += (" " + cadena)
                        End If


                    End If
                End If
            Next

            ' The axis item is added in row order, so its position lines up with index contador in
            ' the series.
            Chart1.PlotArea.XAxis.AddItem(etiqueta)

            ' The very high total for this area becomes the first bar of its group.
            seriesMuyAlto.AddItem(row.totalAmenazasMuyAlto)
            ' contador points at the item just added. The four series are created new on each call
            ' and each gets exactly one item per row, so the same index always refers to the same
            ' area in every series.
            seriesMuyAlto.Items(contador).Appearance.FillStyle.MainColor = Color.Red
            seriesMuyAlto.Items(contador).Appearance.FillStyle.SecondColor = Color.DarkRed

            ' The serious total is added to the second series at the same index.
            seriesGrave.AddItem(row.totalAmenazasGrave)
            seriesGrave.Item(contador).Appearance.FillStyle.MainColor = Color.Orange
            seriesGrave.Item(contador).Appearance.FillStyle.SecondColor = Color.DarkOrange

            ' The high total, third bar of the group.
            seriesAlto.AddItem(row.totalAmenazasAlto)
            seriesAlto.Items(contador).Appearance.FillStyle.MainColor = Color.Yellow
            seriesAlto.Items(contador).Appearance.FillStyle.SecondColor = Color.Yellow

            ' The acceptable total, fourth bar of the group.
            seriesAceptable.AddItem(row.totalAmenazasAceptable)
            seriesAceptable.Items(contador).Appearance.FillStyle.MainColor = Color.Green
            seriesAceptable.Items(contador).Appearance.FillStyle.SecondColor = Color.DarkGreen

            ' Incremented after all four series have their item, so it always equals the item
            ' count of each series.
            contador += 1

        Next

        ' Keeps the text items added in the loop as the axis labels, instead of a computed range.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Left


        ' A fixed offset of 20 and a rotation of 290 degrees slant the labels, so that several
        ' four-letter fragments fit under each group.
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 20
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.RotationAngle = 290
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True

        ' Sets the axis text to black.
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black


        ' The series are added in the same left-to-right order as the table columns: very high,
        ' serious, high, acceptable.
        Chart1.Series.Add(seriesMuyAlto)
        ' Added after the very high series, as the second bar of each group.
        Chart1.Series.Add(seriesGrave)
        Chart1.Series.Add(seriesAlto)
        Chart1.Series.Add(seriesAceptable)

    End Sub

    ''' <summary>
    ''' Runs when the report is processed. It fills the detail rows from the same two service calls
    ''' that the chart uses.
    ''' </summary>
    Private Sub ReportePerfilRiesgoRRPorArea_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim consolidadoRiesgoRemoto As ConsolidadoRiesgo.IConsolidadoRiesgoResidual
        consolidadoRiesgoRemoto = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConsolidadoRiesgoResidual)

        ' The sender is the processing instance being rendered, so the data is assigned to it
        ' rather than to this definition.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        ' The table name "Table" is what DataMember refers to below.
        Dim dt As New DataTable("Table")
        Dim ds As DsRangoPeridaPerfil

        'Consultar todos los riesgos residuales
        If Me.IdTipoMacroproceso <> 0 Then
            ' Same choice as in the chart handler, based on the fields and not on the report
            ' parameters.
            ds = consolidadoRiesgoRemoto.ConsultarAmenazasPorNivelRRPorTipoProcesoArea(Me.IdEmpresa, Me.IdTipoMacroproceso)
        Else
            ' All areas, when no process type is set.
            ds = consolidadoRiesgoRemoto.ConsultarAmenazasPorNivelRRArea(Me.IdEmpresa)
        End If

        ' Merge copies both the schema and the rows into the table named "Table". The detail
        ' fields idArea, nombreArea and the totals resolve against these columns.
        dt.Merge(ds.TblRangoPerdidaPerfil)


        ' This must match the DataTable name given above.
        processingReport.DataMember = "Table"
        ' Setting DataSource on the processing instance makes the detail section repeat once for
        ' each merged row.
        processingReport.DataSource = dt
    End Sub

    ''' <summary>
    ''' Permite obtener la licencia adquirida
    ''' </summary>
    ''' <param name="IdEmpresa">Identificador de la empresa</param>
    ''' <returns>Nombre de la empresa más tipo de licencia adquirida</returns>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configuracionEmpresaRemoto As LogicaNegocio.Configuracion.IConfiguracionEmpresa
        configuracionEmpresaRemoto = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)

        ' LicenciaAdquirida is called on a new DaoEmpresa for this company, and its DataSet is
        ' read below.
        Dim DAOEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet
        ds = DAOEmpresa.LicenciaAdquirida(IdEmpresa)

        ' This reads the first row of the first table returned by LicenciaAdquirida. If there is
        ' no licence row, this throws.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
