' Builds a Telerik report of automatic controls executed by organizational areas for one study.
' Setting IdEmpresa or IdEstudio first writes the value into the report parameter of the same
' name, then stores it in the backing field. When the report runs, the NeedDataSource handler
' reads IdEstudio and loads the rows through the data access locator, so IdEstudio must be set
' before rendering. Shared functions return localized captions from Idioma, or look up company
' names, study names and license text through the service locators.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Telerik.Reporting
Imports Com.Alvozo.Reportes.My.Resources

Partial Public Class ReporteControlesAutomaticosEjecutadosPorAreasOrganizacionales
    Inherits Telerik.Reporting.Report


    ''' <summary>
    ''' The constructor sets this field directly, so the IdEmpresa report parameter changes only
    ''' through the property setter.
    ''' </summary>
    Private _idEmpresa As Integer

    Public Sub New()
        ' InitializeComponent is required for the Visual Designer
        InitializeComponent()

        ' Telerik raises NeedDataSource only when no data source is set, so clearing it lets the
        ' handler below supply the rows.
        Me.DataSource = Nothing

        ' Set IdEmpresa para cargar el nombre de la empresa señalada como parámetro
        _idEmpresa = 5
    End Sub

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get

        Set(ByVal value As Integer)
            ' The parameter is written before the field, so if the parameter lookup throws, the
            ' field keeps its old value.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set

    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' Requires a parameter named IdEmpresa in ReportParameters.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub


    ''' <summary>
    ''' No return type is declared, so this returns Object; only the first row is read, and an id
    ''' with no row fails on the index.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim servicioConfiguracionEmp As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = servicioConfiguracionEmp.CargarEmpresa(IdEmpresa)
        Return ds.tblEmpresa(0).nombreEmpresa
    End Function

    Public Shared Function Pagina() As String
        Return Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return Idioma.NombreEmpresaShort
    End Function

    Public Shared Function NombreEstudio() As String
        Return Idioma.NombreEstudio
    End Function

    Public Shared Function NombreEstudioCompleto() As String
        Return Idioma.NombreEstudioCompleto
    End Function

    Private _idEstudio As Integer

    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get

        Set(ByVal value As Integer)
            InicializarEstudio(value)
            _idEstudio = value
        End Set

    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ' Requires a parameter named IdEstudio in ReportParameters.
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim servicioEstudio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim estudio As DsEstudio = servicioEstudio.CargarEstudio(IdEstudio)
        ' An id with no matching study row fails on the index.
        Return estudio.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReporteControlesAutomaticosEjecutadosPorAreasOrganizacionales() As String

        Return Idioma.ReporteControlesAutomaticosEjecutadosPorAreasOrganizacionales
    End Function

    Public Shared Function Tipo() As String

        Return Idioma.Tipo
    End Function

    Public Shared Function AreaOrganizacionalSupervisora() As String

        Return Idioma.AreaOrganizacionalSupervisora
    End Function

    Public Shared Function Efectividad() As String

        Return Idioma.Efectividad
    End Function

    Public Shared Function CargoSupervisor() As String

        Return Idioma.CargoSupervisor
    End Function

    Private Sub ReporteControlesAutomaticosEjecutadosPorAreasOrganizacionales_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim servicioEstudioAmenazaControl As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        ' Data is bound to this processing instance rather than to Me.
        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)


        ' Merge copies the schema and rows of the first result table into a table named Table,
        ' which matches the DataMember set below.
        Dim datosReporte As New DataTable("Table")
        datosReporte.Merge(servicioEstudioAmenazaControl.ReporteControlesAutomaticosEjecutadosPorAreasOrganizacionales(IdEstudio).Tables(0))

        processingReport.DataMember = "Table"
        processingReport.DataSource = datosReporte
    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String

        Dim servicioEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim servicio As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim datosReporte As DataSet = servicio.LicenciaAdquirida(IdEmpresa)
        ' Joins a fixed prefix, the localized license label and nombreEmpresa from the first row;
        ' an empty result fails on Rows(0).
        Return "ControlRisk®, " & Idioma.Licencia & " " & datosReporte.Tables(0).Rows(0)("nombreEmpresa")

    End Function

End Class
