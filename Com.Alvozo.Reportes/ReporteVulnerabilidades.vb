' Supplies a Telerik report listing one company's vulnerabilities. Setting IdEmpresa stores the id
' and also writes it into the report's "IdEmpresa" parameter. When the report is processed, the
' NeedDataSource handler uses the stored id to load the vulnerability rows through the service
' locator. The id must therefore be assigned before rendering, or the field's default of 0 is
' queried. Shared functions return the company name, the licence text and localized captions.
Imports System.Windows
Imports Telerik.Reporting.Processing
Imports System.Data
Imports System.Data.SqlClient
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports LogNeg = Com.Alvozo.LogicaNegocio
Imports ADato = Com.Alvozo.AccesoDatosImpl
Imports IO = System.IO
Partial Public Class ReporteVulnerabilidad
    Inherits Telerik.Reporting.Report
    Public Sub New()
        InitializeComponent()
        ' Leaving DataSource empty makes Telerik raise NeedDataSource, so the data is loaded at
        ' processing time.
        Me.DataSource = Nothing
    End Sub
    Private _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' The report parameter is written before the backing field, and both end up with the
            ' same value.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub
    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim daoEmpresa As LogNeg.Configuracion.IConfiguracionEmpresa = LogNeg.LocalizadorServicios.ObtenerServicio(LogNeg.LocalizadorServicios.ConfiguracionEmpresa)
        Dim dsEmpresa As LogNeg.DsEmpresa = daoEmpresa.CargarEmpresa(IdEmpresa)
        ' Only the first row is read, and an empty table throws.
        Return dsEmpresa.tblEmpresa(0).nombreEmpresa
    End Function
    Private Sub ReporteEscenarios_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.NeedDataSource
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim configuracionVulnerabilidad As LogNeg.Configuracion.IConfiguracionElementoSGR = LogNeg.LocalizadorServicios.ObtenerServicio(LogNeg.LocalizadorServicios.ConfiguracionElementoSGR)
        Dim dsVulnerabilidad As LogNeg.DsVulnerabilidad = configuracionVulnerabilidad.ConsultarVulnerabilidades(IdEmpresa)
        ' Merging copies the typed table's columns and rows into a plain table named "Table",
        ' matching the DataMember set below.
        Dim table As DataTable = New DataTable("Table")
        table.Merge(dsVulnerabilidad.TblVulnerabilidad)
        processingReport.DataMember = "Table"
        processingReport.DataSource = table
    End Sub
    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim daoEmpresa As LogNeg.Configuracion.IConfiguracionEmpresa = LogNeg.LocalizadorServicios.ObtenerServicio(LogNeg.LocalizadorServicios.ConfiguracionEmpresa)
        Dim configuracion As ADato.ConfiguracionEmpresa.DaoEmpresa = New ADato.ConfiguracionEmpresa.DaoEmpresa
        Dim dsLicencia = configuracion.LicenciaAdquirida(IdEmpresa)
        ' Reads "nombreEmpresa" from the first row of the licence result, and a result with no
        ' rows throws.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & dsLicencia.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    Public Shared Function ReporteVulnerabilidad() As String
        Return My.Resources.Idioma.ReporteVulnerabilidad
    End Function
    Public Shared Function Vulnerabilidad() As String
        Return My.Resources.Idioma.Vulnerabilidad
    End Function
End Class
