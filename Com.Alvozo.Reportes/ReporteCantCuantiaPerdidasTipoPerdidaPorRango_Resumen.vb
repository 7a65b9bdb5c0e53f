Imports System.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos

''' <summary>
''' Report with a header (company, module, date, period and range labels), one detail row per loss
''' type, and a footer with totals and two bar charts. The NeedDataSource handlers read the backing
''' fields behind IdEmpresa, RangoCuantia and the range or date bounds, so those properties must be
''' set before the report is processed.
''' </summary>
Public Class ReporteCantCuantiaPerdidasTipoPerdidaPorRango_Resumen
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' InitializeComponent must run before any property setter. It adds the six report parameters,
    ''' and each setter looks its parameter up by name in ReportParameters.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' NeedDataSource is raised only while DataSource is Nothing. Assigning one here would
        ' bypass the handler that computes the percentages and totals.
        Me.DataSource = Nothing ' must be set from the code
    End Sub

    'NOTE: The following procedure is required by the telerik Reporting Designer
    'It can be modified using the telerik Reporting Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim chartpaddings1 As Telerik.Reporting.Charting.Styles.ChartPaddings = New Telerik.Reporting.Charting.Styles.ChartPaddings
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReporteCantCuantiaPerdidasTipoPerdidaPorRango_Resumen))
        Dim chartmarginstitle1 As Telerik.Reporting.Charting.Styles.ChartMarginsTitle = New Telerik.Reporting.Charting.Styles.ChartMarginsTitle
        Dim corners1 As Telerik.Reporting.Charting.Styles.Corners = New Telerik.Reporting.Charting.Styles.Corners
        Dim chartmargins1 As Telerik.Reporting.Charting.Styles.ChartMargins = New Telerik.Reporting.Charting.Styles.ChartMargins
        Dim chartpaddings2 As Telerik.Reporting.Charting.Styles.ChartPaddings = New Telerik.Reporting.Charting.Styles.ChartPaddings
        Dim chartmarginstitle2 As Telerik.Reporting.Charting.Styles.ChartMarginsTitle = New Telerik.Reporting.Charting.Styles.ChartMarginsTitle
        Dim corners2 As Telerik.Reporting.Charting.Styles.Corners = New Telerik.Reporting.Charting.Styles.Corners
        Dim chartmargins2 As Telerik.Reporting.Charting.Styles.ChartMargins = New Telerik.Reporting.Charting.Styles.ChartMargins
        Dim parameter1 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter
        Dim parameter2 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter
        Dim parameter3 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter
        Dim parameter4 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter
        Dim parameter5 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter
        Dim parameter6 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter
        Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection
        Me.DetailSection1 = New Telerik.Reporting.DetailSection
        Me.TextBox19 = New Telerik.Reporting.TextBox
        Me.TextBox18 = New Telerik.Reporting.TextBox
        Me.TextBox17 = New Telerik.Reporting.TextBox
        Me.TextBox16 = New Telerik.Reporting.TextBox
        Me.TextBox15 = New Telerik.Reporting.TextBox
        Me.TextBox14 = New Telerik.Reporting.TextBox
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection
        Me.pageInfoTextBox = New Telerik.Reporting.TextBox
        Me.TextBox29 = New Telerik.Reporting.TextBox
        Me.ReportHeaderSection1 = New Telerik.Reporting.ReportHeaderSection
        Me.TextBox13 = New Telerik.Reporting.TextBox
        Me.TextBox12 = New Telerik.Reporting.TextBox
        Me.TextBox11 = New Telerik.Reporting.TextBox
        Me.TextBox10 = New Telerik.Reporting.TextBox
        Me.TextBox9 = New Telerik.Reporting.TextBox
        Me.TextBox8 = New Telerik.Reporting.TextBox
        Me.TextBox3 = New Telerik.Reporting.TextBox
        Me.TextBox2 = New Telerik.Reporting.TextBox
        Me.txtTitulo = New Telerik.Reporting.TextBox
        Me.TextBox4 = New Telerik.Reporting.TextBox
        Me.TextBox5 = New Telerik.Reporting.TextBox
        Me.TextBox6 = New Telerik.Reporting.TextBox
        Me.TextBox7 = New Telerik.Reporting.TextBox
        Me.TextBox43 = New Telerik.Reporting.TextBox
        Me.picLogo = New Telerik.Reporting.PictureBox
        Me.TextBox27 = New Telerik.Reporting.TextBox
        Me.TextBox28 = New Telerik.Reporting.TextBox
        Me.TextBox30 = New Telerik.Reporting.TextBox
        Me.txtPeriodo = New Telerik.Reporting.TextBox
        Me.ReportFooterSection1 = New Telerik.Reporting.ReportFooterSection
        Me.TextBox20 = New Telerik.Reporting.TextBox
        Me.txtTotalCuantia = New Telerik.Reporting.TextBox
        Me.TextBox21 = New Telerik.Reporting.TextBox
        Me.txtTotalCantidad = New Telerik.Reporting.TextBox
        Me.TextBox22 = New Telerik.Reporting.TextBox
        Me.Chart1 = New Telerik.Reporting.Chart
        Me.TextBox23 = New Telerik.Reporting.TextBox
        Me.TextBox24 = New Telerik.Reporting.TextBox
        Me.TextBox25 = New Telerik.Reporting.TextBox
        Me.TextBox26 = New Telerik.Reporting.TextBox
        Me.Chart2 = New Telerik.Reporting.Chart
        Me.TextBox1 = New Telerik.Reporting.TextBox
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeaderSection1
        '
        Me.PageHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageHeaderSection1.Name = "PageHeaderSection1"
        Me.PageHeaderSection1.Style.Visible = False
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(0.500200092792511, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox19, Me.TextBox18, Me.TextBox17, Me.TextBox16, Me.TextBox15, Me.TextBox14})
        Me.DetailSection1.Name = "DetailSection1"
        '
        'TextBox19
        '
        Me.TextBox19.Format = "{0:N2}"
        Me.TextBox19.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(16.172527313232422, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00020022115495521575, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.414675712585449, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox19.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.TextBox19.Value = "=Fields.porcentajeCuantia"
        '
        'TextBox18
        '
        Me.TextBox18.Format = "{0:N0}"
        Me.TextBox18.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(13.675272941589355, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00020022115495521575, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.4970543384552, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox18.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.TextBox18.Value = "=Fields.totalCuantia"
        '
        'TextBox17
        '
        Me.TextBox17.Format = "{0:N2}"
        Me.TextBox17.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(11.5280179977417, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00020022115495521575, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.147054433822632, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox17.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.TextBox17.Value = "=Fields.porcentajeCantidad"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(9.030763626098633, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00020022115495521575, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.4970545768737793, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox16.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.TextBox16.Value = "=Fields.cantidadEventos"
        '
        'TextBox15
        '
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.25, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox15.Value = "=Fields.idTipoPerdida"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.2502002716064453, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00020022115495521575, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(7.780363082885742, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox14.Value = "=Fields.descripcionTipo"
        '
        'PageFooterSection1
        '
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.8000005483627319, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.pageInfoTextBox, Me.TextBox29})
        Me.PageFooterSection1.Name = "PageFooterSection1"
        Me.PageFooterSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Double
        '
        'pageInfoTextBox
        '
        Me.pageInfoTextBox.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(14.713656425476074, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00010011057747760788, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.pageInfoTextBox.Name = "pageInfoTextBox"
        Me.pageInfoTextBox.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.862107038497925, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.7997987866401672, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.pageInfoTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.pageInfoTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.pageInfoTextBox.StyleName = "PageInfo"
        Me.pageInfoTextBox.Value = "=Pagina() + PageNumber"
        '
        'TextBox29
        '
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.713456153869629, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.7998995184898376, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox29.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox29.Value = "=Licencia(Parameters.IdEmpresa)"
        '
        'ReportHeaderSection1
        '
        Me.ReportHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(5.267724990844727, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox13, Me.TextBox12, Me.TextBox11, Me.TextBox10, Me.TextBox9, Me.TextBox8, Me.TextBox3, Me.TextBox2, Me.txtTitulo, Me.TextBox4, Me.TextBox5, Me.TextBox6, Me.TextBox7, Me.TextBox43, Me.picLogo, Me.TextBox27, Me.TextBox28, Me.TextBox30, Me.txtPeriodo, Me.TextBox1})
        Me.ReportHeaderSection1.Name = "ReportHeaderSection1"
        Me.ReportHeaderSection1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Double
        Me.ReportHeaderSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Double
        '
        'TextBox13
        '
        Me.TextBox13.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(13.675272941589355, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.9617760181427, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.4970543384552, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.3058487176895142, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox13.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Double
        Me.TextBox13.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox13.Value = "=CuantiaML()"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(16.172527313232422, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.9617767333984375, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.414774179458618, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.3058477640151978, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox12.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Double
        Me.TextBox12.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox12.Value = "=Porcentaje()"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(11.5280179977417, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.9617760181427, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.147054433822632, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.3058487176895142, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox11.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Double
        Me.TextBox11.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox11.Value = "=Porcentaje()"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(9.030763626098633, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.9617760181427, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.4970543384552, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.3058487176895142, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox10.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Double
        Me.TextBox10.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox10.Value = "=Cantidad()"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.2502002716064453, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.9617760181427, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(7.780363082885742, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.3058487176895142, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox9.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Double
        Me.TextBox9.Value = "=TipoPerdida()"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.9617767333984375, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.25, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.305848240852356, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox8.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Double
        Me.TextBox8.Value = "=Id()"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.4136552810668945, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.990874241339043E-05, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.173645973205566, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.867425262928009, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox3.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox3.Value = "=NombreEmpresaActual(Parameters.IdEmpresa)"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.000200033187866, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.990874241339043E-05, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.413254737854004, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.867425262928009, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox2.Style.Font.Bold = True
        Me.TextBox2.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox2.Value = "=NombreEmpresa() + "":"""
        '
        'txtTitulo
        '
        Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(-1.5768424344031473E-09, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.9002000093460083, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(18.587200164794922, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.9567424654960632, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Double
        Me.txtTitulo.Style.Color = System.Drawing.Color.DarkCyan
        Me.txtTitulo.Style.Font.Bold = True
        Me.txtTitulo.Style.Font.Italic = False
        Me.txtTitulo.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtTitulo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtTitulo.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTitulo.Value = "=CantidadCuantiaPerdidaTipoPerdidaResumenPorRango(Parameters.RangoCuantia)"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.402116298675537, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.3962326049804688, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.628446578979492, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5653436183929443, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox4.Style.Color = System.Drawing.Color.DarkSlateBlue
        Me.TextBox4.Style.Font.Bold = False
        Me.TextBox4.Style.Font.Italic = True
        Me.TextBox4.Value = "=Desde() + "":"""
        '
        'TextBox5
        '
        Me.TextBox5.Format = "{0:N0}"
        Me.TextBox5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(9.030763626098633, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.3962318897247314, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.497053861618042, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5653444528579712, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox5.Style.Color = System.Drawing.Color.DarkSlateBlue
        Me.TextBox5.Style.Font.Bold = False
        Me.TextBox5.Value = "=De(Parameters.RangoCuantia, Parameters.FechaDesde, Parameters.RangoDesde)"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(11.5280179977417, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.3962318897247314, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.147055149078369, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5653444528579712, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox6.Style.Color = System.Drawing.Color.DarkSlateBlue
        Me.TextBox6.Style.Font.Bold = False
        Me.TextBox6.Style.Font.Italic = True
        Me.TextBox6.Style.Font.Strikeout = False
        Me.TextBox6.Style.Font.Underline = False
        Me.TextBox6.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.TextBox6.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox6.Value = "=Hasta() + "":"""
        '
        'TextBox7
        '
        Me.TextBox7.Format = "{0:N0}"
        Me.TextBox7.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(13.675273895263672, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.3962318897247314, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.497053384780884, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5653436183929443, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox7.Style.Color = System.Drawing.Color.DarkSlateBlue
        Me.TextBox7.Style.Font.Bold = False
        Me.TextBox7.Value = "=Final(Parameters.RangoCuantia, Parameters.FechaHasta, Parameters.RangoHasta)"
        '
        'TextBox43
        '
        Me.TextBox43.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.3962326049804688, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.40191650390625, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5653436183929443, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox43.Style.Color = System.Drawing.Color.DarkSlateBlue
        Me.TextBox43.Style.Font.Bold = True
        Me.TextBox43.Value = "=Rango(Parameters.RangoCuantia) "
        '
        'picLogo
        '
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.899999976158142, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.picLogo.Sizing = Telerik.Reporting.Drawing.ImageSizeMode.Stretch
        '
        'TextBox27
        '
        Me.TextBox27.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.000200033187866, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8677245378494263, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.4017162322998047, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5644510984420776, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox27.Style.Font.Bold = True
        Me.TextBox27.Value = "=Modulo() + "":"""
        '
        'TextBox28
        '
        Me.TextBox28.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.4136552810668945, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8677249550819397, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.173645973205566, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.564450740814209, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox28.Value = "=modRero()"
        '
        'TextBox30
        '
        Me.TextBox30.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.857142925262451, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox30.Name = "TextBox30"
        Me.TextBox30.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.9997997283935547, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox30.Style.Font.Bold = True
        Me.TextBox30.Value = "=Periodo() + "":"""
        '
        'txtPeriodo
        '
        Me.txtPeriodo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.000200033187866, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.857142925262451, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtPeriodo.Name = "txtPeriodo"
        Me.txtPeriodo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(8.527617454528809, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        '
        'ReportFooterSection1
        '
        Me.ReportFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(13.326457023620605, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.ReportFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox20, Me.txtTotalCuantia, Me.TextBox21, Me.txtTotalCantidad, Me.TextBox22, Me.Chart1, Me.TextBox23, Me.TextBox24, Me.TextBox25, Me.TextBox26, Me.Chart2})
        Me.ReportFooterSection1.Name = "ReportFooterSection1"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.3679327964782715, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(7.883707439759746E-05, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.9507777094841003, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.39783763885498047, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox20.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Double
        Me.TextBox20.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.TextBox20.Value = "='100%'"
        '
        'txtTotalCuantia
        '
        Me.txtTotalCuantia.Format = "{0:N0}"
        Me.txtTotalCuantia.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.38463830947876, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(7.883707439759746E-05, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.txtTotalCuantia.Name = "txtTotalCuantia"
        Me.txtTotalCuantia.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.98321533203125, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.39783796668052673, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.txtTotalCuantia.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Double
        Me.txtTotalCuantia.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtTotalCuantia.Value = "TextBox14"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.402116298675537, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00020102849521208555, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.034950852394104, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.39783796668052673, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox21.Style.Font.Bold = True
        Me.TextBox21.Style.Font.Italic = True
        Me.TextBox21.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.TextBox21.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox21.Value = "=Total()"
        '
        'txtTotalCantidad
        '
        Me.txtTotalCantidad.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.55586314201355, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(7.915496826171875E-05, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.txtTotalCantidad.Name = "txtTotalCantidad"
        Me.txtTotalCantidad.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.9832150340080261, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.39783796668052673, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.txtTotalCantidad.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Double
        Me.txtTotalCantidad.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.txtTotalCantidad.Value = "TextBox13"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4.539156913757324, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(7.915496826171875E-05, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.845402717590332, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.39783763885498047, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox22.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Double
        Me.TextBox22.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.TextBox22.Value = "='100%'"
        '
        'Chart1
        '
        chartpaddings1.Bottom = CType(resources.GetObject("ChartPaddings1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.Appearance.Dimensions.Paddings = chartpaddings1
        Me.Chart1.BitmapResolution = 96.0!
        chartmarginstitle1.Bottom = CType(resources.GetObject("ChartMarginsTitle1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        chartmarginstitle1.Left = CType(resources.GetObject("ChartMarginsTitle1.Left"), Telerik.Reporting.Charting.Styles.Unit)
        chartmarginstitle1.Right = CType(resources.GetObject("ChartMarginsTitle1.Right"), Telerik.Reporting.Charting.Styles.Unit)
        chartmarginstitle1.Top = CType(resources.GetObject("ChartMarginsTitle1.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.ChartTitle.Appearance.Dimensions.Margins = chartmarginstitle1
        Me.Chart1.ChartTitle.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
        Me.Chart1.ChartTitle.Appearance.Visible = False
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.Black
        Me.Chart1.ChartTitle.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.Chart1.ChartTitle.Visible = False
        Me.Chart1.ImageFormat = System.Drawing.Imaging.ImageFormat.Emf
        Me.Chart1.IntelligentLabelsEnabled = True
        Me.Chart1.Legend.Appearance.Border.Color = System.Drawing.Color.Black
        Me.Chart1.Legend.Appearance.ItemTextAppearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Chart1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.2502002716064453, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.0107817649841309, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Name = "Chart1"
        Me.Chart1.PlotArea.Appearance.Border.Color = System.Drawing.Color.DarkGray
        corners1.BottomLeft = Telerik.Reporting.Charting.Styles.CornerType.Square
        corners1.BottomRight = Telerik.Reporting.Charting.Styles.CornerType.Square
        corners1.RoundSize = 6
        corners1.TopLeft = Telerik.Reporting.Charting.Styles.CornerType.Square
        corners1.TopRight = Telerik.Reporting.Charting.Styles.CornerType.Square
        Me.Chart1.PlotArea.Appearance.Corners = corners1
        chartmargins1.Bottom = CType(resources.GetObject("ChartMargins1.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        chartmargins1.Left = CType(resources.GetObject("ChartMargins1.Left"), Telerik.Reporting.Charting.Styles.Unit)
        chartmargins1.Right = CType(resources.GetObject("ChartMargins1.Right"), Telerik.Reporting.Charting.Styles.Unit)
        chartmargins1.Top = CType(resources.GetObject("ChartMargins1.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart1.PlotArea.Appearance.Dimensions.Margins = chartmargins1
        Me.Chart1.PlotArea.Appearance.FillStyle.FillType = Telerik.Reporting.Charting.Styles.FillType.Solid
        Me.Chart1.PlotArea.Appearance.FillStyle.MainColor = System.Drawing.Color.White
        Me.Chart1.PlotArea.Appearance.Position.Auto = False
        Me.Chart1.PlotArea.Appearance.Position.X = 52.4!
        Me.Chart1.PlotArea.Appearance.Position.Y = 9.75!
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
        Me.Chart1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(17.33700180053711, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.184985637664795, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart1.Style.BackgroundColor = System.Drawing.Color.White
        '
        'TextBox23
        '
        Me.TextBox23.Angle = 270.0R
        Me.TextBox23.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.00010011057747760788, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.0107817649841309, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.2498998641967773, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.184985637664795, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox23.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox23.Style.Font.Bold = False
        Me.TextBox23.Style.Font.Italic = False
        Me.TextBox23.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox23.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox23.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox23.Value = "=Cantidad()"
        '
        'TextBox24
        '
        Me.TextBox24.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.2502002716064453, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(6.195967674255371, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(17.325563430786133, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.1037249565124512, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox24.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox24.Style.Font.Italic = True
        Me.TextBox24.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox24.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox24.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox24.Value = "=TipoPerdida()"
        '
        'TextBox25
        '
        Me.TextBox25.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.2502002716064453, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(12.44483757019043, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(17.33700180053711, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8815182447433472, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox25.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox25.Style.Font.Italic = True
        Me.TextBox25.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox25.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox25.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Top
        Me.TextBox25.Value = "=TipoPerdida()"
        '
        'TextBox26
        '
        Me.TextBox26.Angle = 270.0R
        Me.TextBox26.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.026455026119947433, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.299893856048584, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.223544955253601, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.144743919372559, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox26.Style.Color = System.Drawing.Color.DarkSlateGray
        Me.TextBox26.Style.Font.Bold = False
        Me.TextBox26.Style.Font.Italic = False
        Me.TextBox26.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox26.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.TextBox26.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox26.Value = "=CuantiaML()"
        '
        'Chart2
        '
        chartpaddings2.Bottom = CType(resources.GetObject("ChartPaddings2.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart2.Appearance.Dimensions.Paddings = chartpaddings2
        Me.Chart2.BitmapResolution = 96.0!
        chartmarginstitle2.Bottom = CType(resources.GetObject("ChartMarginsTitle2.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        chartmarginstitle2.Left = CType(resources.GetObject("ChartMarginsTitle2.Left"), Telerik.Reporting.Charting.Styles.Unit)
        chartmarginstitle2.Right = CType(resources.GetObject("ChartMarginsTitle2.Right"), Telerik.Reporting.Charting.Styles.Unit)
        chartmarginstitle2.Top = CType(resources.GetObject("ChartMarginsTitle2.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart2.ChartTitle.Appearance.Dimensions.Margins = chartmarginstitle2
        Me.Chart2.ChartTitle.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Top
        Me.Chart2.ChartTitle.Appearance.Visible = False
        Me.Chart2.ChartTitle.TextBlock.Appearance.TextProperties.Color = System.Drawing.Color.Black
        Me.Chart2.ChartTitle.TextBlock.Appearance.TextProperties.Font = New System.Drawing.Font("Verdana", 12.0!)
        Me.Chart2.ChartTitle.Visible = False
        Me.Chart2.ImageFormat = System.Drawing.Imaging.ImageFormat.Emf
        Me.Chart2.IntelligentLabelsEnabled = True
        Me.Chart2.Legend.Appearance.Border.Color = System.Drawing.Color.Black
        Me.Chart2.Legend.Appearance.ItemTextAppearance.TextProperties.Font = New System.Drawing.Font("Verdana", 9.0!)
        Me.Chart2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.2502002716064453, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(7.299893856048584, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart2.Name = "Chart2"
        Me.Chart2.PlotArea.Appearance.Border.Color = System.Drawing.Color.DarkGray
        corners2.BottomLeft = Telerik.Reporting.Charting.Styles.CornerType.Square
        corners2.BottomRight = Telerik.Reporting.Charting.Styles.CornerType.Square
        corners2.RoundSize = 6
        corners2.TopLeft = Telerik.Reporting.Charting.Styles.CornerType.Square
        corners2.TopRight = Telerik.Reporting.Charting.Styles.CornerType.Square
        Me.Chart2.PlotArea.Appearance.Corners = corners2
        chartmargins2.Bottom = CType(resources.GetObject("ChartMargins2.Bottom"), Telerik.Reporting.Charting.Styles.Unit)
        chartmargins2.Left = CType(resources.GetObject("ChartMargins2.Left"), Telerik.Reporting.Charting.Styles.Unit)
        chartmargins2.Right = CType(resources.GetObject("ChartMargins2.Right"), Telerik.Reporting.Charting.Styles.Unit)
        chartmargins2.Top = CType(resources.GetObject("ChartMargins2.Top"), Telerik.Reporting.Charting.Styles.Unit)
        Me.Chart2.PlotArea.Appearance.Dimensions.Margins = chartmargins2
        Me.Chart2.PlotArea.Appearance.FillStyle.FillType = Telerik.Reporting.Charting.Styles.FillType.Solid
        Me.Chart2.PlotArea.Appearance.FillStyle.MainColor = System.Drawing.Color.White
        Me.Chart2.PlotArea.Appearance.Position.Auto = False
        Me.Chart2.PlotArea.Appearance.Position.X = 78.48!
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
        Me.Chart2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(17.325563430786133, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.144743919372559, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Chart2.Style.BackgroundColor = System.Drawing.Color.White
        '
        'TextBox1
        '
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.000200033187866, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.432375431060791, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.4017162322998047, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.4676247835159302, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Style.Font.Bold = False
        Me.TextBox1.StyleName = "PageInfo"
        Me.TextBox1.Value = "=NOW().toString(""dd/MM/yyyy"")"
        '
        'ReporteCantCuantiaPerdidasTipoPerdidaPorRango_Resumen
        '
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1, Me.ReportHeaderSection1, Me.ReportFooterSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.0R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(1.5R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(1.5R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.0R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
        parameter1.Name = "IdEmpresa"
        parameter1.Type = Telerik.Reporting.ReportParameterType.[Integer]
        parameter2.Name = "FechaDesde"
        parameter2.Type = Telerik.Reporting.ReportParameterType.DateTime
        parameter3.Name = "FechaHasta"
        parameter3.Type = Telerik.Reporting.ReportParameterType.DateTime
        parameter4.Name = "RangoDesde"
        parameter4.Type = Telerik.Reporting.ReportParameterType.Float
        parameter5.Name = "RangoHasta"
        parameter5.Type = Telerik.Reporting.ReportParameterType.Float
        parameter6.Name = "RangoCuantia"
        parameter6.Type = Telerik.Reporting.ReportParameterType.[Boolean]
        Me.ReportParameters.Add(parameter1)
        Me.ReportParameters.Add(parameter2)
        Me.ReportParameters.Add(parameter3)
        Me.ReportParameters.Add(parameter4)
        Me.ReportParameters.Add(parameter5)
        Me.ReportParameters.Add(parameter6)
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(18.587200164794922, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' WithEvents lets the Handles clauses below attach the Chart1 and Chart2 NeedDataSource
    ''' handlers. Code also writes txtPeriodo, picLogo, txtTotalCantidad and txtTotalCuantia while
    ''' the report is being processed.
    ''' </summary>
    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents ReportHeaderSection1 As Telerik.Reporting.ReportHeaderSection
    Friend WithEvents ReportFooterSection1 As Telerik.Reporting.ReportFooterSection
    Friend WithEvents TextBox13 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox12 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox11 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox10 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox9 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox8 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox3 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox2 As Telerik.Reporting.TextBox
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    Friend WithEvents TextBox4 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox5 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox6 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox7 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox43 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox19 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox18 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox17 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox16 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox15 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox14 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox20 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' LlenarDatos replaces the designer Value with the amount total, already formatted with no
    ''' decimals.
    ''' </summary>
    Friend WithEvents txtTotalCuantia As Telerik.Reporting.TextBox
    Friend WithEvents TextBox21 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' LlenarDatos replaces the designer Value with the unformatted integer count total.
    ''' </summary>
    Friend WithEvents txtTotalCantidad As Telerik.Reporting.TextBox
    Friend WithEvents TextBox22 As Telerik.Reporting.TextBox
    Friend WithEvents pageInfoTextBox As Telerik.Reporting.TextBox
    Friend WithEvents Chart1 As Telerik.Reporting.Chart
    Friend WithEvents TextBox23 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox24 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox25 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox26 As Telerik.Reporting.TextBox
    Friend WithEvents Chart2 As Telerik.Reporting.Chart
    Friend WithEvents TextBox29 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' The designer gives it no Value. NeedDataSource fills it with the company logo.
    ''' </summary>
    Friend WithEvents picLogo As Telerik.Reporting.PictureBox
    Friend WithEvents TextBox27 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox28 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox30 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' The designer gives it no Value. NeedDataSource writes the localized "from … to …" period
    ''' text into it.
    ''' </summary>
    Friend WithEvents txtPeriodo As Telerik.Reporting.TextBox
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox

