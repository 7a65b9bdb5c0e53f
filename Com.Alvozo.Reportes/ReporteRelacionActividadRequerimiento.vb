' Builds a Telerik report of critical activities and their requirements for one company. Setting
' IdEmpresa stores the company id and copies it into the report parameter. When the report is
' rendered, the NeedDataSource handler loads that company's rows from the critical-activity data
' object and binds them. Shared functions return localized captions and the company's current
' name.
Imports Telerik.Reporting
Imports Telerik.Reporting.Processing
Imports Com.Alvozo.AccesoDatos
Imports Com.Alvozo.AccesoDatos.PlanContinuidadNegocio
Imports System.Data
Imports Com.Alvozo.LogicaNegocio
Imports Telerik.Reporting.Drawing
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Public Class ReporteRelacionActividadRequerimiento
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
        ' Telerik raises NeedDataSource only while the report has no data source, so clearing it
        ' here makes the handler below run.
        DataSource = Nothing
    End Sub

    Private Sub ReporteRelacionActividadRequerimiento_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        ' The data is bound to the processing instance passed as sender, so the report definition
        ' keeps no data source.
        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)

        Dim daoActividadCritica As IDaoActividadCritica = LocalizadorAccesoDatos.ObtenerServicio(LocalizadorAccesoDatos.DaoActividadCritica)
        Dim tblDestino As New DataTable("Table")

        ' Merging into a table named "Table" gives the rows the name that DataMember refers to
        ' below.
        tblDestino.Merge(daoActividadCritica.ReporteRelacionesActividadesRequerimientos(IdEmpresa).TblActividadRequerimiento)

        processingReport.DataMember = "Table"
        processingReport.DataSource = tblDestino
    End Sub

    Dim _idEmpresa As Integer


    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is updated first, and then the backing field, so both end up
            ' holding the same id.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property

    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function

    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim configEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = configEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first returned row is read, so the company id must match at least one row.
        Return ds.tblEmpresa(0).nombreEmpresa
    End Function

    Public Shared Function ReporteRelacionActividadRequerimiento() As String
        Return My.Resources.Idioma.ReporteRelacionActividadRequerimiento
    End Function
    Public Shared Function Actividad() As String
        Return My.Resources.Idioma.Actividad
    End Function
    Public Shared Function Requerimientos() As String
        Return My.Resources.Idioma.Requerimientos
    End Function

End Class
