' Builds a Telerik report of treatment actions for one study and improvement plan, headed by the
' company logo. Setting IdEmpresa or IdEstudio writes the value into the report parameter of the
' same name, while IdPlanMejoramientoGeneral is only kept in the property. When the report
' requests data, NeedDataSource queries with IdEstudio and IdPlanMejoramientoGeneral, then loads
' the company by IdEmpresa for the logo, so all three should be set before rendering. Shared
' functions return localized captions from the Idioma resources or look up company, study and
' license names.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteAccionesTratamientoEtapa7
    Inherits Telerik.Reporting.Report


#Region "Propiedades"

    Private _idEmpresa As Integer

    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written first, so the parameter and the backing field hold
            ' the same value.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa

    End Sub

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim configEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = configEmpresa.CargarEmpresa(IdEmpresa)

        ' Reads only the first row, so the lookup expects at least one company row for the id.
        Return ds.tblEmpresa(0).nombreEmpresa
    End Function

    Shared Function Pagina() As String
        ' Each caption function returns the text for the current resource culture.
        Return My.Resources.Idioma.Pagina
    End Function

    Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function

    Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function

    Private _idEstudio As Integer

    Public Property IdEstudio() As Integer
        Get
            Return Me._idEstudio
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            _idEstudio = value

        End Set
    End Property

    ''' <summary>
    ''' Unlike the other ids, this value is not copied into a report parameter; only NeedDataSource
    ''' reads it.
    ''' </summary>
    Public Property IdPlanMejoramientoGeneral() As Integer


    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim ds As DsEstudio
        Dim srv As Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        ds = srv.CargarEstudio(IdEstudio)

        ' As with the company name, only the first study row is used.
        Return ds.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReporteAccionesDeTratamiento() As String
        Return My.Resources.Idioma.ReporteAccionesDeMejoramiento
    End Function

    Public Shared Function Escenario() As String
        Return My.Resources.Idioma.Escenario
    End Function

    Public Shared Function AlternativaDeManejo() As String
        Return My.Resources.Idioma.AlternativaDeManejo
    End Function

    Public Shared Function Manejabilidad() As String
        Return My.Resources.Idioma.Manejabilidad
    End Function

    Public Shared Function CargoResponsable() As String
        Return My.Resources.Idioma.CargoResponsable
    End Function

#End Region


    Public Sub New()
        InitializeComponent()
        ' Telerik raises NeedDataSource only while DataSource is Nothing, so clearing it makes the
        ' event below supply the data.
        Me.DataSource = Nothing
    End Sub

    Private Sub ReporteAccionesTratamientoEtapa7_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim dao As AccesoDatos.SistemaGestionRiesgos.IDaoAccionTratamiento = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoAccionTratamiento)

        ' Binding goes on the processing instance passed as sender, not on this definition.
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
        Dim db As AccesoDatos.IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim tabla As New DataTable("Table")

        ' Merge copies the schema and rows of the first returned table into a table named "Table",
        ' matching the DataMember set next.
        tabla.Merge(dao.ReporteAccionesMejoramiento(IdEstudio, Me.IdPlanMejoramientoGeneral).Tables(0))

        processingReport.DataMember = "Table"
        processingReport.DataSource = tabla


        Dim configEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = configEmpresa.CargarEmpresa(Me.IdEmpresa)

        ' Uses the logo of the first company row; an unset IdEmpresa is passed as 0.
        picLogo.Value = ds.tblEmpresa(0).logo
    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim proxy As LogicaNegocio.Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim dao As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet = dao.LicenciaAdquirida(IdEmpresa)

        ' Joins a fixed product prefix, the localized license label and the licensed company name,
        ' e.g. label "Licencia" and name "Acme" give "ControlRisk®, Licencia Acme".
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function


End Class
