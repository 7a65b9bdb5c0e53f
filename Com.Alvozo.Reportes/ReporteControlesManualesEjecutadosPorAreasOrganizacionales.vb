' Builds a Telerik report of manual controls executed by organizational areas for one study, along
' with shared helpers that return localized captions and company, study and license names. Setting
' IdEmpresa or IdEstudio writes the value into the report parameter of the same name and also
' keeps it in a private field. When the report is processed, the NeedDataSource handler reads
' IdEstudio, fetches rows through the data-access locator and binds them to the processing
' instance. IdEstudio must therefore be set before rendering, or the query runs with the field's
' default of zero.
Imports Com.Alvozo.AccesoDatos.SistemaGestionRiesgos
Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.LogicaNegocio.SistemaGestionRiesgos
Imports Com.Alvozo.AccesoDatos

Partial Public Class ReporteControlesManualesEjecutadosPorAreasOrganizacionales
    Inherits Telerik.Reporting.Report

    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Leaves the definition unbound, so the data arrives only through the NeedDataSource
        ' handler.
        Me.DataSource = Nothing
        ' Sets the field directly rather than through the property, so the IdEmpresa report
        ' parameter is not written here.
        _idEmpresa = 5
    End Sub

    '**************************************PARAMETROS DE LA EMPRESA*****************************************
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal Value As Integer)
            ' Pushes the value into the report parameter before storing it, which keeps the
            ' parameter and the field in step whenever the property is used.
            InicializarEmpresa(Value)
            _idEmpresa = Value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim servicio As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim objDsEmpresa As DsEmpresa = servicio.CargarEmpresa(IdEmpresa)
        ' Reads the first row of tblEmpresa, so the loaded dataset must contain at least one
        ' company row. The function has no declared return type, so it returns Object.
        Return objDsEmpresa.tblEmpresa(0).nombreEmpresa
    End Function
    '*****************************************TEXTOS**********************************
    Public Shared Function Pagina() As String
        ' These shared functions each return one localized string from the Idioma resources, using
        ' the current UI culture.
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

    '**************************************PARAMETROS DEL ESTUDIO*****************************************
    Private _idEstudio As Integer
    Public Property IdEstudio() As Integer
        Get
            Return _idEstudio
        End Get
        Set(ByVal Value As Integer)
            ' Updates the IdEstudio report parameter first and then the field that NeedDataSource
            ' reads.
            InicializarEstudio(Value)
            _idEstudio = Value
        End Set
    End Property

    Protected Sub InicializarEstudio(ByVal IdEstudio As Integer)
        Me.ReportParameters("IdEstudio").Value = IdEstudio
    End Sub

    Public Shared Function NombreEstudioActual(ByVal IdEstudio As Integer)
        Dim servicio As ISistemaGestionRiesgosEtapaUno = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.SistemaGestionRiesgosEtapaUno)
        Dim objDsEstudio As DsEstudio = servicio.CargarEstudio(IdEstudio)
        ' Like NombreEstudioActual's company counterpart, this takes row 0 and needs the study to
        ' exist.
        Return objDsEstudio.TblEstudio(0).nombreEstudio
    End Function

    Public Shared Function ReporteControlesManualesEjecutadosPorAreasOrganizacionales() As String
        Return My.Resources.Idioma.ReporteControlesManualesEjecutadosPorAreasOrganizacionales
    End Function

    Public Shared Function Tipo() As String
        Return My.Resources.Idioma.Tipo
    End Function

    Public Shared Function AreaOrganizacionalSupervisora() As String
        Return My.Resources.Idioma.AreaOrganizacionalSupervisora
    End Function

    Public Shared Function Efectividad() As String
        Return My.Resources.Idioma.Efectividad
    End Function

    Public Shared Function CargoSupervisor() As String
        Return My.Resources.Idioma.CargoSupervisor
    End Function

    Public Shared Function CargoEjecutor() As String
        Return My.Resources.Idioma.CargoEjecutor
    End Function

    'Controles: Columna que indique si el control es Preventivos o de Recuperación.
    'Agregar nueva columna de tipo de control al reporte de controles manuales y automáticos.
    Private Sub ReporteControlesManualesEjecutadosPorAreasOrganizacionales_NeedDataSource(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim dao As IDaoEstudioAmenazaControl = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DaoEstudioAmenazaControl)
        ' The sender is the runtime processing report, so the data is attached to that instance
        ' and the report definition stays unbound.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim db As IDataBase = AccesoDatos.LocalizadorAccesoDatos.ObtenerServicio(AccesoDatos.LocalizadorAccesoDatos.DataBase)

        ' The table is named "Table" to match the DataMember set below. Merge copies the schema
        ' and rows of the DAO's first result table into it.
        Dim table = New DataTable("Table")
        ' The query is filtered only by the study id, not by the company.
        table.Merge(dao.ReporteControlesManualesEjecutadosPorAreasOrganizacionales(Me.IdEstudio).Tables(0))
        processingReport.DataMember = "Table"
        processingReport.DataSource = table
    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim configEmpresa As IConfiguracionEmpresa = LogicaNegocio.LocalizadorServicios.ObtenerServicio(LogicaNegocio.LocalizadorServicios.ConfiguracionEmpresa)
        Dim frmConfigEmpresas = New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim data As DataSet = frmConfigEmpresas.LicenciaAdquirida(IdEmpresa)

        ' The & operator converts the row's nombreEmpresa value to text. Row 0 of the license
        ' result must exist for this line to succeed.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & data.Tables(0).Rows(0)("nombreEmpresa")
    End Function

End Class
