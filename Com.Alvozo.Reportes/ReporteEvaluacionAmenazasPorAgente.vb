' Defines a Telerik report of threat evaluations grouped by agent for one study. Setting IdEmpresa
' or IdEstudio also copies the value into the report parameter of the same name. When the report
' is processed, the NeedDataSource handler reads IdEstudio, loads the rows through a data-access
' object and binds them to the processing instance. Shared functions return localized label text
' from the Idioma resources, plus company, study, risk and license strings looked up through the
' service and data-access locators.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio

Partial Public Class ReporteEvaluacionAmenazasPorAgente
    Inherits Telerik.Reporting.Report

    Public Sub New()
        Me.InitializeComponent()

        ' DataSource is left as Nothing so Telerik raises NeedDataSource during processing, where
        ' the data is actually loaded.
        Me.DataSource = Nothing

    End Sub

    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the backing field, so after a set both hold
            ' the same company id.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' The name "IdEmpresa" must match a parameter declared for this report.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' No return type is declared, so the name is returned as Object. If CargarEmpresa yields no
    ''' rows, indexing row 0 throws.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim configuracion As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = configuracion.CargarEmpresa(IdEmpresa)
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' Each label function reads Idioma through My.Resources, so the text follows the resource
    ''' culture in effect when it is called.
    ''' </summary>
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
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            ' Same pattern as IdEmpresa: the "IdEstudio" parameter is set first, then the field
            ' that NeedDataSource reads.
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Returns the first TblEstudio row's name as Object; an empty result throws on row 0.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim sgr As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim DsEstudio As DsEstudio = sgr.CargarEstudio(IdEstudio)
        Return DsEstudio.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReporteEvaluacionAmenazasPorAgente() As String
        Return My.Resources.Idioma.ReporteEvaluacionAmenazasPorAgente
    End Function

    Public Shared Function PromedioAgente() As String
        Return My.Resources.Idioma.PromedioAgente
    End Function

    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenaza
    End Function

    Public Shared Function RiesgoInherente() As String
        Return My.Resources.Idioma.RiesgoInherente
    End Function

    Public Shared Function RiesgoDespuesControles() As String
        Return My.Resources.Idioma.RiesgoDespuesControles
    End Function

    ''' <summary>
    ''' Looks up the agent's inherent risk value, then its description for that value and company,
    ''' and joins them. For example, value 12 with description "Alto" gives "12 - Alto".
    ''' </summary>
    Public Shared Function ObtenerRiesgo(ByVal idEstudio As Integer, ByVal idAgente As Integer, ByVal idEmpresa As Integer) As String
        Dim dao As AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim dataBase As AccesoDatos.IDataBase = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase)

        Dim descripcionRiesgoInherente As String
        Dim valorRiesgo As Integer

        valorRiesgo = dao.ObtenerValorRiesgoInherenteAgente(idEstudio, idAgente)
        descripcionRiesgoInherente = dao.ObtenerDescripcionRiesgoInherente(valorRiesgo, idEmpresa)

        Return valorRiesgo.ToString + " - " & descripcionRiesgoInherente

    End Function

    ''' <summary>
    ''' Uses the after-controls value but the same description lookup as ObtenerRiesgo, so both
    ''' columns are labelled on the same per-company scale.
    ''' </summary>
    Public Shared Function ObtenerRiesgoDespuesControles(ByVal idEstudio As Integer, ByVal idAgente As Integer, ByVal idEmpresa As Integer) As String
        Dim dao As AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim dataBase As AccesoDatos.IDataBase = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase)

        Dim descripcionRiesgoInherente As String
        Dim valorRiesgo As Integer

        valorRiesgo = dao.ObtenerValorRiesgoDespuesControlesAgente(idEstudio, idAgente)
        descripcionRiesgoInherente = dao.ObtenerDescripcionRiesgoInherente(valorRiesgo, idEmpresa)

        Return valorRiesgo.ToString + " - " & descripcionRiesgoInherente

    End Function

    ''' <summary>
    ''' The sender is the runtime processing report, not this definition object, so the data is
    ''' bound to the sender. If IdEstudio was never set, the query runs with 0.
    ''' </summary>
    Private Sub ReporteEvaluacionAmenazasPorAgente_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim dao As AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenazaControl = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        Dim dataBase As AccesoDatos.IDataBase = Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(Com.Alvozo.AccesoDatos.LocalizadorAccesoDatos.DataBase)
        Dim dtDatos As DataTable

        dtDatos = New DataTable("Table")
        ' Merging into an empty table copies both the schema and the rows of the DAO result's
        ' first table under the name "Table".
        dtDatos.Merge(dao.ReporteEvaluacionAmenazasPorAgente(IdEstudio).Tables(0))

        ' DataMember "Table" must match the table name given above.
        processingReport.DataMember = "Table"
        processingReport.DataSource = dtDatos
    End Sub

    ''' <summary>
    ''' Builds a fixed brand prefix, the localized license word and the nombreEmpresa column of the
    ''' first row that LicenciaAdquirida returns. If that result has no rows, indexing row 0 throws.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String

        Dim configuracion As Configuracion.IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim dao As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet
        ds = dao.LicenciaAdquirida(IdEmpresa)

        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")

    End Function
End Class
