' Telerik report that lists scenarios for a company. Callers set IdEmpresa, IdTipoEscenario and
' IdEstudio before rendering; the NeedDataSource handler then reads these to query a service
' obtained from LocalizadorServicios and binds the resulting scenario rows. The shared functions
' return localized label text, plus the company name and license line looked up by company id.
Partial Public Class ReporteEscenarios
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
        ' Leaving DataSource empty makes Telerik raise NeedDataSource at processing time, where
        ' the data is loaded.
        DataSource = Nothing
    End Sub

    'definicion de parametros
    Private _idEmpresa As Int32
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' Pushes the id into the report parameter named IdEmpresa, which the report must
            ' define.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)

        Dim servicio As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As LogicaNegocio.DsEmpresa = servicio.CargarEmpresa(IdEmpresa)

        ' Reads only the first row, so an id with no company row raises an exception instead of
        ' returning a value.
        Return ds.tblEmpresa(0).nombreEmpresa

    End Function

    Private _idTipoEscenario As Int32
    Public Property IdTipoEscenario() As Integer
        Get
            Return _idTipoEscenario
        End Get
        Set(ByVal value As Integer)
            _idTipoEscenario = value
        End Set
    End Property
    Private _idEstudio As Int32
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            _idEstudio = value
        End Set
    End Property
    Private Sub ReporteEscenarios_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        ' Binding to the processing instance from sender affects only the current render.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        Dim servicio As LogicaNegocio.Configuracion.IConfiguracionElementoSGR = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionElementoSGR)
        Dim ds As LogicaNegocio.DsEscenario
        ' Only type 4 queries by process and uses IdEstudio; every other type ignores IdEstudio.
        If Me.IdTipoEscenario = 4 Then
            ds = servicio.ConsultarEscenariosPorProceso(Me.IdTipoEscenario, Me.IdEmpresa, Me.IdEstudio)
        Else
            ds = servicio.ConsultarEscenarios(Me.IdTipoEscenario, Me.IdEmpresa)
        End If

        Dim dt = New DataTable("Table")
        ' Merge copies the scenario rows into a plain table named "Table", matching the DataMember
        ' set below.
        dt.Merge(ds.TblEscenario)

        '   assigning a global data source
        processingReport.DataMember = "Table"
        processingReport.DataSource = dt

    End Sub

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Public Shared Function ReporteEscenarios() As String
        Return My.Resources.Idioma.ReporteEscenarios
    End Function

    Public Shared Function Escenario() As String
        Return My.Resources.Idioma.Escenario
    End Function

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servicio As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)

        Dim dao As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds = dao.LicenciaAdquirida(IdEmpresa)


        ' Appends the nombreEmpresa value from the first row of the first table returned by
        ' LicenciaAdquirida.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
