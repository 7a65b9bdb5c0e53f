' Builds a report of the threats selected in one study, grouped by category, under one company's
' logo. Callers set IdEmpresa and IdEstudio, which store each id and copy it into a report
' parameter. When the report engine raises NeedDataSource, the handler reads IdEstudio to fetch
' the threat rows and IdEmpresa to load the logo, so both must be set before rendering. The shared
' functions return localized labels and names looked up by id.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Public Class ReporteAmenazasSelPorCategoriaEnEstudio
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
        ' Clearing DataSource leaves data to be supplied only by the NeedDataSource handler, which
        ' the engine raises when no data source is set.
        Me.DataSource = Nothing
    End Sub

    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get

        Set(ByVal value As Integer)
            ' The report parameter is set before the field, but the NeedDataSource handler reads
            ' the field, not the parameter.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim servicio As IConfiguracionEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa As DsEmpresa
        empresa = servicio.CargarEmpresa(IdEmpresa)
        ' Only the first company row is used, so an id with no row makes the index fail.
        Return empresa.tblEmpresa(0).nombreEmpresa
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
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' This overload takes an id and returns that study's stored name; the parameterless overload
    ''' returns a localized label instead.
    ''' </summary>
    Public Shared Function NombreEstudio(ByVal IdEstudio As Integer)
        Dim estudio As DsEstudio
        Dim servicio As ISistemaGestionRiesgosEtapaUno = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        estudio = servicio.CargarEstudio(IdEstudio)

        Return estudio.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function

    Public Shared Function ReporteAmenazasPorCategoriaEnEstudio() As String
        Return My.Resources.Idioma.ReporteAmenazasPorCategoriaEnEstudio
    End Function


    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categoria
    End Function

    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenaza
    End Function

    Private Sub ReporteAmenazasSelPorCategoriaEnEstudio_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        ' Data is bound to the processing instance passed as sender, not to this definition, so
        ' each rendering gets its own data.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim daoEstRiesAme As IDaoEstudioRiesgoAmenaza = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEstudioRiesgoAmenaza)
        Dim totalAmenazas As New DataTable("Table")
        ' Merge copies the fetched table's rows and columns into a new table named "Table", the
        ' name DataMember refers to next.
        totalAmenazas.Merge(daoEstRiesAme.ConsultarAmenazasSeleccionadasPorCategoriaEnEstudio(IdEstudio).TblRiesgoAmenazaEstudio)
        processingReport.DataMember = "Table"
        processingReport.DataSource = totalAmenazas
        Dim empresa As DsEmpresa

        Dim servicio As IConfiguracionEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        empresa = servicio.CargarEmpresa(IdEmpresa)
        ' The logo comes from the first row of the company loaded for IdEmpresa.
        picLogo.Value = empresa.tblEmpresa(0).logo

    End Sub

    Public Shared Function de() As String
        ' The localized word is padded with a space on each side, so callers can join it to other
        ' text without adding spacing.
        Return " " + My.Resources.Idioma.de + " "
    End Function

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicio As IConfiguracionEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim empresa As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        ' The returned text is a fixed product label, the localized license word and the company
        ' name from the first row of the first table.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & empresa.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
