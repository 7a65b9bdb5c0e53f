' Builds a Telerik report listing the affected assets of one company. Setting IdEmpresa stores the
' id and copies it into the report parameter of the same name. When the report is processed,
' NeedDataSource reads IdEmpresa, fetches that company's assets through the service locator and
' binds them as a table named "Table". Shared functions return localized caption strings plus
' company name and licence text.
Imports Telerik.Reporting
Imports Telerik.Reporting.Drawing
Imports Telerik.Reporting.Processing
Imports com.alvozo.LogicaNegocio.Configuracion
Imports com.alvozo.LogicaNegocio
Imports com.alvozo.AccesoDatos
Imports com.alvozo.AccesoDatosImpl

Partial Public Class ReporteActivoImpactado
    Inherits Telerik.Reporting.Report
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Telerik raises NeedDataSource only while DataSource is Nothing, so clearing it here
        ' makes the data load at processing time.
        Me.DataSource = Nothing
    End Sub

    Dim _idEmpresa As Integer
    Public Property IdEmpresa() As Integer
        Get
            Return _idEmpresa
        End Get
        Set(ByVal value As Integer)
            ' Keeps the report parameter in step with the field that NeedDataSource reads.
            InicializarEmpresa(value)
            _idEmpresa = value
        End Set
    End Property
    Protected Sub InicializarEmpresa(ByVal IdEmpresa As Integer)
        Me.ReportParameters("IdEmpresa").Value = IdEmpresa
    End Sub

    Public Shared Function NombreEmpresaActual(ByVal IdEmpresa As Integer)
        Dim proxy As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim ds As DsEmpresa = proxy.CargarEmpresa(IdEmpresa)
        ' Only the first row's name is used, and an empty table throws here.
        Return ds.tblEmpresa(0).nombreEmpresa
    End Function

    Private Sub ReporteEscenarios_NeedDataSource(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.NeedDataSource
        ' Binding to the processing instance affects this run rather than the report definition.
        Dim processingReport = CType(sender, Telerik.Reporting.Processing.Report)
        Dim proxy As IConfiguracionElementoSGR
        proxy = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionElementoSGR)

        Dim ds As DsActivoImpactado = proxy.ConsultarActivos(IdEmpresa)

        Dim dt As New DataTable("Table")

        ' Merge copies the schema and rows into a table named "Table", the name DataMember uses
        ' below.
        dt.Merge(ds.TblActivoImpactado)

        processingReport.DataMember = "Table"
        processingReport.DataSource = dt


    End Sub

    Public Shared Function Pagina() As String
        Return My.Resources.Idioma.Pagina
    End Function
    Public Shared Function NombreEmpresa() As String
        Return My.Resources.Idioma.NombreEmpresaShort
    End Function
    Public Shared Function ReporteActivoImpactado() As String
        Return My.Resources.Idioma.ReporteActivoImpactado
    End Function

    Public Shared Function Activo() As String
        Return My.Resources.Idioma.Activo
    End Function

    Public Shared Function valorActivo() As String
        Return My.Resources.Idioma.Valor
    End Function

    Public Shared Function Licencia(ByVal IdEmpresa As Integer) As String
        Dim proxy As IConfiguracionEmpresa = LocalizadorServicios.ObtenerServicio(LocalizadorServicios.ConfiguracionEmpresa)
        Dim daoEmpresa As New com.alvozo.AccesoDatosImpl.ConfiguracionEmpresa.DaoEmpresa
        Dim ds As DataSet = daoEmpresa.LicenciaAdquirida(IdEmpresa)
        ' Takes nombreEmpresa from the first row of the first returned table, so an empty result
        ' throws.
        Return "ControlRisk®, " & My.Resources.Idioma.Licencia & " " & ds.Tables(0).Rows(0).Item("nombreEmpresa")
    End Function
End Class
