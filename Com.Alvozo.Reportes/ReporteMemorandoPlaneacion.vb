' Builds a Telerik report for an audit plan's planning memorandum, with localized captions and a
' license footer. Setting IdEmpresa or IdPlanAuditoria copies the value into the report parameter
' of the same name and keeps it in a field. When the report is processed, the NeedDataSource
' handler loads rows for the stored plan id through the plan-audit data access object and binds
' them. Shared functions return resource strings or company names looked up by id.
Imports Com.Alvozo.LogicaNegocio.Configuracion
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.LogicaNegocio


Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing

Partial Public Class ReporteMemorandoPlaneacion
    Inherits Telerik.Reporting.Report

    ''' <summary>
    ''' Clearing DataSource after InitializeComponent leaves the report without data, so Telerik
    ''' raises NeedDataSource at processing time and the handler below supplies the rows.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' ASignar el dataSource en null para que la primer dependencia sea el evento onNeedDataSource
        Me.DataSource = Nothing
    End Sub
#Region "Parametros"
    Private _idEmpresa As Integer
    ''' <summary>
    ''' The setter writes the report parameter first and then the field, so both hold the same id.
    ''' </summary>
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(value As Integer)
            ' Inicializar parametro
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    ''' <summary>
    ''' No return type is declared, so the result is an Object; it reads nombreEmpresa from the
    ''' first company row and expects the lookup to return at least one row.
    ''' </summary>
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)

        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim ds As DsEmpresa = configuracionEmpresa.CargarEmpresa(IdEmpresa)

        Return ds.tblEmpresa.Item(0).nombreEmpresa

    End Function
    Public Shared Function NombreEmpresa() As String

        Return My.Resources.Idioma.NombreEmpresaShort

    End Function

    Private _idPlanAuditoria As Integer
    ''' <summary>
    ''' The NeedDataSource handler reads this field, so the plan id must be set before the report is
    ''' processed.
    ''' </summary>
    Public Property IdPlanAuditoria() As Integer
        Get
            Return _idPlanAuditoria
        End Get
        Set(value As Integer)
            ' Inicializar parametro
            InicializarPlanAuditoria(value)
            _idPlanAuditoria = value
        End Set
    End Property
    Protected Sub InicializarPlanAuditoria(ByVal IdPlanAuditoria As Integer)
        Me.ReportParameters("IdPlanAuditoria").Value = IdPlanAuditoria
    End Sub
    Public Shared Function MemorandoPlaneacionAuditoria() As String
        Return My.Resources.Idioma.MemorandoPlaneacionAuditoria

    End Function

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina

    End Function
    Public Shared Function Alcance() As String
        Return My.Resources.Idioma.AlcanceAuditoria
    End Function
    Public Shared Function TotalHoras() As String
        Return My.Resources.Idioma.TotalHoras
    End Function

#End Region

#Region "Eventos"
    ''' <summary>
    ''' Binds the data to the processing report passed as sender rather than to Me, whose DataSource
    ''' the constructor left as Nothing.
    ''' </summary>
    Private Sub ReporteMemorandoPlaneacion_NeedDataSource(sender As Object, e As System.EventArgs) Handles Me.NeedDataSource

        Dim dao As Alvozo.AccesoDatos.PlanAuditoria.IDaoPlanAuditoria = DirectCast(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoPlanAuditoria), Alvozo.AccesoDatos.PlanAuditoria.IDaoPlanAuditoria)

        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)

        Dim database As IDataBase = CType(LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DataBase), IDataBase)
        Dim table As New DataTable("Table")

        ' Merging the first table of the DAO result into an empty table named "Table" gives the
        ' data the name that DataMember refers to on the next line.
        table.Merge(dao.ReporteMemorandoPlaneacionAuditoria(Me.IdPlanAuditoria).Tables(0))
        processingReport.DataMember = "Table"
        ' Asignamos el DataSource mediante código, puesto que es dinámico
        processingReport.DataSource = table


    End Sub

#End Region

    ' El footer del reporte debe mostrar la leyenda: -"Control Risk®, licencia adquirida por (Nombre de la empresa a la que pertenece el usuario) ", 
#Region "Funciones para el footer del reporte"

    ''' <summary>
    ''' Builds the footer text from a fixed prefix, the localized license word, a space and
    ''' nombreEmpresa from the first row that LicenciaAdquirida returns for the given company; the
    ''' lookup is expected to return at least one row.
    ''' </summary>
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String

        Dim configuracionEmpresa As IConfiguracionEmpresa = CType(LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa), IConfiguracionEmpresa)
        Dim daoConfiguracionnEmpresa As New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa

        Dim OBJdsLicencia As DataSet = daoConfiguracionnEmpresa.LicenciaAdquirida(IdEmpresa)
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & OBJdsLicencia.Tables(0).Rows(0).Item("nombreEmpresa")

    End Function

#End Region

End Class
