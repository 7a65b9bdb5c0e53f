' Supplies a Telerik report that summarises existing protection and residual risk per area,
' grouped by risk category, for one study. Callers set IdEmpresa and IdEstudio. Each setter also
' writes its value into the report parameter of the same name. When the engine raises
' NeedDataSource, the handler uses the current IdEstudio to load the summary rows and the current
' IdEmpresa to load the company logo. The shared functions return localized labels or look up
' names and descriptions through the service and data-access locators, so report expressions can
' call them with field and parameter values.
#Region "Imports"
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.TablasMaestras
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio.Usuarios
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa
#End Region

Partial Public Class ReporteResumenPEyRRAreasAgrupadasPorCategorias
    Inherits Telerik.Reporting.Report

#Region "Sección Iniciar Reporte"
    Public Sub New()
        InitializeComponent()
        ' The definition carries no data of its own, so Telerik raises NeedDataSource at render
        ' time and the handler below supplies the rows.
        DataSource = Nothing
    End Sub
#End Region

#Region "Sección Parámetros"

    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The parameter is written before the field is stored. A parameter named IdEmpresa
            ' must exist in the report's parameter collection, or the lookup fails before the
            ' backing field changes.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property


    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' There is no declared return type, so this returns Object. It reads the first company row, so
    ''' a company with no row throws rather than returning an empty name.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)

        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)


        Dim dsEmpresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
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


#Region "IdEstudio"
    Private _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            ' The value is mirrored into the IdEstudio report parameter first, the same way
            ' IdEmpresa is, so expressions bound to the parameter see the same study the handler
            ' loads.
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property


    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer) As Object
        Dim sistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)

        Dim dsEstudio As DsEstudio = sistemaGestionRiesgosEtapaUno.CargarEstudio(IdEstudio)
        ' Only the first row of the study table is used, so an unknown study id throws on the
        ' index.
        Return dsEstudio.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReporteResumenProteccionExistenteYRiesgoResidualPorCategoriaYArea() As String
        Return My.Resources.Idioma.ReporteResumenProteccionExistenteYRiesgoResidualPorCategoriaYArea
    End Function
    Public Shared Function Area() As String
        Return My.Resources.Idioma.Area
    End Function
    Public Shared Function PromedioCategoria() As String
        Return My.Resources.Idioma.PromedioCategoria
    End Function
    Public Shared Function ProteccionExistente() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function
    Public Shared Function RiesgoResidual() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function
    ''' <summary>
    ''' CInt rounds half to even before the lookup, so 2.5 queries level 2 and 3.5 queries level 4.
    ''' Callers that pass averages therefore land on the nearest protection level.
    ''' </summary>
    Public Shared Function ObtenerDescripcionProteccion(ByVal proteccionExistente As Double, ByVal IdEmpresa As Integer) As String
        Dim daoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
        Dim dsProteccionRiesgo As DsProteccionRiesgo = daoProteccionExistenteRiesgoResidual.ConsultarDatosDeProteccion(IdEmpresa, CInt(proteccionExistente))
        Return dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).descripcionPE
    End Function
    ''' <summary>
    ''' Takes an Object so a raw field value can be passed. CInt converts it the same way as above,
    ''' and the residual-risk text is read from the same lookup row as the protection text.
    ''' </summary>
    Public Shared Function ObtenerDescripcionRiesgoResidual(ByVal proteccionExistente As Object, ByVal IdEmpresa As Integer) As String
        Dim daoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
        Dim dsProteccionRiesgo As DsProteccionRiesgo = daoProteccionExistenteRiesgoResidual.ConsultarDatosDeProteccion(IdEmpresa, CInt(proteccionExistente))
        Return dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).descripcionRR
    End Function
    Public Shared Function ObtenerValorProteccion(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer) As String
        Dim iDaoEstudioAmenazaControl As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' Returns the numeric protection value for the study and category as text, without mapping
        ' it to a description.
        Dim valorProteccion As String = iDaoEstudioAmenazaControl.ObtenerValorProteccionCategoriaRiesgoArea(idEstudio, idCategoriaRiesgo).ToString()
        Return valorProteccion
    End Function
    ''' <summary>
    ''' Chains two lookups: the integer protection value for the study and category becomes the key
    ''' for the company's protection/risk table, and the first matching row's protection description
    ''' is returned.
    ''' </summary>
    Public Shared Function ObtenerProteccion(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer, ByVal IdEmpresa As Integer) As String
        Dim iDaoEstudioAmenazaControl As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim valorProteccion As Integer = iDaoEstudioAmenazaControl.ObtenerValorProteccionCategoriaRiesgoArea(idEstudio, idCategoriaRiesgo)
        Dim daoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
        Dim dsProteccionRiesgo As DsProteccionRiesgo = daoProteccionExistenteRiesgoResidual.ConsultarDatosDeProteccion(IdEmpresa, valorProteccion)
        Return dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).descripcionPE

    End Function

    ''' <summary>
    ''' Uses the same chain as ObtenerProteccion but returns the residual-risk description of the
    ''' matched row.
    ''' </summary>
    Public Shared Function ObtenerRiesgoResidual(ByVal idEstudio As Integer, ByVal idCategoriaRiesgo As Integer, ByVal IdEmpresa As Integer) As String
        Dim iDaoEstudioAmenazaControl As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim valorProteccion As Integer = iDaoEstudioAmenazaControl.ObtenerValorProteccionCategoriaRiesgoArea(idEstudio, idCategoriaRiesgo)
        Dim daoProteccionExistenteRiesgoResidual As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
        Dim dsProteccionRiesgo As DsProteccionRiesgo = daoProteccionExistenteRiesgoResidual.ConsultarDatosDeProteccion(IdEmpresa, valorProteccion)
        Return dsProteccionRiesgo.TblProtExistenteRiesgoResidual(0).descripcionRR
    End Function


#End Region

#End Region

#Region "Cargar Datos"
    Private Sub ReporteResumenPEyRRAreasAgrupadasPorCategorias_NeedDataSource(ByVal sender As Object, ByVal e As EventArgs) Handles Me.NeedDataSource
        Dim entidadDao As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)

        ' Data is set on the processing instance passed as sender, not on the definition, so the
        ' definition keeps DataSource Nothing for later renders.
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)

        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        Dim dtGeneral As New DataTable("Table")
        ' Merge copies the first table of the returned DataSet into a table named Table. That name
        ' must match the DataMember set next, or the report would bind to no rows.
        dtGeneral.Merge(entidadDao.ReporteResumenPEyRRAreasAgrupadasPorCategorias(IdEstudio).Tables(0))

        processingReport.DataMember = "Table"
        processingReport.DataSource = dtGeneral

        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        ' The logo comes from the first row of the company data, loaded with the IdEmpresa set
        ' before rendering.
        picLogo.Value = dsEmpresa.tblEmpresa(0).logo

    End Sub
#End Region

    ''' <summary>
    ''' Surrounds the localized word with spaces so it can be concatenated between two values, such
    ''' as a current and a total count, without extra spacing in the expression.
    ''' </summary>
    Public Shared Function de() As String
        Return " " & My.Resources.Idioma.de & " "
    End Function

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String

        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New DaoEmpresa

        Dim resultado As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)

        ' Builds the licence line from a fixed prefix, the localized licence word and the
        ' nombreEmpresa column of the first row returned for the company. An empty result throws
        ' on Rows(0).
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & resultado.Tables(0).Rows(0)("nombreEmpresa")

    End Function

End Class
