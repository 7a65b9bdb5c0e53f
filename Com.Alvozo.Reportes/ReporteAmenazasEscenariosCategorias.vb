Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Telerik.Reporting.Processing
Imports System.Xml.Serialization
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos

Partial Public Class ReporteAmenazasEscenariosCategorias
    Inherits Telerik.Reporting.Report

    ''' <summary> Constructor por default del reporte </summary>
    Public Sub New()
        InitializeComponent()
        ' Telerik raises NeedDataSource only while the report has no data source, so this must
        ' stay Nothing for the handler below to run.
        Me.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Binds the data to the processing instance passed as sender, not to the report definition, so
    ''' the definition keeps a null data source on every render.
    ''' </summary>
    Private Sub ReporteAmenazasEscenariosCategorias_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        Dim dao As IDaoEscenarioCategoria = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioCategoria)

        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim tabla As New DataTable("Table")
        ' Reads the IdEstudio property, not Parameters.IdEstudio. Only the property setter keeps
        ' the two equal. A parameter changed directly leaves the query on the old study, or on 0
        ' if the property was never set. Only the first table of the returned DataSet is used.
        tabla.Merge(dao.ReporteAmenazasEscenarioCategoriaRiesgo(IdEstudio).Tables(0))

        ' Must match the name given to tabla above, or the report finds no rows.
        processingReport.DataMember = "Table"
        processingReport.DataSource = tabla

        Dim config As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresaSeleccionada As LogicaNegocio.DsEmpresa
        dsEmpresaSeleccionada = config.CargarEmpresa(IdEmpresa)

        ' Takes the logo from the first company row, so it needs CargarEmpresa to return at least
        ' one row for IdEmpresa.
        picLogo.Value = dsEmpresaSeleccionada.tblEmpresa(0).logo

    End Sub


    ''' <summary> 
    ''' Propiedad que posee el ID DE LA EMPRESA SELECCIONADA a través del cuadro de diálogo inicial del reporte
    ''' </summary>
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is updated before the field. Header and footer expressions such
            ' as Licencia(Parameters.IdEmpresa) read the parameter, while NeedDataSource reads
            ' this property.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    ''' <summary> 
    ''' Funcion que inicializa el parámetro IdEmpresa del reporte
    ''' </summary>
    ''' <param name="IdEmpresa"> Id de la Empresa </param>
    ''' <remarks> Es útil para poder solicitar los datos adicionales de la empresa 
    ''' (Ejem:NombreEmpresa,NombreReporte, etc) contenidos en la tabla configEmpresa </remarks>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' The name must match the parameter declared in InitializeComponent.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Funciòn que obtiene el nombre de la EMPRESA actualmente seleccionada
    ''' </summary>
    ''' <param name="IdEmpresa">Identificador de la Empresa</param>
    ''' <returns type="Object"> Nombre de la Empresa de la BD </returns>
    ''' <remarks> Obtiene el nombre de la empresa de la BD </remarks>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer) As Object
        ' Called from a header expression, so each render loads the company again. It needs at
        ' least one row in tblEmpresa.
        Dim configEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmp As LogicaNegocio.DsEmpresa = configEmpresa.CargarEmpresa(IdEmpresa)
        Return dsEmp.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' Funcion que devuelve la palabra "Pagina" para ser impresa en el cuadro de texto correspondiente en el reporte.
    ''' </summary>
    ''' <returns>"Pagina"</returns>    
    ''' <remarks> Si se requiere su uso en el encabezado o porta-pie del reporte
    ''' Se debe asegurar que la nueva fuente que se cargue sea del tipo Arial ó Verdana </remarks>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    ''' <summary>
    ''' Funciùn que obtiene el NOMBRE DE LA EMPRESA (ControlRisk) a través de los recursos del Reporte.
    ''' </summary>
    ''' <returns type="String"> Nombre de la empresa especificado en cada archivo .resx (Nombre Corto)</returns>
    ''' <remarks>Obtiene el nombre de la empresa controlRisk a través de los recursos del sistema para el 
    ''' establecimiento de multiples lenguajes</remarks>
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    ''' <summary>
    ''' Función que obtiene la palabra NOMBRE DEL ESTUDIO
    ''' </summary>
    ''' <returns type="String">Recurso Idioma.NombreEstudio</returns>
    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function

    ''' <summary> 
    ''' Funciòn que obtiene el NOMBRE DEL ESTUDIO (De acuerdo al idioma seleccionado) 
    ''' </summary>
    ''' <returns type="String"> Recurso Idioma.NombreEstudioCompleto </returns>
    ''' <remarks> Utiliza los recursos del reporte </remarks>
    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function

    ''' <summary> 
    ''' Propiedad que posee el ID DEL ESTUDIO SELECCIONADO a través del cuadro de diálogo inicial del reporte
    ''' </summary>
    Private _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    ''' <summary> 
    ''' Funcion que inicializa el parámetro IdEstudio del reporte
    ''' </summary>
    ''' <param name="IdEstudio"> Id del Estudio </param>
    ''' <remarks> Es útil para poder solicitar los datos adicionales del estudio 
    ''' (Ejem:NombreReporte, NombreEmpresaActualEstudio, etc) contenidos en la tabla DatosGeneralesEstudio </remarks>
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        ' The name must match the parameter declared in InitializeComponent.
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary> 
    ''' Funciòn que obtiene el nombre del ESTUDIO SELECCIONADO a traves del IdEstudio 
    ''' </summary>
    ''' <param name="IdEstudio"> Identificador del Estudio </param>
    ''' <returns type="Object"> Nombre del Estudio de la BD </returns>
    ''' <remarks> Obtiene el nombre del estudio de la BD </remarks>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer) As Object
        Dim dsEstudio As LogicaNegocio.DsEstudio
        Dim sistema As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        dsEstudio = sistema.CargarEstudio(IdEstudio)
        ' Needs at least one row in TblEstudio for IdEstudio.
        Return dsEstudio.TblEstudio(0).nombreEstudio
    End Function
    ''' <summary> 
    ''' Funciòn que devuelve el NOMBRE DEL REPORTE 
    ''' </summary>
    ''' <returns type="String"> Recurso Idioma.ReporteAmenazasEscenariosCategorias</returns>
    ''' <remarks> Utiliza los recursos del reporte </remarks>
    Public Shared Function ReporteAmenazasEscenariosCategorias() As String
        ' Has the same name as the class, and the title expression calls it by that name, so both
        ' must be renamed together.
        Return My.Resources.Idioma.ReporteAmenazasEscenariosCategorias
    End Function


    ''' <summary> 
    ''' Funciòn que devuelve la palabra "de" desde el Resource - Idioma
    ''' </summary>
    ''' <returns type="String">Recurso Idioma.de </returns>
    ''' <remarks> Útil para la traduccion completa del reporte </remarks>
    Public Shared Function de() As String
        ' Pads with a space on each side because it sits between PageNumber and PageCount in the
        ' footer. Pagina() adds no space, so any gap before the page number must come from the
        ' resource text.
        Return " " & My.Resources.Idioma.de & " "
    End Function

    ''' <summary> 
    ''' Funcion que obtiene la palabra AMENAZA 
    ''' </summary>
    ''' <returns type="String"> Recurso Idioma.Amenaza </returns>
    ''' <remarks> Util para la traducción de los resources del reporte </remarks>
    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenaza
    End Function

    ''' <summary> 
    ''' Funcion que obtiene la palabra CATEGORIA DE RIESGO
    ''' </summary>
    ''' <returns type="String"> Recurso Idioma.CategoriaRiesgo </returns>
    ''' <remarks> Util para la traducción de los resources del reporte </remarks>
    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.CategoriaRiesgo
    End Function

    ''' <summary> 
    ''' Funcion que obtiene la palabra Escenario
    ''' </summary>
    ''' <returns type="String"> Recurso Idioma.Escenario </returns>
    ''' <remarks> Util para la traducción de los resources del reporte </remarks>
    Public Shared Function Escenario() As String
        Return My.Resources.Idioma.Escenario
    End Function


    ''' <summary> 
    ''' Funcion que obtiene la Leyeda de las licencias de privilegios del reporte 
    ''' </summary>
    ''' <param name="IdEmpresa">Identificador de la Empresa</param>
    ''' <returns type="String"> (Nombre de la empresa controlRisk) + nombreEmpresa de la BD
    ''' </returns>
    ''' <remarks> obtiene el nombre de la empresa dentro de la cadena X, y lo concatena con el nombre de la empresa 
    ''' obtenido de la base de datos </remarks>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmp As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim dsEmp As System.Data.DataSet = daoEmp.LicenciaAdquirida(IdEmpresa)
        ' Takes nombreEmpresa from the first row of the first table, so LicenciaAdquirida must
        ' return at least one row for IdEmpresa.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dsEmp.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
