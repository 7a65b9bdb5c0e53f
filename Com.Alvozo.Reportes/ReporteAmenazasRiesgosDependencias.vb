Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatosImpl

Partial Public Class ReporteAmenazasRiesgosDependencias

    ''' <summary>
    ''' Leaving DataSource empty makes Telerik raise NeedDataSource when the report is processed, so
    ''' the data is loaded per run with the current IdEmpresa and IdEstudio.
    ''' </summary>
    Sub New()

        ' This call is required by the Telerik Reporting Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.DataSource = Nothing

    End Sub
    ''' <summary>
    ''' Representa el identificador de la empresa. Da valor a un parametro del reporte
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' Copies the value into the "IdEmpresa" report parameter, which the header and footer
            ' expressions read through Parameters.IdEmpresa.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
    ''' <summary>
    ''' Inicializacion del parametro IdEmpresa del reporte
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    ''' <summary>
    ''' Carga el nombre de la empresa por medio del método CargarEmpresa()
    ''' </summary>
    ''' <param name="IdEmpresa">Identificador de la empresa</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim _config As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As DsEmpresa = _config.CargarEmpresa(IdEmpresa)

        ' The company must exist; an empty table raises an error here instead of returning a name.
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Function
    ''' <summary>
    ''' Retorna la palabra Página, dependiendo del lenguaje que ha escogido el usuario
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Pagina() As String
        ' Report expressions call these Public Shared functions by name, for example "=Pagina()",
        ' so renaming one breaks its expression.
        Return My.Resources.Idioma.Pagina
    End Function
    ''' <summary>
    ''' Retorna el nombre de la empresa
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    ''' <summary>
    ''' Retorna la palabra Estudio, dependiendo del lenguaje que ha escogido el usuario
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function
    ''' <summary>
    ''' Retorna la palabra Estudio, dependiendo del lenguaje que ha escogido el usuario
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function
    ''' <summary>
    ''' Representa el identificador del estudio. Da valor a un parametro del reporte
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks></remarks>
   Private _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            ' Copies the value into the "IdEstudio" report parameter, which the header reads
            ' through Parameters.IdEstudio.
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property
    ''' <summary>
    ''' Inicializacion del parametro IdEstudio del reporte
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub
    ''' <summary>
    ''' Carga el nombre del estudio por medio del método CargarEstudio()
    ''' </summary>
    ''' <param name="IdEstudio">Identificador del estudio</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim _estudio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim dsEstudio As DsEstudio = _estudio.CargarEstudio(IdEstudio)

        ' The study must exist; an empty table raises an error here.
        Return dsEstudio.TblEstudio(0).nombreEstudio

    End Function
    ''' <summary>
    ''' Muestra el titulo de la cabecera
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ReporteAmenazasRiesgosDependencias() As String
        ' The title box calls this function by name from its expression.
        Return My.Resources.Idioma.ReporteAmenazasRiesgosDependencias
    End Function
    ''' <summary>
    ''' Llena la tabla (Reporte) que muestra las áreas, categorias de riesgo, amenazas, riesgos y dependencias
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub ReporteAmenazasRiesgosDependencias_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim _impl As IDaoEstudioAmenazaArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEstudioAmenazaArea)
        Dim _conf As IConfiguracionEmpresa
        Dim dsEmpresa As DsEmpresa

        ' The sender is the processing instance of this run, so its data source is set here rather
        ' than on the report definition.
        Dim report As Telerik.Reporting.Processing.Report = CType(sender, Telerik.Reporting.Processing.Report)
        Dim db As IDataBase = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        ' The table name and DataMember must match, and only the first table of the returned set
        ' is copied into it.
        Dim dTable = New DataTable("Table")
        dTable.Merge(_impl.ReporteAmenazasRiesgosDependencias(IdEstudio).Tables(0))
        report.DataMember = "Table"
        report.DataSource = dTable

        _conf = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        ' The logo is loaded from the company set in IdEmpresa, so that property must be assigned
        ' before the report runs.
        dsEmpresa = _conf.CargarEmpresa(IdEmpresa)
        picLogo.Value = dsEmpresa.tblEmpresa(0).logo
    End Sub
    ''' <summary>
    ''' Retorna la palabra de, que será pintada en la parte inferior del reporte
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function de() As String
        ' Pads the word on both sides so the footer reads like "3 de 10" instead of running the
        ' numbers into the word.
        Return " " & My.Resources.Idioma.de & " "
    End Function
    ''' <summary>
    ''' Retorna la palabra Área, dependiendo del lenguaje que ha escogido el usuario
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Area() As String
        Return My.Resources.Idioma.Area
    End Function
    ''' <summary>
    ''' Retorna la palabra Amenaza, dependiendo del lenguaje que ha escogido el usuario
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenaza
    End Function
    ''' <summary>
    ''' Retorna la palabra Categoría, dependiendo del lenguaje que ha escogido el usuario
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.CategoriaRiesgo
    End Function
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim _config As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim _cls As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim _ds As DataSet

        _ds = _cls.LicenciaAdquirida(IdEmpresa)
        ' Reads nombreEmpresa from the first row of the license result, so at least one row is
        ' required.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & _ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
