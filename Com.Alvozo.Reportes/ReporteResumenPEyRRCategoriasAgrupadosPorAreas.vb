' Builds a Telerik report that summarizes existing protection and residual risk for each risk
' category, grouped by area, for one study. Callers set IdEmpresa and IdEstudio, and each setter
' copies its value into the report parameter of the same name. When the engine raises
' NeedDataSource, the handler loads the summary rows for IdEstudio into a table named "Table" and
' binds it. The shared functions return the text for headings, labels and footers: localized
' resource strings, plus company, study and protection descriptions fetched through the service
' and data-access locators. Every lookup reads only row 0 of its result, so an empty result throws
' instead of yielding a blank.
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.ConfiguracionEstudio
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa

Partial Public Class ReporteResumenPEyRRCategoriasAgrupadosPorAreas
    Inherits Telerik.Reporting.Report

    Public Sub New()
        InitializeComponent()
        ' With no DataSource set here, the engine must raise NeedDataSource, and the handler below
        ' supplies the rows there on every rendering.
        Me.DataSource = Nothing

    End Sub
#Region "Propiedad IdEmpresa"
    Private _idEmpresa As Integer

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the backing field, and only this setter keeps
            ' the two equal; writing the parameter directly leaves IdEmpresa stale.
            inicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' The indexer looks the parameter up by name, so this string must match a parameter
        ' defined in the designer part of the class.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
#End Region
#Region "Funciones Nombre de Empresa Actual"
    ''' <summary>
    ''' With no As clause the return type is Object; the name comes from row 0 of tblEmpresa, so an
    ''' unknown company id throws.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        'Obtener el nombre de la empresa actual
        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresaActual As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)
        Return dsEmpresaActual.tblEmpresa.Item(0).nombreEmpresa

    End Function
#End Region
#Region "Funciones Encabezado y Pie de pagina"


#Region "Funcion Pagina"
    ''' <summary>
    ''' These plain resource getters resolve against the resource culture, by default the current UI
    ''' culture, so labels follow the user's language.
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
#End Region
#Region "Funcion Nombre llave Empresa"
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
#End Region
#Region "Funciones NombreEstudio Longitud"
    Public Shared Function NombreEstudio() As String

        Return My.Resources.Idioma.NombreEstudio

    End Function
    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto

    End Function
#End Region

#End Region
#Region "Propiedad Estudio"
    Private _idEstudio As Integer
 
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            ' Mirrors IdEmpresa: the "IdEstudio" parameter is set first, then the field that
            ' NeedDataSource reads.
            inicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub
#End Region

