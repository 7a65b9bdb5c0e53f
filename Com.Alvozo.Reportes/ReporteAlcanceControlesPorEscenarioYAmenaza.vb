Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.Seguridad

Imports Com.Alvozo.LogicaNegocio

Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos

Imports Com.Alvozo.AccesoDatosImpl
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa

Imports Telerik.Reporting.Processing

''' <summary>
''' Builds a Telerik report that lists, for one study, each scenario, the controls in it and the
''' threats under each control. The caller sets IdEmpresa and IdEstudio before rendering, and each
''' setter writes both a report parameter and a backing field. At render time NeedDataSource reads
''' the study's scenarios, then each scenario's controls, then each control's threat rows. It copies
''' the scenario and control fields onto every threat row and binds the flattened table to the
''' processing report. The Shared functions named in the header and footer expressions supply the
''' localized labels and the company, study and license text.
''' </summary>
Public Class ReporteAlcanceControlesPorEscenarioYAmenaza
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Required method for telerik Reporting designer support - do not modify
    ''' the contents of this method with the code editor.
    ''' </summary>
    Private Sub InitializeComponent()
        Dim ReportParameter1 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter
        Dim ReportParameter2 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter
        Me.DetailSection1 = New Telerik.Reporting.DetailSection
        Me.TextBox11 = New Telerik.Reporting.TextBox
        Me.TextBox12 = New Telerik.Reporting.TextBox
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection
        Me.pageInfoTextBox = New Telerik.Reporting.TextBox
        Me.ReportHeaderSection1 = New Telerik.Reporting.ReportHeaderSection
        Me.txtZalsanex = New Telerik.Reporting.TextBox
        Me.TextBox1 = New Telerik.Reporting.TextBox
        Me.Shape1 = New Telerik.Reporting.Shape
        Me.TextBox2 = New Telerik.Reporting.TextBox
        Me.TextBox3 = New Telerik.Reporting.TextBox
        Me.txtTitulo = New Telerik.Reporting.TextBox
        Me.TextBox4 = New Telerik.Reporting.TextBox
        Me.TextBox5 = New Telerik.Reporting.TextBox
        Me.Shape3 = New Telerik.Reporting.Shape
        Me.Group1 = New Telerik.Reporting.Group
        Me.GroupFooterSection1 = New Telerik.Reporting.GroupFooterSection
        Me.GroupHeaderSection1 = New Telerik.Reporting.GroupHeaderSection
        Me.TextBox6 = New Telerik.Reporting.TextBox
        Me.TextBox7 = New Telerik.Reporting.TextBox
        Me.Group2 = New Telerik.Reporting.Group
        Me.GroupFooterSection2 = New Telerik.Reporting.GroupFooterSection
        Me.GroupHeaderSection2 = New Telerik.Reporting.GroupHeaderSection
        Me.TextBox8 = New Telerik.Reporting.TextBox
        Me.TextBox9 = New Telerik.Reporting.TextBox
        Me.TextBox29 = New Telerik.Reporting.TextBox
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(0.21045620739459991, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox11, Me.TextBox12})
        Me.DetailSection1.Name = "DetailSection1"
        '
        'TextBox11
        '
        Me.TextBox11.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.100000023841858, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.327004432678223, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.21045620739459991, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox11.Value = "=Fields.descripcionAmenaza"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.2770833969116211, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.010416666977107525, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.8000001311302185, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.2000001221895218, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox12.Value = "=Fields.idAmenaza"
        '
        'PageFooterSection1
        '
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.2467060089111328, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.PageFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.pageInfoTextBox, Me.TextBox29})
        Me.PageFooterSection1.Name = "PageFooterSection1"
        Me.PageFooterSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
        '
        'pageInfoTextBox
        '
        Me.pageInfoTextBox.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(11.936508178710938, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.02655513770878315, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.pageInfoTextBox.Name = "pageInfoTextBox"
        Me.pageInfoTextBox.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.43915319442749, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6000000238418579, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.pageInfoTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.pageInfoTextBox.StyleName = "PageInfo"
        Me.pageInfoTextBox.Value = "=Pagina() + PageNumber"
        '
        'ReportHeaderSection1
        '
        Me.ReportHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(1.556249976158142, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.txtZalsanex, Me.TextBox1, Me.Shape1, Me.TextBox2, Me.TextBox3, Me.txtTitulo, Me.TextBox4, Me.TextBox5, Me.Shape3})
        Me.ReportHeaderSection1.Name = "ReportHeaderSection1"
        '
        'txtZalsanex
        '
        Me.txtZalsanex.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0793650820851326, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.253968209028244, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtZalsanex.Name = "txtZalsanex"
        Me.txtZalsanex.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.873544692993164, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388889908790588, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtZalsanex.Style.Color = System.Drawing.Color.Blue
        Me.txtZalsanex.Style.Font.Bold = True
        Me.txtZalsanex.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtZalsanex.Value = "ControlRisk"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0793650820851326, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.9417989253997803, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.873544692993164, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388887524604797, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Style.Font.Bold = False
        Me.TextBox1.StyleName = "PageInfo"
        Me.TextBox1.Value = "=NOW().toString(""dd/MM/yyyy"")"
        '
        'Shape1
        '
        Me.Shape1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0793650820851326, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.015872975811362267, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape1.Name = "Shape1"
        Me.Shape1.ShapeType = New Telerik.Reporting.Drawing.Shapes.LineShape(Telerik.Reporting.Drawing.Shapes.LineDirection.EW)
        Me.Shape1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(16.296297073364258, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.13227513432502747, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape1.Style.LineWidth = New Telerik.Reporting.Drawing.Unit(2.0, Telerik.Reporting.Drawing.UnitType.Point)
        '
        'TextBox2
        '
        Me.TextBox2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0793650820851326, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.5767195224761963, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.6469899415969849, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox2.Value = "=NombreEmpresa() + "":"""
        '
        'TextBox3
        '
        Me.TextBox3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.8518519401550293, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.5767195224761963, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.0735445022583, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox3.Value = "=NombreEmpresaActual(Parameters.IdEmpresa)"
        '
        'txtTitulo
        '
        Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(2.4867725372314453, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.0582010746002197, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(11.747090339660645, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Style.Color = System.Drawing.Color.DarkCyan
        Me.txtTitulo.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtTitulo.Value = "=ReporteCuantificacionAlcanceControlesPorEscenarioAmenaza()"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.8518519401550293, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.26455020904541, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(14.0735445022583, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox4.Value = "=NombreEstudioActual(Parameters.IdEstudio)"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0793650820851326, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.26455020904541, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.6469899415969849, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox5.Value = "=NombreEstudioCompleto() + "":"""
        '
        'Shape3
        '
        Me.Shape3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0793650820851326, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.820106029510498, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape3.Name = "Shape3"
        Me.Shape3.ShapeType = New Telerik.Reporting.Drawing.Shapes.LineShape(Telerik.Reporting.Drawing.Shapes.LineDirection.EW)
        Me.Shape3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(16.296297073364258, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.13227534294128418, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape3.Style.LineWidth = New Telerik.Reporting.Drawing.Unit(2.0, Telerik.Reporting.Drawing.UnitType.Point)
        '
        'Group1
        '
        Me.Group1.GroupFooter = Me.GroupFooterSection1
        Me.Group1.GroupHeader = Me.GroupHeaderSection1
        Me.Group1.Grouping.AddRange(New Telerik.Reporting.Data.Grouping() {New Telerik.Reporting.Data.Grouping("=Fields.idEscenario")})
        '
        'GroupFooterSection1
        '
        Me.GroupFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.0520833320915699, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.GroupFooterSection1.Name = "GroupFooterSection1"
        '
        'GroupHeaderSection1
        '
        Me.GroupHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.2362499237060547, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.GroupHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox6, Me.TextBox7})
        Me.GroupHeaderSection1.Name = "GroupHeaderSection1"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.10582010447978973, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.000000238418579, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox6.Style.Font.Bold = True
        Me.TextBox6.Value = "=Fields.idEscenario"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(2.460317611694336, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.497355461120605, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox7.Style.Font.Bold = True
        Me.TextBox7.Value = "=Fields.descripcionEscenario"
        '
        'Group2
        '
        Me.Group2.GroupFooter = Me.GroupFooterSection2
        Me.Group2.GroupHeader = Me.GroupHeaderSection2
        Me.Group2.Grouping.AddRange(New Telerik.Reporting.Data.Grouping() {New Telerik.Reporting.Data.Grouping("=Fields.idControl")})
        '
        'GroupFooterSection2
        '
        Me.GroupFooterSection2.Height = New Telerik.Reporting.Drawing.Unit(0.0520833320915699, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.GroupFooterSection2.Name = "GroupFooterSection2"
        '
        'GroupHeaderSection2
        '
        Me.GroupHeaderSection2.Height = New Telerik.Reporting.Drawing.Unit(0.2874213755130768, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.GroupHeaderSection2.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox8, Me.TextBox9})
        Me.GroupHeaderSection2.Name = "GroupHeaderSection2"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(2.4658091068267822, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.01904805563390255, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.497355461120605, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox8.Style.Font.Bold = True
        Me.TextBox8.Value = "=Fields.descripcionControl"
        '
        'TextBox9
        '
        Me.TextBox9.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.4126985967159271, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.04560359567403793, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.000000238418579, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5999998450279236, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox9.Style.Font.Bold = True
        Me.TextBox9.Value = "=Fields.idControl"
        '
        'TextBox29
        '
        Me.TextBox29.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.10582010447978973, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00010011057747760788, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(11.499798774719238, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox29.Value = "=Licencia(Parameters.IdEmpresa)"
        '
        'ReporteAlcanceControlesPorEscenarioYAmenaza
        '
        Me.Groups.AddRange(New Telerik.Reporting.Group() {Me.Group1, Me.Group2})
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.GroupHeaderSection1, Me.GroupFooterSection1, Me.GroupHeaderSection2, Me.GroupFooterSection2, Me.DetailSection1, Me.PageFooterSection1, Me.ReportHeaderSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(1.0, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(1.0, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(1.0, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(1.0, Telerik.Reporting.Drawing.UnitType.Inch)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
        ReportParameter1.Name = "IdEmpresa"
        ReportParameter1.Type = Telerik.Reporting.ReportParameterType.[Integer]
        ReportParameter2.Name = "IdEstudio"
        ReportParameter2.Type = Telerik.Reporting.ReportParameterType.[Integer]
        Me.ReportParameters.Add(ReportParameter1)
        Me.ReportParameters.Add(ReportParameter2)
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(6.489543914794922, Telerik.Reporting.Drawing.UnitType.Inch)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' Each of these fields is created and placed into a section's Items in InitializeComponent, so
    ''' renaming or removing one means editing both places.
    ''' </summary>
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents ReportHeaderSection1 As Telerik.Reporting.ReportHeaderSection
    Friend WithEvents txtZalsanex As Telerik.Reporting.TextBox
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    Friend WithEvents Shape1 As Telerik.Reporting.Shape
    Friend WithEvents TextBox2 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox3 As Telerik.Reporting.TextBox
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    Friend WithEvents TextBox4 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox5 As Telerik.Reporting.TextBox
    Friend WithEvents Shape3 As Telerik.Reporting.Shape
    Friend WithEvents Group1 As Telerik.Reporting.Group
    Friend WithEvents GroupFooterSection1 As Telerik.Reporting.GroupFooterSection
    Friend WithEvents GroupHeaderSection1 As Telerik.Reporting.GroupHeaderSection
    Friend WithEvents TextBox6 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox7 As Telerik.Reporting.TextBox
    Friend WithEvents Group2 As Telerik.Reporting.Group
    Friend WithEvents GroupFooterSection2 As Telerik.Reporting.GroupFooterSection
    Friend WithEvents GroupHeaderSection2 As Telerik.Reporting.GroupHeaderSection
    Friend WithEvents TextBox8 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox9 As Telerik.Reporting.TextBox
    Friend WithEvents pageInfoTextBox As Telerik.Reporting.TextBox
    Friend WithEvents TextBox11 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox12 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox29 As Telerik.Reporting.TextBox

    ''' <summary>
    ''' InitializeComponent has to run before anything else, because it adds the IdEmpresa and
    ''' IdEstudio parameters that the property setters look up by name.
    ''' </summary>
    Public Sub New()
        InitializeComponent()

        ' DataSource is left as Nothing so that Telerik raises NeedDataSource at render time,
        ' where the data is built.
        Me.DataSource = Nothing

    End Sub

    ''' <summary>
    ''' This stays 0 until the IdEmpresa setter runs, and only the getter reads it back.
    ''' </summary>
    Private _idEmpresa As Integer
    ''' <summary>
    ''' Set this before rendering. The setter feeds the IdEmpresa report parameter used by the
    ''' header and footer expressions.
    ''' </summary>
    Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The parameter is written first and the backing field second. Both must be set,
            ' because expressions read the parameter and code reads the field.
            Me.InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' The name must match the ReportParameter declared in InitializeComponent, or the lookup
        ' fails before the value is assigned.
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub


    ''' <summary>
    ''' This is called from the header expression. It takes the first company row, so an unknown
    ''' IdEmpresa leaves an empty table and Item(0) throws.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        ' No return type is declared, so the name is returned as Object to the header expression.
        Dim configuracionEmpresa As IConfiguracionEmpresa
        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As DsEmpresa
        empresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        Return empresa.tblEmpresa.Item(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' The footer expression appends PageNumber directly to this text, so any separating space has
    ''' to be in the resource itself.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function


    ''' <summary>
    ''' The header expression appends ":" to this label.
    ''' </summary>
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function

    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function
    ''' <summary>
    ''' NeedDataSource queries scenarios with whatever value is here at render time, which is 0 if
    ''' the setter never ran.
    ''' </summary>
    Private _idEstudio As Integer
    ''' <summary>
    ''' Set this before rendering. NeedDataSource reads this field, not the IdEstudio parameter, to
    ''' choose the scenarios.
    ''' </summary>
    Property IdEstudio() As Integer
        Get
            Return Me._idEstudio
        End Get
        Set(ByVal value As Integer)
            Me.InicializarEstudio(value)
            Me._idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ReportParameters("IdEstudio").Value = IdEstudio
    End Sub


    ''' <summary>
    ''' It takes the first study row, so an unknown IdEstudio leaves an empty table and Item(0)
    ''' throws.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        ' Like NombreEmpresaActual, this has no declared return type and loads the whole study
        ' dataset to read one name.
        Dim sistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno
        Dim dsEstudio As DsEstudio
        sistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsEstudio = sistemaGestionRiesgosEtapaUno.CargarEstudio(IdEstudio)
        Return dsEstudio.TblEstudio.Item(0).nombreEstudio
    End Function

    ''' <summary>
    ''' This supplies the txtTitulo header text.
    ''' </summary>
    Public Shared Function ReporteCuantificacionAlcanceControlesPorEscenarioAmenaza() As String
        Return My.Resources.Idioma.ReporteCuantificacionAlcanceControlesPorEscenarioAmenaza
    End Function


    ''' <summary>
    ''' This flattens scenario, then control, then threat into one table. Group1 groups on
    ''' idEscenario and Group2 on idControl, and each detail row is one threat.
    ''' </summary>
    Private Sub ReporteAlcanceControlesPorEscenarioYAmenaza_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        ' This collects the threat rows of every scenario, and each inner pass merges into its
        ' TblControlAmenazaObjetivo.
        Dim dsAlcanceControlesPorEscenario As DsAlcanceControles
        dsAlcanceControlesPorEscenario = New DsAlcanceControles
        Dim sgre2 As ISistemaGestionRiesgosEtapaDos 'Interface de Servicio de Negocios
        sgre2 = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaDos) 'Crea instancia de Implementacion de servicio de negocios
        Dim dsEscenario As DsEstudioEscenario
        ' This reads the backing field through the property getter, not Parameters.IdEstudio.
        dsEscenario = sgre2.ConsultarEscenariosPorIdEstudio(Me.IdEstudio)

        ' A study with no scenarios yields an empty table, so only the headers and footer print.
        For Each escenario As DsEstudioEscenario.TblEstudioEscenarioRow In dsEscenario.TblEstudioEscenario

            Dim dsAlcanceControles As DsAlcanceControles
            ' The query is keyed by idEstudioEscenario, the study-scenario row, while the grouping
            ' and headers use escenario.idEscenario.
            dsAlcanceControles = Me.ConsultarAlcanceControlesPorEscenario(escenario.idEstudioEscenario)

            For Each controlAm As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsAlcanceControles.TblControlAmenazaObjetivo

                controlAm.descripcionEscenario = escenario.descripcionEscenario
                controlAm.idEscenario = escenario.idEscenario

                Dim dsDatosAmenaza As DsAlcanceControles
                ' This makes one DAO call per control per scenario. For example, 3 scenarios with
                ' 4 controls each make 12 calls here, plus 3 control-list calls above.
                dsDatosAmenaza = Me.ConsultarDatosAmenazaPorControlAndEscenario(escenario.idEstudioEscenario, controlAm.idControl)

                ' Threat rows arrive without their control and scenario fields. These are copied
                ' onto each one so the groupings and group headers can read them from the same
                ' row.
                For Each controlAm1 As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsDatosAmenaza.TblControlAmenazaObjetivo
                    controlAm1.idControl = controlAm.idControl
                    controlAm1.descripcionControl = controlAm.descripcionControl
                    controlAm1.idEscenario = escenario.idEscenario
                    controlAm1.descripcionEscenario = escenario.descripcionEscenario
                Next

                ' Only the threat rows are merged into the result. A control with no threat rows
                ' in a scenario therefore produces no row and no group header.
                dsAlcanceControlesPorEscenario.TblControlAmenazaObjetivo.Merge(dsDatosAmenaza.TblControlAmenazaObjetivo)

            Next
        Next

        ' The data source goes on the processing instance passed as sender, so the report
        ' definition keeps DataSource as Nothing.
        Dim preporteSistemaGestionRiesgosEtapaDos = DirectCast(sender, Telerik.Reporting.Processing.Report)
        Dim dt As New DataTable("Table")
        ' Merge copies the typed table's columns and rows into a plain DataTable named "Table".
        dt.Merge(dsAlcanceControlesPorEscenario.TblControlAmenazaObjetivo)
        ' This must match the DataTable name given above.
        preporteSistemaGestionRiesgosEtapaDos.DataMember = "Table"
        ' Even when no rows were collected, Merge's default schema action adds the source columns
        ' to dt, so the =Fields expressions still find idEscenario and the other columns.
        preporteSistemaGestionRiesgosEtapaDos.DataSource = dt

    End Sub
    ''' <summary>
    ''' This rebuilds the control list with only idControl and descripcionControl, and sets
    ''' totalAmenazas and totalObjetivos to 0.
    ''' </summary>
    Public Function ConsultarAlcanceControlesPorEscenario(ByVal idEstudioEscenario As Integer) As DsAlcanceControles
        ' The DAO is resolved on every call, once per scenario during NeedDataSource.
        Dim daoAlcanceControles As IDaoAlcanceDeControles
        daoAlcanceControles = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAlcanceDeControles)
        Dim dsControlesAmenazasObjetivos As DsAlcanceControles
        Dim dsControlesAmenazasObjetivosAux As DsAlcanceControles
        dsControlesAmenazasObjetivos = New DsAlcanceControles
        dsControlesAmenazasObjetivosAux = daoAlcanceControles.ConsultarControlesPorIdEstudioEscenario(idEstudioEscenario)
        Dim i As Integer
        i = 0
        ' Rows are copied in DAO order. For example, three DAO rows become new rows at indexes 0,
        ' 1 and 2, each with totalAmenazas and totalObjetivos set to 0.
        For Each control As DsAlcanceControles.TblControlAmenazaObjetivoRow In dsControlesAmenazasObjetivosAux.TblControlAmenazaObjetivo
            ' The new table starts empty, so index i always points at the row just added.
            dsControlesAmenazasObjetivos.TblControlAmenazaObjetivo.AddTblControlAmenazaObjetivoRow(dsControlesAmenazasObjetivos.TblControlAmenazaObjetivo.NewTblControlAmenazaObjetivoRow())
            dsControlesAmenazasObjetivos.TblControlAmenazaObjetivo(i).idControl = control.idControl
            dsControlesAmenazasObjetivos.TblControlAmenazaObjetivo(i).descripcionControl = control.descripcionControl
            dsControlesAmenazasObjetivos.TblControlAmenazaObjetivo(i).totalAmenazas = 0
            dsControlesAmenazasObjetivos.TblControlAmenazaObjetivo(i).totalObjetivos = 0
            i = i + 1
        Next
        ' Only idControl and descripcionControl are read from these rows by NeedDataSource; it
        ' uses them to query threats and label them.
        Return dsControlesAmenazasObjetivos
    End Function
    ''' <summary>
    ''' This hands the DAO result through unchanged, and NeedDataSource then fills in its control
    ''' and scenario fields.
    ''' </summary>
    Public Function ConsultarDatosAmenazaPorControlAndEscenario(ByVal idEstudioEscenario As Integer, ByVal idControl As Integer) As DsAlcanceControles
        Dim daoAlcanceControles As IDaoAlcanceDeControles
        daoAlcanceControles = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAlcanceDeControles)
        Return daoAlcanceControles.ConsultarDatosAmenazaPorControlAndEscenario(idEstudioEscenario, idControl)
    End Function
    ''' <summary>
    ''' This is the same lookup as the scenario variant, but filtered by a study area id.
    ''' </summary>
    Public Function ConsultarDatosAmenazaPorControlAndArea(ByVal idEstudioArea As Integer, ByVal idControl As Integer) As DsAlcanceControles
        Dim daoAlcanceControles As IDaoAlcanceDeControles
        daoAlcanceControles = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAlcanceDeControles)
        Return daoAlcanceControles.ConsultarDatosAmenazaPorControlAndArea(idEstudioArea, idControl)
    End Function
    ''' <summary>
    ''' The footer text is "ControlRisk®, " followed by the Licencia resource, a space, and
    ''' nombreEmpresa from the first row of the first table. If LicenciaAdquirida returns no rows,
    ''' Rows(0) throws.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String

        Dim configuracionEmpresa As IConfiguracionEmpresa
        configuracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' Here the DAO is constructed directly instead of through LocalizadorAccesoDatos.
        Dim daoEmpresa As New DaoEmpresa
        Dim dsLicencia As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        ' The first table must have a column named nombreEmpresa, or Item throws. The & operator
        ' converts the Object value it returns to text.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & dsLicencia.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
