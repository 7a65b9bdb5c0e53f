Imports System.Data.SqlClient
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos

Partial Public Class ReporteAmenazasPosiblesRiesgoCritico

    Dim _idEmpresa As Integer
    Dim _idEstudio As Integer

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()
        ' Required for telerik reports.
        InitializeComponent()
        ' Leave DataSource empty so Telerik raises NeedDataSource on each render; the data is
        ' loaded there.
        Me.DataSource = Nothing
    End Sub

    ''' <summary>
    ''' Id de la empresa
    ''' </summary>
    ''' <value>Id de la empreasa</value>
    ''' <returns>Valor entero</returns>
    Public Property IdEmpresa As System.Int32
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As System.Int32)
            ' The parameter is set first because the header and footer expressions read
            ' Parameters.IdEmpresa, not this field.
            Me.InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    ''' <summary>
    ''' Inicializa el valor del parametro de la empresa en el reporte
    ''' </summary>
    ''' <param name="IdEmpresa"></param>
    ''' <remarks>Como se pasa IdEmpresa se pierde el estudio que tenia seleccionado porq se resetea al estudio de la empreza default</remarks>
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Int32)
        ' Inicalizar el valor del parametro con el nuevo valor
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    ''' <summary>
    ''' Obtiene el nombre de la empresa actual
    ''' </summary>
    ''' <param name="IdEmpresa"></param>
    ''' <returns>Nombre de la empresa</returns>
    ''' <remarks>Esta funcion se puede llamar para obtener el nombre de la empresa
    ''' del usuario que genera el reporte
    ''' </remarks>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Int32)
        Dim Manejadorconfiguracion As Configuracion.IConfiguracionEmpresa
        Dim Datos As DsEmpresa
        Dim NombreEmpresa As String
        'Obtenemos nombre de la empresa actual
        Manejadorconfiguracion = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Datos = Manejadorconfiguracion.CargarEmpresa(IdEmpresa)
        ' Assumes the company exists; an empty result throws instead of printing a blank name.
        NombreEmpresa = Datos.tblEmpresa(0).nombreEmpresa

        Return NombreEmpresa
    End Function

    ''' <summary>
    ''' Devuelve la traduccion de la palabra "Pagina"
    ''' </summary>
    ''' <returns>Cadena con la traduccion</returns>
    ''' <remarks>Esta funcion se puede llamar para obtener la traduccion de "Pagina"</remarks>
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    ''' <summary>
    ''' Traduccion de palabra Empresa
    ''' </summary>
    ''' <returns>Cadena con valor traducido</returns>
    ''' <remarks>Esta funcion se puede llamar para obtener la traduccion de "NombreEmpresaShort"</remarks>
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function

    ''' <summary>
    ''' Traduccion de palabra Estudio
    ''' </summary>
    ''' <returns>Cadena con palabra traducida</returns>
    ''' <remarks>Esta funcion se puede llamar para obtener la traducion de "NombreEstudio"</remarks>
    Public Shared Function NombreEstudio() As String
        Return My.Resources.Idioma.NombreEstudio
    End Function

    ''' <summary>
    ''' Traduccion de palabra Estudio+:
    ''' </summary>
    ''' <returns>Palabra traducida</returns>
    ''' <remarks>Esta funcion se puede llamar para obtener la traduccion de "Nombre del estudio"  +":"</remarks>
    Public Shared Function NombreEstudioCompleto() As String
        Return My.Resources.Idioma.NombreEstudioCompleto
    End Function

    ''' <summary>
    ''' Id del Estudio
    ''' </summary>
    ''' <value>Id del estudio</value>
    ''' <returns>Valor entero</returns>
    Public Property IdEstudio As System.Int32
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As System.Int32)
            ' The header expression reads Parameters.IdEstudio, while NeedDataSource reads this
            ' property, so both must be set through here to stay in step.
            Me.InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property
    ''' <summary>
    ''' Inicializa el valor del parametro de Estudio en el reporte
    ''' </summary>
    ''' <param name="IdEstudio"> hace referencia al Id del estudio en sesion</param>
    Protected Sub InicializarEstudio(ByVal IdEstudio As Int32)
        ' Inicalizar el valor del parametro con el nuevo valor
        ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    ''' <summary>
    ''' Obtiene el nombre del estudio actual
    ''' </summary>
    ''' <param name="IdEstudio"></param>
    ''' <returns>Nombre del estudio</returns>
    ''' <remarks>Esta funcion se puede llamar para obtener el nombre del estudio
    ''' del usuario que genera el reporte
    ''' </remarks>
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Int32)

        Dim ManejadorConfiguracionEstudioEtapaUno As SistemaGestionRiesgos.ISistemaGestionRiesgosEtapaUno
        Dim datosConfiguracion As DsEstudio
        Dim NombreEstudio As String

        ManejadorConfiguracionEstudioEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        datosConfiguracion = ManejadorConfiguracionEstudioEtapaUno.CargarEstudio(IdEstudio)
        ' Assumes the study exists; an empty result throws.
        NombreEstudio = datosConfiguracion.TblEstudio(0).nombreEstudio

        Return NombreEstudio
    End Function


    ''' <summary>
    ''' Report textbox expressions call these functions by name, and Telerik requires them to be
    ''' Public Shared. Renaming or changing their signature breaks the report when it renders, not
    ''' when it compiles.
    ''' </summary>
    Public Shared Function ReporteAmenazasPosiblesPorRiesgoCritico() As String
        Return My.Resources.Idioma.ReporteAmenazasPosiblesPorRiesgoCritico
    End Function
    Public Shared Function Categoria() As String
        Return My.Resources.Idioma.CategoriaRiesgo
    End Function

    Public Shared Function Amenaza() As String
        Return My.Resources.Idioma.Amenaza
    End Function

    ''' <summary>
    ''' The designer appends "?" to this label. The Si and No labels sit beside blank lines for
    ''' marking by hand.
    ''' </summary>
    Public Shared Function Aplicable() As String
        Return My.Resources.Idioma.Aplicable
    End Function

    Public Shared Function Si() As String
        Return My.Resources.Idioma.Si
    End Function

    Public Shared Function No() As String
        Return My.Resources.Idioma.No
    End Function
    Private Sub ReporteAmenazasPosiblesRiesgoCritico_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        ' The study is read from the IdEstudio property, so setting only the report parameter does
        ' not change which rows load.
        Dim daoEstudioAmenaza As AccesoDatos.SistemaGestionRiesgos.IDaoEstudioAmenaza = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAmenaza)

        ' Data is bound to this processing instance, so each render gets its own table. The
        ' definition's DataSource stays Nothing, so the event fires again next time.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)

        'Obtener tabla de BD
        Dim db As AccesoDatos.IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)
        ' DataMember below must match this table name.
        Dim dt As New DataTable("Table")

        'Obtener tabla de la consulta
        dt.Merge(daoEstudioAmenaza.ReporteAmenazasPorRiesgoCritico(Me.IdEstudio).Tables(0))

        ' Rows are grouped by idCategoriaRiesgo in Group1, so the query must return that column.
        processingReport.DataMember = "Table"
        processingReport.DataSource = dt

    End Sub

    ''' <summary>
    ''' Obtiene la lincencia adquirida por el usuario
    ''' </summary>
    ''' <param name="IdEmpresa"></param>
    ''' <returns>Lincencia</returns>
    Public Shared Function Licencia(ByVal IdEmpresa As Int32) As String

        Dim Manejadorconfiguracion As Configuracion.IConfiguracionEmpresa
        Dim ManejadorAccesoDatoConfiguracion As AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim Datos As DataSet

        'Obtenemos nombre de la empresa actual
        Manejadorconfiguracion = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        'Creamos nuestro objeto acceso datos para hacer las consultas
        ManejadorAccesoDatoConfiguracion = New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        'Obtenemos un DataSet con la empresa actual
        Datos = ManejadorAccesoDatoConfiguracion.LicenciaAdquirida(IdEmpresa)

        ' Throws if the licence query returns no rows.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & Datos.Tables(0).Rows(0)("nombreEmpresa")

    End Function

End Class
