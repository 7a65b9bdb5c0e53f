Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatosImpl
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos


Partial Public Class ReporteRelacionEscenariosAreasOrganizacionales
    Inherits Telerik.Reporting.Report

    'Se agregan los parámetros necesarios para la ejecución del reporte
    Sub New()
        MyBase.New()

        'Requerido por el designer
        InitializeComponent()

        'Se inicializa la fuente de datos en vacío
        Me.DataSource = Nothing

    End Sub

#Region "Identificador de la empresa"

    'Identificador de la empresa activa 
    Private _idEmpresa As Integer 'Int32

    'Propiedad que se utiliza para establecer el identificador de una empresa, este valor se establecen 
    'diferente a los demas. Se utiliza para los parámetros de los reportes. 

    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is set as well because the header and footer expressions
            ' read Parameters.IdEmpresa, not this field.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ' The key must match the parameter name declared in InitializeComponent.
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    'Se utiliza en el reporte para obtene el nombre de la empresa.
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        'Se utiliza para obtener el nombre de la empresa
        Dim daoConf As IConfiguracionEmpresa
        daoConf = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsDatosEmpresa As DsEmpresa
        dsDatosEmpresa = daoConf.CargarEmpresa(IdEmpresa)


        ' This assumes the company exists; an empty table raises an error instead of returning
        ' an empty name.
        Return dsDatosEmpresa.tblEmpresa(0).nombreEmpresa
    End Function

    ''' <summary>
    ''' Designer expressions call these by name, so they must stay Public Shared with these
    ''' names.
    ''' </summary>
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

    'Identificador del estudio activo 
    Private _idEstudio As Integer 'Int32

    'Propiedad que se utiliza para establecer el identificador de un estudio.
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal value As Integer)
            InicializarEstudio(value)
            _idEstudio = value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    'Se utiliza en el reporte para obtener el nombre de la estudio.
    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim daoEstudio As ISistemaGestionRiesgosEtapaUno
        daoEstudio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)


        Dim dsDatos As DsEstudio
        dsDatos = daoEstudio.CargarEstudio(IdEstudio)

        Return dsDatos.TblEstudio(0).nombreEstudio
    End Function

    'Retorna el título del reporte
    Public Shared Function ReporteMatrizRelacionEscenarioAreasOrganizacionales() As String
        Return My.Resources.Idioma.ReporteMatrizRelacionEscenarioAreasOrganizacionales
    End Function

    ''' <summary>
    ''' Rows come from the study set through IdEstudio, so that property must be set before
    ''' rendering. The designer groups these rows by idEscenario.
    ''' </summary>
    Private Sub ReporteRelacionEscenariosAreasOrganizacionales_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource

        'Se obtiene la base de datos
        Dim daoEscArea As IDaoEscenarioArea
        daoEscArea = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoEscenarioArea)

        ' The data goes on the processing instance passed as sender, so it applies to this
        ' rendering only.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim baseDatos As IDataBase
        baseDatos = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase)

        Dim dbDatos As New DataTable("Table")

        'Obtener los datos del reporte
        dbDatos.Merge(daoEscArea.ReporteRelacionEscenariosAreasOrganizacionales(IdEstudio).Tables(0))
        ' This must match the name given to the DataTable above, or the table will not be
        ' found.
        processingReport.DataMember = "Table"
        processingReport.DataSource = dbDatos

        'Se obtiene la empresa el logo
        Dim daoConf As IConfiguracionEmpresa
        daoConf = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsDatosEmpresa As DsEmpresa
        dsDatosEmpresa = daoConf.CargarEmpresa(Me.IdEmpresa)

        ' The logo comes from the first company row, so a missing company raises an error
        ' here.
        Me.picLogo.Value = dsDatosEmpresa.tblEmpresa(0).logo

    End Sub

    Public Shared Function de() As String
        ' The padding spaces keep the numbers apart, so page 3 of 5 prints "3", the text, then
        ' "5".
        Return " " & My.Resources.Idioma.de & " "
    End Function

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String

        Dim daoConf As IConfiguracionEmpresa
        daoConf = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)

        Dim daoEmpn As New Com.Alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa()
        Dim dsLicencia As DataSet = daoEmpn.LicenciaAdquirida(IdEmpresa)

        ' Only the first row of the licence result is used; no row raises an error.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dsLicencia.Tables(0).Rows(0)("nombreEmpresa")

    End Function

#End Region

End Class
