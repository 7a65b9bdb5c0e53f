' Builds a Telerik report that summarizes existing protection and residual risk for one study's
' scenarios, grouped by area. Setting IdEmpresa or IdEstudio writes the id into the matching
' report parameter and keeps a copy in a field. At processing time the NeedDataSource handler
' reads the study field, fetches rows through the study threat-control data access object and
' binds them to the processing report. The shared functions return localized captions or look up
' names and descriptions through the service and data-access locators, so they need no report
' instance. IdEstudio must be set before processing starts, because the data fetch reads it then.
Imports Telerik.Reporting.Processing
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports System.Data
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa

Partial Public Class ReporteResumenPEyRREscenariosAgrupadosPorAreas

    Public Sub New()
        InitializeComponent()
        ' Clearing DataSource after InitializeComponent leaves the report unbound, so the
        ' NeedDataSource event can supply rows when the report is processed.
        Me.DataSource = Nothing
    End Sub

    Private _idEmpresa As Integer

    Public Property IdEmpresa() As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The parameter is written before the field, so by the time the setter returns both
            ' hold the same company id.
            InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Loads the company dataset by id and returns the name from its first row. With no declared
    ''' return type the result is an Object, and an empty table makes the (0) index throw.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)

        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dataSetEmpresa As DsEmpresa

        dataSetEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)

        Return dataSetEmpresa.tblEmpresa(0).nombreEmpresa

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
    ''' <summary>
    ''' Follows the same pattern as IdEmpresa, but this field is also read later by the
    ''' NeedDataSource handler to choose which study's rows to load.
    ''' </summary>
    Public Property IdEstudio() As Integer
        Get
            Return Me._idEstudio
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            Me._idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Loads the study through the stage-one risk management service and returns the name from the
    ''' first row; an empty result throws at the (0) index.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)

        Dim fachadaSgrEtapaUno As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dataSetEstudio As DsEstudio

        dataSetEstudio = fachadaSgrEtapaUno.CargarEstudio(IdEstudio)

        Return dataSetEstudio.TblEstudio(0).nombreEstudio

    End Function
    Public Shared Function ReporteResumenProteccionExistenteYRiesgoResidualPorAreas() As String
        Return My.Resources.Idioma.ReporteResumenProteccionExistenteYRiesgoResidualPorAreas
    End Function
    Public Shared Function Escenario() As String
        Return My.Resources.Idioma.Escenario
    End Function
    Public Shared Function PromedioArea() As String
        Return My.Resources.Idioma.PromedioArea
    End Function
    Public Shared Function ProteccionExistente() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function
    Public Shared Function RiesgoResidual() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function
    ''' <summary>
    ''' Finds the protection row for a company and a numeric protection value and returns its
    ''' existing-protection description.
    ''' </summary>
    Public Shared Function ObtenerDescripcionProteccion(ByVal proteccionExistente As Double, ByVal IdEmpresa As Integer) As String
        Dim fachadaSgrProteccion As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
        Dim dataSetProteccion As DsProteccionRiesgo

        dataSetProteccion = fachadaSgrProteccion.ConsultarDatosDeProteccion(IdEmpresa, proteccionExistente)

        Return dataSetProteccion.TblProtExistenteRiesgoResidual(0).descripcionPE

    End Function
    ''' <summary>
    ''' Runs the same query as ObtenerDescripcionProteccion but returns the residual-risk
    ''' description, so fetching both texts for one value queries the data layer twice.
    ''' </summary>
    Public Shared Function ObtenerDescripcionRiesgoResidual(ByVal proteccionExistente As Double, ByVal IdEmpresa As Integer) As String
        Dim fachadaSgrProteccion As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
        Dim dataSetProteccion As DsProteccionRiesgo

        dataSetProteccion = fachadaSgrProteccion.ConsultarDatosDeProteccion(IdEmpresa, proteccionExistente)

        Return dataSetProteccion.TblProtExistenteRiesgoResidual(0).descripcionRR

    End Function
    ''' <summary>
    ''' Returns the area's protection value for the study as text; if the value is numeric, ToString
    ''' follows the current culture, so 2.5 may come out as "2,5" under a Spanish culture.
    ''' </summary>
    Public Shared Function ObtenerValorProteccion(ByVal idEstudio As Integer, ByVal idArea As Integer) As String
        Dim fachadaSgrEstudioAmenazaControl As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim fachadaDataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim valorProteccion = fachadaSgrEstudioAmenazaControl.ObtenerValorProteccionArea(idEstudio, idArea)

        Return valorProteccion.ToString()
    End Function
    ''' <summary>
    ''' Chains two lookups: it reads the area's protection value for the study, then passes that raw
    ''' value with the company id to the protection query and returns descripcionPE. The value never
    ''' goes through a string, so culture formatting cannot affect the match.
    ''' </summary>
    Public Shared Function ObtenerProteccion(ByVal idEstudio As Integer, ByVal idArea As Integer, ByVal IdEmpresa As Integer) As String
        Dim fachadaSgrEstudioAmenazaControl As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
       
        Dim fachadaSgrProteccion As IDaoProteccionExistenteRiesgoResidual
        Dim fachadaDataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim dataSetProteccion As DsProteccionRiesgo
        Dim valorProteccion = fachadaSgrEstudioAmenazaControl.ObtenerValorProteccionArea(idEstudio, idArea)

        fachadaSgrProteccion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
        dataSetProteccion = fachadaSgrProteccion.ConsultarDatosDeProteccion(IdEmpresa, valorProteccion)


        Return dataSetProteccion.TblProtExistenteRiesgoResidual(0).descripcionPE

    End Function
    ''' <summary>
    ''' Follows the same chain as ObtenerProteccion but returns the residual-risk description from
    ''' the first matching row.
    ''' </summary>
    Public Shared Function ObtenerRiesgoResidual(ByVal idEstudio As Integer, ByVal idArea As Integer, ByVal IdEmpresa As Integer) As String
        Dim fachadaSgrEstudioAmenazaControl As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)

        Dim fachadaSgrProteccion As IDaoProteccionExistenteRiesgoResidual
        Dim fachadaDataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim dataSetProteccion As DsProteccionRiesgo
        Dim valorProteccion = fachadaSgrEstudioAmenazaControl.ObtenerValorProteccionArea(idEstudio, idArea)

        fachadaSgrProteccion = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
        dataSetProteccion = fachadaSgrProteccion.ConsultarDatosDeProteccion(IdEmpresa, valorProteccion)

        Return dataSetProteccion.TblProtExistenteRiesgoResidual(0).descripcionRR

    End Function

    Private Sub ReporteResumenPEyRREscenariosAgrupadosPorAreas_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim fachadaSgrEstudio As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        ' The sender is the processing instance of the report, so binding it here leaves the
        ' report definition itself unbound for the next run.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim fachadaDataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim dtTable As New DataTable("Table")

        ' Merging the first returned table into an empty table named "Table" copies its columns
        ' and rows, and the DataMember set below must match that name.
        dtTable.Merge(fachadaSgrEstudio.ReporteResumenPEyRREscenariosAgrupadosPorAreas(IdEstudio).Tables(0))

        processingReport.DataMember = "Table"

        processingReport.DataSource = dtTable

    End Sub
    ''' <summary>
    ''' Reads the purchased-licence dataset directly from DaoEmpresa and returns a label of fixed
    ''' brand text, a comma, the localized licence word, a space and nombreEmpresa from the first
    ''' row. For example, with a licence word "Licensed to" and a company named X, the label ends ",
    ''' Licensed to X".
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String

        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim configuracionEmpresaBase As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim nombreLicencia As String
        Dim ds As DataSet
        ds = configuracionEmpresaBase.LicenciaAdquirida(IdEmpresa)

        nombreLicencia = "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0)("nombreEmpresa")

        Return nombreLicencia

    End Function
End Class
