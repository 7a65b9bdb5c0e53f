' Builds a Telerik report listing one company's critical activities. Setting IdEmpresa stores the
' value both in the "IdEmpresa" report parameter and in a field. When the report needs data, the
' NeedDataSource handler loads that company's critical activities from the business-continuity
' service and binds them to the processing report. Shared functions return localized labels, the
' company name and a license line.
Imports System
Imports System.Data
Imports System.Windows.Forms
Imports Telerik

Imports Com.Alvozo.LogicaNegocio
Imports Com.Alvozo.LogicaNegocio.BCP
Imports Com.Alvozo.LogicaNegocio.Configuracion

Partial Public Class ReporteActividadesClave
    Inherits Telerik.Reporting.Report
    Private _idEmpresa As Integer

    Public Sub New()
        InitializeComponent()
        ' Telerik raises NeedDataSource only while DataSource is Nothing, so clearing it makes the
        ' handler below supply the data.
        Me.DataSource = Nothing
    End Sub

    Public Property IdEmpresa As Integer
        Get
            Return _idEmpresa
        End Get
        Set(value As Integer)
            ' Updates the report parameter before the field, keeping the two in step; the getter
            ' reads only the field.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim servConfigEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim datos As DsEmpresa = servConfigEmpresa.CargarEmpresa(IdEmpresa)
        ' Takes the first row, so an unknown company id throws instead of returning an empty name.
        Return datos.tblEmpresa(0).nombreEmpresa
    End Function

    Public Shared Function ReporteActividadesClave() As String
        Return My.Resources.Idioma.ReporteActividadesClave
    End Function

    Private Sub ReporteActividadesClave_NeedDataSource(sender As Object, e As EventArgs) Handles Me.NeedDataSource
        ' The data is bound to the processing instance passed as sender, which leaves the
        ' definition's DataSource Nothing.
        Dim processingReport = DirectCast(sender, Telerik.Reporting.Processing.Report)
        Dim servActividadNegocio As IPlanContinuidadNegocio = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.PlanContinuidadNegocio)


        ' Uses the IdEmpresa set before rendering; if it was never set, it is 0.
        Dim dsReporte = servActividadNegocio.ConsultarActividadesCriticasPorEmpresa(Me.IdEmpresa)

        Dim tbl = New DataTable("Table")
        ' Merge copies the activity rows and columns into a table named "Table", matching the
        ' DataMember set below.
        tbl.Merge(dsReporte.TblActividadCritica)

        processingReport.DataMember = "Table"
        processingReport.DataSource = tbl
    End Sub

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim servConfigEmpresa As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim empresa = New AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet = empresa.LicenciaAdquirida(IdEmpresa)
        ' Reads nombreEmpresa from the first row of the first table; an empty result throws.
        Return "ControlRisk®, " + My.Resources.Idioma.Licencia + " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
    
End Class
