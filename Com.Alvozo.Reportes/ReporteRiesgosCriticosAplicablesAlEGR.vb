' Builds a Telerik report of the risk categories selected for a study, branded with a company's
' logo. Callers set IdEmpresa and IdEstudio, whose setters copy each value into the matching
' report parameter as well as a backing field. Because the constructor clears DataSource, Telerik
' raises NeedDataSource at render time. The handler then queries the study's rows and loads the
' logo using those two fields. The shared functions return localized captions or look up company
' names, study names and license text by id, each reading only the first row it loads.
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatosImpl.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports System.Data.SqlClient
Imports Com.Alvozo.Reportes.ReporteSimple
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Partial Public Class ReporteRiesgosCriticosAplicablesAlEGR
    Inherits Telerik.Reporting.Report

    Public Sub New()
        Me.InitializeComponent()
        ' Leaving DataSource as Nothing makes Telerik raise NeedDataSource when the report is
        ' processed, which is where the data gets bound.
        Me.DataSource = Nothing
    End Sub

    Private _idEmpresa As Integer
    Public Property IdEmpresa As Integer
        Get
            Return _idEmpresa
        End Get
        Set(value As Integer)
            ' The report must define a parameter named IdEmpresa; the parameter is written before
            ' the field, so if that lookup throws the field keeps its old value.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim svcConfiguracion As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daos As DsEmpresa = svcConfiguracion.CargarEmpresa(IdEmpresa)
        ' Expects the company to exist; an empty tblEmpresa makes indexing row 0 throw.
        Return daos.tblEmpresa(0).nombreEmpresa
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
    Public Property IdEstudio As Integer
        Get
            Return _idEstudio
        End Get
        Set(value As Integer)
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ' Same rule as the company setter: a parameter named IdEstudio must exist in the report
        ' definition.
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim daos As DsEstudio
        'Cargar el estudio Correspondiente al IdEstudio recibido
        Dim svcEstudios As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        daos = svcEstudios.CargarEstudio(IdEstudio)
        Return daos.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReporteRiesgosAplicablesAlEGR() As String
        Return My.Resources.Idioma.ReporteRiesgosAplicablesAlEGR
    End Function

    Private Sub ReporteRiesgosCriticosAplicablesAlEGR_NeedDataSource(sender As Object, e As EventArgs) Handles Me.NeedDataSource
        Dim bajo As New DaoCategoriaRiesgoEstudio
        ' Uses IdEstudio as set beforehand; an unset property passes 0.
        Dim dtRiesgosCriticosAplcables As DataSet = bajo.ReporteCategoriaRiesgoSelecionada(IdEstudio)
        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)
        Dim dt As New DataTable("Table")

        processingReport.DataMember = "Table"
        ' Binds only the first table of the returned DataSet, ignoring any others.
        processingReport.DataSource = dtRiesgosCriticosAplcables.Tables(0)

        Dim ConfiguracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa = ConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        ' The logo comes from the company identified by IdEmpresa, so both properties must be set
        ' before rendering.
        picLogo.Value = empresa.tblEmpresa(0).logo
    End Sub

    Public Shared Function de() As String
        ' Pads the localized word with one space on each side so it can be concatenated between
        ' other values directly.
        Return " " + My.Resources.Idioma.de + " "
    End Function

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim ConfiguracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim licenciaAqdquirida As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dsLicencia As DataSet = licenciaAqdquirida.LicenciaAdquirida(IdEmpresa)

        ' Appends the value of column nombreEmpresa from the first row of the license query's
        ' first table.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & dsLicencia.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
