' Builds a Telerik report that summarizes existing protection and residual risk by area and
' scenario for one study. Setting IdEmpresa or IdEstudio writes the value into the report
' parameter of the same name, then into a backing field. Shared functions return localized
' captions from Idioma, or look up the names and descriptions of the company, study, protection
' and residual risk by id. NeedDataSource reads IdEstudio, so IdEstudio must be set before the
' report is processed.
Imports System.ComponentModel
Imports System.Windows.Forms
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports System.Data.SqlClient
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
Imports Com.Alvozo.Reportes.My.Resources

Public Partial Class ReporteResumenPEyRREscenariosAgrupadosPorAreasDetalle

    ''' <summary>
    ''' Leaving DataSource as Nothing makes Telerik raise NeedDataSource at processing time, and the
    ''' rows are supplied there.
    ''' </summary>
    Sub New()
        MyBase.New
        ' This call is required by the designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        ' Establece DataSource como un valor nulo para prevenir que el valor del DataSource del archivo XML de definición sea usado.
        DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Backing field for IdEmpresa, written only after the report parameter has been updated.
    ''' </summary>
    Private _idEmpresa As Integer


    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The parameter is written before the field, so if that assignment throws, the field
            ' keeps its previous value.
            InicializarEmpresa(value)

            _idEmpresa = value
        End Set
    End Property


    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' Report items that read the IdEmpresa parameter see this value, not the field.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa

    End Sub

    ''' <summary>
    ''' There is no As clause, so the return type is Object. The name comes from the first row of
    ''' tblEmpresa, so an id with no matching row fails on the index.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim _configuracionEmpresa As IConfiguracionEmpresa = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)

        Dim ds As DsEmpresa = _configuracionEmpresa.CargarEmpresa(IdEmpresa)
        Return ds.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' Each caption function returns a resource string from Idioma, so its text follows the
    ''' resource culture in effect.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return Idioma.Pagina()
    End Function

    Public Shared Function NombreEmpresa() As String
        Return Idioma.NombreEmpresaShort
    End Function

    Public Shared Function NombreEstudio() As String
        Return Idioma.NombreEstudio()
    End Function
    Public Shared Function NombreEstudioCompleto() As String
        Return Idioma.NombreEstudioCompleto
    End Function

    ''' <summary>
    ''' Backing field for IdEstudio, which NeedDataSource reads to load the rows.
    ''' </summary>
    Private _idEstudio As Integer

    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            ' As with IdEmpresa, the report parameter is updated before the field.
            InicializarEstudio(value)

            _idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Like NeedDataSource, this function returns Object and takes the first row of TblEstudio, so
    ''' a study id with no row fails on the index.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)

        Dim _sistemaPlaneacionEtapaUno As ISistemaGestionRiesgosEtapaUno = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)

        Dim ds As DsEstudio = _sistemaPlaneacionEtapaUno.CargarEstudio(IdEstudio)
        Return ds.TblEstudio(0).nombreEstudio
    End Function
    Public Shared Function ReporteResumenProteccionExistenteYRiesgoResidualPorAreasDetalle() As String
        Return Idioma.ReporteResumenProteccionExistenteYRiesgoResidualPorAreasDetalle()
    End Function

    Public Shared Function Area() As String
        Return Idioma.Area
    End Function
    Public Shared Function Escenario() As String
        Return Idioma.Escenario
    End Function
    Public Shared Function Amenaza() As String
        Return Idioma.Amenaza
    End Function
    Public Shared Function PromedioEscenario() As String
        Return Idioma.PromedioEscenario
    End Function
    Public Shared Function ProteccionExistente() As String
        Return Idioma.ProteccionExistente
    End Function
    Public Shared Function RiesgoResidual() As String
        Return Idioma.RiesgoResidual
    End Function

    ''' <summary>
    ''' The parameters are untyped (Object) and are passed unchanged to the data access object. The
    ''' numeric protection value is returned as text.
    ''' </summary>
    Public Shared Function ObtenerValorProteccion(ByVal idEstudio, ByVal idEscenario, ByVal IdArea) As String

        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim _database As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Return daoEstudioAmenazaControl.ObtenerValorProteccionAreaEscenario(idEstudio, idEscenario, IdArea).ToString

    End Function

    ''' <summary>
    ''' Two-step lookup: first get the protection value for the study, scenario and area, then look
    ''' up the company's protection table at that value. For example, a value of 3 yields the
    ''' descripcionPE of the first row returned for that company and 3.
    ''' </summary>
    Public Shared Function ObtenerProteccion(ByVal idEstudio As Integer, ByVal idEscenario As Integer, ByVal IdEmpresa As Integer, ByVal idArea As Integer) As String

        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim _database As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim daoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual
        ' Assigning to Integer converts the value returned by the data access object.
        Dim valorProteccion As Integer = daoEstudioAmenazaControl.ObtenerValorProteccionAreaEscenario(idEstudio, idEscenario, idArea)
        daoProteccionExistenteRiesgoResidual = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), IDaoProteccionExistenteRiesgoResidual)
        Dim ds As DsProteccionRiesgo = daoProteccionExistenteRiesgoResidual.ConsultarDatosDeProteccion(IdEmpresa, valorProteccion)

        Return ds.TblProtExistenteRiesgoResidual(0).descripcionPE

    End Function
    ''' <summary>
    ''' Same two-step lookup as ObtenerProteccion, but this returns descripcionRR. The parameters
    ''' here are untyped.
    ''' </summary>
    Public Shared Function ObtenerRiesgoResidual(ByVal idEstudio, ByVal idEscenario, ByVal IdEmpresa, ByVal idArea) As String

        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim _database As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim daoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual
        Dim valorProteccion As Integer = daoEstudioAmenazaControl.ObtenerValorProteccionAreaEscenario(idEstudio, idEscenario, idArea)
        daoProteccionExistenteRiesgoResidual = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), IDaoProteccionExistenteRiesgoResidual)
        Dim ds As DsProteccionRiesgo = daoProteccionExistenteRiesgoResidual.ConsultarDatosDeProteccion(IdEmpresa, valorProteccion)

        Return ds.TblProtExistenteRiesgoResidual(0).descripcionRR


    End Function

    Private Sub ReporteResumenPEyRREscenariosAgrupadosPorAreasDetalle_NeedDataSource(sender As Object, e As EventArgs) Handles Me.NeedDataSource

        Dim daoEstudioAmenazaControl As IDaoEstudioAmenazaControl = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)

        ' The sender is the processing instance of the report, so the data is bound to it rather
        ' than to this definition, whose DataSource stays Nothing.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        Dim _database As IDataBase = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        ' The table is named "Table" so that the DataMember set below matches it.
        Dim tbl As DataTable = New DataTable("Table")

        ' Merge copies the rows and schema of the first table in the study's result set into the
        ' local table.
        tbl.Merge(daoEstudioAmenazaControl.ReporteResumenPEyRREscenariosAgrupadosPorAreasDetalle(Me.IdEstudio).Tables(0))

        processingReport.DataMember = "Table"
        processingReport.DataSource = tbl
    End Sub
    ''' <summary>
    ''' Obtiene la licencia adquirida por la empresa
    ''' </summary>
    ''' <returns>retorna la cadena con la información de la licencia de la empresa</returns>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String

        Dim _configuracionEmpresa As IConfiguracionEmpresa = DirectCast(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim empresaDao As New DaoEmpresa()

        Dim dtsLicencia = empresaDao.LicenciaAdquirida(IdEmpresa)

        ' Reads the nombreEmpresa column from the first row of the first table, so a company with
        ' no license row fails on the index.
        Return "ControlRisk®, " & Idioma.Licencia & " " & dtsLicencia.Tables(0).Rows(0)("nombreEmpresa")

    End Function
End Class