#Region "Properties"

#Region "Empresa"
    ''' <summary>
    ''' Stays 0 until IdEmpresa is set. The DAO calls in NeedDataSource, LlenarDatos and both chart
    ''' handlers read this field, not the report parameter.
    ''' </summary>
    Dim _idEmpresa As Integer

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The parameter feeds report expressions such as =Licencia(Parameters.IdEmpresa), and
            ' the field feeds the DAO queries in code. Only the setter writes both, so assign
            ' values through the property.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' This writes only the report parameter. Calling it directly leaves _idEmpresa unchanged, so
    ''' the code-side queries would still use the old company.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
#End Region

#Region "Nombre Empresa"
    ''' <summary>
    ''' Called from the TextBox3 expression. It reads only the first company row, so an empty result
    ''' throws IndexOutOfRangeException instead of giving an empty name.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        ' Each call looks up the configuration service and loads the company again. Nothing is
        ' cached between evaluations.
        Dim config As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As DsEmpresa
        empresa = config.CargarEmpresa(IdEmpresa)
        Return empresa.tblEmpresa(0).nombreEmpresa
    End Function
#End Region

#Region "Modulo"
    ''' <summary>
    ''' Label functions like this one are Shared so report expressions such as =Modulo() can call
    ''' them. Each returns a string from the Idioma resources, which resolve against the current UI
    ''' culture.
    ''' </summary>
    Public Shared Function Modulo() As String
        Return My.Resources.Idioma.Modulo
    End Function

    ''' <summary>
    ''' Supplies the text for TextBox28, which sits next to the Modulo label.
    ''' </summary>
    Public Shared Function modRero() As String
        Return My.Resources.Idioma.modRero
    End Function
