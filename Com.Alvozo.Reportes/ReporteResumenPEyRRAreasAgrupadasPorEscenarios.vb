' Builds a Telerik report that summarizes existing protection and residual risk for one study,
' with areas grouped by scenario. Setting IdEmpresa or IdEstudio writes the value to the report
' parameter of the same name and then keeps it in a field. When the report is processed,
' NeedDataSource reads the study rows for the stored IdEstudio and binds them as a table named
' "Table". Public shared functions return localized captions and per-scenario lookups: protection
' value, protection and residual-risk descriptions, company and study names, and the license line.
Imports System.Data.Sql
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio.Administracion
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

Partial Public Class ReporteResumenPEyRRAreasAgrupadasPorEscenarios
    Inherits Telerik.Reporting.Report

#Region "Parametros-Empresa"
    ''' <summary>
    ''' Stays 0 until the property is assigned.
    ''' </summary>
    Private _idEmpresa As Integer
    Public Property IdEmpresa As Integer
        Get
            Return Me._idEmpresa
        End Get
        Set(value As Integer)
            ' Writes the report parameter before the field, so it relies on a parameter named
            ' IdEmpresa being defined on the report.
            InicializarEmpresa(value)
            Me._idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Has no declared return type, so it returns Object. It takes the name from the first
    ''' tblEmpresa row, and an empty result makes the (0) index throw.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)

        Dim srv As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa =
        LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim EmpresaOrganizacion As DsEmpresa = srv.CargarEmpresa(IdEmpresa)
        Return EmpresaOrganizacion.tblEmpresa(0).nombreEmpresa()

    End Function

    ''' <summary>
    ''' Captions come from the Idioma resources, so they follow the current UI culture.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
#End Region

#Region "Parametros-Estudio y portada"
    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function
    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function

    Private _idEstudio As Integer
    Public Property IdEstudio As Integer
        Get
            Return Me._idEstudio
        End Get

        Set(value As Integer)
            ' NeedDataSource reads this field, not the parameter, so this property must be set
            ' before the report is processed.
            InicializarEstudio(value)
            Me._idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Like NombreEstudioActual's company counterpart, it returns Object and reads only the first
    ''' TblEstudio row.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim srv As ISistemaGestionRiesgosEtapaUno =
        LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        Dim estudio As DsEstudio = srv.CargarEstudio(IdEstudio)

        Return estudio.TblEstudio(0).nombreEstudio()

    End Function

#End Region


    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        ' With no DataSource set, Telerik raises NeedDataSource, which makes the handler below the
        ' only source of data.
        Me.DataSource = Nothing
    End Sub

    Public Shared Function ReporteResumenProteccionExistenteYRiesgoResidualPorEsncearioRiesgoYArea() As String
        Return My.Resources.Idioma.ReporteResumenProteccionExistenteYRiesgoResidualPorEsncearioRiesgoYArea
    End Function

    Public Shared Function Area() As String
        Return My.Resources.Idioma.Area
    End Function

    Public Shared Function PromedioEscenario() As String
        Return My.Resources.Idioma.PromedioEscenario
    End Function

    Public Shared Function ProteccionExistente() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function


    Public Shared Function RiesgoResidual() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function

    ''' <summary>
    ''' Returns the raw protection value for the study and scenario as text.
    ''' </summary>
    Public Shared Function ObtenerValorProteccion(ByVal idEstudio As Integer, ByVal idEscenario As Integer) As String
        Dim DaoEstudioAmenazaControl As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Return DaoEstudioAmenazaControl.ObtenerValorProteccion(idEstudio, idEscenario).ToString()
    End Function

    ''' <summary>
    ''' Uses two lookups: the protection value for the study and scenario becomes the id passed to
    ''' ConsultarDatosDeProteccion for the given company. For example, a value of 3 selects that
    ''' company's protection record 3, and the method returns its descripcionPE from the first row.
    ''' </summary>
    Public Shared Function ObtenerProteccion(ByVal idEstudio As Integer, ByVal idEscenario As Integer, ByVal IdEmpresa As Integer) As String
        Dim DaoEstudioAmenazaControl As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim idProteccion As Integer = DaoEstudioAmenazaControl.ObtenerValorProteccion(idEstudio, idEscenario)

        Dim DaoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)

        Dim datosProteccion As DsProteccionRiesgo = DaoProteccionExistenteRiesgoResidual.ConsultarDatosDeProteccion(IdEmpresa, idProteccion)
        Return datosProteccion.TblProtExistenteRiesgoResidual(0).descripcionPE()
    End Function

    ''' <summary>
    ''' Repeats both queries from ObtenerProteccion but returns descripcionRR, so each call costs
    ''' two data-access round trips.
    ''' </summary>
    Public Shared Function ObtenerRiesgoResidual(ByVal idEstudio As Integer, ByVal idEscenario As Integer, ByVal IdEmpresa As Integer) As String
        Dim DaoEstudioAmenazaControl As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim idProteccion As Integer = DaoEstudioAmenazaControl.ObtenerValorProteccion(idEstudio, idEscenario)

        Dim DaoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)

        Dim datosProteccion As DsProteccionRiesgo = DaoProteccionExistenteRiesgoResidual.ConsultarDatosDeProteccion(IdEmpresa, idProteccion)
        Return datosProteccion.TblProtExistenteRiesgoResidual(0).descripcionRR()
    End Function


    Private Sub ReporteResumenPEyRRAreasAgrupadasPorEscenarios_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Me.NeedDataSource
        Dim DaoEstudioAmenazaControl As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        ' The sender is the processing instance of the report, so the data is bound there rather
        ' than on the report definition.
        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Merge copies the first returned table into a table named "Table", which must match the
        ' DataMember set just after.
        Dim dataset As New DataTable("Table")
        dataset.Merge(DaoEstudioAmenazaControl.ReporteResumenPEyRRAreasAgrupadasPorEscenarios(Me.IdEstudio).Tables(0))
        processingReport.DataMember = "Table"
        processingReport.DataSource = dataset
    End Sub


    ''' <summary>
    ''' Reads the licensed company through DaoEmpresa directly, not through the service locator.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configEmpresa As Com.Alvozo.LogicaNegocio.Configuracion.IConfiguracionEmpresa =
        LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim objetoDaoEmpresa As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        Dim dsresultado As DataSet

        dsresultado = objetoDaoEmpresa.LicenciaAdquirida(IdEmpresa)

        ' Joins the fixed prefix, the localized license word and nombreEmpresa from the first row.
        ' For example, a resource value of "Licensed to" and a company name of "Acme" give
        ' "<prefix>, Licensed to Acme". An empty result throws at Rows(0).
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dsresultado.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

End Class