#Region "Funciones Nombre del Estudio Actual y Titulo del reporte"
    ''' <summary>
    ''' Same pattern as NombreEmpresaActual, but the study is loaded through the stage-one risk
    ''' management service and TblEstudio row 0 is read.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        'Obtener el nombre del estudio actual
        Dim sistemaGestionRiesgosEtapaUno As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudioActual As DsEstudio = sistemaGestionRiesgosEtapaUno.CargarEstudio(IdEstudio)

        Return dsEstudioActual.TblEstudio.Item(0).nombreEstudio

    End Function

    'titulo del Reporte
    Public Shared Function ReporteResumenProteccionExistenteYRiesgoResidualPorCategoriasRiesgoYArea() As String
        Return My.Resources.Idioma.ReporteResumenProteccionExistenteYRiesgoResidualPorCategoriasRiesgoYArea
    End Function

#End Region


#Region "Funciones mostrar Campos"

#Region "Funcion Categoria()"
    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categoria
    End Function
#End Region
#Region "Funcion PromedioArea()"
    Public Shared Function PromedioArea() As String
        Return My.Resources.Idioma.PromedioArea
    End Function
#End Region
#Region "Funcion ProteccionExistente()"
    Public Shared Function ProteccionExistente() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function
#End Region
#Region "Funcion RiesgoResidual()"
    Public Shared Function RiesgoResidual() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function
#End Region
#End Region

#Region "Funciones Obtener Descripcion de Proteccion Existente y Riesgo Residual"

#Region "Funcion Descripcion de Proteccion Existente"
    ''' <summary>
    ''' CInt rounds to nearest with ties to even, so a value of 2.5 queries id 2 and 3.5 queries id
    ''' 4; only the descriptionPE column differs from ObtenerDescripcionRiesgoResidual.
    ''' </summary>
    Public Shared Function ObtenerDescripcionProteccion(ByVal proteccionExistente As Double, ByVal IdEmpresa As Integer) As String
        Dim daoProteccion As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
        Dim protRiesgo As DsProteccionRiesgo = daoProteccion.ConsultarDatosDeProteccion(IdEmpresa, CInt(proteccionExistente))
        Return protRiesgo.TblProtExistenteRiesgoResidual.Item(0).descripcionPE
    End Function



#End Region

#Region "Funcion Descripcion de Riesgo Residual"
    ''' <summary>
    ''' Runs the same query as ObtenerDescripcionProteccion and returns descripcionRR from the same
    ''' row 0, so both descriptions share one protection id.
    ''' </summary>
    Public Shared Function ObtenerDescripcionRiesgoResidual(ByVal proteccionExistente As Double, ByVal IdEmpresa As Integer) As String
        Dim daoProteccion As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
        Dim protRiesgo As DsProteccionRiesgo = daoProteccion.ConsultarDatosDeProteccion(IdEmpresa, CInt(proteccionExistente))
        Return protRiesgo.TblProtExistenteRiesgoResidual.Item(0).descripcionRR
    End Function
#End Region

#End Region
#Region "Funcion ObtenerValorProteccion()"
    Public Shared Function ObtenerValorProteccion(ByVal idEstudio As Integer, ByVal idArea As Integer) As String
        Dim daoIdProteccion As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Returns the raw protection value for the study and area as text, with no description
        ' lookup.
        Return daoIdProteccion.ObtenerValorProteccionAreaCategoria(idEstudio, idArea).ToString()
    End Function
#End Region

#Region "Funcion ObtenerProteccion(): Utiliza el id de proteccion existente y riesgo residual para obtener la descripcion de proteccion existente"
    Public Shared Function ObtenerProteccion(ByVal idEstudio As Integer, ByVal idArea As Integer, ByVal IdEmpresa As Integer) As String
        Dim daoIdProteccion As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' The value for the study and area is passed straight on as the protection id, so these
        ' two queries are chained; ObtenerRiesgoResidual repeats both, so showing both
        ' descriptions costs four queries.
        Dim idProteccion As Integer = daoIdProteccion.ObtenerValorProteccionAreaCategoria(idEstudio, idArea)
        Dim daoProteccion As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
        Dim protRiesgo As DsProteccionRiesgo = daoProteccion.ConsultarDatosDeProteccion(IdEmpresa, idProteccion)
        Return protRiesgo.TblProtExistenteRiesgoResidual.Item(0).descripcionPE
    End Function

#End Region
#Region "Funcion ObtenerRiesgoResidual():Utiliza el id de proteccion existente y riesgo residual para obtener la descripcion del riesgo residual"
    Public Shared Function ObtenerRiesgoResidual(ByVal idEstudio As Integer, ByVal idArea As Integer, ByVal IdEmpresa As Integer) As String
        Dim daoIdProteccion As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)
        ' Identical to ObtenerProteccion up to the final column read, so both depend on the same
        ' id from ObtenerValorProteccionAreaCategoria.
        Dim idProteccion As Integer = daoIdProteccion.ObtenerValorProteccionAreaCategoria(idEstudio, idArea)
        Dim daoProteccion As IDaoProteccionExistenteRiesgoResidual = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual)
        Dim protRiesgo As DsProteccionRiesgo = daoProteccion.ConsultarDatosDeProteccion(IdEmpresa, idProteccion)
        Return protRiesgo.TblProtExistenteRiesgoResidual.Item(0).descripcionRR
    End Function

#End Region

    ''' <summary>
    ''' Supplies the data at render time; it reads the IdEstudio property, so that must be set
    ''' before rendering or the query runs with 0.
    ''' </summary>
    Private Sub ReporteResumenPEyRRCategoriasAgrupadosPorAreas_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource


        Dim daoReporte As IDaoEstudioAmenazaControl = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl)

        ' The sender is the processing instance for this rendering, and binding data to it leaves
        ' the report definition untouched.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim dataBase As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim tabla2 As New DataTable("Table")

        ' Merging into the empty table copies both the schema and the rows of the first table the
        ' DAO returns; any other tables in that DataSet are ignored.
        tabla2.Merge(daoReporte.ReporteResumenPEyRRCategoriasAgrupadosPorAreas(IdEstudio).Tables(0))


        ' DataMember must equal the name given to the table when it was created above, or the
        ' report finds no member to bind.
        processingReport.DataMember = "Table"
        processingReport.DataSource = tabla2


    End Sub
#Region "Funcion Licencia()"

    ''' <summary>
    ''' Builds the footer text from a fixed brand prefix, a comma, the localized license word and
    ''' the nombreEmpresa column of row 0 of the first table from LicenciaAdquirida.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String

        Dim configuracionEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New DaoEmpresa
        Dim dsLicencia As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)

        ' The & operator converts the Object cell to a string; if no license row exists, Rows(0)
        ' throws before any text is built.
        Return "ControlRisk®" & ", " & My.Resources.Idioma.Licencia & " " & dsLicencia.Tables.Item(0).Rows(0).Item("nombreEmpresa")

    End Function

#End Region

End Class