#End Region

#Region "Etiqueta"

    ''' <summary>
    ''' Label for TextBox30. The period value itself goes into txtPeriodo.
    ''' </summary>
    Public Shared Function Periodo() As String
        Return My.Resources.Idioma.Periodo
    End Function

    ''' <summary>
    ''' The page footer joins this text to PageNumber, so any separator must be part of the resource
    ''' text.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    ''' <summary>
    ''' Short company label. TextBox2 appends the colon.
    ''' </summary>
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    ''' <summary>
    ''' The parameter is untyped so it accepts the value passed from the txtTitulo expression. True
    ''' selects the amount-range title, and anything else selects the date-period title.
    ''' </summary>
    Public Shared Function CantidadCuantiaPerdidaTipoPerdidaResumenPorRango(ByVal rangoCuantia) As String
        If rangoCuantia = True Then
            Return My.Resources.Idioma.CantidadCuantiaPerdidaTipoPerdidaPorRangoCuantia
        Else
            Return My.Resources.Idioma.CantidadCuantiaPerdidaTipoPerdidaPorRangoFecha
        End If
    End Function

    ''' <summary>
    ''' Caption for the footer totals row (TextBox21).
    ''' </summary>
    Public Shared Function Total() As String
        Return My.Resources.Idioma.Total
    End Function
