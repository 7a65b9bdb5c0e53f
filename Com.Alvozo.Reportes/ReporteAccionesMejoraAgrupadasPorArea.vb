' Telerik report that lists improvement actions grouped by area for one study and one general
' improvement plan. The caller sets IdEmpresa and IdEstudio, whose setters also copy the values
' into the report parameters of the same names, and sets IdPlanMejoramientoGeneral, which is only
' kept in a field. When the engine raises NeedDataSource, the handler uses the study and plan ids
' to fetch the rows and bind them, and uses the company id to load the logo. All three ids must
' therefore be set before the report is processed. Public shared functions return localized label
' text, or company and study names looked up by id.
Imports Telerik.Reporting
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteAccionesMejoraAgrupadasPorArea : Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
        ' Clearing DataSource makes the Telerik engine raise NeedDataSource, where the data is
        ' actually loaded.
        Me.DataSource = Nothing
    End Sub
    Private _idEmpresa As Integer
    Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The parameter is written before the field, and the lookup relies on the report
            ' defining a parameter named IdEmpresa.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    ''' <summary>
    ''' Reads only the first row of tblEmpresa, so an id with no matching company fails on Item(0).
    ''' No return type is declared, so the result is Object.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim servicioEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servicioEmpresa.CargarEmpresa(IdEmpresa)
        Return dsEmpresa.tblEmpresa.Item(0).nombreEmpresa
    End Function
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function
    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function
    Private _idEstudio As Integer
    Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    ''' <summary>
    ''' This id has no report parameter; it is read only by NeedDataSource to filter the actions
    ''' query.
    ''' </summary>
    Private _idPlanMejoramientoGeneral As Integer
    Property IdPlanMejoramientoGeneral() As Integer
        Get
            Return _idPlanMejoramientoGeneral
        End Get
        Set(ByVal value As Integer)
            _idPlanMejoramientoGeneral = value
        End Set
    End Property
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub
    ''' <summary>
    ''' As with the company name, only the first study row is used, and an unknown id fails on the
    ''' index.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim servicioEstudio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim DsEstudio As DsEstudio = servicioEstudio.CargarEstudio(IdEstudio)
        Return DsEstudio.TblEstudio(0).nombreEstudio
    End Function
    Public Shared Function ReporteAccionesTratamiento() As String
        Return My.Resources.Idioma.ReporteAccionesMejoramientoAgrupadaArea
    End Function
    Public Shared Function AlternativaDeManejo() As String
        Return My.Resources.Idioma.AlternativaDeManejo
    End Function
    Public Shared Function Manejabilidad() As String
        Return My.Resources.Idioma.Manejabilidad
    End Function
    Public Shared Function Area() As String
        Return My.Resources.Idioma.Area
    End Function
    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenaza
    End Function
    Public Shared Function Accion() As String
        Return My.Resources.Idioma.AccionMejoramiento
    End Function
    Public Shared Function CargoResponsable() As String
        Return My.Resources.Idioma.CargoResponsable
    End Function
    Public Shared Function Evaluacion() As String
        Return My.Resources.Idioma.Evaluacion
    End Function
    Private Sub ReporteAccionesMejoraAgrupadasPorArea_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        '
        'Configuramos el DataBase y obtenemos el Dao de la interface gráfica.
        '
        Dim DaoTratamiento As IDaoAccionTratamiento = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionTratamiento)
        ' The sender is the processing instance being rendered, so the data is bound to it rather
        ' than to this report definition.
        Dim processingReport As Telerik.Reporting.Processing.Report = DirectCast(sender, Telerik.Reporting.Processing.Report)
        Dim Database As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        '
        'Cargamos la información del estudios actual.
        '
        Dim tablaDatosReporte As DataTable = New DataTable("Table")

        ' Merge copies the rows of the first returned table into the named table. Any further
        ' tables in the returned set are ignored.
        tablaDatosReporte.Merge(DaoTratamiento.ReporteAccionesMejoramientoParaAgrupamientoPorAreas(Me.IdEstudio, Me.IdPlanMejoramientoGeneral).Tables(0))

        processingReport.DataMember = "Table"
        processingReport.DataSource = tablaDatosReporte

        Dim servicioEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = servicioEmpresa.CargarEmpresa(Me.IdEmpresa)

        ' The logo is taken from the first company row for IdEmpresa, so IdEmpresa must also be
        ' set before rendering.
        Me.picLogo.Value = dsEmpresa.tblEmpresa.Item(0).logo
    End Sub
    ''' <summary>
    ''' Builds the licence line from the first row of the first table returned by LicenciaAdquirida.
    ''' For example, with resource text L and company name N, the result is "ControlRisk®, L N". An
    ''' empty result set fails on Rows(0).
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicioEmpresa As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa = New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        Dim dsLicencia As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dsLicencia.Tables(0).Rows(0)("nombreEmpresa")
    End Function
End Class
