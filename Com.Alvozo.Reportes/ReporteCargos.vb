Imports System.ComponentModel
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatosImpl
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports Com.Alvozo.LogicaNegocio.Configuracion
''' <summary>
''' Builds a Telerik report that lists the rows of TblCargo for one company, grouped by idArea. Each
''' group header shows the area id and name, and each detail row shows idCargo and nombreCargo. The
''' company is chosen through the IdEmpresa property, which updates both the report parameter and a
''' private field. Header and footer expressions read the parameter, while the NeedDataSource
''' handler reads the field to query the configuration service and bind a new DataTable. Label text
''' comes from shared functions that report expressions call by name, so IdEmpresa must be set
''' before rendering.
''' </summary>
Public Class ReporteCargos
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Layout items created, sized and placed by InitializeComponent, which also adds each one to
    ''' its section.
    ''' </summary>
    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents ReportHeaderSection1 As Telerik.Reporting.ReportHeaderSection
    ''' <summary>
    ''' Prints the fixed header text set in InitializeComponent, in bold blue 12 pt.
    ''' </summary>
    Friend WithEvents txtZalsanex As Telerik.Reporting.TextBox
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox
    Friend WithEvents Shape1 As Telerik.Reporting.Shape
    Friend WithEvents Shape2 As Telerik.Reporting.Shape
    Friend WithEvents TextBox2 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox3 As Telerik.Reporting.TextBox
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    Friend WithEvents pageInfoTextBox As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Starts a new group header each time the value of Fields.idArea changes between consecutive
    ''' rows.
    ''' </summary>
    Friend WithEvents Group1 As Telerik.Reporting.Group
    Friend WithEvents GroupFooterSection1 As Telerik.Reporting.GroupFooterSection
    Friend WithEvents GroupHeaderSection1 As Telerik.Reporting.GroupHeaderSection
    Friend WithEvents TextBox4 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox5 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox6 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox7 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox8 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox12 As Telerik.Reporting.TextBox

    ''' <summary>
    ''' Stays 0 until IdEmpresa is assigned, and the data query then runs with that 0.
    ''' </summary>
    Private _idEmpresa As Integer

    Public Sub New()
        InitializeComponent()
        ' The reporting engine raises NeedDataSource only while DataSource is Nothing, so this
        ' keeps the data loading at render time.
        Me.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Método necesario para admitir el Diseñador. No se puede modificar
    ''' el contenido de este método con el editor de código.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub InitializeComponent()
        Dim ReportParameter1 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter()
        Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection()
        Me.DetailSection1 = New Telerik.Reporting.DetailSection()
        Me.TextBox6 = New Telerik.Reporting.TextBox()
        Me.TextBox7 = New Telerik.Reporting.TextBox()
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection()
        Me.pageInfoTextBox = New Telerik.Reporting.TextBox()
        Me.ReportHeaderSection1 = New Telerik.Reporting.ReportHeaderSection()
        Me.txtZalsanex = New Telerik.Reporting.TextBox()
        Me.TextBox1 = New Telerik.Reporting.TextBox()
        Me.Shape1 = New Telerik.Reporting.Shape()
        Me.Shape2 = New Telerik.Reporting.Shape()
        Me.TextBox2 = New Telerik.Reporting.TextBox()
        Me.TextBox3 = New Telerik.Reporting.TextBox()
        Me.txtTitulo = New Telerik.Reporting.TextBox()
        Me.Group1 = New Telerik.Reporting.Group()
        Me.GroupFooterSection1 = New Telerik.Reporting.GroupFooterSection()
        Me.GroupHeaderSection1 = New Telerik.Reporting.GroupHeaderSection()
        Me.TextBox5 = New Telerik.Reporting.TextBox()
        Me.TextBox8 = New Telerik.Reporting.TextBox()
        Me.TextBox4 = New Telerik.Reporting.TextBox()
        Me.TextBox12 = New Telerik.Reporting.TextBox()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeaderSection1
        '
        Me.PageHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageHeaderSection1.Name = "PageHeaderSection1"
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(0.63888752460479736R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox6, Me.TextBox7})
        Me.DetailSection1.Name = "DetailSection1"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.0529102087020874R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.026555137708783149R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.0735450983047485R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.59999984502792358R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox6.Value = "=Fields.idCargo"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(2.1266553401947021R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.026555137708783149R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.84688949584961R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.59999984502792358R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox7.Value = "=Fields.nombreCargo"
        '
        'PageFooterSection1
        '
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.6265549659729004R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.pageInfoTextBox, Me.TextBox12})
        Me.PageFooterSection1.Name = "PageFooterSection1"
        Me.PageFooterSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Solid
        '
        'pageInfoTextBox
        '
        Me.pageInfoTextBox.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(11.5R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.026555137708783149R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.pageInfoTextBox.Name = "pageInfoTextBox"
        Me.pageInfoTextBox.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.8228521347045898R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.60000002384185791R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.pageInfoTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.pageInfoTextBox.StyleName = "PageInfo"
        Me.pageInfoTextBox.Value = "=Pagina() + PageNumber"
        '
        'ReportHeaderSection1
        '
        Me.ReportHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(3.4412698745727539R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.ReportHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.txtZalsanex, Me.TextBox1, Me.Shape1, Me.Shape2, Me.TextBox2, Me.TextBox3, Me.txtTitulo})
        Me.ReportHeaderSection1.Name = "ReportHeaderSection1"
        '
        'txtZalsanex
        '
        Me.txtZalsanex.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.026555137708783149R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.34391534328460693R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtZalsanex.Name = "txtZalsanex"
        Me.txtZalsanex.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.8735446929931641R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388889908790588R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtZalsanex.Style.Color = System.Drawing.Color.Blue
        Me.txtZalsanex.Style.Font.Bold = True
        Me.txtZalsanex.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtZalsanex.Value = "ControlRisk"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.026555137708783149R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.0052909851074219R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.8735446929931641R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.53888875246047974R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Style.Font.Bold = False
        Me.TextBox1.StyleName = "PageInfo"
        Me.TextBox1.Value = "=NOW().toString(""dd/MM/yyyy"")"
        '
        'Shape1
        '
        Me.Shape1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.026555137708783149R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape1.Name = "Shape1"
        Me.Shape1.ShapeType = New Telerik.Reporting.Drawing.Shapes.LineShape(Telerik.Reporting.Drawing.Shapes.LineDirection.EW)
        Me.Shape1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(16.296297073364258R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.13227513432502747R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape1.Style.LineWidth = New Telerik.Reporting.Drawing.Unit(2.0R, Telerik.Reporting.Drawing.UnitType.Point)
        '
        'Shape2
        '
        Me.Shape2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.026555137708783149R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.2275135517120361R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.ShapeType = New Telerik.Reporting.Drawing.Shapes.LineShape(Telerik.Reporting.Drawing.Shapes.LineDirection.EW)
        Me.Shape2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(16.296297073364258R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.13227534294128418R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.Shape2.Style.LineWidth = New Telerik.Reporting.Drawing.Unit(2.0R, Telerik.Reporting.Drawing.UnitType.Point)
        '
        'TextBox2
        '
        Me.TextBox2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.026555137708783149R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.6666669845581055R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.6469899415969849R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.53888863325119019R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox2.Value = "=NombreEmpresa() + "":"""
        '
        'TextBox3
        '
        Me.TextBox3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.7196768522262573R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.6666669845581055R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.346889495849609R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.53888863325119019R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox3.Value = "=NombreEmpresaActual(Parameters.IdEmpresa)"
        '
        'txtTitulo
        '
        Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(2.2264552116394043R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.32804274559021R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(11.747090339660645R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.53888863325119019R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Style.Color = System.Drawing.Color.DarkCyan
        Me.txtTitulo.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0R, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtTitulo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtTitulo.Value = "=r()"
        '
        'Group1
        '
        Me.Group1.GroupFooter = Me.GroupFooterSection1
        Me.Group1.GroupHeader = Me.GroupHeaderSection1
        Me.Group1.Grouping.AddRange(New Telerik.Reporting.Data.Grouping() {New Telerik.Reporting.Data.Grouping("=Fields.idArea")})
        '
        'GroupFooterSection1
        '
        Me.GroupFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.13227513432502747R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.GroupFooterSection1.Name = "GroupFooterSection1"
        '
        'GroupHeaderSection1
        '
        Me.GroupHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.66111248731613159R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.GroupHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox5, Me.TextBox8, Me.TextBox4})
        Me.GroupHeaderSection1.Name = "GroupHeaderSection1"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4.22665548324585R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.061111856251955032R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(11.040111541748047R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.60000061988830566R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox5.Style.Font.Bold = True
        Me.TextBox5.Value = "=Fields.nombreArea"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.29989978671073914R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.061111856251955032R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.0736453533172607R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.53888863325119019R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox8.Style.Font.Bold = True
        Me.TextBox8.Value = "=Area() + "":"" "
        '
        'TextBox4
        '
        Me.TextBox4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.4266555309295654R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.061111856251955032R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.7468897104263306R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.59999984502792358R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox4.Style.Font.Bold = True
        Me.TextBox4.Value = "=Fields.idArea"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.026455026119947433R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(11.499798774719238R, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.53888863325119019R, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox12.Value = "=Licencia(Parameters.IdEmpresa)"
        '
        'ReporteCargos
        '
        Me.Groups.AddRange(New Telerik.Reporting.Group() {Me.Group1})
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.GroupHeaderSection1, Me.GroupFooterSection1, Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1, Me.ReportHeaderSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.539682626724243R, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
        ReportParameter1.Name = "IdEmpresa"
        ReportParameter1.Type = Telerik.Reporting.ReportParameterType.[Integer]
        Me.ReportParameters.Add(ReportParameter1)
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(16.479999542236328R, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#Region "Propiedades"

    Public Property IdEmpresa() As Integer
        Get
            ' NeedDataSource reads this getter, so the rows follow the last value assigned here.
            Return _idEmpresa
        End Get
        Set(
            ByVal value As Integer)
            ' The parameter is set before the field. Header and footer expressions read
            ' Parameters.IdEmpresa, while the data query reads this property, so both stay in step
            ' only when the company is set here.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' The name must match the "IdEmpresa" parameter declared in InitializeComponent.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa

    End Sub

#End Region

#Region "Métodos"

    ''' <summary>
    ''' Retorna el nombre d ela empresa para su uso en encabezado,
    '''  Recibe el Id de la empresa</summary>
    ''' <param name="IdEmpresa"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        ' The TextBox3 expression calls this during rendering, so the service lookup and query
        ' happen again on each render.
        Dim ServicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        ' The id comes from Parameters.IdEmpresa, not from the private field.
        Dim tablaEmpresa As LogicaNegocio.DsEmpresa = ServicioEmpresa.CargarEmpresa(IdEmpresa)
        ' This expects CargarEmpresa to return at least one row and uses the first one.
        Return tablaEmpresa.tblEmpresa.Item(0).nombreEmpresa

    End Function

    ''' <summary>
    ''' Carga los datos del origen de datos.</summary>
    Private Sub ReporteCargos_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        ' The sender is the processing instance, so the data source set below applies only to this
        ' run.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)


        ' The same configuration service supplies the TblCargo rows through ConsultarCargos.
        Dim ServicioCargo As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim CargoDataSet As DsCargo

        ' If IdEmpresa was never assigned, this queries with 0.
        CargoDataSet = ServicioCargo.ConsultarCargos(IdEmpresa)

        ' The name "Table" here is the same name that the DataMember line below must use.
        Dim tblPrincipal As New System.Data.DataTable("Table")
        ' Merge copies both the schema and the rows of TblCargo into the empty table. An empty
        ' TblCargo produces a report with headers and no groups.
        tblPrincipal.Merge(CargoDataSet.TblCargo)
        ' The DataMember must match the table name given above. Fields.idArea, idCargo,
        ' nombreCargo and nombreArea must exist in TblCargo.
        processingReport.DataMember = "Table"
        ' The binding is set on the processing instance, so the designed report keeps DataSource
        ' as Nothing for the next run.
        processingReport.DataSource = tblPrincipal

    End Sub

    ''' <summary>
    ''' Report expressions call these shared functions by name, so renaming one breaks its text box.
    ''' </summary>
    Public Shared Function Pagina() As String
        ' Combined with PageNumber in the footer, for example resource text followed by 3 on page
        ' three.
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function Area() As String
        Return My.Resources.Idioma.AreaOrganizacional
    End Function

    ''' <summary>
    ''' txtTitulo's expression "=r()" takes the report title from this resource string.
    ''' </summary>
    Public Shared Function r() As String
        Return My.Resources.Idioma.ReporteCargos
    End Function

    ''' <summary>
    ''' TextBox12 in the page footer calls this for each page, passing Parameters.IdEmpresa.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim ServicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim demp As New DaoEmpresa
        Dim rdd As DataSet
        ' The result starts with the fixed product text, then the localized license word, then the
        ' company name from the first row.
        rdd = demp.LicenciaAdquirida(IdEmpresa)
        ' This expects at least one row in the first table, with a nombreEmpresa column.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & rdd.Tables(0).Rows(0).Item("nombreEmpresa")

    End Function

#End Region


End Class