#End Region

#Region "Nombres Columnas"
    ''' <summary>
    ''' Header for the event-count column and the rotated axis caption of Chart1. It returns the
    ''' TotalEventosO resource.
    ''' </summary>
    Public Shared Function Cantidad() As String
        Return My.Resources.Idioma.TotalEventosO
    End Function

    ''' <summary>
    ''' Both percentage headers, TextBox11 and TextBox12, call this, so they always show the same
    ''' text.
    ''' </summary>
    Public Shared Function Porcentaje() As String
        Return My.Resources.Idioma.Porcentaje
    End Function

    ''' <summary>
    ''' Header for the amount column and the rotated axis caption of Chart2.
    ''' </summary>
    Public Shared Function CuantiaML() As String
        Return My.Resources.Idioma.CuantiaML
    End Function

    ''' <summary>
    ''' Header over the idTipoPerdida column in the detail row.
    ''' </summary>
    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    ''' <summary>
    ''' Used three times: the column header and the captions under both charts.
    ''' </summary>
    Public Shared Function TipoPerdida() As String
        Return My.Resources.Idioma.TipoPerdida
    End Function

#End Region

#Region "Fecha Desde"
    ''' <summary>
    ''' Holds DateTime.MinValue until set. It is only queried when RangoCuantia is False.
    ''' </summary>
    Dim _fechaDesde As DateTime

    ''' <summary>
    ''' Same pattern as IdEmpresa: the setter writes the parameter for expressions, then the field
    ''' for code.
    ''' </summary>
    Public Property FechaDesde() As DateTime
        Get
            Return _fechaDesde
        End Get
        Set(ByVal value As DateTime)
            InicializarFechaDesde(value)
            _fechaDesde = value
        End Set
    End Property

    ''' <summary>
    ''' Writing only the parameter leaves the query in LlenarDatos on the old _fechaDesde.
    ''' </summary>
    Protected Sub InicializarFechaDesde(ByVal FechaDesde As DateTime)
        Me.ReportParameters("FechaDesde").Value = FechaDesde
    End Sub
#End Region

#Region "Fecha Hasta"
    Dim _fechaHasta As DateTime
    ''' <summary>
    ''' The upper bound of the date period. It is passed to the period queries and shown by the
    ''' Final expression.
    ''' </summary>
    Public Property FechaHasta() As DateTime
        Get
            Return _fechaHasta
        End Get
        Set(ByVal value As DateTime)
            InicializarFechaHasta(value)
            _fechaHasta = value
        End Set
    End Property

    ''' <summary>
    ''' As with InicializarFechaDesde, this touches only the parameter.
    ''' </summary>
    Protected Sub InicializarFechaHasta(ByVal FechaHasta As DateTime)
        Me.ReportParameters("FechaHasta").Value = FechaHasta
    End Sub
