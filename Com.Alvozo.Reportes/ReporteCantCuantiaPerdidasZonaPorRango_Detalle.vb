Imports Com.Alvozo.LogicaNegocio
Imports System.Globalization
Imports Com.Alvozo.LogicaNegocio.Configuracion

''' <summary>
''' This report lists operational loss events grouped by Fields.idZona. It runs in one of two modes
''' chosen by RangoCuantia: an amount range or a date period.
''' </summary>
Public Class ReporteCantCuantiaPerdidasZonaPorRango_Detalle
    Inherits Telerik.Reporting.Report
    ''' <summary>
    ''' InitializeComponent registers the six report parameters that each property setter looks up
    ''' by name.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' DataSource must stay Nothing, otherwise NeedDataSource never fires and no data is
        ' loaded.
        Me.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Read by LlenarDatos, by the PeriodoRERO query and by the logo lookup in NeedDataSource; the
    ''' header and footer expressions use the parameter instead.
    ''' </summary>
    Private _idEmpresa As Int32

    ''' <summary>
    ''' The setter writes the report parameter and the field together. Layout expressions read
    ''' Parameters.IdEmpresa, while data loading reads the field, so setting only one would leave
    ''' them showing different companies.
    ''' </summary>
    Public Property IdEmpresa() As Int32
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal IdEmpresa As Int32)
            ' The parameter is written before the field, so if the name lookup fails, the field
            ' keeps its old value.
            InicializarEmpresa(IdEmpresa)
            Me._idEmpresa = IdEmpresa
        End Set
    End Property

    ''' <summary>
    ''' The key must match a parameter name registered in InitializeComponent, or the lookup fails.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Int32)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' It is Shared so that layout expressions can call it with Parameters.IdEmpresa. It reads only
    ''' the first company row.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Int32)
        ' Declared without As, so it returns Object, which the TextBox3 expression shows as the
        ' company name; the service is resolved on every call.
        Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa = servicioEmpresa.CargarEmpresa(IdEmpresa)
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' The footer joins this label with the page number through "=Pagina() + PageNumber".
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    ''' <summary>
    ''' Used by TextBox2 as the label before the company name; the expression adds the ":".
    ''' </summary>
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    ''' <summary>
    ''' Lower date bound, used only in date mode; De shows Parameters.FechaDesde, which the setter
    ''' keeps equal to this field.
    ''' </summary>
    Private _fechaDesde As Date

    Public Property FechaDesde() As Date
        Get
            Return Me._fechaDesde
        End Get
        Set(ByVal FechaDesde As Date)
            InicializarFechaDesde(FechaDesde)
            Me._fechaDesde = FechaDesde
        End Set
    End Property

    ''' <summary>
    ''' Each Inicializar helper writes only the report parameter, and the property setter then
    ''' stores the field; calling a helper on its own changes what the layout shows but not what
    ''' LlenarDatos queries.
    ''' </summary>
    Protected Sub InicializarFechaDesde(ByVal FechaDesde As Date)
        Me.ReportParameters("FechaDesde").Value = FechaDesde
    End Sub

    ''' <summary>
    ''' Upper date bound, used only in date mode and shown through Final.
    ''' </summary>
    Private _fechaHasta As Date

    Public Property FechaHasta() As Date
        Get
            Return Me._fechaHasta
        End Get
        Set(ByVal FechaHasta As Date)
            InicializarFechaHasta(FechaHasta)
            Me._fechaHasta = FechaHasta
        End Set
    End Property

    Protected Sub InicializarFechaHasta(ByVal FechaHasta As Date)
        Me.ReportParameters("FechaHasta").Value = FechaHasta
    End Sub

    ''' <summary>
    ''' Lower amount bound, used only in amount mode; its parameter is registered as Float, while
    ''' the field keeps the Decimal that LlenarDatos passes to the query.
    ''' </summary>
    Private _rangoDesde As Decimal

    Public Property RangoDesde() As Decimal
        Get
            Return Me._rangoDesde
        End Get
        Set(ByVal RangoDesde As Decimal)
            InicializarRangoDesde(RangoDesde)
            Me._rangoDesde = RangoDesde
        End Set
    End Property

    Protected Sub InicializarRangoDesde(ByVal RangoDesde As Decimal)
        Me.ReportParameters("RangoDesde").Value = RangoDesde
    End Sub

    ''' <summary>
    ''' Upper amount bound, under the same rule as RangoDesde.
    ''' </summary>
    Private _rangoHasta As Decimal

    Public Property RangoHasta() As Decimal
        Get
            Return Me._rangoHasta
        End Get
        Set(ByVal RangoHasta As Decimal)
            InicializarRangoHasta(RangoHasta)
            Me._rangoHasta = RangoHasta
        End Set
    End Property

    Protected Sub InicializarRangoHasta(ByVal RangoHasta As Decimal)
        Me.ReportParameters("RangoHasta").Value = RangoHasta
    End Sub

    ''' <summary>
    ''' The same flag picks the query in LlenarDatos and the texts from
    ''' CantidadCuantiaPerdidaZonaRango, Rango, De and Final.
    ''' </summary>
    Private _rangoCuantia As Boolean

    ''' <summary>
    ''' The value also drives the title, range labels and bounds through Parameters.RangoCuantia, so
    ''' it must be set before rendering.
    ''' </summary>
    Public Property RangoCuantia() As Boolean
        Get
            Return Me._rangoCuantia
        End Get
        Set(ByVal RangoCuantia As Boolean)
            InicializarRangoCuantia(RangoCuantia)
            Me._rangoCuantia = RangoCuantia
        End Set
    End Property

    Protected Sub InicializarRangoCuantia(ByVal RangoCuantia As Boolean)
        Me.ReportParameters("RangoCuantia").Value = RangoCuantia
    End Sub

    ''' <summary>
    ''' The parameter is untyped because it arrives from a report expression. Only a value equal to
    ''' True selects the amount-range title, and anything else gets the date title.
    ''' </summary>
    Public Shared Function CantidadCuantiaPerdidaZonaRango(ByVal rangoCuantia) As String
        If rangoCuantia = True Then
            Return My.Resources.Idioma.CantidadCuantiaPerdidaZonaPorRangoCuantia
        Else
            Return My.Resources.Idioma.CantidadCuantiaPerdidaZonaPorRangoFecha
        End If
    End Function

    ''' <summary>
    ''' The Shared label functions from here down return localized resource text for layout
    ''' expressions, and those expressions append ":" where a label needs one.
    ''' </summary>
    Public Shared Function Modulo() As String
        Return My.Resources.Idioma.Modulo
    End Function

    Public Shared Function modRero() As String
        Return My.Resources.Idioma.modRero
    End Function

    Public Shared Function Periodo() As String
        Return My.Resources.Idioma.Periodo
    End Function

    Public Shared Function Descripcion() As String
        Return My.Resources.Idioma.Descripcion
    End Function

    Public Shared Function EventoOperativo() As String
        Return My.Resources.Idioma.EventoOperativo
    End Function

    Public Shared Function FechaRegistro() As String
        Return My.Resources.Idioma.Fecha
    End Function

    ''' <summary>
    ''' Builds a two-word label from the Fecha resource, a space and the Inicio resource; Fin,
    ''' Descubrimiento and Contabilizacion are joined the same way.
    ''' </summary>
    Public Shared Function Inicio() As String
        Return My.Resources.Idioma.Fecha + " " + My.Resources.Idioma.Inicio
    End Function

    Public Shared Function Fin() As String
        Return My.Resources.Idioma.Fecha + " " + My.Resources.Idioma.Fin
    End Function

    Public Shared Function CuantiaML() As String
        Return My.Resources.Idioma.CuantiaML
    End Function

    Public Shared Function Id() As String
        Return My.Resources.Idioma.Id
    End Function

    ''' <summary>
    ''' Maps to the CategoriaRiesgo resource, which is shown beside Fields.descripcionCategoria.
    ''' </summary>
    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.CategoriaRiesgo
    End Function

    Public Shared Function Descubrimiento() As String
        Return My.Resources.Idioma.Fecha + " " + My.Resources.Idioma.Descubrimiento
    End Function

    Public Shared Function Contabilizacion() As String
        Return My.Resources.Idioma.Fecha + " " + My.Resources.Idioma.Contabilizacion
    End Function

    Public Shared Function Divisa() As String
        Return My.Resources.Idioma.Divisa
    End Function

    Public Shared Function CuantiaRecuperada() As String
        Return My.Resources.Idioma.CuantiaRecuperada
    End Function

    Public Shared Function CuantiaRecuperadaPorSeguro() As String
        Return My.Resources.Idioma.CuantiaRecuperadaPorSeguro
    End Function

    Public Shared Function TipoPerdida() As String
        Return My.Resources.Idioma.TipoPerdida
    End Function

    Public Shared Function LineaOperativa() As String
        Return My.Resources.Idioma.LineaOperativa
    End Function

    Public Shared Function AreaOrganizacional() As String
        Return My.Resources.Idioma.AreaOrganizacional
    End Function

    Public Shared Function Desde() As String
        Return My.Resources.Idioma.Desde
    End Function

    Public Shared Function Hasta() As String
        Return My.Resources.Idioma.Hasta
    End Function

    ''' <summary>
    ''' In amount mode the lower bound is rounded to zero decimals with the current culture's
    ''' grouping, so 1500000.4 shows as 1,500,000. In date mode the date is returned as text in its
    ''' default conversion.
    ''' </summary>
    Public Shared Function De(ByVal rangoCuantia, ByVal fechaDesde, ByVal rangoDesde) As String
        If rangoCuantia = True Then
            Return FormatNumber(rangoDesde, 0, TriState.UseDefault)
        Else
            Return fechaDesde
        End If
    End Function

    ''' <summary>
    ''' This mirrors De for the upper bound. RangoHasta is rounded to zero decimals, and FechaHasta
    ''' is returned as text.
    ''' </summary>
    Public Shared Function Final(ByVal rangoCuantia, ByVal fechaHasta, ByVal rangoHasta) As String
        If rangoCuantia = True Then
            Return FormatNumber(rangoHasta, 0, TriState.UseDefault)
        Else
            Return fechaHasta
        End If
    End Function

    ''' <summary>
    ''' Title of the bounds row in the page header, picked by the same True test as De and Final, so
    ''' the label and the two values always describe the same mode.
    ''' </summary>
    Public Shared Function Rango(ByVal rangoCuantia) As String
        If rangoCuantia = True Then
            Return My.Resources.Idioma.RangoCuantia
        Else
            Return My.Resources.Idioma.PeriodoTiempo
        End If
    End Function

    ''' <summary>
    ''' Group-header label shown before Fields.idZona and Fields.nombreZona for each zone.
    ''' </summary>
    Public Shared Function Zona() As String
        Return My.Resources.Idioma.Zona
    End Function


    ''' <summary>
    ''' The empty string is returned only when both values are Nothing. If just the office is
    ''' Nothing, the label and colon still print with no name after them.
    ''' </summary>
    Public Shared Function MostrarOficina(ByVal o, ByVal creadaPorUsuario) As String
        ' creadaPorUsuario is only tested for Nothing and never printed; & turns a Nothing office
        ' into empty text.
        If IsNothing(o) And IsNothing(creadaPorUsuario) Then Return "" Else Return My.Resources.Idioma.Oficina + ": " & o
    End Function

    ''' <summary>
    ''' The pattern and the es-CO culture are fixed, so the output does not follow the server
    ''' locale. Day 5 of month 3 prints as 05/03/yyyy.
    ''' </summary>
    Public Shared Function MostrarFechaSinHora(ByVal fecha As Date)
        ' A Nothing argument converts to the default Date, which equals Date.MinValue, so it also
        ' returns an empty string rather than 01/01/0001.
        If fecha = Date.MinValue Then Return ""
        Return fecha.ToString("dd/MM/yyyy", CultureInfo.GetCultureInfo("es-CO"))
    End Function

    ''' <summary>
    ''' Telerik raises NeedDataSource only while the report's DataSource is Nothing, which the
    ''' constructor ensures. Data is bound to the processing instance passed as sender, not to Me,
    ''' so each render gets its own table.
    ''' </summary>
    Private Sub ReporteCantCuantiaPerdidasZonaPorRango_Detalle_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        ' The flag is copied once, so both LlenarDatos calls below run in the same mode.
        Dim RangoCuantia = Me.RangoCuantia
        ' Only TblEventoOperativo of the returned typed dataset is used; Merge copies its columns
        ' and rows into the empty table, so its column names must match the Fields expressions,
        ' including idZona for the zone group.
        Dim data = LlenarDatos(RangoCuantia)
        Dim dataSource As New DataTable("Table")
        ' The rows are merged into a table named "Table" so that the DataMember set below matches
        ' it. Renaming one without the other leaves the report with no rows.
        dataSource.Merge(data.TblEventoOperativo)

        processingReport.DataMember = "Table"
        processingReport.DataSource = dataSource

        Dim dsDatos = LlenarDatos(RangoCuantia)
        ' The period DAO is created directly, not obtained through the locator used for the event
        ' rows.
        Dim daoPeriodo As New Alvozo.AccesoDatosImpl.RERO.DaoCategoriaRiesgoRERO
        Dim dsPeriodo As DataSet
        dsPeriodo = daoPeriodo.PeriodoRERO(Me.IdEmpresa)

        ' The header period comes from the first row of PeriodoRERO, using column 0 as the start
        ' and column 1 as the end. This is independent of the chosen range, and an empty result
        ' throws here.
        txtPeriodo.Value = My.Resources.Idioma.de & " " & FormatDateTime(dsPeriodo.Tables(0).Rows(0).Item(0), DateFormat.ShortDate) & " " & My.Resources.Idioma.a & " " & FormatDateTime(dsPeriodo.Tables(0).Rows(0).Item(1), DateFormat.ShortDate)

        Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' Loaded again here, independently of the NombreEmpresaActual call made by the header
        ' expression.
        Dim dsEmpresa = servicioEmpresa.CargarEmpresa(Me.IdEmpresa)
        ' The logo is taken from the first company row, so a company id with no row fails the
        ' render.
        picLogo.Value = dsEmpresa.tblEmpresa(0).logo

    End Sub

    ''' <summary>
    ''' True queries by amount between RangoDesde and RangoHasta, and False queries by FechaDesde
    ''' and FechaHasta. It reads the backing fields, not the report parameters, so the properties
    ''' must be set before rendering.
    ''' </summary>
    Private Function LlenarDatos(ByVal consulta As Boolean) As DsEventoOperativo
        ' The DAO is resolved through the locator on every call, so each of the two calls from
        ' NeedDataSource runs its own query.
        Dim servicio As AccesoDatos.IDaoAreaOrganizacionalRERO = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoAreaOrganizacionalRERO)
        Dim ds As DsEventoOperativo
        If consulta Then
            ds = servicio.ReporteCantCuantiaPorZonaPorRangoCuantia_Detalle(Me.IdEmpresa, Me.RangoDesde, Me.RangoHasta)
        Else
            ds = servicio.ReporteCantCuantiaPorZonaPorPeriodoTiempo_Detalle(Me.IdEmpresa, Me.FechaDesde, Me.FechaHasta)
        End If


        ' The dataset is returned as received, with no filtering or sorting in this method, so the
        ' row order is the order the query gives.
        Return ds
    End Function

    ''' <summary>
    ''' Group-footer label before txtTotalEventos, which counts Fields.idEventoOperativo within each
    ''' zone.
    ''' </summary>
    Public Shared Function TotalEventos() As String
        Return My.Resources.Idioma.TotalEventos
    End Function

    ''' <summary>
    ''' Label before txtTotalCuantia, the per-zone Sum of cuantiaMonedaLegal formatted N2; a zone
    ''' with events of 100.5, 200 and 0 shows a count of 3 and a total of 300.50, with separators
    ''' per culture.
    ''' </summary>
    Public Shared Function TotalCuantia() As String
        Return My.Resources.Idioma.TotalCuantia
    End Function


    ''' <summary>
    ''' The company name comes from the nombreEmpresa column of the first LicenciaAdquirida row, so
    ''' an empty result throws.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' The licence row is read straight from DaoEmpresa.
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim DtsEmpre As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        ' + joins the fixed mark, the comma and the localized label, then & appends a space and
        ' the column value converted to text.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & DtsEmpre.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

    ''' <summary>
    ''' Required method for telerik Reporting designer support - 
    ''' do not modify using code editor.
    ''' </summary>
    Private Sub InitializeComponent()
        Dim reportParameter1 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter
        Dim reportParameter2 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter
        Dim reportParameter3 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter
        Dim reportParameter4 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter
        Dim reportParameter5 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter
        Dim reportParameter6 As Telerik.Reporting.ReportParameter = New Telerik.Reporting.ReportParameter
        Me.PageHeaderSection1 = New Telerik.Reporting.PageHeaderSection
        Me.TextBox3 = New Telerik.Reporting.TextBox
        Me.TextBox2 = New Telerik.Reporting.TextBox
        Me.txtTitulo = New Telerik.Reporting.TextBox
        Me.TextBox4 = New Telerik.Reporting.TextBox
        Me.TextBox5 = New Telerik.Reporting.TextBox
        Me.TextBox6 = New Telerik.Reporting.TextBox
        Me.TextBox7 = New Telerik.Reporting.TextBox
        Me.TextBox43 = New Telerik.Reporting.TextBox
        Me.TextBox9 = New Telerik.Reporting.TextBox
        Me.TextBox10 = New Telerik.Reporting.TextBox
        Me.picLogo = New Telerik.Reporting.PictureBox
        Me.TextBox15 = New Telerik.Reporting.TextBox
        Me.txtPeriodo = New Telerik.Reporting.TextBox
        Me.DetailSection1 = New Telerik.Reporting.DetailSection
        Me.TextBox36 = New Telerik.Reporting.TextBox
        Me.TextBox37 = New Telerik.Reporting.TextBox
        Me.TextBox38 = New Telerik.Reporting.TextBox
        Me.TextBox47 = New Telerik.Reporting.TextBox
        Me.TextBox50 = New Telerik.Reporting.TextBox
        Me.TextBox51 = New Telerik.Reporting.TextBox
        Me.TextBox52 = New Telerik.Reporting.TextBox
        Me.TextBox49 = New Telerik.Reporting.TextBox
        Me.TextBox54 = New Telerik.Reporting.TextBox
        Me.TextBox48 = New Telerik.Reporting.TextBox
        Me.TextBox53 = New Telerik.Reporting.TextBox
        Me.TextBox55 = New Telerik.Reporting.TextBox
        Me.TextBox62 = New Telerik.Reporting.TextBox
        Me.TextBox61 = New Telerik.Reporting.TextBox
        Me.TextBox60 = New Telerik.Reporting.TextBox
        Me.TextBox59 = New Telerik.Reporting.TextBox
        Me.TextBox58 = New Telerik.Reporting.TextBox
        Me.TextBox57 = New Telerik.Reporting.TextBox
        Me.TextBox56 = New Telerik.Reporting.TextBox
        Me.TextBox63 = New Telerik.Reporting.TextBox
        Me.TextBox11 = New Telerik.Reporting.TextBox
        Me.TextBox12 = New Telerik.Reporting.TextBox
        Me.TextBox40 = New Telerik.Reporting.TextBox
        Me.TextBox13 = New Telerik.Reporting.TextBox
        Me.TextBox14 = New Telerik.Reporting.TextBox
        Me.TextBox45 = New Telerik.Reporting.TextBox
        Me.TextBox46 = New Telerik.Reporting.TextBox
        Me.TextBox28 = New Telerik.Reporting.TextBox
        Me.TextBox29 = New Telerik.Reporting.TextBox
        Me.PageFooterSection1 = New Telerik.Reporting.PageFooterSection
        Me.pageInfoTextBox = New Telerik.Reporting.TextBox
        Me.TextBox39 = New Telerik.Reporting.TextBox
        Me.Group1 = New Telerik.Reporting.Group
        Me.GroupFooterSection1 = New Telerik.Reporting.GroupFooterSection
        Me.TextBox41 = New Telerik.Reporting.TextBox
        Me.txtTotalEventos = New Telerik.Reporting.TextBox
        Me.TextBox42 = New Telerik.Reporting.TextBox
        Me.txtTotalCuantia = New Telerik.Reporting.TextBox
        Me.GroupHeaderSection1 = New Telerik.Reporting.GroupHeaderSection
        Me.TextBox8 = New Telerik.Reporting.TextBox
        Me.TextBox33 = New Telerik.Reporting.TextBox
        Me.TextBox32 = New Telerik.Reporting.TextBox
        Me.TextBox1 = New Telerik.Reporting.TextBox
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeaderSection1
        '
        Me.PageHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(4.0779776573181152, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox3, Me.TextBox2, Me.txtTitulo, Me.TextBox4, Me.TextBox5, Me.TextBox6, Me.TextBox7, Me.TextBox43, Me.TextBox9, Me.TextBox10, Me.picLogo, Me.TextBox15, Me.txtPeriodo, Me.TextBox1})
        Me.PageHeaderSection1.Name = "PageHeaderSection1"
        Me.PageHeaderSection1.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Double
        Me.PageHeaderSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Double
        '
        'TextBox3
        '
        Me.TextBox3.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.7656798362731934, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.990874241339043E-05, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.821622848510742, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.89970022439956665, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox3.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox3.Value = "=NombreEmpresaActual(Parameters.IdEmpresa)"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.0001986026763916, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(9.990874241339043E-05, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.7652802467346191, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.89970022439956665, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox2.Style.Font.Bold = True
        Me.TextBox2.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox2.Value = "=NombreEmpresa() + "":"""
        '
        'txtTitulo
        '
        Me.txtTitulo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.9002000093460083, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Name = "txtTitulo"
        Me.txtTitulo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(18.587301254272461, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.0995998382568359, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtTitulo.Style.BorderStyle.Bottom = Telerik.Reporting.Drawing.BorderType.Double
        Me.txtTitulo.Style.Color = System.Drawing.Color.DarkCyan
        Me.txtTitulo.Style.Font.Bold = True
        Me.txtTitulo.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(12.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.txtTitulo.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Center
        Me.txtTitulo.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.txtTitulo.Value = "=CantidadCuantiaPerdidaZonaRango(Parameters.RangoCuantia)"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.7656803131103516, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.5390889644622803, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.8343194723129272, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox4.Style.Color = System.Drawing.Color.DarkSlateBlue
        Me.TextBox4.Style.Font.Bold = False
        Me.TextBox4.Style.Font.Italic = True
        Me.TextBox4.Value = "=Desde() + "":"""
        '
        'TextBox5
        '
        Me.TextBox5.Format = "{0:N0}"
        Me.TextBox5.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(7.6002001762390137, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.5390889644622803, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.6997988224029541, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox5.Style.Color = System.Drawing.Color.DarkSlateBlue
        Me.TextBox5.Style.Font.Bold = False
        Me.TextBox5.Value = "=De(Parameters.RangoCuantia, Parameters.FechaDesde, Parameters.RangoDesde)"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(10.300199508666992, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.5390889644622803, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.6995999813079834, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox6.Style.Color = System.Drawing.Color.DarkSlateBlue
        Me.TextBox6.Style.Font.Bold = False
        Me.TextBox6.Style.Font.Italic = True
        Me.TextBox6.Style.Font.Strikeout = False
        Me.TextBox6.Style.Font.Underline = False
        Me.TextBox6.Value = "=Hasta() + "":"""
        '
        'TextBox7
        '
        Me.TextBox7.Format = "{0:N0}"
        Me.TextBox7.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(14.000001907348633, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.5390889644622803, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.5872983932495117, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox7.Style.Color = System.Drawing.Color.DarkSlateBlue
        Me.TextBox7.Style.Font.Bold = False
        Me.TextBox7.Value = "=Final(Parameters.RangoCuantia, Parameters.FechaHasta, Parameters.RangoHasta)"
        '
        'TextBox43
        '
        Me.TextBox43.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.00010011057747760788, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.5390889644622803, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.7653794288635254, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.53888863325119019, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox43.Style.Color = System.Drawing.Color.DarkSlateBlue
        Me.TextBox43.Style.Font.Bold = True
        Me.TextBox43.Value = "=Rango(Parameters.RangoCuantia) "
        '
        'TextBox9
        '
        Me.TextBox9.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.7656812667846680, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.8999999165534973, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.821619987487793, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox9.Value = "=modRero()"
        '
        'TextBox10
        '
        Me.TextBox10.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.0001986026763916, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.89999973773956299, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.7652802467346191, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.53217595815658569, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox10.Style.Font.Bold = True
        Me.TextBox10.Value = "=Modulo() + "":"""
        '
        'picLogo
        '
        Me.picLogo.Name = "picLogo"
        Me.picLogo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.8999999761581421, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.picLogo.Sizing = Telerik.Reporting.Drawing.ImageSizeMode.Stretch
        '
        'TextBox15
        '
        Me.TextBox15.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.3827400207519531, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox15.Style.Font.Bold = True
        Me.TextBox15.Value = "=Periodo() + "":"""
        '
        'txtPeriodo
        '
        Me.txtPeriodo.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4.382940292358398, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.0, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.txtPeriodo.Name = "txtPeriodo"
        Me.txtPeriodo.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(5.9170589447021484, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5388886332511902, Telerik.Reporting.Drawing.UnitType.Cm))
        '
        'DetailSection1
        '
        Me.DetailSection1.Height = New Telerik.Reporting.Drawing.Unit(7.2611103057861328, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.DetailSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox36, Me.TextBox37, Me.TextBox38, Me.TextBox47, Me.TextBox50, Me.TextBox51, Me.TextBox52, Me.TextBox49, Me.TextBox54, Me.TextBox48, Me.TextBox53, Me.TextBox55, Me.TextBox62, Me.TextBox61, Me.TextBox60, Me.TextBox59, Me.TextBox58, Me.TextBox57, Me.TextBox56, Me.TextBox63, Me.TextBox11, Me.TextBox12, Me.TextBox40, Me.TextBox13, Me.TextBox14, Me.TextBox45, Me.TextBox46, Me.TextBox28, Me.TextBox29})
        Me.DetailSection1.Name = "DetailSection1"
        '
        'TextBox36
        '
        Me.TextBox36.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(14.000000953674316, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(6.3096656799316406, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox36.Name = "TextBox36"
        Me.TextBox36.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.5873007774353027, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.95144546031951904, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox36.Style.Font.Bold = False
        Me.TextBox36.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox36.Value = "=MostrarOficina(Fields.nombreOficina,Fields.creadaPorUsuario)"
        '
        'TextBox37
        '
        Me.TextBox37.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.552252292633057, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(6.3096656799316406, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox37.Name = "TextBox37"
        Me.TextBox37.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(7.4475479125976563, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.95144546031951904, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox37.Style.Font.Bold = False
        Me.TextBox37.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox37.Value = "=Fields.nombreArea"
        '
        'TextBox38
        '
        Me.TextBox38.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(6.3096647262573242, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox38.Name = "TextBox38"
        Me.TextBox38.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.5520515441894531, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.95144629478454590, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox38.Style.Color = System.Drawing.Color.DarkBlue
        Me.TextBox38.Style.Font.Bold = False
        Me.TextBox38.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox38.Value = "=AreaOrganizacional() + "":"""
        '
        'TextBox47
        '
        Me.TextBox47.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.1082653999328613, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.5520524978637695, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.60000002384185791, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox47.Style.Color = System.Drawing.Color.DarkBlue
        Me.TextBox47.Style.Font.Bold = False
        Me.TextBox47.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox47.Value = "=Inicio() + "":"""
        '
        'TextBox50
        '
        Me.TextBox50.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(10.300200462341309, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.0999996662139893, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox50.Name = "TextBox50"
        Me.TextBox50.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.6995999813079834, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.61653119325637817, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox50.Style.Color = System.Drawing.Color.DarkBlue
        Me.TextBox50.Style.Font.Bold = False
        Me.TextBox50.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox50.Value = "=Fin() + "":"""
        '
        'TextBox51
        '
        Me.TextBox51.Format = "{0:dd MMM yyyy}"
        Me.TextBox51.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.552252292633057, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.7084658145904541, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox51.Name = "TextBox51"
        Me.TextBox51.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.7477476596832275, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.60000002384185791, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox51.Style.Font.Bold = False
        Me.TextBox51.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox51.Value = "=MostrarFechaSinHora(Fields.fechaDescubrimiento)"
        '
        'TextBox52
        '
        Me.TextBox52.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.00010011057747760788, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.7084658145904541, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox52.Name = "TextBox52"
        Me.TextBox52.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.5519523620605469, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.60000002384185791, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox52.Style.Color = System.Drawing.Color.DarkBlue
        Me.TextBox52.Style.Font.Bold = False
        Me.TextBox52.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox52.Value = "=Descubrimiento() + "":"""
        '
        'TextBox49
        '
        Me.TextBox49.Format = "{0:dd MMM yyyy}"
        Me.TextBox49.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(14.000000953674316, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.1000001430511475, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox49.Name = "TextBox49"
        Me.TextBox49.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.5873017311096191, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.61653119325637817, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox49.Style.Font.Bold = False
        Me.TextBox49.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox49.Value = "=MostrarFechaSinHora(Fields.fechaFin)"
        '
        'TextBox54
        '
        Me.TextBox54.Format = "{0:dd MMM yyyy}"
        Me.TextBox54.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(14.000000953674316, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.716731071472168, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox54.Name = "TextBox54"
        Me.TextBox54.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.5873017311096191, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5917344093322754, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox54.Style.Font.Bold = False
        Me.TextBox54.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox54.Value = "=MostrarFechaSinHora(Fields.fechaContabilizacion)"
        '
        'TextBox48
        '
        Me.TextBox48.Format = "{0:dd MMM yyyy}"
        Me.TextBox48.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.552252292633057, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.1000001430511475, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox48.Name = "TextBox48"
        Me.TextBox48.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.7477476596832275, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.6082655787467957, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox48.Style.Font.Bold = False
        Me.TextBox48.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox48.Value = "=MostrarFechaSinHora(Fields.fechaInicio)"
        '
        'TextBox53
        '
        Me.TextBox53.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(10.300200462341309, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(2.716731071472168, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox53.Name = "TextBox53"
        Me.TextBox53.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.6995999813079834, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.5917344093322754, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox53.Style.Color = System.Drawing.Color.DarkBlue
        Me.TextBox53.Style.Font.Bold = False
        Me.TextBox53.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox53.Value = "=Contabilizacion() + "":"""
        '
        'TextBox55
        '
        Me.TextBox55.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.552252292633057, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.3086655139923096, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox55.Name = "TextBox55"
        Me.TextBox55.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.7477471828460693, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.60000002384185791, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox55.Style.Font.Bold = False
        Me.TextBox55.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox55.Value = "=Fields.nombreDivisa"
        '
        'TextBox62
        '
        Me.TextBox62.Format = "{0:N2}"
        Me.TextBox62.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.5500001907348633, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(4.5090656280517578, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox62.Name = "TextBox62"
        Me.TextBox62.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.75, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.60000002384185791, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox62.Style.Font.Bold = False
        Me.TextBox62.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox62.Value = "=Fields.cuantiaRecuperadaPorSeguro"
        '
        'TextBox61
        '
        Me.TextBox61.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(10.300200462341309, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.9088654518127441, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox61.Name = "TextBox61"
        Me.TextBox61.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.6995999813079834, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.60000002384185791, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox61.Style.Color = System.Drawing.Color.DarkBlue
        Me.TextBox61.Style.Font.Bold = False
        Me.TextBox61.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox61.Value = "=CuantiaRecuperada() + "":"""
        '
        'TextBox60
        '
        Me.TextBox60.Format = "{0:N2}"
        Me.TextBox60.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(14.000000953674316, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.9088654518127441, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox60.Name = "TextBox60"
        Me.TextBox60.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.5873007774353027, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.60000002384185791, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox60.Style.Font.Bold = False
        Me.TextBox60.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox60.Value = "=Fields.cuantiaRecuperada"
        '
        'TextBox59
        '
        Me.TextBox59.Format = "{0:N2}"
        Me.TextBox59.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.5500001907348633, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.9088654518127441, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox59.Name = "TextBox59"
        Me.TextBox59.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.75, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.60000002384185791, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox59.Style.Font.Bold = False
        Me.TextBox59.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox59.Value = "=Fields.cuantiaMonedaLegal"
        '
        'TextBox58
        '
        Me.TextBox58.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.00010011057747760788, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.9088654518127441, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox58.Name = "TextBox58"
        Me.TextBox58.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.5496997833251953, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.60000002384185791, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox58.Style.Color = System.Drawing.Color.DarkBlue
        Me.TextBox58.Style.Font.Bold = False
        Me.TextBox58.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox58.Value = "=CuantiaML() + "":"""
        '
        'TextBox57
        '
        Me.TextBox57.Format = "{0:N2}"
        Me.TextBox57.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(10.300200462341309, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.3086655139923096, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox57.Name = "TextBox57"
        Me.TextBox57.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(3.6995999813079834, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.60000002384185791, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox57.Style.Font.Bold = False
        Me.TextBox57.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox57.Value = "=Fields.cuantiaMonedaExtranjera"
        '
        'TextBox56
        '
        Me.TextBox56.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.00010011057747760788, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(3.3086655139923096, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox56.Name = "TextBox56"
        Me.TextBox56.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.5519514083862305, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.60000002384185791, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox56.Style.Color = System.Drawing.Color.DarkBlue
        Me.TextBox56.Style.Font.Bold = False
        Me.TextBox56.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox56.Value = "=Divisa() + "":"""
        '
        'TextBox63
        '
        Me.TextBox63.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.00010011057747760788, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(4.5090656280517578, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox63.Name = "TextBox63"
        Me.TextBox63.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.5496997833251953, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.60000002384185791, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox63.Style.Color = System.Drawing.Color.DarkBlue
        Me.TextBox63.Style.Font.Bold = False
        Me.TextBox63.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox63.Value = "=CuantiaRecuperadaPorSeguro() + "":"""
        '
        'TextBox11
        '
        Me.TextBox11.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.60030013322830200, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.3827400207519531, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.59999984502792358, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox11.Style.Font.Bold = True
        Me.TextBox11.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox11.Value = "=Descripcion() + "":"""
        '
        'TextBox12
        '
        Me.TextBox12.CanShrink = True
        Me.TextBox12.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.0, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.2005001306533813, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(18.587301254272461, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.89929914474487305, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox12.Style.Font.Bold = False
        Me.TextBox12.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox12.Value = "=Fields.detalleEvento"
        '
        'TextBox40
        '
        Me.TextBox40.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4.3829402923583984, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00010011057747760788, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.3825395107269287, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.59999984502792358, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox40.Style.Font.Bold = True
        Me.TextBox40.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox40.Value = "=Fields.idEventoOperativo"
        '
        'TextBox13
        '
        Me.TextBox13.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.7656812667846680, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00010011057747760788, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.821619987487793, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.59999984502792358, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox13.Style.Font.Bold = True
        Me.TextBox13.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox13.Value = "=Fields.descripcionEvento"
        '
        'TextBox14
        '
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.3827400207519531, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.59999984502792358, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox14.Style.Font.Bold = True
        Me.TextBox14.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox14.Value = "=EventoOperativo() + "":"""
        '
        'TextBox45
        '
        Me.TextBox45.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.00010011057747760788, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.709465503692627, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox45.Name = "TextBox45"
        Me.TextBox45.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.5519514083862305, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.59999907016754150, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox45.Style.Color = System.Drawing.Color.DarkBlue
        Me.TextBox45.Style.Font.Bold = False
        Me.TextBox45.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox45.Value = "=Categoria() + "":"""
        '
        'TextBox46
        '
        Me.TextBox46.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.5522518157958984, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.709465503692627, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.035049438476563, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.60000002384185791, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox46.Style.Font.Bold = False
        Me.TextBox46.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox46.Value = "=Fields.descripcionCategoria"
        '
        'TextBox28
        '
        Me.TextBox28.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(0.00010011057747760788, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.1092653274536133, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(6.5519514083862305, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.60000002384185791, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox28.Style.Color = System.Drawing.Color.DarkBlue
        Me.TextBox28.Style.Font.Bold = False
        Me.TextBox28.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox28.Value = "=LineaOperativa() + "":"""
        '
        'TextBox29
        '
        Me.TextBox29.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(6.552252292633057, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(5.1092653274536133, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.035049438476563, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.60000002384185791, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox29.Style.Font.Bold = False
        Me.TextBox29.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(10.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox29.Value = "=Fields.nombreLinea"
        '
        'PageFooterSection1
        '
        Me.PageFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.8000005483627319, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.pageInfoTextBox, Me.TextBox39})
        Me.PageFooterSection1.Name = "PageFooterSection1"
        Me.PageFooterSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Double
        '
        'pageInfoTextBox
        '
        Me.pageInfoTextBox.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(14.000000953674316, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00020022115495521575, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.pageInfoTextBox.Name = "pageInfoTextBox"
        Me.pageInfoTextBox.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.5873007774353027, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.7996996045112610, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.pageInfoTextBox.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.pageInfoTextBox.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.pageInfoTextBox.StyleName = "PageInfo"
        Me.pageInfoTextBox.Value = "=Pagina() + PageNumber"
        '
        'TextBox39
        '
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(13.999798774719238, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.7996992468833923, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox39.Style.VerticalAlign = Telerik.Reporting.Drawing.VerticalAlign.Middle
        Me.TextBox39.Value = "=Licencia(Parameters.IdEmpresa)"
        '
        'Group1
        '
        Me.Group1.GroupFooter = Me.GroupFooterSection1
        Me.Group1.GroupHeader = Me.GroupHeaderSection1
        Me.Group1.Grouping.AddRange(New Telerik.Reporting.Data.Grouping() {New Telerik.Reporting.Data.Grouping("=Fields.idZona")})
        '
        'GroupFooterSection1
        '
        Me.GroupFooterSection1.Height = New Telerik.Reporting.Drawing.Unit(0.80000376701354980, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.GroupFooterSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox41, Me.txtTotalEventos, Me.TextBox42, Me.txtTotalCuantia})
        Me.GroupFooterSection1.Name = "GroupFooterSection1"
        Me.GroupFooterSection1.Style.BorderStyle.Top = Telerik.Reporting.Drawing.BorderType.Double
        '
        'TextBox41
        '
        Me.TextBox41.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(2.5790624618530273, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(7.915496826171875E-05, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.4765625, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.31492137908935547, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox41.Style.Font.Italic = True
        Me.TextBox41.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.TextBox41.Value = "=TotalCuantia()"
        '
        'txtTotalEventos
        '
        Me.txtTotalEventos.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(1.7257827520370483, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(7.915496826171875E-05, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.txtTotalEventos.Name = "txtTotalEventos"
        Me.txtTotalEventos.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(0.85320091247558594, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.31492170691490173, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.txtTotalEventos.Value = "=Count(Fields.idEventoOperativo)"
        '
        'TextBox42
        '
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.7257038354873657, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.31492170691490173, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.TextBox42.Style.Font.Italic = True
        Me.TextBox42.Style.TextAlign = Telerik.Reporting.Drawing.HorizontalAlign.Right
        Me.TextBox42.Value = "=TotalEventos()"
        '
        'txtTotalCuantia
        '
        Me.txtTotalCuantia.Format = "{0:N2}"
        Me.txtTotalCuantia.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4.0557036399841309, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(7.915496826171875E-05, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.txtTotalCuantia.Name = "txtTotalCuantia"
        Me.txtTotalCuantia.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.4567165374755859, Telerik.Reporting.Drawing.UnitType.Inch), New Telerik.Reporting.Drawing.Unit(0.31492170691490173, Telerik.Reporting.Drawing.UnitType.Inch))
        Me.txtTotalCuantia.Value = "=Sum(Fields.cuantiaMonedaLegal)"
        '
        'GroupHeaderSection1
        '
        Me.GroupHeaderSection1.Height = New Telerik.Reporting.Drawing.Unit(0.70000016689300537, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.GroupHeaderSection1.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.TextBox8, Me.TextBox33, Me.TextBox32})
        Me.GroupHeaderSection1.Name = "GroupHeaderSection1"
        '
        'TextBox8
        '
        Me.TextBox8.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(4.3829402923583984, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00010011057747760788, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(1.3825399875640869, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.69970047473907471, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox8.Style.Color = System.Drawing.Color.Black
        Me.TextBox8.Style.Font.Bold = True
        Me.TextBox8.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(11.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox8.Value = "=Fields.idZona"
        '
        'TextBox33
        '
        Me.TextBox33.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(5.7656812667846680, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.00010011057747760788, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox33.Name = "TextBox33"
        Me.TextBox33.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(12.821619987487793, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.69970047473907471, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox33.Style.Color = System.Drawing.Color.Black
        Me.TextBox33.Style.Font.Bold = True
        Me.TextBox33.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(11.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox33.Value = "=Fields.nombreZona"
        '
        'TextBox32
        '
        Me.TextBox32.Name = "TextBox32"
        Me.TextBox32.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(4.3827400207519531, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.69980019330978394, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox32.Style.Color = System.Drawing.Color.Black
        Me.TextBox32.Style.Font.Bold = True
        Me.TextBox32.Style.Font.Size = New Telerik.Reporting.Drawing.Unit(11.0, Telerik.Reporting.Drawing.UnitType.Point)
        Me.TextBox32.Value = "=Zona() + "":"""
        '
        'TextBox1
        '
        Me.TextBox1.Location = New Telerik.Reporting.Drawing.PointU(New Telerik.Reporting.Drawing.Unit(3.0002000331878662, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(1.4323754310607910, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New Telerik.Reporting.Drawing.SizeU(New Telerik.Reporting.Drawing.Unit(2.7652785778045654, Telerik.Reporting.Drawing.UnitType.Cm), New Telerik.Reporting.Drawing.Unit(0.46762478351593018, Telerik.Reporting.Drawing.UnitType.Cm))
        Me.TextBox1.Style.Font.Bold = False
        Me.TextBox1.StyleName = "PageInfo"
        Me.TextBox1.Value = "=NOW().toString(""dd/MM/yyyy"")"
        '
        'ReporteCantCuantiaPerdidasZonaPorRango_Detalle
        '
        Me.Groups.AddRange(New Telerik.Reporting.Group() {Me.Group1})
        Me.Items.AddRange(New Telerik.Reporting.ReportItemBase() {Me.GroupHeaderSection1, Me.GroupFooterSection1, Me.PageHeaderSection1, Me.DetailSection1, Me.PageFooterSection1})
        Me.PageSettings.Landscape = False
        Me.PageSettings.Margins.Bottom = New Telerik.Reporting.Drawing.Unit(2.0, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Left = New Telerik.Reporting.Drawing.Unit(1.5, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Right = New Telerik.Reporting.Drawing.Unit(1.5, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.Margins.Top = New Telerik.Reporting.Drawing.Unit(2.0, Telerik.Reporting.Drawing.UnitType.Cm)
        Me.PageSettings.PaperKind = System.Drawing.Printing.PaperKind.Letter
        reportParameter1.Name = "IdEmpresa"
        reportParameter1.Type = Telerik.Reporting.ReportParameterType.[Integer]
        reportParameter2.Name = "FechaDesde"
        reportParameter2.Type = Telerik.Reporting.ReportParameterType.DateTime
        reportParameter3.Name = "FechaHasta"
        reportParameter3.Type = Telerik.Reporting.ReportParameterType.DateTime
        reportParameter4.Name = "RangoDesde"
        reportParameter4.Type = Telerik.Reporting.ReportParameterType.Float
        reportParameter5.Name = "RangoHasta"
        reportParameter5.Type = Telerik.Reporting.ReportParameterType.Float
        reportParameter6.Name = "RangoCuantia"
        reportParameter6.Type = Telerik.Reporting.ReportParameterType.[Boolean]
        Me.ReportParameters.Add(reportParameter1)
        Me.ReportParameters.Add(reportParameter2)
        Me.ReportParameters.Add(reportParameter3)
        Me.ReportParameters.Add(reportParameter4)
        Me.ReportParameters.Add(reportParameter5)
        Me.ReportParameters.Add(reportParameter6)
        Me.Style.BackgroundColor = System.Drawing.Color.White
        Me.Width = New Telerik.Reporting.Drawing.Unit(18.587301254272461, Telerik.Reporting.Drawing.UnitType.Cm)
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' Only picLogo and txtPeriodo get their values outside InitializeComponent, both in
    ''' NeedDataSource.
    ''' </summary>
    Friend WithEvents PageHeaderSection1 As Telerik.Reporting.PageHeaderSection
    Friend WithEvents DetailSection1 As Telerik.Reporting.DetailSection
    Friend WithEvents PageFooterSection1 As Telerik.Reporting.PageFooterSection
    Friend WithEvents TextBox3 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox2 As Telerik.Reporting.TextBox
    Friend WithEvents txtTitulo As Telerik.Reporting.TextBox
    Friend WithEvents TextBox4 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' TextBox5 and TextBox7 show De and Final, the bounds in whichever mode RangoCuantia selects.
    ''' </summary>
    Friend WithEvents TextBox5 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox6 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox7 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox43 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Group1 uses Fields.idZona as its key; its header shows the zone id and name, and its footer
    ''' shows the count and sum over that zone's rows.
    ''' </summary>
    Friend WithEvents Group1 As Telerik.Reporting.Group
    Friend WithEvents GroupFooterSection1 As Telerik.Reporting.GroupFooterSection
    Friend WithEvents GroupHeaderSection1 As Telerik.Reporting.GroupHeaderSection
    Friend WithEvents TextBox8 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox33 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox32 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox36 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox37 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox38 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox41 As Telerik.Reporting.TextBox
    Friend WithEvents txtTotalEventos As Telerik.Reporting.TextBox
    Friend WithEvents TextBox42 As Telerik.Reporting.TextBox
    Friend WithEvents txtTotalCuantia As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Shows the Pagina label joined with PageNumber, right-aligned in the page footer.
    ''' </summary>
    Friend WithEvents pageInfoTextBox As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Page-footer licence line built by Licencia(Parameters.IdEmpresa).
    ''' </summary>
    Friend WithEvents TextBox39 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox47 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox50 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' TextBox51, TextBox49, TextBox54 and TextBox48 show the discovery, end, accounting and start
    ''' dates through MostrarFechaSinHora.
    ''' </summary>
    Friend WithEvents TextBox51 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox52 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox49 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox54 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox48 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox53 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox55 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox62 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox61 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox60 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox59 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox58 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox57 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox56 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox63 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox11 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox12 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Prints the event id beside the TextBox13 description on the first row of each detail block.
    ''' </summary>
    Friend WithEvents TextBox40 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox13 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox14 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox45 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox46 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox28 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox29 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox9 As Telerik.Reporting.TextBox
    Friend WithEvents TextBox10 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' No image is set in the layout; NeedDataSource assigns the company logo, which Stretch sizes
    ''' to 3 × 1.9 cm.
    ''' </summary>
    Friend WithEvents picLogo As Telerik.Reporting.PictureBox
    Friend WithEvents TextBox15 As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Has no Value in the layout; NeedDataSource fills it with the PeriodoRERO dates as short
    ''' dates.
    ''' </summary>
    Friend WithEvents txtPeriodo As Telerik.Reporting.TextBox
    ''' <summary>
    ''' Prints the render date through NOW() in dd/MM/yyyy, whatever range or dates were chosen.
    ''' </summary>
    Friend WithEvents TextBox1 As Telerik.Reporting.TextBox

End Class
