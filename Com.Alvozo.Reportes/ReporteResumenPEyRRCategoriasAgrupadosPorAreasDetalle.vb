Imports System.Drawing
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos

''' <summary>
'''Reporte generado para obtener los datos de la atención de las amenazas a través de los controles de protección.
''' </summary>
Public Partial Class ReporteResumenPEyRRCategoriasAgrupadosPorAreasDetalle

    Inherits Telerik.Reporting.Report


    Public Sub New()
        InitializeComponent()

        ' Telerik raises NeedDataSource only while DataSource is unset, so this keeps the data
        ' load in the handler below.
        Me.DataSource = Nothing
    End Sub

#Region "Constantes"

    Private _idEmpresa As Int32
    ''' <summary>
    '''Obtiene o establece el identificador de la empresa.
    ''' </summary>
    Public Property IdEmpresa() As Int32
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Int32)
            ' The report parameter is written before the field because the layout expressions read
            ' Parameters.IdEmpresa, not this property.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
    ''' <summary>
    '''Inicializa el valor por defecto del identificador de la empresa.
    ''' </summary>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Int32)
        ' The key must match the parameter name declared in InitializeComponent, or the lookup
        ' fails.
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    ''' <summary>
    '''Obtiene el nombre de la empresa actual.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        ' Layout expressions call these shared functions by name, for example
        ' "=NombreEmpresaActual(Parameters.IdEmpresa)", so renaming one or changing its parameters
        ' breaks that expression.
        Dim ConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim ds As DsEmpresa = ConfiguracionEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first row is read; a company with no row throws here and the header cannot
        ' render.
        Return ds.tblEmpresa(0).nombreEmpresa
    End Function
    ''' <summary>
    '''Obtiene el texto pagina
    ''' </summary>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    ''' <summary>
    '''Obtiene el nombre de la empresa 
    ''' </summary>
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    ''' <summary>
    '''Obtiene el texto Estudio.
    ''' </summary>
    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function
    ''' <summary>
    '''Obtiene el nombre del estudío completo
    ''' </summary>
    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function

    Private _idEstudio As Int32
    ''' <summary>
    '''Obtiene o establece el identificador del Estudio.
    ''' </summary>
    Public Property IdEstudio() As Int32
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Int32)
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property
    ''' <summary>
    '''Obtiene el nombre del Estudío actual.
    ''' </summary>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim ds As DsEstudio
        Dim svr = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno), ISistemaGestionRiesgosEtapaUno)
        ds = svr.CargarEstudio(IdEstudio)
        ' As with the company, a study with no row throws rather than returning an empty name.
        Return ds.TblEstudio(0).nombreEstudio
    End Function
    ''' <summary>
    '''Inicializa el valor por defecto del identificador del Estudio.
    ''' </summary>
    Protected Sub InicializarEstudio(ByVal IdEstudio As Int32)
        ReportParameters("IdEstudio").Value = IdEstudio
    End Sub
    ''' <summary>
    '''Obtiene el título del reporte.
    ''' </summary>
    Public Shared Function ReporteResumenProteccionExistenteYRiesgoResidualPorCategoriasRiesgoYAreaDetalle() As String
        Return My.Resources.Idioma.ReporteResumenProteccionExistenteYRiesgoResidualPorCategoriasRiesgoYAreaDetalle
    End Function

    ''' <summary>
    '''Obtiene el texto Categoria.
    ''' </summary>
    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.Categoria
    End Function

    ''' <summary>
    '''Obtiene el texto de Area.
    ''' </summary>
    Public Shared Function Area() As String
        Return My.Resources.Idioma.Area
    End Function

    ''' <summary>
    '''Obtiene el texto de Escenario
    ''' </summary>
    Public Shared Function Escenario() As String
        Return My.Resources.Idioma.Escenario
    End Function


    ''' <summary>
    '''Obtiene el texto Amenaza
    ''' </summary>
    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenaza
    End Function

    ''' <summary>
    '''Obtiene el texto PromedioCategoria
    ''' </summary>
    Public Shared Function PromedioCategoria() As String
        Return My.Resources.Idioma.PromedioCategoria
    End Function

    ''' <summary>
    '''Obtiene el texto Proteccion Existente
    ''' </summary>
    Public Shared Function ProteccionExistente() As String
        Return My.Resources.Idioma.ProteccionExistente
    End Function

    ''' <summary>
    '''Obtiene el texto Riesgo Residual
    ''' </summary>
    Public Shared Function RiesgoResidual() As String
        Return My.Resources.Idioma.RiesgoResidual
    End Function
    ''' <summary>
    '''Obtener el identificador del valor de protección dado un identificador de estudio, un identificador de área, un identificador de Categoriad de Riesgo y un identificador de escenario.
    ''' </summary>
    Public Shared Function ObtenerValorProteccion(ByVal idEstudio As Integer, ByVal idArea As Integer, ByVal IdCategoriaRiesgo As Integer, ByVal idEscenaio As Integer) As String

        Dim Servicio = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim baseDatos = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Return Servicio.ObtenerValorProteccionCategoriaRiesgoArea(idEstudio, idArea, IdCategoriaRiesgo, idEscenaio).ToString

    End Function

    ''' <summary>
    '''Obtener la proteccion existente dado un identificador de estudio, un identificador de área, un identificador de Categoria y un identificador de escenario.
    ''' </summary>
    Public Shared Function ObtenerProteccion(ByVal idEstudio As Int32, ByVal idArea As Int32, ByVal IdEmpresa As Int32, ByVal IdCategoriaRiesgo As Int32, ByVal idEscenario As Int32) As String
        Dim ValorProteccion As Integer
        Dim Servicio = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim baseDatos = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ' The protection value for the category, area and scenario is the key used to look up the
        ' company's protection row below.
        ValorProteccion = Servicio.ObtenerValorProteccionCategoriaRiesgoArea(idEstudio, idArea, IdCategoriaRiesgo, idEscenario)
        Dim ProteccionConsultada As IDaoProteccionExistenteRiesgoResidual = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), IDaoProteccionExistenteRiesgoResidual)
        Dim datosProteccionConsultada As DsProteccionRiesgo = ProteccionConsultada.ConsultarDatosDeProteccion(IdEmpresa, ValorProteccion)

        ' ObtenerRiesgoResidual repeats the same two lookups, so each category footer queries the
        ' data layer twice for the same row and shows different columns of it.
        Return datosProteccionConsultada.TblProtExistenteRiesgoResidual(0).descripcionPE

    End Function


    ''' <summary>
    '''Obtener el Riesgo Residual dado un identificador de estudio, un identificador de área, un identificador de Categoria y un identificador de escenario.
    ''' </summary>
    Public Shared Function ObtenerRiesgoResidual(ByVal idEstudio As Integer, ByVal idArea As Integer, ByVal IdEmpresa As Integer, ByVal IdCategoriaRiesgo As Integer, ByVal idEscenario As Integer) As String

        Dim ValorProteccion As Integer
        Dim Servicio = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        Dim baseDatos = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        ValorProteccion = Servicio.ObtenerValorProteccionCategoriaRiesgoArea(idEstudio, idArea, IdCategoriaRiesgo, idEscenario)
        Dim ProteccionConsultada As IDaoProteccionExistenteRiesgoResidual = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoProteccionExistenteRiesgoResidual), IDaoProteccionExistenteRiesgoResidual)
        Dim datosProteccionConsultada As DsProteccionRiesgo = ProteccionConsultada.ConsultarDatosDeProteccion(IdEmpresa, ValorProteccion)

        ' An empty result throws here, as in ObtenerProteccion.
        Return datosProteccionConsultada.TblProtExistenteRiesgoResidual(0).descripcionRR

    End Function

#End Region

#Region "Eventos"

    ''' <summary>
    '''Obtiene el DataSource del reporte ReporteResumenPEyRRCategoriasAgrupadosPorAreasDetalle.
    ''' </summary>
    Private Sub ReporteResumenPEyRRCategoriasAgrupadosPorAreasDetalle_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.NeedDataSource

        Dim Servicio = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaControl), IDaoEstudioAmenazaControl)
        ' The data is assigned to the processing instance passed as sender, which is the one being
        ' rendered, not to this definition object.
        Dim processingReport As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
        Dim baseDatos = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)

        Dim tbl As DataTable = New DataTable("Table")
        ' This reads the IdEstudio property, not the report parameter, so the property must be set
        ' before rendering; setting only the parameter leaves the study at 0. Only the first table
        ' of the result is used.
        tbl.Merge(Servicio.ReporteResumenPEyRRCategoriasAgrupadosPorAreasDetalle(IdEstudio).Tables(0))

        ' DataMember must equal the table name given to the DataTable above.
        processingReport.DataMember = "Table"
        processingReport.DataSource = tbl

    End Sub

#End Region

#Region "Funciones/Procedimientos"

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim cfgEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim DaoEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim datosLicencia As DataSet = DaoEmpresa.LicenciaAdquirida(IdEmpresa)
        ' The footer text is the product name, the localized licence label and the nombreEmpresa
        ' column of the first licence row; with no licence row this throws.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & datosLicencia.Tables(0).Rows(0)("nombreEmpresa")
    End Function
#End Region


End Class