#End Region

#Region "Rango Desde"
    ''' <summary>
    ''' The lower amount bound. It is only read when RangoCuantia is True.
    ''' </summary>
    Dim _rangoDesde As Decimal

    ''' <summary>
    ''' The Decimal value is stored in a report parameter declared as Float.
    ''' </summary>
    Public Property RangoDesde() As Decimal
        Get
            Return _rangoDesde
        End Get
        Set(ByVal value As Decimal)
            InicializarRangoDesde(value)
            _rangoDesde = value
        End Set
    End Property

    Protected Sub InicializarRangoDesde(ByVal RangoDesde As Decimal)
        Me.ReportParameters("RangoDesde").Value = RangoDesde
    End Sub
#End Region

#Region "Rango Hasta"
    ''' <summary>
    ''' The upper amount bound, paired with _rangoDesde in the amount-range query.
    ''' </summary>
    Dim _rangoHasta As Decimal

    Public Property RangoHasta() As Decimal
        Get
            Return _rangoHasta
        End Get
        Set(ByVal value As Decimal)
            InicializarRangoHasta(value)
            _rangoHasta = value
        End Set
    End Property

    Protected Sub InicializarRangoHasta(ByVal RangoHasta As Decimal)
        Me.ReportParameters("RangoHasta").Value = RangoHasta
    End Sub
#End Region

#Region "Rango Cuantia"
    ''' <summary>
    ''' Stays False until set, so an unset report runs the date-period query with FechaDesde and
    ''' FechaHasta.
    ''' </summary>
    Dim _rangoCuantia As Boolean

    ''' <summary>
    ''' Expressions (title, range labels, bounds) see the flag through the parameter, and the
    ''' queries see it through the field. Only this setter keeps the two in step.
    ''' </summary>
    Public Property RangoCuantia() As Boolean
        Get
            Return _rangoCuantia
        End Get
        Set(ByVal value As Boolean)
            InicializarRangoCuantia(value)
            _rangoCuantia = value
        End Set
    End Property

    Protected Sub InicializarRangoCuantia(ByVal RangoCuantia As Boolean)
        Me.ReportParameters("RangoCuantia").Value = RangoCuantia
    End Sub
#End Region

#Region "Funciones Rango"

    ''' <summary>
    ''' Label before the lower bound in TextBox4. The expression appends the colon.
    ''' </summary>
    Public Shared Function Desde() As String
        Return My.Resources.Idioma.Desde
    End Function
    ''' <summary>
    ''' Label before the upper bound in TextBox6.
    ''' </summary>
    Public Shared Function Hasta() As String
        Return My.Resources.Idioma.Hasta
    End Function
    ''' <summary>
    ''' For an amount range the lower bound is shown with no decimals, so FormatNumber(1500.6, 0)
    ''' gives 1,501 in an en-US culture. Otherwise the date becomes text through VB's implicit
    ''' conversion.
    ''' </summary>
    Public Shared Function De(ByVal rangoCuantia, ByVal fechaDesde, ByVal rangoDesde) As String
        If rangoCuantia = True Then
            Return FormatNumber(rangoDesde, 0)
        Else
            ' De is typed As String, so the {0:N0} format on TextBox5 cannot change the result.
            ' VB's date-to-string conversion leaves out the time part when it is midnight.
            Return fechaDesde
        End If
    End Function
    ''' <summary>
    ''' This mirrors De for the upper bound.
    ''' </summary>
    Public Shared Function Final(ByVal rangoCuantia, ByVal fechaHasta, ByVal rangoHasta) As String
        If rangoCuantia = True Then
            Return FormatNumber(rangoHasta, 0)
        Else
            ' As in De, the date is turned into text by implicit conversion with the current
            ' culture.
            Return fechaHasta
        End If
    End Function
    ''' <summary>
    ''' Gives the row caption in TextBox43 that names the kind of range shown beside it.
    ''' </summary>
    Public Shared Function Rango(ByVal rangoCuantia) As String
        If rangoCuantia = True Then
            Return My.Resources.Idioma.RangoCuantia
        Else
            Return My.Resources.Idioma.PeriodoTiempo
        End If

    End Function
