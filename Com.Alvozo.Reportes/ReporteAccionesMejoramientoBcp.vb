' Builds a Telerik report of improvement actions for one company and one continuity monitoring
' record. Setting IdEmpresa or IdMonitoreoBcp copies the value into the report parameter of the
' same name and into a backing field. When the engine raises NeedDataSource, the handler reads
' those fields, so both should be set before the report is processed. Shared functions supply the
' layout with localized titles, the company name and a license line.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports Com.Alvozo.Reportes.My.Resources
Imports Telerik.Reporting.Processing
Imports System.Data
Public Partial Class ReporteAccionesMejoramientoBcp


#Region "Constructores y destructores"
    Public Sub New()
        InitializeComponent()
        ' With no data source bound, the engine raises NeedDataSource during processing, and the
        ' handler below loads the rows.
        Me.DataSource = Nothing
    End Sub
#End Region


#Region "Parametro IdEmpresa"
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the field, so once the setter returns both
            ' hold the same value.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub


#End Region

#Region "Variables para el encabezado del reporte"

    ''' <summary>
    ''' Obtiene el nombre de la empresa que se recibe como parametro.
    ''' </summary>
    ''' <param name="IdEmpresa"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        ' Gets the company configuration service from the service locator and loads the company's
        ' data set.
        Dim ConfiguracionEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = DirectCast(LogicaNegocio.LocalizadorServicios.ObtenerServicio( _
        LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        Dim empresa As COM.ALVOZO.LogicaNegocio.DsEmpresa = ConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first row is read, so an id that matches no company makes this index throw.
        Return empresa.tblEmpresa(0).nombreEmpresa
    End Function

    '''<summary>
    ''' Devuelve el mensaje de pagina
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Pagina() As String
        Return Idioma.Pagina
    End Function

    '''<summary>
    ''' Devuelve el objeto nombre de empresa
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function NombreEmpresa() As String
        Return Idioma.NombreEmpresaShort
    End Function

#End Region

#Region "Parametro Monitoreo"
    Private _idMonitoreoBcp As Integer
    Public Property IdMonitoreoBcp() As Integer
        Get
            Return _idMonitoreoBcp
        End Get
        Set(ByVal value As Integer)
            ' Same pattern as IdEmpresa: the parameter is written first, then the field that
            ' NeedDataSource reads.
            InicializarMonitoreo(value)
            _idMonitoreoBcp = value
        End Set
    End Property

    Protected Sub InicializarMonitoreo(ByVal IdMonitoreoBcp As Integer)
        Me.ReportParameters("IdMonitoreoBcp").Value = IdMonitoreoBcp
    End Sub


#End Region

#Region " Encabezado "
    ''' <summary>
    ''' Devuelve el titulo del Reporte
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks>Nombre del reporte para ser desplegado en el reporte</remarks>
    Public Shared Function ReporteAccionesMejoramientoBcp() As String
        Return Idioma.ReporteAccionesMejoramientoBcp
    End Function
#End Region


#Region "Titulos de columnas"
#End Region

    ''' <summary>
    ''' Each column title function returns one localized resource string; Accion returns the
    ''' AccionMejoramiento entry.
    ''' </summary>
    Public Shared Function AlternativaDeManejo() As String
    Return Idioma.AlternativaDeManejo
    End Function
    Public Shared Function Prioridad() As String
        Return Idioma.Prioridad
    End Function
    Public Shared Function Actividad() As String
        Return Idioma.Actividad
    End Function
    Public Shared Function Accion() As String
        Return Idioma.AccionMejoramiento
    End Function

#Region "Montamos Datos en el informe"
    ''' <summary>
    ''' Gets the improvement-action DAO, queries it with the current IdEmpresa and IdMonitoreoBcp,
    ''' and binds the result to the processing report.
    ''' </summary>
    Private Sub ReporteAccionesMejoramientoBcp_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.NeedDataSource
        Dim DaoPlanContinuidadNegocio As IDaoAccionMejoramientoBcp = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoAccionMejoramientoBcp), IDaoAccionMejoramientoBcp)

        ' The sender is the processing instance for this run, so the data is bound to it rather
        ' than to the report definition.
        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)

        '' Instanciando la base de datos actual
        Dim db As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Dim Tabla As New DataTable("Table")

        ' Merge copies the schema and rows of the result's first table into a new table named
        ' "Table".
        Tabla.Merge(DaoPlanContinuidadNegocio.ReporteAccionesMejoramientoBcp(IdEmpresa, IdMonitoreoBcp).Tables(0))

        ' The DataMember must match the table name given when the table was created.
        processingReport.DataMember = "Table"

        processingReport.DataSource = Tabla

    End Sub
#End Region

#Region "Licencia"
    ''' <summary>
    ''' Obtiene el nombre de la empresa a la que pertenece la licencia.
    ''' </summary>
    ''' <param name="IdEmpresa"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim dsPerfil As DataSet
        Dim ConfiguracionEmpresa As LogicaNegocio.Configuracion.IConfiguracionEmpresa = DirectCast(LogicaNegocio.LocalizadorServicios.ObtenerServicio( _
        LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa), LogicaNegocio.Configuracion.IConfiguracionEmpresa)
        Dim daoempresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        dsPerfil = daoempresa.LicenciaAdquirida(IdEmpresa)
        ' The license line is the fixed prefix, the localized license text, a space, then
        ' nombreEmpresa from the first row of the first table.
        Return ("ControlRisk®, " & Idioma.Licencia & " ") & dsPerfil.Tables(0).Rows(0)("nombreEmpresa")
    End Function

#End Region

End Class