#End Region

#End Region

#Region "Datos"
    ''' <summary>
    ''' The order matters here. LlenarDatos fills the percentage columns and the footer totals
    ''' before the table is bound. The period and the logo each come from row 0 of their query, so
    ''' an empty result throws IndexOutOfRangeException.
    ''' </summary>
    Private Sub ReporteCantCuantiaPerdidasTipoPerdidaPorRango_Resumen_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        ' The flag is read once here for the table. Each chart handler reads Me.RangoCuantia again
        ' by itself.
        Dim consulta As Boolean = Me.RangoCuantia

        ' The returned DataSet already has its percentage columns filled, and the footer totals
        ' have been written as a side effect.
        Dim ds As DataSet = LlenarDatos(consulta)
        ' The data is bound to the processing instance passed as sender, so the definition keeps
        ' its DataSource as Nothing.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        Dim tablaFinal As DataTable = New DataTable("Table")
        ' Copying into a table named "Table" makes the DataMember below match, whatever name the
        ' DAO gave its table.
        tablaFinal.Merge(ds.Tables(0))

        processingReport.DataMember = "Table"
        ' The detail text boxes bind by column name: idTipoPerdida, descripcionTipo,
        ' cantidadEventos, porcentajeCantidad, totalCuantia and porcentajeCuantia must all be in
        ' the merged table.
        processingReport.DataSource = tablaFinal

        Dim daoPerero As New AccesoDatosImpl.RERO.DaoCategoriaRiesgoRERO
        ' The period shown in the header comes from its own query for the company, whatever
        ' FechaDesde and FechaHasta are.
        Dim dataSetPeriodoRERO = daoPerero.PeriodoRERO(Me.IdEmpresa)
        ' Item 0 is the start and item 1 the end of the period. ShortDate follows the current
        ' culture.
        txtPeriodo.Value = My.Resources.Idioma.de & " " & FormatDateTime(dataSetPeriodoRERO.Tables(0).Rows(0).Item(0), DateFormat.ShortDate) & " " & My.Resources.Idioma.a & " " & FormatDateTime(dataSetPeriodoRERO.Tables(0).Rows(0).Item(1), DateFormat.ShortDate)

        ' The company is loaded again here just for the logo, just as NombreEmpresaActual loads it
        ' for the name.
        Dim configEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As DsEmpresa
        empresa = configEmpresa.CargarEmpresa(Me.IdEmpresa)

        picLogo.Value = empresa.tblEmpresa(0).logo

    End Sub

    ''' <summary>
    ''' Two passes over the rows: the first builds the grand totals, and the second needs them to
    ''' turn each row into a share. Example: counts 3 and 1 give a total of 4, so the shares are
    ''' 75.00 and 25.00.
    ''' </summary>
    Private Function LlenarDatos(ByVal consulta As Boolean) As DataSet

        ' The DAO comes from the data-access locator. The chart handlers fetch their own instance
        ' the same way.
        Dim daoTipoPerdida As AccesoDatos.RERO.IDaoTipoPerdida = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoTipoPerdida)
        Dim dataSetCantCuantiaPorTipoPerdida As DataSet

        ' True queries by amount range using RangoDesde and RangoHasta. False queries by period
        ' using FechaDesde and FechaHasta, and the other pair is not used.
        If consulta Then
            dataSetCantCuantiaPorTipoPerdida = daoTipoPerdida.ReporteCantCuantiaPorTipoPerdidaPorRangoCuantia_General(Me.IdEmpresa, Me.RangoDesde, Me.RangoHasta)
        Else
            dataSetCantCuantiaPorTipoPerdida = daoTipoPerdida.ReporteCantCuantiaPorTipoPerdidaPorPeriodoTiempo_General(Me.IdEmpresa, Me.FechaDesde, Me.FechaHasta)
        End If

        'Calculando los resultados recorriendo el dataset
        Dim porcCantidad As Double
        ' Recomputed for each row in the second pass. Nothing carries over between rows except by
        ' assignment.
        Dim porcCuantia As Double
        ' VB checks integer overflow, so a count total above Integer.MaxValue throws
        ' OverflowException instead of wrapping.
        Dim cantTotal As Integer = 0
        ' Decimal keeps the amount sum exact. Only the share calculation converts it to Double.
        Dim cuantiaTotal As Decimal = 0

        ' First pass: it only accumulates. The shares cannot be computed until both totals are
        ' complete.
        For Each row As DataRow In dataSetCantCuantiaPorTipoPerdida.Tables(0).Rows
            cantTotal = cantTotal + row("cantidadEventos")
            cuantiaTotal = cuantiaTotal + row("totalCuantia")
        Next
        ' Second pass: it writes the rounded shares back into the same rows, so the returned
        ' DataSet carries them.
        For Each row As DataRow In dataSetCantCuantiaPorTipoPerdida.Tables(0).Rows
            'Calculos
            If cantTotal > 0 Then
                porcCantidad = (Convert.ToDouble(row("cantidadEventos")) / Convert.ToDouble(cantTotal)) * Convert.ToDouble(100)
                ' The amount total is tested on its own because events can exist while their
                ' amounts sum to zero. A negative sum passes this test and yields negative shares.
                If cuantiaTotal <> 0 Then
                    ' Example: amounts 200 and 300 give a total of 500, so the shares are 40.00
                    ' and 60.00.
                    porcCuantia = (Convert.ToDouble(row("totalCuantia")) / Convert.ToDouble(cuantiaTotal)) * Convert.ToDouble(100)
                Else
                    porcCuantia = 0
                End If
            Else
                ' This branch also covers a table whose counts add to zero. An empty table skips
                ' both loops, and the footer then shows 0.
                porcCantidad = 0
                porcCuantia = 0
            End If

            ' Decimal.Round uses round-half-to-even by default. Each share is rounded on its own,
            ' so the shares need not add up to the fixed '100%' in the footer: three equal rows
            ' give 33.33 each, 99.99 in all.
            porcCantidad = Convert.ToDouble(Decimal.Round(Convert.ToDecimal(porcCantidad), 2))
            porcCuantia = Convert.ToDouble(Decimal.Round(Convert.ToDecimal(porcCuantia), 2))

            'Agregar al dataset
            row("porcentajeCantidad") = porcCantidad.ToString
            ' Both percentage columns must already exist in the DAO's table. The DataRow string
            ' indexer throws ArgumentException for an unknown column name.
            row("porcentajeCuantia") = porcCuantia.ToString
        Next

        ' These replace the designer placeholder values. They are set during the report's
        ' NeedDataSource, before the footer is processed.
        txtTotalCantidad.Value = cantTotal
        ' The count is assigned as an Integer, and the amount is formatted with no decimals in the
        ' current culture, so 1234567.8 shows as 1,234,568 in en-US.
        txtTotalCuantia.Value = FormatNumber(cuantiaTotal, 0)

        ' NeedDataSource copies only Tables(0) of this DataSet into the bound table.
        Return dataSetCantCuantiaPorTipoPerdida

    End Function
#End Region

#Region "Grafica"

    ''' <summary>
    ''' Chart1 plots event counts per loss type. It queries the DAO again with the same branch as
    ''' LlenarDatos, so the bars come from a separate read, not from the bound table.
    ''' </summary>
    Private Sub Chart1_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Chart1.NeedDataSource
        ' The legend is positioned, then hidden. The bars are identified by the X-axis labels
        ' instead.
        Chart1.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        Chart1.Legend.Visible = False
        ' Clearing the series and the axis items stops bars from piling up if the chart is
        ' processed again.
        Chart1.Series.Clear()

        Chart1.PlotArea.XAxis.Clear()
        ' A new series is built on every call, so its appearance settings never depend on an
        ' earlier run.
        Dim series1 As Telerik.Reporting.Charting.ChartSeries = New Telerik.Reporting.Charting.ChartSeries()
        series1.Name = "Categorias"
        ' There is only one series, so StackedBar draws plain single bars.
        series1.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar
        series1.Appearance.FillStyle.MainColor = Color.LightBlue
        series1.Appearance.FillStyle.SecondColor = Color.Blue
        series1.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomLeft
        series1.Appearance.TextAppearance.TextProperties.Color = Color.Black
        series1.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside

        Dim daoPerdida As AccesoDatos.RERO.IDaoTipoPerdida = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoTipoPerdida)
        Dim dataSetCantCuantiaPorTipoPerdida As DataSet

        ' This reads the backing field directly. It has the same two branches and arguments as
        ' LlenarDatos, so both queries cover the same set.
        If Me.RangoCuantia Then
            dataSetCantCuantiaPorTipoPerdida = daoPerdida.ReporteCantCuantiaPorTipoPerdidaPorRangoCuantia_General(Me.IdEmpresa, Me.RangoDesde, Me.RangoHasta)
        Else
            dataSetCantCuantiaPorTipoPerdida = daoPerdida.ReporteCantCuantiaPorTipoPerdidaPorPeriodoTiempo_General(Me.IdEmpresa, Me.FechaDesde, Me.FechaHasta)
        End If


        For Each row As DataRow In dataSetCantCuantiaPorTipoPerdida.Tables(0).Rows
            ' Each bar's value is the row's raw cantidadEventos, not the share that LlenarDatos
            ' computed.
            series1.AddItem(row("cantidadEventos"))

            ' Series items and axis items are added in pairs, so each bar lines up with its
            ' idTipoPerdida label.
            Chart1.PlotArea.XAxis.AddItem(row("idTipoPerdida"))
        Next
        'IMPORTANTE: Los colores se comparan en ORDEN cuando hay varias categorias en el eje X.  
        'Létras Capitales dentro de las Comillas Dobles
        Dim itemActual As Integer = 0

        ' Both palettes hold 9 entries in matching positions. The main and second colour of one
        ' bar come from the same index.
        Dim colores1 As System.Drawing.Color() = New System.Drawing.Color() {Color.DarkCyan, Color.Maroon, Color.Purple, Color.DarkRed, Color.Khaki, Color.DodgerBlue, Color.DarkMagenta, Color.MediumVioletRed, Color.SeaGreen}
        Dim colores2 As System.Drawing.Color() = New System.Drawing.Color() {Color.MediumAquamarine, Color.Chocolate, Color.MediumPurple, Color.Red, Color.FloralWhite, Color.DeepSkyBlue, Color.Orchid, Color.MediumOrchid, Color.LightSeaGreen}

        ' The colours follow the row order from the query, so a loss type's colour depends on its
        ' position in the result, not on its id.
        For Each item As Telerik.Reporting.Charting.ChartSeriesItem In series1.Items
            ' The index wraps after 8, so the tenth loss type reuses the first type's colours.
            If itemActual > 8 Then
                itemActual = 0
            End If
            item.Appearance.FillStyle.MainColor = colores1(itemActual)
            item.Appearance.FillStyle.SecondColor = colores2(itemActual)
            itemActual += 1
        Next
        ' With AutoScale off, the axis shows the idTipoPerdida items added above rather than
        ' generated values.
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart1.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5
        Chart1.PlotArea.XAxis.AutoScale = False
        Chart1.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart1.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' The series is added only after every item has its colours, so the chart picks them all
        ' up.
        Chart1.Series.Add(series1)

    End Sub

    ''' <summary>
    ''' Chart2 plots totalCuantia per loss type. It uses the same separate query and wrap-around
    ''' palette logic as Chart1, with its own colours.
    ''' </summary>
    Private Sub Chart2_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Chart2.NeedDataSource
        ' Same layout steps as Chart1: hidden legend, cleared series and cleared axis items.
        Chart2.Legend.Appearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.Center
        Chart2.Legend.Visible = False
        Chart2.Series.Clear()

        Chart2.PlotArea.XAxis.Clear()
        Dim series1 As Telerik.Reporting.Charting.ChartSeries = New Telerik.Reporting.Charting.ChartSeries()
        series1.Name = "Categorias"
        ' One series again, so each loss type is drawn as a single bar.
        series1.Type = Telerik.Reporting.Charting.ChartSeriesType.StackedBar
        series1.Appearance.FillStyle.MainColor = Color.LightBlue
        series1.Appearance.FillStyle.SecondColor = Color.Blue
        series1.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.BottomLeft
        series1.Appearance.TextAppearance.TextProperties.Color = Color.Black
        series1.Appearance.LabelAppearance.LabelLocation = Telerik.Reporting.Charting.Styles.StyleSeriesItemLabel.ItemLabelLocation.Outside

        Dim daoPerdida As AccesoDatos.RERO.IDaoTipoPerdida = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoTipoPerdida)
        Dim dataSetCantCuantiaPorTipoPerdida As DataSet

        ' This branch must mirror LlenarDatos, or the chart and the table would cover different
        ' data.
        If Me.RangoCuantia Then
            dataSetCantCuantiaPorTipoPerdida = daoPerdida.ReporteCantCuantiaPorTipoPerdidaPorRangoCuantia_General(Me.IdEmpresa, Me.RangoDesde, Me.RangoHasta)
        Else
            dataSetCantCuantiaPorTipoPerdida = daoPerdida.ReporteCantCuantiaPorTipoPerdidaPorPeriodoTiempo_General(Me.IdEmpresa, Me.FechaDesde, Me.FechaHasta)
        End If


        For Each row As DataRow In dataSetCantCuantiaPorTipoPerdida.Tables(0).Rows
            ' Plots totalCuantia per loss type. The axis item added next keeps each bar paired
            ' with its idTipoPerdida.
            series1.AddItem(row("totalCuantia"))
            Chart2.PlotArea.XAxis.AddItem(row("idTipoPerdida"))
        Next
        'IMPORTANTE: Los colores se comparan en ORDEN cuando hay varias categorias en el eje X.  
        'Létras Capitales dentro de las Comillas Dobles
        Dim itemActual As Integer = 0

        ' Nine entries, paired by index with colores2. The index wraps after 8, as in Chart1.
        Dim colores1 As System.Drawing.Color() = New System.Drawing.Color() {Color.PaleGreen, Color.LightBlue, Color.Plum, Color.Yellow, Color.MediumAquamarine, Color.Lavender, Color.Red, Color.GhostWhite, Color.SeaGreen}
        Dim colores2 As System.Drawing.Color() = New System.Drawing.Color() {Color.MediumSeaGreen, Color.DodgerBlue, Color.Orchid, Color.Gold, Color.Aquamarine, Color.LightGray, Color.Crimson, Color.CadetBlue, Color.LightSeaGreen}

        For Each item As Telerik.Reporting.Charting.ChartSeriesItem In series1.Items
            If itemActual > 8 Then
                itemActual = 0
            End If
            item.Appearance.FillStyle.MainColor = colores1(itemActual)
            item.Appearance.FillStyle.SecondColor = colores2(itemActual)
            itemActual += 1
        Next
        ' Turning AutoScale off keeps the idTipoPerdida labels on the axis instead of generated
        ' values.
        Chart2.PlotArea.XAxis.AutoScale = False
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.AlignedPosition = Telerik.Reporting.Charting.Styles.AlignedPositions.None
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Auto = False
        Chart2.PlotArea.XAxis.Appearance.LabelAppearance.Position.Y = 5
        Chart2.PlotArea.XAxis.AutoScale = False
        Chart2.PlotArea.XAxis.Visible = Telerik.Reporting.Charting.Styles.ChartAxisVisibility.True
        Chart2.PlotArea.XAxis.Appearance.TextAppearance.TextProperties.Color = Color.Black

        ' The series is added last, after every item has been coloured.
        Chart2.Series.Add(series1)
    End Sub
#End Region

#Region "Funcion licencia"
    ''' <summary>
    ''' The footer text is built from row 0 of LicenciaAdquirida, so an empty result throws
    ''' IndexOutOfRangeException while the footer is rendered.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim config As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim empresa As DataSet
        ' The license query is keyed only by the company id that the footer expression passes in.
        empresa = daoEmpresa.LicenciaAdquirida(IdEmpresa)

        ' The footer text is a fixed prefix, the localized license word, and the company name
        ' taken from the first row.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & empresa.Tables(0).Rows(0)("nombreEmpresa")
    End Function
#End Region

End Class
